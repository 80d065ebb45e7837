' Lets the user change the materials and thickness of one stored panel type before it is used.
' Init deserializes a DorvinoPanel from the XML settings for selectedType, so the caller sets
' selectedType, calls Init and sets tip before the form loads. The Load handler picks the layer
' ids for tip, and NapolniPodatke adds the sheet thicknesses to the insulation layer so that the
' box shows the whole element. The picker popups report back through callbacks that change the
' shared layer objects, and btnNaprej takes the sheet thicknesses back off before closing with OK.
Imports System.Xml.Serialization
Imports System.IO

Public Class wizTPKUpdate
    ''' <summary>
    ''' Index of the stored settings to edit; it must be set before Init, which reads it, and it is
    ''' passed again to InitExtra.
    ''' </summary>
    Public selectedType As Integer = 0
    ''' <summary>
    ''' Filled by Init from the "Naziv" entry and passed to InitExtra on load.
    ''' </summary>
    Dim selectedNaziv As String = ""
    Public tip As DorvinoPaneli.eVrstaPanelov
    Private ts As DorvinoPanel
    Private tpSlojPlocevinaN As DorvinoPanelSloj
    Private tpSlojPlocevinaZ As DorvinoPanelSloj
    Private tpSlojIzolacija As DorvinoPanelSloj
    ''' <summary>
    ''' Layer ids inside ts, set by tip in the Load handler; for TRIMOTERMSTREHE the ventilated id
    ''' stays 0.
    ''' </summary>
    Dim idSkMatPlocevinaN As Integer
    Dim idSkMatPlocevinaZ As Integer
    Dim idSkMatPlocevinaZPrezrac As Integer
    Dim idSkMatIzolacija As Integer

    Public ReadOnly Property IzbraniPanel() As DorvinoPanel
        Get
            Return ts
        End Get
    End Property
    ''' <summary>
    ''' Looks up the layer with GetSloj and writes the new material and thickness straight into it.
    ''' </summary>
    Sub UpdateSloj(ByVal idSkMat As Integer, ByVal idMaterial As Integer, ByVal debelina As Double)
        Dim tempSl As DorvinoPanelSloj
        tempSl = ts.GetSloj(idSkMat)
        tempSl.idMaterial = idMaterial
        tempSl.debelina = debelina
    End Sub
    ''' <summary>
    ''' Returns False for a ventilated panel (prezracevana), after ts has already been replaced by
    ''' the deserialized panel.
    ''' </summary>
    Public Function Init() As Boolean
        Dim nastavitve As Hashtable = DorvinoPaneli.NastavitveString(selectedType)
        Dim xmlNast As String = nastavitve("Nastavitve")
        Me.selectedNaziv = nastavitve("Naziv")
        Dim StrRead As New System.IO.StringReader(xmlNast)
        Dim xx As New XmlSerializer(GetType(DorvinoPanel))
        ts = CType(xx.Deserialize(StrRead), DorvinoPanel)
        If ts.prezracevana Then Return False
        Return True
    End Function
    Private Sub btns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ayy As Syncfusion.Windows.Forms.ButtonAdv = sender
        txtDebelina.MyText = ""
        txtPlocevinaN.MyText = ""
        txtIzolacija.MyText = ""
        txtPlocevinaZ.MyText = ""
        ' QBISSAIR and ventilated panels hide the input panel; only the plain case loads all three
        ' layers and fills the boxes.
        If tip = DorvinoPaneli.eVrstaPanelov.QBISSAIR Then
            pnlInput.Visible = False
        ElseIf ts.prezracevana Then
            pnlInput.Visible = False
            tpSlojPlocevinaZ = ts.GetSloj(idSkMatPlocevinaZPrezrac)
        Else
            tpSlojPlocevinaN = ts.GetSloj(idSkMatPlocevinaN)
            tpSlojIzolacija = ts.GetSloj(idSkMatIzolacija)
            tpSlojPlocevinaZ = ts.GetSloj(idSkMatPlocevinaZ)
            ' Thickness is kept in units ten times larger than the ones shown, so 8.11 displays as
            ' 81.1.
            txtDebelina.MyText = tpSlojIzolacija.debelina * 10.0R
            txtPlocevinaN.MyText = tpSlojPlocevinaN.Material
            txtPlocevinaZ.MyText = tpSlojPlocevinaZ.Material
            txtIzolacija.MyText = tpSlojIzolacija.Material2
            pnlInput.Visible = True
        End If
    End Sub
    Private Sub btnNaprej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click

        ' Undoes the addition made in NapolniPodatke, so the insulation layer holds only its core
        ' again. Example: total 8.11 with sheets 0.06 and 0.05 gives 8.0; a picked thickness of
        ' 100 becomes 10.0 and then 9.89.
        If tip = DorvinoPaneli.eVrstaPanelov.QBISSONE OrElse tip = DorvinoPaneli.eVrstaPanelov.TRIMOTERM OrElse tip = DorvinoPaneli.eVrstaPanelov.TRIMOTERMSTREHE Then
            If Not tpSlojIzolacija Is Nothing Then tpSlojIzolacija.debelina = Math.Round(tpSlojIzolacija.debelina - tpSlojPlocevinaN.debelina - tpSlojPlocevinaZ.debelina, 4)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        Me.Close()
    End Sub
    Private Sub wizOg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ids chosen here must be set before NapolniPodatke runs, because it looks the layers
        ' up by them.
        Select Case Me.tip
            Case DorvinoPaneli.eVrstaPanelov.QBISSONE
                Me.Text = "Spreminjanje Qbiss One elementa"
                pnlslika.BackgroundImage = My.Resources.Qbiss_One_Logo
                idSkMatPlocevinaN = 401
                idSkMatPlocevinaZ = 404
                idSkMatPlocevinaZPrezrac = 405
                idSkMatIzolacija = 402
                Me.lblDebelina.Text = "Debelina elementa"
                Me.lblVrsta.Text = "Vrsta elementa"
            Case DorvinoPaneli.eVrstaPanelov.TRIMOTERM
                Me.Text = "Spreminjanje Trimoterm panela"
                pnlslika.BackgroundImage = My.Resources.Trimoterm_Logo
                idSkMatPlocevinaN = 601
                idSkMatPlocevinaZ = 604
                idSkMatPlocevinaZPrezrac = 605
                idSkMatIzolacija = 602
                Me.lblDebelina.Text = "Debelina panela"
                Me.lblVrsta.Text = "Vrsta panela"
            Case DorvinoPaneli.eVrstaPanelov.TRIMOTERMSTREHE
                Me.Text = "Spreminjanje Trimoterm strehe"
                pnlslika.BackgroundImage = My.Resources.Trimoterm_Logo
                idSkMatPlocevinaN = 606
                idSkMatPlocevinaZ = 608
                idSkMatIzolacija = 607
                Me.lblDebelina.Text = "Debelina strehe"
                Me.lblVrsta.Text = "Vrsta strehe"
        End Select
        ' Needs ts from Init; without it GetSloj is called on Nothing.
        NapolniPodatke()
    End Sub
    Private Sub NapolniPodatke()
        ' Once InitExtra has run, the three layers are looked up and cached in the fields that the
        ' callbacks and btnNaprej use.
        ts.InitExtra(selectedType, selectedNaziv)
        tpSlojPlocevinaN = ts.GetSloj(idSkMatPlocevinaN)
        tpSlojIzolacija = ts.GetSloj(idSkMatIzolacija)
        tpSlojPlocevinaZ = ts.GetSloj(idSkMatPlocevinaZ)
        ' The insulation thickness becomes the whole element thickness (core plus both sheets) and
        ' is rounded to 4 decimals. Example: 8.0 + 0.06 + 0.05 = 8.11.
        tpSlojIzolacija.debelina = Math.Round(tpSlojIzolacija.debelina + tpSlojPlocevinaN.debelina + tpSlojPlocevinaZ.debelina, 4)
        txtDebelina.MyText = tpSlojIzolacija.debelina * 10.0R
        txtPlocevinaN.MyText = tpSlojPlocevinaN.Material
        txtPlocevinaZ.MyText = tpSlojPlocevinaZ.Material
        txtIzolacija.MyText = tpSlojIzolacija.Material2
    End Sub
    ''' <summary>
    ''' Converts the box's top-left corner to screen coordinates through its parent, then moves it
    ''' down by the box height, so the popup opens directly under the box.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim tP As Point = txt.Parent.PointToScreen(txt.Location)
        tP.Offset(0, txt.Height)
        Return tP
    End Function
    Private Sub pickPlocevina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPlocevinaN.Click
        Dim ppMat As New pickMat
        ' The popup calls back with the chosen id and name; the callback updates tpSlojPlocevinaN.
        ppMat.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshPlocevinaNCallBackFn)
        ppMat.parControl = Me
        ppMat.IdMaterialIn = tpSlojPlocevinaN.idMaterial
        ppMat.IdSkupinaMat = tpSlojPlocevinaN.idSkupinaMat
        ppMat.IdVrstaMat = tpSlojPlocevinaN.idVrstaMat
        ppMat.Location = IzracunjaPozicijoZaPick(txtPlocevinaN)
        ppMat.Width = txtPlocevinaN.Width
        ppMat.Show()
    End Sub
    Private Sub RefreshPlocevinaNCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        tpSlojPlocevinaN.idMaterial = Id
        tpSlojPlocevinaN.Material = naziv
        ' The sheet's new thickness comes from PolniNovoDebelino, so the total element thickness
        ' used on exit follows the material.
        tpSlojPlocevinaN.PolniNovoDebelino()
        txtPlocevinaN.MyText = naziv
    End Sub

    Private Sub pickIzolacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickIzolacija.Click
        Dim ppMat As New pickMat
        ' tipIzbire = 1 is set only for the insulation picker; the sheet pickers keep the popup's
        ' default.
        ppMat.tipIzbire = 1
        ppMat.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshIzolacijaCallBackFn)
        ppMat.parControl = Me
        ppMat.IdMaterialIn = tpSlojIzolacija.idMaterial
        ppMat.IdSkupinaMat = tpSlojIzolacija.idSkupinaMat
        ppMat.IdVrstaMat = tpSlojIzolacija.idVrstaMat
        ppMat.Location = IzracunjaPozicijoZaPick(txtIzolacija)
        ppMat.Width = txtIzolacija.Width
        ppMat.Show()
    End Sub
    Private Sub RefreshIzolacijaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        tpSlojIzolacija.idMaterial = Id
        ' Only the id is set here; unlike the sheet callbacks, the name is not assigned and
        ' PolniNazive is called instead.
        tpSlojIzolacija.PolniNazive()
        txtIzolacija.MyText = naziv
    End Sub
    Private Sub pickDebelina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickDebelina.Click
        Dim ppDeb As New pickDebeline
        ' The popup lists the panel's own thickness choices; the callback gets back an index into
        ' the same list.
        ppDeb.DebelineIzbira = ts.debeline
        ppDeb.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshDebelinaCallBackFn)
        ppDeb.DebelinaIn = txtDebelina.MyText
        ppDeb.Location = IzracunjaPozicijoZaPick(txtDebelina)
        ppDeb.Width = txtDebelina.Width
        ppDeb.Show()
    End Sub
    Private Sub RefreshDebelinaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        Dim separator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator()
        ' The "." in the stored choice is swapped for the culture's decimal separator so that CDbl
        ' parses it under comma cultures, and the result is divided by 10. Example: "80.5" becomes
        ' 80.5 and then 8.05, which btnNaprej later treats as the whole element thickness.
        tpSlojIzolacija.debelina = CDbl(ts.debeline(Id).Replace(".", separator)) / 10.0R
        txtDebelina.MyText = naziv
    End Sub

    Private Sub pickPlocevinaZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPlocevinaZ.Click
        Dim ppMat As New pickMat

        ppMat.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshPlocevinaZCallBackFn)
        ppMat.parControl = Me
        ppMat.IdMaterialIn = tpSlojPlocevinaZ.idMaterial
        ppMat.IdSkupinaMat = tpSlojPlocevinaZ.idSkupinaMat
        ppMat.IdVrstaMat = tpSlojPlocevinaZ.idVrstaMat
        ppMat.Location = IzracunjaPozicijoZaPick(txtPlocevinaZ)
        ppMat.Width = txtPlocevinaZ.Width
        ppMat.Show()
    End Sub
    Private Sub RefreshPlocevinaZCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        tpSlojPlocevinaZ.idMaterial = Id
        tpSlojPlocevinaZ.Material = naziv
        tpSlojPlocevinaZ.PolniNovoDebelino()
        txtPlocevinaZ.MyText = naziv
    End Sub
    Private Sub txtIzolacija_ValueChanged(ByVal sender As cTextBox) Handles txtIzolacija.ValueChanged
        ' Shows the insulation's Lambda with at least one and up to four decimals, e.g. 0.0385
        ' shows as 0.0385 and 0.04 as 0.04.
        txtIzolacijaDsp.MyText = String.Format("Mineralna volna (λ= {0:#0.0###} W/mK)", tpSlojIzolacija.Lambda)
    End Sub
End Class
