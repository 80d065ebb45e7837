Imports C1.Win.C1FlexGrid

Partial Public Class cKonstrukcija
    Inherits System.Windows.Forms.UserControl

#Region "Lastnosti"
    ''' <summary>
    ''' The zone's name; assigning it (pickCone does, after changing izbranaCona) reloads the list.
    ''' </summary>
    Public Property Cona() As String
        Get
            Return pCona
        End Get
        Set(ByVal value As String)
            ' The name is stored before the list is rebuilt because PrikaziKonstrukcije exits
            ' early on an empty pCona; assigning an empty name therefore leaves the shown list
            ' unchanged.
            pCona = value
            PrikaziKonstrukcije()
        End Set
    End Property

    ''' <summary>
    ''' Setting the kind only relabels the header and toggles the panel menu items; the list itself
    ''' is rebuilt only when Cona is assigned or PrikaziKonstrukcije is called.
    ''' </summary>
    Public Property VrstaKonstrukcije() As eVrstaKonstrukcije
        Get
            Return pVrstaKonstrukcije
        End Get
        Set(ByVal value As eVrstaKonstrukcije)
            ' Stored first because NazivVrste reads the field, not the incoming value.
            pVrstaKonstrukcije = value
            lblKonstrukcija.LabelText = NazivVrste()
            ' Manufacturer panels are facade and roof elements.
            Dim ovoj As Boolean = value = eVrstaKonstrukcije.Zunanje OrElse value = eVrstaKonstrukcije.Strehe
            mnuQOne.Visible = ovoj
            mnuQAir.Visible = ovoj
            mnuTTerm.Visible = ovoj
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Header text for the current kind; Nedolocena and any kind not listed give an empty header.
    ''' </summary>
    Private Function NazivVrste() As String
        Select Case pVrstaKonstrukcije
            Case eVrstaKonstrukcije.Zunanje
                Return "Zunanje konstrukcije"
            Case eVrstaKonstrukcije.Strehe
                Return "Strehe"
            Case eVrstaKonstrukcije.Notranje
                Return "Notranje konstrukcije"
            Case eVrstaKonstrukcije.PredeleniZid
                Return "Predelni zid"
            Case eVrstaKonstrukcije.ZunanjiOvojNeogrevanegaProstora
                Return "Zunanji ovoj neogrevanega prostora"
            Case Else
                Return ""
        End Select
    End Function

#Region "Seznam konstrukcij"
    ''' <summary>
    ''' Takes the zone name from the shared selected zone row and rebuilds once, writing pCona
    ''' directly so the Cona setter does not trigger a second rebuild; with no selected zone nothing
    ''' changes.
    ''' </summary>
    Public Sub LoadIzbranaCona()
        If skupni.izbranaCona IsNot Nothing Then
            pCona = skupni.izbranaCona.Item("Cona")
            Me.PrikaziKonstrukcije()
        End If
    End Sub

    Private Sub cKonstrukcija_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIzbranaCona()
    End Sub

    ''' <summary>
    ''' A kind left Nedolocena (pickCone resets it when switching between a heated and an unheated
    ''' zone) hides the list until the host sets the kind again.
    ''' </summary>
    Public Sub PrikaziKonstrukcije()
        ' The title bar is switched before any early exit, so it changes even when no zone is
        ' chosen.
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.ConaPick
        ' Without a selected zone or a zone name there is nothing to list, and the list and panels
        ' keep their previous state.
        If izbranaCona Is Nothing OrElse pCona = "" Then Exit Sub
        If pVrstaKonstrukcije = eVrstaKonstrukcije.Nedolocena Then
            SkrijSeznam()
            Exit Sub
        End If

        ' A rebuilt list starts with no selection, so the content panel stays hidden until
        ' AfterSelChange picks a row.
        selectedData = False
        SkrijPrikaziVsebino()

        ' The Konstrukcije source is created once and afterwards only repointed at the current
        ' project, zone and kind, so the grid always binds to the same object.
        If konstrukcije Is Nothing Then
            konstrukcije = New Konstrukcije(izbraniProjekt, izbranaCona, pVrstaKonstrukcije)
        Else
            konstrukcije.Projekt = izbraniProjekt
            konstrukcije.Cona = izbranaCona
            konstrukcije.VrstaKonstrukcije = pVrstaKonstrukcije
        End If

        ' Binding and formatting move the selection; AfterSelChange is kept quiet meanwhile.
        pgridEventEnabled = False
        ' Rows are fetched before binding, so the grid shows the current zone and kind.
        konstrukcije.Pridobi()
        gridKonstrukcije.DataSource = konstrukcije
        formatiranjeSeznamaKonstrukcij()
        pgridEventEnabled = True

        ' Clearing k makes PolniPodatkeOKonstrukciji blank the detail fields, and AfterSort then
        ' has no construction to look up again.
        k = Nothing
        PolniPodatkeOKonstrukciji()
        PrikaziSeznam()
    End Sub

    ''' <summary>
    ''' Used for the Nedolocena kind: the header, grid and every action button are hidden.
    ''' </summary>
    Private Sub SkrijSeznam()
        pnlPodatki.Visible = False
        lblKonstrukcija.LabelText = ""
        gridKonstrukcije.Visible = False
        btnNov.Visible = False
        SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' Ends with the selection-dependent buttons hidden, since a freshly built list has no selected
    ''' row.
    ''' </summary>
    Private Sub PrikaziSeznam()
        pnlPodatki.Visible = True
        lblKonstrukcija.LabelText = NazivVrste()
        gridKonstrukcije.Visible = True
        btnNov.Visible = True
        SkrijPrikaziGumbe(False)
    End Sub

    Private Sub formatiranjeSeznamaKonstrukcij()
        ' Status "1" shows imList.Images(1), "2" imList.Images(2).
        If imgStatus Is Nothing Then
            ' Built once and reused across reloads; the keys are image indexes as strings,
            ' matching the text of the status cells.
            imgStatus = New System.Collections.Hashtable
            For i As Int16 = 0 To imList.Images.Count - 1
                imgStatus.Add(CStr(i), imList.Images(i))
            Next
        End If

        With gridKonstrukcije
            ' Drawing is suspended during layout so the grid repaints once, at the end.
            .Redraw = False
            .Rows(0).HeightDisplay = 30
            ' Column 0 holds the construction id that AfterSelChange reads and AfterSort searches,
            ' so it is hidden rather than dropped.
            .Cols(0).Visible = False
            .Cols(1).Width = 135
            .Cols(2).Width = 65
            .Cols(2).Caption = "U" & vbLf & "(W/m²K)"
            .Cols(2).Format = "#0.000"
            .Cols(2).TextAlign = TextAlignEnum.CenterCenter
            .Cols(2).TextAlignFixed = TextAlignEnum.CenterCenter

            .Cols(3).Width = 64
            .Cols(3).Caption = "Površina" & vbLf & "(m²)"
            .Cols(3).TextAlign = TextAlignEnum.CenterCenter
            .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter

            .Cols(4).Caption = ""
            .Cols(4).Width = 20
            .Cols(4).ImageMap = imgStatus
            .Cols(4).ImageAlign = ImageAlignEnum.CenterCenter
            .Cols(4).ImageAndText = False
            .Redraw = True

            ' Clears the selection; this runs while pgridEventEnabled is False, so AfterSelChange
            ' does not load a construction.
            .Select(-1, 1, True)
        End With
    End Sub

    Private Sub FormatiranjeSeznamaSlojev()
        With gridSloji
            .Redraw = False

            ' Column 0 carries the layer id searched by FindRow after adding or moving a layer.
            .Cols(0).Visible = False
            .Cols(1).Visible = False

            .Cols(2).Width = 200
            .Cols(2).Caption = "Material"

            .Cols(3).Width = 74
            .Cols(3).Caption = "Debelina (cm)"
            .Cols(3).TextAlign = TextAlignEnum.CenterCenter
            .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter

            ' One font object serves the header cells of all four property columns set in the loop
            ' below.
            Dim font As New Drawing.Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Cols(4).Width = 60
            .Cols(4).Caption = "λ (W/mK)"
            .Cols(5).Width = 52
            .Cols(5).Caption = "µ"
            .Cols(6).Width = 54
            .Cols(6).Caption = "ρ (kg/m³)"
            .Cols(14).Width = 40
            .Cols(14).Caption = "sd (m)"
            .Cols(14).Format = "#0.00"
            For Each i As Integer In New Integer() {4, 5, 6, 14}
                .Cols(i).StyleFixedNew.Font = font
                .Cols(i).TextAlign = TextAlignEnum.CenterCenter
                .Cols(i).TextAlignFixed = TextAlignEnum.CenterCenter
            Next
            ' Columns 7 to 13 and 15 (qb) of Sloji are not shown.
            For i As Int16 = 7 To 13
                .Cols(i).Visible = False
            Next
            .Cols(15).Visible = False

            .Redraw = True
            ' Runs while pgridEventSlojiEnabled is False, so clearing the selection loads no layer
            ' into the input fields.
            .Select(-1, 1, True)
        End With
    End Sub

    Private Sub gridKonstrukcije_AfterSelChange(ByVal sender As Object, ByVal e As RangeEventArgs) Handles gridKonstrukcije.AfterSelChange
        ' Ignored while PrikaziKonstrukcije rebinds the grid; otherwise each row change loads that
        ' construction by the id in column 0.
        If pgridEventEnabled Then
            ' Row 0 is the header row and -1 no selection.
            If gridKonstrukcije.RowSel > 0 Then
                ' The content panel is shown only on the first selection after a rebuild, not on
                ' every row change.
                If selectedData = False Then
                    selectedData = True
                    SkrijPrikaziVsebino()
                End If
                Try
                    k = New Konstrukcija(izbraniProjekt, izbranaCona, CInt(gridKonstrukcije.Rows(gridKonstrukcije.RowSel).Item(0)))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                PolniPodatkeOKonstrukciji()
                If btnUredi.Visible = False Then
                    Me.SkrijPrikaziGumbe(True)
                End If
            Else
                ' The flag is cleared but SkrijPrikaziVsebino is not called, so the content panel
                ' stays visible; only the selection buttons are hidden.
                selectedData = False
                If btnUredi.Visible = True Then
                    Me.SkrijPrikaziGumbe(False)
                End If
            End If
        End If
    End Sub

    Private Sub gridKonstrukcije_AfterSort(ByVal sender As Object, ByVal e As SortColEventArgs) Handles gridKonstrukcije.AfterSort
        ' Sorting changes row indexes, so the current construction is found again by its id.
        If Me.k Is Nothing Then Exit Sub
        ' Looks for a full match of the id text in column 0 from row 0, so id 42 does not match a
        ' row holding 142.
        Dim row As Integer = gridKonstrukcije.FindRow(CStr(Me.k.Id), 0, 0, False, True, False)
        gridKonstrukcije.Select(row, 1, False)
    End Sub

    Private Sub gridKonstrukcije_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridKonstrukcije.DoubleClick
        ' The action buttons are hidden during an edit, so a double-click does not restart it.
        If gridKonstrukcije.RowSel > 0 AndAlso btnUredi.Visible Then
            btnUredi_Click(btnUredi, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Edit, delete and analysis need a selected construction, so they are shown and hidden
    ''' together.
    ''' </summary>
    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
    End Sub

    Private Sub SkrijPrikaziVsebino()
        pnlVsebina.Visible = selectedData
    End Sub

    ''' <summary>
    ''' Action buttons give way to Potrdi and Prekliči while a construction is entered.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub Navigator(ByVal omogoci As Boolean)
        gridKonstrukcije.Enabled = omogoci
        ' Locks the list and the host's left panel so neither another construction nor another
        ' zone can be chosen mid-edit; the control must sit two container levels below an Osnovni,
        ' or the cast throws.
        Dim par As Osnovni = Me.Parent.Parent
        par.pnlLeft.Enabled = omogoci
    End Sub
#End Region

#Region "Prikaz konstrukcije"
    Private Sub PolniPodatkeOKonstrukciji()
        ' A construction is shown only when it loaded (Valid) or is a new one; anything else
        ' blanks every field and hides the layer group.
        If k IsNot Nothing AndAlso (k.Valid OrElse k.Nova) Then
            txtTip.MyText = k("TipKonstrukcije")
            txtNaziv.MyText = k("Naziv")
            ' A new construction with area 0 shows an empty box, so 0 is not presented as an
            ' entered value.
            txtPovrsina.MyText = IIf(k.Nova AndAlso k("Povrsina") = 0, "", k("Povrsina"))
            txtSmer.MyText = IIf(IsDBNull(k("Smer")), "", k("Smer"))
            txtPovezanaCona.MyText = k("PovezanaCona")
            ' Optional fields are shown or hidden before the layers are bound, so the pickers
            ' follow the current type.
            PrikaziPoOpcijah()

            ' Layer events are off while binding so no layer is loaded into the input fields.
            pgridEventSlojiEnabled = False
            gridSloji.DataSource = k.Sloji.DefaultView
            FormatiranjeSeznamaSlojev()
            pgridEventSlojiEnabled = True
            gbSloji.Visible = True

            ' Udov is the type's limit value and Ucalc the computed one; IzpisU leaves either
            ' label empty when the value is not numeric.
            lblUmax.Text = IzpisU(k("Udov"))
            lblU.Text = IzpisU(k("Ucalc"))
            PrikaziPanel()
        Else
            txtTip.MyText = ""
            txtNaziv.MyText = ""
            txtPovrsina.MyText = ""
            txtSmer.MyText = ""
            txtPovezanaCona.MyText = ""
            gbSloji.Visible = False
            lblUmax.Text = ""
            lblU.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The type's Opcije (TipKonstrukcije.Opcije flags) decide the extra fields: Smer for
    ''' DolocitevSmeri, the bordering zone for MejiNaCono, the indoor temperature and humidity
    ''' for Kalkulacije.
    ''' </summary>
    Private Sub PrikaziPoOpcijah()
        Dim opcije As Integer = 0
        ' A missing or non-numeric Opcije counts as 0, which hides all three optional fields.
        If k IsNot Nothing AndAlso IsNumeric(k("Opcije")) Then opcije = CInt(k("Opcije"))

        Dim smer As Boolean = (opcije And TipKonstrukcije.Opcije.DolocitevSmeri) <> 0
        lblSmer.Visible = smer
        txtSmer.Visible = smer

        Dim cona As Boolean = (opcije And TipKonstrukcije.Opcije.MejiNaCono) <> 0
        lblPovezanaCona.Visible = cona
        txtPovezanaCona.Visible = cona

        lblTempVlaznost.Visible = (opcije And TipKonstrukcije.Opcije.Kalkulacije) <> 0

        ' Pickers are refreshed after their fields' visibility changes, and only shown in edit
        ' mode.
        pickersVisible(pEditMode)
    End Sub

    ''' <summary>
    ''' lblQbiss names the manufacturer panel whose layers (qb 4, 5 or 6) the construction holds.
    ''' </summary>
    Private Sub PrikaziPanel()
        ' i is an index into the layer view; a negative value means the construction holds no
        ' panel layer.
        Dim i As Integer = k.Sloji.DorvinoPanelSloj
        If i >= 0 Then
            Select Case CInt(k.Sloji.DefaultView(i)("qb"))
                Case 4 : lblQbiss.Text = "Qbiss One"
                Case 5 : lblQbiss.Text = "Qbiss Air"
                Case 6 : lblQbiss.Text = "Trimoterm"
            End Select
        End If
        lblQbiss.Visible = i >= 0
        ' The add-panel button appears only while editing a construction without panel layers, and
        ' only for the facade and roof kinds that show the panel menu items.
        btnDodajDorvino.Visible = pEditMode AndAlso i < 0 AndAlso mnuQOne.Visible
    End Sub

    ''' <summary>A type without a limit (Udov empty) shows no Umax.</summary>
    Private Function IzpisU(ByVal u As Object) As String
        If IsNumeric(u) Then Return formatU(u)
        Return ""
    End Function

    Private Function IzracunjaPozicijoZaPick(ByVal txt As Control) As Drawing.Point
        ' Screen position of the box's bottom-left corner, where the picker opens.
        IzracunjaPozicijoZaPick = txt.Parent.PointToScreen(txt.Location)
        ' Worked example: a box at (100, 50) whose parent's origin is (300, 200) on screen, 20
        ' high, gives (400, 270).
        IzracunjaPozicijoZaPick.Offset(0, txt.Height)
    End Function

    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtTip.Enabled = omogoci
        txtNaziv.Enabled = omogoci
        txtPovrsina.Enabled = omogoci
        txtSmer.Enabled = omogoci
        txtPovezanaCona.Enabled = omogoci
        gbSloji.Enabled = omogoci

        ' pEditMode is set before OmogociGumbeSlojev, pickersVisible and PrikaziPanel run, since
        ' all three read it; action buttons and navigation get the opposite state.
        pEditMode = omogoci
        OmogociGumbeSlojev()
        SkrijGumbeAkcija(Not omogoci)
        Navigator(Not omogoci)
        pickersVisible(omogoci)
        ' PrikaziPanel dereferences k, so it is skipped when no construction is loaded.
        If k IsNot Nothing Then PrikaziPanel()
    End Sub

    ''' <summary>
    ''' Each picker is shown only together with its field, and in front of it.
    ''' </summary>
    Private Sub pickersVisible(ByVal omogoci As Boolean)
        For Each par As Object() In New Object()() { _
            New Object() {pickTip, txtTip}, New Object() {pickSmer, txtSmer}, _
            New Object() {pickConaPovezana, txtPovezanaCona}, New Object() {pickTempVlaznost, lblTempVlaznost}, _
            New Object() {pickSkupinaMat, txtSkupinaMat}, New Object() {pickMatVSkupini, txtMatVSkupini}, _
            New Object() {pickMaterial, txtMaterial}}
            Dim pick As Control = par(0)
            pick.Visible = omogoci AndAlso CType(par(1), Control).Visible
            If pick.Visible Then pick.BringToFront()
        Next
    End Sub

    Private Sub lblTempVlaznost_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTempVlaznost.VisibleChanged
        ' The monthly values are part of the construction, so they are opened only while editing.
        pickTempVlaznost.Visible = lblTempVlaznost.Visible AndAlso pEditMode
    End Sub
#End Region

End Class
