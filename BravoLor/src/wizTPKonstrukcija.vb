' Lets the user pick one prefabricated panel construction of the kind given in tip, and adjust its
' layers before confirming. On load it sets captions and the layer group ids for that kind, then
' builds one picture button per row that DorvinoPaneli returns. Clicking a button deserializes
' that row's panel XML, finds its inner sheet, insulation and outer sheet layers, and shows them;
' popup pickers write changes back to those layers through callbacks. Confirming subtracts both
' sheet thicknesses from the insulation thickness for the non-Air kinds and closes with OK, after
' which IzbraniPanel holds the result.
Imports System.Data.SqlClient
Imports System.IO

Public Class wizTPKonstrukcija
    ''' <summary>
    ''' XML settings of the last clicked panel button, copied from its Tag.
    ''' </summary>
    Public selectedGenCodes As String = ""
    Public selectedType As Integer = 0
    ''' <summary>
    ''' Picture of the last clicked button; the Disposed handler skips it so the caller can keep
    ''' using it after the form is gone.
    ''' </summary>
    Public selectedImage As Image
    ''' <summary>
    ''' Must be set before the form loads, because Load picks captions, layer ids and the rows to
    ''' show from it.
    ''' </summary>
    Public tip As DorvinoPaneli.eVrstaPanelov = DorvinoPaneli.eVrstaPanelov.QBISSONE
    Private tp As DorvinoPaneli
    Private ts As DorvinoPanel
    Private tpSlojPlocevinaN As DorvinoPanelSloj
    Private tpSlojPlocevinaZ As DorvinoPanelSloj
    Private tpSlojIzolacija As DorvinoPanelSloj

    ''' <summary>
    ''' Group ids passed to GetSloj to find each layer in the panel; Load assigns them per kind, and
    ''' QBISSAIR leaves them unset because it never looks layers up.
    ''' </summary>
    Private idSkMatPlocevinaN As Integer
    Private idSkMatPlocevinaZ As Integer
    Private idSkMatPlocevinaZPrezrac As Integer
    Private idSkMatIzolacija As Integer
    ''' <summary>
    ''' Every button image created in LoadImages, kept so the Disposed handler can release them.
    ''' </summary>
    Private nalozeneSlike As New System.Collections.Generic.List(Of Image)

    ''' <summary>
    ''' Nothing until a panel button is clicked; each click replaces it with a freshly deserialized
    ''' panel, so layer edits made for an earlier choice are lost.
    ''' </summary>
    Public ReadOnly Property IzbraniPanel() As DorvinoPanel
        Get
            Return ts
        End Get
    End Property

    Private Sub btns_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnNaprej.Enabled = True
        If pnlOpis.Visible Then pnlOpis.Visible = False
        Dim btn As Syncfusion.Windows.Forms.ButtonAdv = sender
        ' Tag is an anonymous object, so Nastavitve and Naziv are read late-bound. Nastavitve
        ' holds the XML of a DorvinoPanel.
        selectedGenCodes = btn.Tag.Nastavitve
        ' LoadImages stores the row's idTP in TabIndex, so this is the panel id rather than a tab
        ' position.
        selectedType = btn.TabIndex
        selectedImage = btn.BackgroundImage

        Dim xs As Xml.Serialization.XmlSerializer
        Dim sr As System.IO.StringReader
        sr = New System.IO.StringReader(selectedGenCodes)
        xs = New Xml.Serialization.XmlSerializer(GetType(DorvinoPanel))
        ts = CType(xs.Deserialize(sr), DorvinoPanel)
        ts.InitExtra(selectedType, btn.Tag.Naziv)

        txtDebelina.MyText = ""
        txtPlocevinaN.MyText = ""
        txtIzolacija.MyText = ""
        txtPlocevinaZ.MyText = ""
        ' Air panels have no editable layers, so the input panel stays hidden and no layer fields
        ' are refreshed.
        If tip = DorvinoPaneli.eVrstaPanelov.QBISSAIR Then
            pnlInput.Visible = False
        Else
            ' Ventilated panels only need the outer sheet, found under the separate ventilated
            ' group id; the other two layer fields keep whatever an earlier click left in them.
            If ts.prezracevana Then pnlInput.Visible = False : tpSlojPlocevinaZ = ts.GetSloj(idSkMatPlocevinaZPrezrac) : Exit Sub

            tpSlojPlocevinaN = ts.GetSloj(idSkMatPlocevinaN)
            tpSlojIzolacija = ts.GetSloj(idSkMatIzolacija)
            tpSlojPlocevinaZ = ts.GetSloj(idSkMatPlocevinaZ)
            ' The stored thickness is shown multiplied by 10; RefreshDebelinaCallBackFn divides by
            ' 10 again, so both use the same scale.
            txtDebelina.MyText = tpSlojIzolacija.debelina * 10
            txtPlocevinaN.MyText = tpSlojPlocevinaN.Material
            txtPlocevinaZ.MyText = tpSlojPlocevinaZ.Material
            txtIzolacija.MyText = tpSlojIzolacija.Material2

            pnlInput.Visible = True

        End If
    End Sub

    Private Sub btnNaprej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        ' Only these kinds store the insulation thickness as the full element thickness, which
        ' includes both sheets.
        If tip = DorvinoPaneli.eVrstaPanelov.QBISSONE OrElse _
            tip = DorvinoPaneli.eVrstaPanelov.TRIMOTERM OrElse _
            tip = DorvinoPaneli.eVrstaPanelov.TRIMOTERMSTREHE Then
            ' Example: insulation 10, sheets 0.05 and 0.06 gives 9.89; rounding to 4 places
            ' removes floating point noise from the subtraction.
            If Not tpSlojIzolacija Is Nothing Then tpSlojIzolacija.debelina = _
            Math.Round((tpSlojIzolacija.debelina - tpSlojPlocevinaN.debelina - tpSlojPlocevinaZ.debelina), 4)
        End If

        ' The OK result is what tells the caller to read IzbraniPanel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        ' Closes without setting DialogResult, so the caller does not get OK.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the button grid from the rows DorvinoPaneli.Pridobi loads for the current kind.
    ''' </summary>
    Private Sub LoadImages()
        tp = New DorvinoPaneli
        tp.Vrsta = tip
        tp.Pridobi()
        pnlSelectImages.Controls.Clear()
        Dim positionX As Integer = 0

        For i As Integer = positionX To tp.Rows.Count - 1
            Dim btn As New Syncfusion.Windows.Forms.ButtonAdv
            btn.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
            btn.BackColor = Color.White
            btn.Name = String.Format("btn{0}", i)
            btn.Size = New Size(258, 258)
            btn.TabIndex = tp.Rows(i).Item("idTP")
            ' An anonymous type, which is why btns_Click must read Naziv and Nastavitve
            ' late-bound.
            btn.Tag = New With {.Naziv = tp.Rows(i).Item("Naziv"), .Nastavitve = tp.Rows(i).Item("Nastavitve")}
            ' The image file path is relative to the working directory; drawing it into a new
            ' Bitmap and disposing the loaded image releases the file lock that Image.FromFile
            ' holds.
            Using img As Image = Image.FromFile("." + tp.Rows(i).Item("PotSlika"))
                btn.BackgroundImage = New Bitmap(img)
            End Using
            nalozeneSlike.Add(btn.BackgroundImage)
            btn.BackgroundImageLayout = ImageLayout.Center
            AddHandler btn.Click, AddressOf btns_Click
            pnlSelectImages.Controls.Add(btn)
        Next
    End Sub

    ''' <summary>
    ''' Disposes all loaded images except the selected one, which the caller may still reference
    ''' through selectedImage.
    ''' </summary>
    Private Sub wizTPKonstrukcija_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        For Each slika As Image In nalozeneSlike
            If slika IsNot selectedImage Then slika.Dispose()
        Next
        nalozeneSlike.Clear()
    End Sub

    ''' <summary>
    ''' Wraps text longer than 80 characters into lines that break once they pass 75 characters, at
    ''' word boundaries; each line keeps its trailing space before the CrLf.
    ''' </summary>
    Friend Function SplitToolTip(ByVal strOrig As String) As String
        ' this function breaks the lines at word boundaries if the maximum
        ' string length is go out of limit
        Dim strTarget As String, st As String, strSeparator As String
        strSeparator = " " : strTarget = vbCrLf
        Dim strTempArr() As String, strElem As String
        Dim nLenCnt As String = "", strNewStr As String = ""
        If strOrig.Length <= 80 Then Return strOrig
        strTempArr = strOrig.Split(CChar(strSeparator))
        For Each strElem In strTempArr
            ' update the line & string till now
            nLenCnt &= strElem & strSeparator
            ' if the limit of 75 is crossed then break the line
            ' at this word boundary
            If Len(nLenCnt) > 75 Then
                ' The word that crosses 75 stays on the current line, so lines can run a little
                ' past 75.
                strNewStr &= nLenCnt & strTarget : nLenCnt = ""
            End If
        Next
        'check if only few words were there after last break
        If Len(nLenCnt) < 8 Then
            ' A remainder under 8 characters, such as "ok ", is glued back onto the previous line
            ' by removing its 2-character CrLf; a break always exists here because an input over
            ' 80 characters must cross 75 at least once.
            strNewStr = strNewStr.Substring(0, strNewStr.Length - 2)
        End If
        Return strNewStr & nLenCnt
    End Function

    ''' <summary>
    ''' Starts with the description shown and Next disabled until a panel button is clicked.
    ''' </summary>
    Private Sub wizOg1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pnlOpis.Visible = True
        btnNaprej.Enabled = False

        Select Case tip
            Case DorvinoPaneli.eVrstaPanelov.QBISSONE
                Me.Text = "Izbira Qbiss One elementa"
                pnlslika.BackgroundImage = My.Resources.Qbiss_One_Logo
                ' Layer group ids for Qbiss One; Trimoterm and Trimoterm roofs use their own
                ' ranges below.
                idSkMatPlocevinaN = 401
                idSkMatPlocevinaZ = 404
                idSkMatPlocevinaZPrezrac = 405
                idSkMatIzolacija = 402
                pnlOpozorilo.Visible = False
                pnlInput.Visible = False
                lblOpis.Text = My.Resources.TP_QONE
                lblDebelina.Text = "Debelina elementa"
                lblVrsta.Text = "Vrsta elementa"
            Case DorvinoPaneli.eVrstaPanelov.QBISSAIR
                Me.Text = "Izbira Qbiss Air elementa"
                pnlslika.BackgroundImage = My.Resources.Qbiss_Air_Logo
                pnlOpozorilo.Visible = True
                pnlInput.Visible = False
                lblOpis.Text = My.Resources.TP_QAIR_K
            Case DorvinoPaneli.eVrstaPanelov.TRIMOTERM
                Me.Text = "Izbira Trimoterm panela"
                pnlslika.BackgroundImage = My.Resources.Trimoterm_Logo
                idSkMatPlocevinaN = 601
                idSkMatPlocevinaZ = 604
                idSkMatPlocevinaZPrezrac = 605
                idSkMatIzolacija = 602
                pnlOpozorilo.Visible = False
                pnlInput.Visible = False
                lblOpis.Text = My.Resources.TP_DORVINO
                lblDebelina.Text = "Debelina panela"
                lblVrsta.Text = "Vrsta panela"
            Case DorvinoPaneli.eVrstaPanelov.TRIMOTERMSTREHE
                Me.Text = "Izbira Trimoterm strehe"
                pnlslika.BackgroundImage = My.Resources.Trimoterm_Logo
                idSkMatPlocevinaN = 606
                idSkMatPlocevinaZ = 608
                idSkMatIzolacija = 607
                pnlOpozorilo.Visible = False
                pnlInput.Visible = False
                lblOpis.Text = My.Resources.TP_DORVINO
                lblDebelina.Text = "Debelina strehe"
                lblVrsta.Text = "Vrsta strehe"
        End Select

        ' Called last, after tip-dependent settings are in place.
        LoadImages()
    End Sub

    ''' <summary>
    ''' Converts the text box position from its parent's client coordinates to screen coordinates
    ''' and moves it down by the box height, so a popup opens directly below the box.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

#Region "Material - pločevina notranja"
    ''' <summary>
    ''' Opens the material picker non-modally, preset to the inner sheet's current material, group
    ''' and type; it relies on btns_Click having assigned tpSlojPlocevinaN.
    ''' </summary>
    Private Sub pickPlocevina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPlocevinaN.Click
        Dim dlg As New pickMat
        dlg.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshPlocevinaNCallBackFn)
        dlg.parControl = Me
        dlg.IdMaterialIn = tpSlojPlocevinaN.idMaterial
        dlg.IdSkupinaMat = tpSlojPlocevinaN.idSkupinaMat
        dlg.IdVrstaMat = tpSlojPlocevinaN.idVrstaMat
        dlg.Location = IzracunjaPozicijoZaPick(txtPlocevinaN)
        dlg.Width = txtPlocevinaN.Width
        dlg.Show()
    End Sub

    ''' <summary>
    ''' Called by pickMat with the chosen id and name; PolniNovoDebelino runs after the id changes
    ''' so the layer updates for the new material, and btnNaprej later subtracts that layer's
    ''' thickness.
    ''' </summary>
    Private Sub RefreshPlocevinaNCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        tpSlojPlocevinaN.idMaterial = Id
        tpSlojPlocevinaN.Material = naziv
        tpSlojPlocevinaN.PolniNovoDebelino()
        txtPlocevinaN.MyText = naziv
    End Sub
#End Region

#Region "Material - izolacija"
    Private Sub pickIzolacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickIzolacija.Click
        Dim dlg As New pickMat
        ' Unlike the sheet pickers, this one sets tipIzbire to 1.
        dlg.tipIzbire = 1
        dlg.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshIzolacijaCallBackFn)
        dlg.parControl = Me
        dlg.IdMaterialIn = tpSlojIzolacija.idMaterial
        dlg.IdSkupinaMat = tpSlojIzolacija.idSkupinaMat
        dlg.IdVrstaMat = tpSlojIzolacija.idVrstaMat
        dlg.Location = IzracunjaPozicijoZaPick(txtIzolacija)
        dlg.Width = txtIzolacija.Width
        dlg.Show()
    End Sub

    Private Sub RefreshIzolacijaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Here the name is not stored on the layer; PolniNazive is called on it after the id
        ' changes.
        tpSlojIzolacija.idMaterial = Id
        tpSlojIzolacija.PolniNazive()
        txtIzolacija.MyText = naziv

    End Sub
#End Region

#Region "Material - debelina"
    Private Sub pickDebelina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickDebelina.Click
        Dim dlg As New pickDebeline
        ' The picker offers the panel's own thickness list, and the chosen index comes back as Id.
        dlg.DebelineIzbira = ts.debeline
        dlg.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshDebelinaCallBackFn)

        dlg.DebelinaIn = txtDebelina.MyText
        dlg.Location = IzracunjaPozicijoZaPick(txtDebelina)
        dlg.Width = txtDebelina.Width
        dlg.Show()
    End Sub

    Private Sub RefreshDebelinaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        Dim ci As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        Dim myDecimalSeparator As String = ci.NumberFormat.NumberDecimalSeparator
        ' List entries use "." as the decimal point, so it is swapped for the current culture's
        ' separator before CDbl; for example "80.5" becomes 8.05 on the internal scale.
        tpSlojIzolacija.debelina = CDbl(ts.debeline(Id).Replace(".", myDecimalSeparator)) / 10
        txtDebelina.MyText = naziv
    End Sub
#End Region

#Region "Material - pločevina zunanja"
    Private Sub pickPlocevinaZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPlocevinaZ.Click
        Dim dlg As New pickMat
        dlg.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshPlocevinaZCallBackFn)
        dlg.parControl = Me
        dlg.IdMaterialIn = tpSlojPlocevinaZ.idMaterial
        dlg.IdSkupinaMat = tpSlojPlocevinaZ.idSkupinaMat
        dlg.IdVrstaMat = tpSlojPlocevinaZ.idVrstaMat
        dlg.Location = IzracunjaPozicijoZaPick(txtPlocevinaZ)
        dlg.Width = txtPlocevinaZ.Width
        dlg.Show()
    End Sub

    ''' <summary>
    ''' Mirrors the inner sheet callback for the outer sheet layer.
    ''' </summary>
    Private Sub RefreshPlocevinaZCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        tpSlojPlocevinaZ.idMaterial = Id
        tpSlojPlocevinaZ.Material = naziv
        tpSlojPlocevinaZ.PolniNovoDebelino()
        txtPlocevinaZ.MyText = naziv
    End Sub
#End Region

#Region "Izris ob spremembi izolacije"
    Private Sub txtIzolacija_ValueChanged(sender As cTextBox) Handles txtIzolacija.ValueChanged
        ' Shows the current insulation layer's lambda with one to four decimals, for example
        ' 0.0375, using the current culture's separator.
        txtIzolacijaDsp.MyText = String.Format("Mineralna volna (λ= {0:#0.0###} W/mK)", tpSlojIzolacija.Lambda)

    End Sub
#End Region



End Class
