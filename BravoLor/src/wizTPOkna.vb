' Runs a selection dialog in two stages. LoadImages fills a flow panel with one picture button per
' row returned by DorvinoPaneli. Clicking a button deserializes that row's settings XML into
' either a DorvinoPanel or a DorvinoOkno. For an okno, the user then completes core type,
' dimension and transmittance through pickDebeline popups, whose callbacks update the pid fields.
' btnNaprej_Click checks these fields, writes them back to tso, and derives idTipOkna and
' delezZasteklitve before closing with OK. If IzbranoOkno is assigned before the form loads, the
' load handler opens in edit mode for that window.
Imports System.IO
Imports System.Xml.Serialization
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools

Public Class wizTPOkna
    Public selectedGenCodes As String = ""
    ''' <summary>
    ''' Holds the TabIndex of the clicked button, which LoadImages sets to the row's idTP; ranges
    ''' 200-299 and 501-504 select different paths.
    ''' </summary>
    Public selectedType As Integer = 0
    ''' <summary>
    ''' Shared with nalozeneSlike; the disposal handler skips this image so callers can still use it
    ''' after the form is gone.
    ''' </summary>
    Public selectedImage As Image
    Public returnType As DorvinoPaneli.eVrstaPanelov
    Public calledFromWindow As Boolean = True
    Dim htPropustnost As Hashtable
    ''' <summary>
    ''' The pid fields use -1 to mean "not chosen yet"; btnNaprej_Click and pickPropustnost_Click
    ''' test for that value.
    ''' </summary>
    Dim pidVrstePanela As Integer = -1
    Dim pidDimenzija As Integer = -1
    Dim pidPropustnost As Integer = -1
    Dim pidVrstaOkvirja As Integer = -1
    Dim pidVrstaStekla As Integer = -1
    Dim tp As DorvinoPaneli
    Public tip As DorvinoPaneli.eVrstaPanelov = DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA
    Public idTipOkna As Integer = 0
    ''' <summary>
    ''' Keeps its 0.7 default unless an okno selection is confirmed, which replaces it with a
    ''' computed share.
    ''' </summary>
    Public delezZasteklitve As Double = 0.7
    Dim ts As DorvinoPanel     ' izbrani panel
    Dim tso As DorvinoOkno     ' mogoce je izbrano okno
    ''' <summary>
    ''' Every bitmap created in LoadImages is recorded here so the Disposed handler can release it.
    ''' </summary>
    Dim nalozeneSlike As New System.Collections.Generic.List(Of Image)

    Public ReadOnly Property IzbraniPanel() As DorvinoPanel
        Get
            Return ts
        End Get
    End Property
    Public Property IzbranoOkno() As DorvinoOkno
        Get
            Return tso
        End Get
        Set(ByVal value As DorvinoOkno)
            tso = value
        End Set
    End Property

    Private Sub btns_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.btnNaprej.Enabled = True
        ' posodobi vsebino na formi
        If pnlOpis.Visible Then
            pnlOpis.Visible = False
        End If

        ' Tag is the anonymous object built in LoadImages, so Nastavitve and Naziv are read
        ' late-bound.
        Dim btnThis As ButtonAdv = CType(sender, ButtonAdv)
        selectedGenCodes = btnThis.Tag.Nastavitve
        selectedType = btnThis.TabIndex
        selectedImage = btnThis.BackgroundImage

        ' ali izbrano okno ali panel (ti rabijo odklep - COMPONENTS)
        If ((selectedType >= 200) And (selectedType <= 299)) Then
            Me.pnlInput.Visible = False
            Me.pnlOpozorilo.Visible = True
            Dim r1 As StringReader = New StringReader(selectedGenCodes)
            Dim xs As XmlSerializer = New XmlSerializer(GetType(DorvinoPanel))
            ts = CType(xs.Deserialize(r1), DorvinoPanel)

            ts.InitExtra(selectedType, btnThis.Tag.Naziv)
            returnType = CType(DorvinoPaneli.eVrstaPanelov.QBISSAIR, DorvinoPaneli.eVrstaPanelov)
        Else
            Me.pnlInput.Visible = True
            Me.pnlOpozorilo.Visible = False
            If ((selectedType = 501) OrElse (selectedType = 503)) Then
                Me.lblOpozoriloTransparentni.Text = "Izbrani element je prozoren, zato bo shranjen med elemente zasteklitev in vrat."
            Else
                Me.lblOpozoriloTransparentni.Text = "Izbrani element je prosojen, zato bo shranjen med elemente zasteklitev in vrat."
            End If
            Dim r1 As StringReader = New StringReader(selectedGenCodes)
            Dim xs3 As XmlSerializer = New XmlSerializer(GetType(DorvinoOkno))
            tso = CType(xs3.Deserialize(r1), DorvinoOkno)
            tso.InitExtra(selectedType)

            ' končana konverzija
            pidVrstePanela = tso.idVrstePanela
            pidDimenzija = tso.idDimenzija
            pidPropustnost = tso.idPropustnost
            Me.txtVrstaPanela.MyText = tso.VrstePanela
            Me.txtDimnezija.MyText = tso.Dimenzija
            Me.txtPropustnost.MyText = tso.Propustnost
            Me.txtVisina.MyText = CStr(tso.visina)
            Me.txtSirina.MyText = CStr(tso.sirina)
            returnType = CType(DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA, DorvinoPaneli.eVrstaPanelov)
        End If
    End Sub

    Private Sub btnNaprej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        ' Only okno selections are validated; a panel selection goes straight to OK with ts
        ' already filled.
        If returnType = DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA Then
            If pidVrstePanela = -1 Then
                MsgBox("Določite izolativno jedro!", MsgBoxStyle.Information, My.Application.Info.ProductName)
                Exit Sub
            Else
                tso.idVrstePanela = pidVrstePanela
                tso.VrstePanela = Me.txtVrstaPanela.MyText
            End If

            If txtVisina.MyText = "" Then
                MsgBox("Določite višino elementa!", MsgBoxStyle.Information, My.Application.Info.ProductName)
                Exit Sub
            Else
                tso.visina = CDbl(txtVisina.MyText)
            End If
            If txtSirina.MyText = "" Then
                MsgBox("Določite širino elementa!", MsgBoxStyle.Information, My.Application.Info.ProductName)
                Exit Sub
            Else
                tso.sirina = CDbl(txtSirina.MyText)
            End If

            tso.idDimenzija = pidDimenzija
            tso.Dimenzija = Me.txtDimnezija.MyText
            If pidPropustnost = -1 Then
                MsgBox("Določite propustnost sončne energije!", MsgBoxStyle.Information, My.Application.Info.ProductName)
                Exit Sub
            Else
                tso.idPropustnost = pidPropustnost
                tso.Propustnost = Me.txtPropustnost.MyText
            End If
            ' set idVrstaOkvirja in idVrstaStekla
            Select Case selectedType
                ' 2 kom, odpiranje med kosi
                Case 501
                    pidVrstaOkvirja = 0
                    pidVrstaStekla = 1
                    ' 2 kom, odpiranje na levo možnost ni
                Case 502
                    pidVrstaOkvirja = 0
                    pidVrstaStekla = 2
                    ' 1 kom, odpiranje med kosi
                Case 503
                    pidVrstaOkvirja = 1
                    pidVrstaStekla = 1
                    ' 1 kom, odpiranje na levo možnost ni
                Case 504
                    pidVrstaOkvirja = 1
                    pidVrstaStekla = 2
            End Select

            Dim tip As New TipiOkno()
            ' Each id is formatted as a plain integer and the results are concatenated, so glass
            ' 1, core 2, frame 0 and transmittance 1 give "1201", which is parsed to 1201 for the
            ' lookup.
            Dim tipId As String = String.Format("{0:0}{1:0}{2:0}{3:0}", pidVrstaStekla, pidVrstePanela, pidVrstaOkvirja, pidPropustnost)
            idTipOkna = tip.PridobiPoPrioriteti(CInt(tipId))

            'delez zasteklitve izracun samodejno
            Dim visina As Double = CDbl(txtVisina.MyText)
            Dim sirina As Double = CDbl(txtSirina.MyText)
            Dim povrsina As Double = (visina + 0.02) * (sirina + 0.02)
            delezZasteklitve = Math.Round((((visina - 2 * DorvinoOkno.letevV) * (sirina - 2 * DorvinoOkno.letevH)) / povrsina), 3)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        Me.Close()
    End Sub
    Private Sub LoadImages()
        ' Loads the rows for the current tip; each row becomes one button whose TabIndex is idTP
        ' and whose Tag carries Naziv and the settings XML (empty when the column is DBNull).
        tp = New DorvinoPaneli
        tp.Vrsta = tip
        tp.Pridobi()

        ' počisti FlowLayout
        Me.pnlSelectImages.Controls.Clear()
        For i As Integer = 0 To tp.Rows.Count - 1
            Dim bt As New ButtonAdv
            With bt
                .Appearance = ButtonAppearance.Metro
                .BackColor = System.Drawing.Color.White
                .Name = String.Format("btn{0}", i)

                .Size = New System.Drawing.Size(258, 258)
                .TabIndex = tp.Rows(i)("idTP")
                .Tag = New With {.Naziv = tp.Rows(i)("Naziv"), .Nastavitve = IIf(IsDBNull(tp.Rows(i)("Nastavitve")), "", tp.Rows(i)("Nastavitve"))}
                ' The file image is copied into a new Bitmap and then disposed, so the file handle
                ' is released and only the copy stays on the button. PotSlika is appended to "."
                ' and resolved against the current directory.
                Using slika As Image = System.Drawing.Image.FromFile("." + tp.Rows(i)("PotSlika"))
                    .BackgroundImage = New Bitmap(slika)
                End Using
                nalozeneSlike.Add(.BackgroundImage)
                .BackgroundImageLayout = ImageLayout.Center

                ' dodaj event handlerja
                AddHandler .Click, AddressOf Me.btns_Click

            End With
            Me.pnlSelectImages.Controls.Add(bt)
        Next i
    End Sub

    Private Sub wizTPOkna_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        For Each slika As Image In nalozeneSlike
            ' Disposes every loaded bitmap except the selected one, then clears the list so no
            ' image is disposed twice.
            If slika IsNot selectedImage Then slika.Dispose()
        Next
        nalozeneSlike.Clear()
    End Sub
    ''' <summary>
    ''' Wraps text at word boundaries. Strings of 80 characters or fewer are returned unchanged.
    ''' Otherwise words are added with a trailing space, and once a line passes 75 characters it is
    ''' closed with a CRLF.
    ''' </summary>
    Friend Function SplitToolTip(ByVal strOrig As String) As String
        Dim strDelimiter As String = " "                ' find space
        Dim strReplaceDelimiter As String = vbCrLf      ' What to put in the place of a space

        Dim objWords() As String                        ' Array of separate words
        Dim strCurrentLine As String = ""               ' Build a line of words
        Dim strWord As String                           ' Each word in objWords()
        Dim strResult As String = ""                    ' final result string

        ' if the total length of the string is less than the
        ' margin, then return the string
        If (strOrig.Length <= 80) Then
            Return strOrig
        End If

        ' split the string the words are delimited by a space            
        objWords = strOrig.Split(strDelimiter)

        ' For each word in the string, add the word to the current
        ' line.  When the next word would put the length of the 
        ' current line over the margin, then add the line to
        ' the final string and continue.
        For Each strWord In objWords
            strCurrentLine = strCurrentLine & strWord & strDelimiter
            ' if the next word will make the line longer than margin...
            If Len(strCurrentLine) > 75 Then
                ' add the current line to the result and reset the curr_line
                strResult = strResult & strCurrentLine & strReplaceDelimiter
                ' reset the current line
                strCurrentLine = ""
            End If
        Next
        ' A short last line stays on the previous line
        If Len(strCurrentLine) < 8 Then
            strResult = strResult.Substring(0, strResult.Length - 2)
        End If
        strResult = strResult & strCurrentLine
        ' return the wrapped string
        Return strResult
    End Function
    Private Sub wizOg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Name: Izbira tipa panela za vsako pozicijo
        ' v bistvu le izbira iz vnaprej opredeljenega seznama tipov
        Me.btnNaprej.Enabled = False
        Me.Text = "Izbira " + "Qbiss Air" + " elementa"
        Me.pnlslika.BackgroundImage = My.Resources.Qbiss_Air_Logo
        Me.lblOpis.Text = My.Resources.TP_QAIR_K
        Me.pnlOpis.Visible = True
        Me.pnlInput.Visible = False
        Me.pnlOpozorilo.Visible = False
        ' The transparency warning label is shown only when the form was not opened from a window.
        Me.lblOpozoriloTransparentni.Visible = Not calledFromWindow

        ' hashtable propustnost za transparentne panele
        htPropustnost = New Hashtable
        htPropustnost("0") = TipiOkno.pPropustnost3
        htPropustnost("1") = TipiOkno.pPropustnost5
        htPropustnost("2") = TipiOkno.pPropustnost6

        LoadImages()
        ' FLOW LAYOUT
        Me.pnlSelectImages.Select()

        ' pri urejanju
        If Not tso Is Nothing Then
            Me.pnlOpozorilo.Visible = False
            Me.pnlInput.Visible = True
            If pnlOpis.Visible Then pnlOpis.Visible = False
            ' poisci TP s selectedType, fokus naj bo tam
            For i As Integer = 0 To Me.pnlSelectImages.Controls.Count - 1
                If (Me.pnlSelectImages.Controls(i).TabIndex = tso.id) Then
                    Me.pnlSelectImages.Controls(i).Select()
                End If
            Next
            ' V bistvu se enako, kot zgoraj
            selectedType = tso.id
            tso.InitExtra(selectedType)

            ' končana konverzija
            pidVrstePanela = tso.idVrstePanela
            pidDimenzija = tso.idDimenzija
            pidPropustnost = tso.idPropustnost
            Me.txtVrstaPanela.MyText = tso.VrstePanela
            Me.txtDimnezija.MyText = tso.Dimenzija
            Me.txtPropustnost.MyText = tso.Propustnost
            Me.txtVisina.MyText = CStr(tso.visina)
            Me.txtSirina.MyText = CStr(tso.sirina)
            returnType = CType(DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA, DorvinoPaneli.eVrstaPanelov)
        End If

    End Sub
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Converts the text box position from its parent's client coordinates to screen
        ' coordinates, then moves down by its height so the popup opens just below the box.
        Dim ptLocation As Point = txt.Parent.PointToScreen(txt.Location)
        ptLocation.Offset(0, txt.Height)
        Return ptLocation
    End Function

#Region "DIMENZIJE"
    Private Sub pickVelikost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVelikost.Click
        ' The popup is shown modelessly; the chosen id and name arrive later through the
        ' RefreshPodatki callback.
        Dim pd As New pickDebeline

        pd.DebelineIzbira = TipiOkno.pDimenzije
        pd.RefreshPodatki = AddressOf RefreshDimenzijeCallBackFn
        pd.DebelinaIn = txtDimnezija.MyText
        pd.Location = IzracunjaPozicijoZaPick(txtDimnezija)
        pd.Width = txtDimnezija.Width

        pd.Show()
    End Sub
    Private Sub RefreshDimenzijeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        pidDimenzija = Id
        txtDimnezija.MyText = naziv
        PreracunajDimnezije()
    End Sub
    ''' <summary>
    ''' Ids 0-8 are fixed sizes (heights 4, 3, 1.5 combined with widths 1.5, 1.25, 1) and leave both
    ''' boxes read-only; id 9 unlocks them for manual entry. Any other id makes the boxes read-only
    ''' and keeps their current text.
    ''' </summary>
    Sub PreracunajDimnezije()
        txtVisina.MyReadOnly = True
        txtSirina.MyReadOnly = True
        Select Case Me.pidDimenzija
            Case 0
                Me.txtVisina.MyText = CStr(4)
                Me.txtSirina.MyText = CStr(1.5)
            Case 1
                Me.txtVisina.MyText = CStr(3)
                Me.txtSirina.MyText = CStr(1.5)
            Case 2
                Me.txtVisina.MyText = CStr(1.5)
                Me.txtSirina.MyText = CStr(1.5)
            Case 3
                Me.txtVisina.MyText = CStr(4)
                Me.txtSirina.MyText = CStr(1.25)
            Case 4
                Me.txtVisina.MyText = CStr(3)
                Me.txtSirina.MyText = CStr(1.25)
            Case 5
                Me.txtVisina.MyText = CStr(1.5)
                Me.txtSirina.MyText = CStr(1.25)
            Case 6
                Me.txtVisina.MyText = CStr(4)
                Me.txtSirina.MyText = CStr(1)
            Case 7
                Me.txtVisina.MyText = CStr(3)
                Me.txtSirina.MyText = CStr(1)
            Case 8
                Me.txtVisina.MyText = CStr(1.5)
                Me.txtSirina.MyText = CStr(1)
            Case 9
                Me.txtVisina.MyReadOnly = False
                Me.txtSirina.MyReadOnly = False
        End Select
    End Sub
#End Region

#Region "PROPUSTNOST ZASTEKLITVE"
    Private Sub pickPropustnost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPropustnost.Click

        ' The transmittance list depends on the chosen core, so the popup cannot open before
        ' pidVrstePanela is set.
        If pidVrstePanela = -1 Then
            MsgBox("Najprej izberite izolativno jedro!", MsgBoxStyle.Information, My.Application.Info.ProductName)
            Exit Sub
        Else
            Dim pd As New pickDebeline
            pd.DebelineIzbira = CType(htPropustnost(CStr(Me.pidVrstePanela)), String())
            pd.RefreshPodatki = AddressOf RefreshPropustnostCallBackFn       ' callBack
            pd.DebelinaIn = Me.txtPropustnost.MyText
            pd.Location = IzracunjaPozicijoZaPick(txtPropustnost)
            pd.Width = txtPropustnost.Width
            pd.Show()
        End If
    End Sub
    Private Sub RefreshPropustnostCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        Me.pidPropustnost = Id
        Me.txtPropustnost.MyText = naziv
    End Sub
#End Region

#Region "VRSTA PANELA"
    Private Sub pickVrstaPanela_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaPanela.Click
        Dim pd As New pickDebeline

        pd.DebelineIzbira = TipiOkno.pVrstePanelov
        pd.RefreshPodatki = AddressOf RefreshVrstaPanelaCallBackFn
        pd.DebelinaIn = Me.txtVrstaPanela.MyText
        pd.Location = IzracunjaPozicijoZaPick(txtVrstaPanela)
        pd.Width = txtVrstaPanela.Width

        pd.Show()
    End Sub
    Private Sub RefreshVrstaPanelaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Choosing a different core clears any transmittance already chosen, because that value
        ' came from the previous core's list in htPropustnost.
        If Id <> pidVrstePanela Then
            pidVrstePanela = Id
            txtVrstaPanela.MyText = naziv
            If pidPropustnost > -1 Then
                pidPropustnost = -1
                txtPropustnost.MyText = ""
            End If
        End If
    End Sub
#End Region

End Class
