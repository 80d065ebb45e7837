' Lists the hot-water systems of the selected project in one grid and edits the chosen one, plus
' its generators, distribution systems and heat stores, on further tabs. Selecting a row builds a
' fresh entity object and places a matching editor control in the tab page; the new, edit, confirm
' and cancel handlers switch between a browse button set and a confirm/cancel set, and lock the
' other tabs and the parent's navigation while editing. The three linked tabs share one grid, and
' the povezan field decides which entity type every linked handler works on. A wizard can also
' build a system with its linked entities from a code string and step through one dialog per
' entity.
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms

Public Class cSistemTV
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Bound to gridSistemi. Created on the first PrikaziSisteme call and reused afterwards, with
    ''' only its project replaced.
    ''' </summary>
    Dim sistemi As SistemiTV
    Dim pAnalizaStavba As AnalizaStavba
    ''' <summary>
    ''' Set to False around rebinding and programmatic selections so that gridSistemi_AfterSelChange
    ''' does not replace cSistem or rebuild the editor at those moments.
    ''' </summary>
    Dim pgridEventEnabled As Boolean = True
    Dim pgridPovezaniEventEnabled As Boolean = True
    ''' <summary>
    ''' System shown or being created. It is Nothing when the header row is selected. The linked
    ''' tabs read their lists through its GT, RS and HT members.
    ''' </summary>
    Public cSistem As SistemTV
    ''' <summary>
    ''' Row selected before a new system is started, so cancel can return to it. A value of -1
    ''' stands for the header level.
    ''' </summary>
    Dim oldRowSel As Int16
    Dim oldRowSelPovezani As Int16
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' Set to 1 by mnuRocni_Click and to 2 by btnUredi_Click. Confirm and cancel read it to choose
    ''' between reloading the list and updating a single row.
    ''' </summary>
    Dim pNacin As Byte 'nacin: 1-novi, 2-obstojec
    Dim pNacinPovezani As Byte 'nacin: 1-novi, 2-obstojec
    ''' <summary>
    ''' Drives whether the detail panel and the edit, delete and analysis buttons are shown.
    ''' </summary>
    Dim selectedData As Boolean = False
    Dim selectedDataPovezani As Boolean = False
    Dim pTrenutnaConaId As Integer = -1

    ''' <summary>
    ''' Editor controls hosted in the tab pages. A new one is created on every selection change and
    ''' discarded when its tab page is cleared.
    ''' </summary>
    Private WithEvents comSistem As cTVOnly
    Private WithEvents comGT As cGTVOnly
    Private WithEvents comRS As cRSTVOnly
    Private WithEvents comHT As cHTVOnly

    ''' <summary>
    ''' Linked entity currently selected or being created on its tab. It is Nothing when the linked
    ''' grid's header row is selected.
    ''' </summary>
    Public cGT As GeneratorTV
    Public cRS As RazvodniSistemTV
    Public cHT As HranilnikToploteTV

    ''' <summary>
    ''' Type shown in the shared gridPovezani. Each PrikaziGrid method sets it, and it stays NO
    ''' until a linked tab has been opened.
    ''' </summary>
    Private povezan As ePovezan = ePovezan.NO
    Private Enum ePovezan
        NO = 0
        GT = 1
        RS = 2
        HT = 3
    End Enum

    ''' <summary>
    ''' Reloads the system list for skupni.izbraniProjekt and returns to the first tab. Binding runs
    ''' with selection events off. Formatting then selects the header row, so no system is current
    ''' and the action buttons stay hidden until a row is picked.
    ''' </summary>
    Public Sub PrikaziSisteme()
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt
        tabSistem.SelectedIndex = 0
        If sistemi Is Nothing Then
            sistemi = New SistemiTV(skupni.izbraniProjekt)
        Else
            sistemi.Projekt = skupni.izbraniProjekt
        End If
        sistemi.Pridobi()
        pgridEventEnabled = False
        gridSistemi.DataSource = sistemi
        pgridEventEnabled = True
        Call formatiranjeSeznamaSistemovGrid()
        cSistem = Nothing
        Call SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' Shows the detail panel and the edit, delete and analysis buttons only when a system is
    ''' selected.
    ''' </summary>
    Private Sub SkrijPrikaziVsebino()
        If selectedData Then
            pnlForm.Visible = True
        Else
            pnlForm.Visible = False
        End If
        Call SkrijPrikaziGumbe(selectedData)
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
    End Sub

    Private Sub SkrijPrikaziGumbePovezani(ByVal prikazi As Boolean)
        btnUrediPovezani.Visible = prikazi
        btnBrisiPovezani.Visible = prikazi
    End Sub

    ''' <summary>
    ''' Toggles every tab except tabIndex, so the tab being edited stays usable while the rest are
    ''' locked. For example, with four tabs, tabIndex 1 and omogoci False disables tabs 0, 2 and 3.
    ''' </summary>
    Private Sub OmogociTabe(ByVal tabIndex As Integer, ByVal omogoci As Boolean)
        Dim i As Int16

        For i = 0 To tabSistem.TabPages.Count - 1
            If i <> tabIndex Then
                tabSistem.TabPages(i).TabEnabled = omogoci
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides column 0, which holds the id that the selection handler reads through Item(0), and
    ''' widens the name column. Redraw is off during the changes. The final Select(-1, ...) moves
    ''' the selection to the header, so no system is selected.
    ''' </summary>
    Private Sub formatiranjeSeznamaSistemovGrid()
        With gridSistemi
            .Redraw = False
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Redraw = True
            .Select(-1, 1, True)
        End With
    End Sub

    ''' <summary>
    ''' The generator and heat-store lists also hide column 2. In the generator list that column
    ''' receives prioriteta in btnPotrdiPovezani_Click. For distribution systems only the id and
    ''' name columns are set.
    ''' </summary>
    Private Sub formatiranjeSeznamaGridPovezani()
        Select Case povezan
            Case ePovezan.GT
                With gridPovezani
                    .Redraw = False
                    .Cols(0).Visible = False
                    .Cols(1).Width = 170
                    .Cols(2).Visible = False
                    .Redraw = True
                    .Select(-1, 1, True)
                End With
            Case ePovezan.HT
                With gridPovezani
                    .Redraw = False
                    .Cols(0).Visible = False
                    .Cols(1).Width = 170
                    .Cols(2).Visible = False
                    .Redraw = True
                    .Select(-1, 1, True)
                End With
            Case Else
                With gridPovezani
                    .Redraw = False
                    .Cols(0).Visible = False
                    .Cols(1).Width = 170
                    .Redraw = True
                    .Select(-1, 1, True)
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Row 0 is the header, so RowSel &gt; 0 means a data row. A new SistemTV is built from the id
    ''' in hidden column 0, then the editor, buttons, detail panel and heat-store tab visibility are
    ''' refreshed from it.
    ''' </summary>
    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange
        If pgridEventEnabled = False Then Exit Sub

        If gridSistemi.RowSel > 0 Then
            cSistem = New SistemTV(skupni.izbraniProjekt, CInt(gridSistemi.Rows(gridSistemi.RowSel).Item(0)))
            selectedData = True
        Else
            cSistem = Nothing
            selectedData = False
        End If
        Call PolniPodatkeOsistemuGrid()

        Call SkrijGumbeAkcija(True)
        Call SkrijPrikaziVsebino()

        Call SkrijPrikaziHranilnike()
    End Sub

    ''' <summary>
    ''' Shows the button's context menu just below it, offset by the button's height. The menu
    ''' offers manual creation (mnuRocni) and wizard creation (mnuWizard).
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Dim G As Point = btnNov.Location
        G.Offset(0, btnNov.Height)
        btnNov.ContextMenuStrip.Show(pnlButtons, G)
    End Sub

    ''' <summary>
    ''' The tab page is cleared first, so an old editor disappears even when no system is selected.
    ''' Pass editMode True when creating or editing a system.
    ''' </summary>
    Private Sub PolniPodatkeOsistemuGrid(Optional ByVal editMode As Boolean = False)
        tpsistem.Controls.Clear()
        If cSistem Is Nothing Then Exit Sub

        comSistem = New cTVOnly()
        comSistem.cSistem = cSistem
        comSistem.EditMode = editMode
        tpsistem.Controls.Add(comSistem)
    End Sub

    ''' <summary>
    ''' For a new system, the unsaved object is dropped and the previous row is reselected; that
    ''' selection normally runs the selection handler. When the previous row was the header, the
    ''' empty state is set here directly. For an existing system, Pridobi is called before the
    ''' read-only editor is rebuilt. In both cases tabs and navigation are unlocked afterwards.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click

        If pNacin = 1 Then
            cSistem = Nothing
            gridSistemi.Select(oldRowSel, 1, True)
            If oldRowSel = -1 Then 'če izberemo prvi nivo
                selectedData = False
                Call PolniPodatkeOsistemuGrid()
                Call SkrijGumbeAkcija(True)
                Call SkrijPrikaziVsebino()
            End If
        Else
            cSistem.Pridobi()
            Call PolniPodatkeOsistemuGrid()
            Call SkrijGumbeAkcija(True)
        End If
        Call OmogociTabe(0, True)
        Call Navigator(True)
    End Sub

    ''' <summary>
    ''' When the editor's shrani returns False, the handler exits and the control stays in edit
    ''' mode. A new system reloads the list with events off, then selects the last row with events
    ''' on, so the selection handler loads it. An existing system only has the name cell of its
    ''' bound row updated, found by the primary key in hidden column 0. Exceptions are shown in a
    ''' message box, and the edit state is left unchanged.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        Try
            If Not comSistem.shrani() Then Exit Sub
            Call SkrijGumbeAkcija(True)

            Call SkrijPrikaziHranilnike()
            If pNacin = 1 Then
                pgridEventEnabled = False
                sistemi.Pridobi()
                pgridEventEnabled = True
                gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)
            Else
                Dim r As Data.DataRow = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel).Item(0))
                r.Item(1) = cSistem.Item("Naziv")
            End If

            comSistem.EditMode = False
            Call OmogociTabe(0, True)

            Call Navigator(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Makes the current editor editable and marks the session as an edit of an existing system. It
    ''' then swaps to confirm/cancel and locks the grid, the parent's left panel and the other tabs.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        comSistem.EditMode = True
        pNacin = 2
        Call SkrijGumbeAkcija(False)

        Call Navigator(False)

        'onemogocimo tabe
        Call OmogociTabe(0, False)
    End Sub

    ''' <summary>
    ''' The system grid is enabled only on the first tab, and only when omogoci is True. The control
    ''' must sit two levels below an Osnovni form, because its pnlLeft is toggled through
    ''' Parent.Parent.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridSistemi.Enabled = CBool(IIf(tabSistem.SelectedIndex = 0 AndAlso omogoci, 1, 0))
        Dim o As Osnovni = Me.Parent.Parent
        o.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' Also locks or unlocks the linked grid, so a linked entity cannot be switched during its
    ''' edit.
    ''' </summary>
    Private Sub NavigatorPovezani(ByVal omogoci As Boolean)
        Call Navigator(omogoci)
        gridPovezani.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' The browse buttons and the confirm/cancel pair are mutually exclusive: True shows the browse
    ''' set and hides confirm/cancel.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi

        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub SkrijGumbeAkcijaPovezani(ByVal prikazi As Boolean)
        btnNovPovezani.Visible = prikazi
        btnUrediPovezani.Visible = prikazi
        btnBrisiPovezani.Visible = prikazi

        btnPotrdiPovezani.Visible = Not prikazi
        btnPrekliciPovezani.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' If Brisi throws, the message is shown and the grid row is kept. Otherwise the bound row is
    ''' removed by its key and the selection moves to the header, clearing the current system.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        Dim r As Data.DataRow
        If MsgBox("Brisali boste izbrani sistem. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje sistemov") = MsgBoxResult.Yes Then
            Try
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            r = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel).Item(0))
            sistemi.Rows.Remove(r)
            gridSistemi.Select(-1, 1, True)
        End If
    End Sub

    ''' <summary>
    ''' The first tab shows the system buttons, and the other tabs show the linked grid's group box
    ''' instead. Tab indexes map to 1 generators, 2 heat stores and 3 distribution systems, matching
    ''' the indexes passed to OmogociTabe. Each linked tab reads from cSistem, so a system must be
    ''' selected first.
    ''' </summary>
    Private Sub tabSistem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabSistem.SelectedIndexChanged
        If tabSistem.SelectedIndex = 0 Then
            pnlButtons.Visible = True
        Else
            pnlButtons.Visible = False
        End If
        gbGrids.Visible = Not pnlButtons.Visible

        Select Case tabSistem.SelectedIndex
            Case 0 : gridSistemi.Enabled = True
            Case 1 : Call PrikaziGridGT() : gridSistemi.Enabled = False
            Case 2 : Call PrikaziGridHT() : gridSistemi.Enabled = False
            Case 3 : Call PrikaziGridRS() : gridSistemi.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Rebinds the shared grid to the system's generator list with linked events off. After
    ''' formatting, it clears the current generator and its editor and hides the edit and delete
    ''' buttons. Across this control, GT(True) is called where the list must be re-read, and
    ''' GT(False) where the current table is used.
    ''' </summary>
    Private Sub PrikaziGridGT()
        povezan = ePovezan.GT
        Me.gbGrids.Text = "Generatorji tople vode"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.GT(True)
        pgridPovezaniEventEnabled = True
        Call formatiranjeSeznamaGridPovezani()
        cGT = Nothing
        Call PolniPodatkeOGTGrid()
        Call SkrijPrikaziGumbePovezani(False)
    End Sub

    Private Sub PrikaziGridRS()
        povezan = ePovezan.RS
        Me.gbGrids.Text = "Razvodni sistemi"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.RS(True)
        pgridPovezaniEventEnabled = True
        Call formatiranjeSeznamaGridPovezani()
        cRS = Nothing
        Call PolniPodatkeORSGrid()
        Call SkrijPrikaziGumbePovezani(False)
    End Sub

    Private Sub PrikaziGridHT()
        povezan = ePovezan.HT
        Me.gbGrids.Text = "Hranilniki toplote"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.HT(True)
        pgridPovezaniEventEnabled = True
        Call formatiranjeSeznamaGridPovezani()
        cHT = Nothing
        Call PolniPodatkeOHTGrid()
        Call SkrijPrikaziGumbePovezani(False)
    End Sub

    ''' <summary>
    ''' Same pattern as the system grid, chosen by povezan. Row 0 is the header, and the id comes
    ''' from hidden column 0. Each new entity object is built with cSistem as its owner.
    ''' </summary>
    Private Sub gridPovezani_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridPovezani.AfterSelChange
        If pgridPovezaniEventEnabled = False Then Exit Sub
        Select Case povezan
            Case ePovezan.GT
                If gridPovezani.RowSel > 0 Then
                    cGT = New GeneratorTV(cSistem, CInt(gridPovezani.Rows(gridPovezani.RowSel).Item(0)))
                    selectedDataPovezani = True
                Else
                    cGT = Nothing
                    selectedDataPovezani = False
                End If
                Call PolniPodatkeOGTGrid()
                Call SkrijGumbeAkcijaPovezani(True)
                Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
            Case ePovezan.RS
                If gridPovezani.RowSel > 0 Then
                    cRS = New RazvodniSistemTV(cSistem, CInt(gridPovezani.Rows(gridPovezani.RowSel).Item(0)))
                    selectedDataPovezani = True
                Else
                    cRS = Nothing
                    selectedDataPovezani = False
                End If
                Call PolniPodatkeORSGrid()
                Call SkrijGumbeAkcijaPovezani(True)
                Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
            Case ePovezan.HT
                If gridPovezani.RowSel > 0 Then
                    cHT = New HranilnikToploteTV(cSistem, CInt(gridPovezani.Rows(gridPovezani.RowSel).Item(0)))
                    selectedDataPovezani = True
                Else
                    cHT = Nothing
                    selectedDataPovezani = False
                End If
                Call PolniPodatkeOHTGrid()
                Call SkrijGumbeAkcijaPovezani(True)
                Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
        End Select
    End Sub

    ''' <summary>
    ''' As with the system editor, the tab page is cleared even when cGT is Nothing. Pass editMode
    ''' True to open the editor editable.
    ''' </summary>
    Private Sub PolniPodatkeOGTGrid(Optional ByVal editMode As Boolean = False)
        tpGeneratorji.Controls.Clear()
        If cGT Is Nothing Then Exit Sub

        comGT = New cGTVOnly()
        comGT.cGT = cGT
        comGT.EditMode = editMode
        tpGeneratorji.Controls.Add(comGT)
    End Sub

    Private Sub PolniPodatkeORSGrid(Optional ByVal editMode As Boolean = False)
        tpRazvodni.Controls.Clear()
        If cRS Is Nothing Then Exit Sub

        comRS = New cRSTVOnly()
        comRS.cRS = cRS
        comRS.EditMode = editMode
        tpRazvodni.Controls.Add(comRS)
    End Sub

    Private Sub PolniPodatkeOHTGrid(Optional ByVal editMode As Boolean = False)
        tpHranilniki.Controls.Clear()
        If cHT Is Nothing Then Exit Sub

        comHT = New cHTVOnly()
        comHT.cHT = cHT
        comHT.EditMode = editMode
        tpHranilniki.Controls.Add(comHT)
    End Sub

    ''' <summary>
    ''' When the system's TipVnosa is above 0 (the wizard stores its chosen type there), only
    ''' distribution systems may be added. Generators and heat stores come from the wizard.
    ''' </summary>
    Private Sub btnNovPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovPovezani.Click
        If cSistem.TipVnosa > 0 AndAlso Me.povezan <> ePovezan.RS Then
            MsgBox("Dodajanje ni možno zaradi vnosa s čarovnikom!", MsgBoxStyle.Information, "Sistem tople vode")
            Exit Sub
        End If

        Select Case povezan
            Case ePovezan.GT
                NovGT()
            Case ePovezan.RS
                NovRS()
            Case ePovezan.HT
                NovHT()
        End Select
    End Sub

    ''' <summary>
    ''' The previous cGT is kept so it can be restored when the limit is reached. The limit is met
    ''' when generators plus solar collectors equal the system's StGen. A system with StGen 3 that
    ''' has two generators and no solar gets prioriteta "S"; otherwise prioriteta is the generator
    ''' count plus one. For example, StGen 3 with one generator and no solar gives "2".
    ''' </summary>
    Private Sub NovGT()
        oldRowSelPovezani = gridPovezani.RowSel
        Dim prejsnjiGT As GeneratorTV = cGT
        cGT = New GeneratorTV(cSistem, True)
        If cSistem.GT(False).stGen + cSistem.GT(False).stSol = cSistem.Item("StGen") Then
            MsgBox("Vnešeno je že maksimalno število generatorjev!", MsgBoxStyle.Information, "Sistem tople vode")
            cGT = prejsnjiGT
            Exit Sub
        End If

        If cSistem.Item("StGen") = 3 AndAlso cSistem.GT(False).stGen = 2 AndAlso cSistem.GT(False).stSol = 0 Then
            cGT.Item("prioriteta") = "S"
        Else
            cGT.Item("prioriteta") = CStr(cSistem.GT(False).stGen + 1)
        End If

        selectedDataPovezani = True
        Call PolniPodatkeOGTGrid(True)

        Call SkrijPrikaziGumbePovezani(selectedDataPovezani)

        Call OmogociTabe(1, False)

        pNacinPovezani = 1
        Call SkrijGumbeAkcijaPovezani(False)

        Call NavigatorPovezani(False)

        ' Selecting the header with events off leaves the unsaved cGT in place. With events on,
        ' the selection handler would set it to Nothing.
        pgridPovezaniEventEnabled = False
        gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True
    End Sub

    ''' <summary>
    ''' Refuses to start when NeuporabljeneCone returns no zones, and restores the previous cRS in
    ''' that case.
    ''' </summary>
    Private Sub NovRS()
        oldRowSelPovezani = gridPovezani.RowSel
        Dim prejsnjiRS As RazvodniSistemTV = cRS
        cRS = New RazvodniSistemTV(cSistem, True)
        If cRS.NeuporabljeneCone().Length = 0 Then
            MsgBox("Vse cone so že uporabljene")
            cRS = prejsnjiRS
            Exit Sub
        End If

        selectedDataPovezani = True
        Call PolniPodatkeORSGrid(True)

        Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
        Call OmogociTabe(3, False)

        pNacinPovezani = 1
        Call SkrijGumbeAkcijaPovezani(False)

        Call NavigatorPovezani(False)

        pgridPovezaniEventEnabled = False
        gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True
    End Sub

    ''' <summary>
    ''' Unlike generators and distribution systems, no limit is checked before a new heat store is
    ''' created.
    ''' </summary>
    Private Sub NovHT()
        oldRowSelPovezani = gridPovezani.RowSel
        cHT = New HranilnikToploteTV(cSistem, True)

        selectedDataPovezani = True
        Call PolniPodatkeOHTGrid(True)

        Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
        Call OmogociTabe(2, False)

        pNacinPovezani = 1
        Call SkrijGumbeAkcijaPovezani(False)

        Call NavigatorPovezani(False)

        pgridPovezaniEventEnabled = False
        gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True
    End Sub

    ''' <summary>
    ''' Mirrors the system cancel for each linked type. A new entity is dropped and the previous
    ''' linked row reselected; an existing one has Pridobi called before its editor is rebuilt
    ''' read-only. The tab index passed to OmogociTabe must match the type's tab, or the wrong tab
    ''' would stay locked.
    ''' </summary>
    Private Sub btnPrekliciPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrekliciPovezani.Click
        Select Case povezan
            Case ePovezan.GT
                If pNacinPovezani = 1 Then 'novi
                    cGT = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then 'če izberemo prvi nivo
                        selectedDataPovezani = False
                        Call PolniPodatkeOGTGrid()
                        Call SkrijGumbeAkcijaPovezani(True)
                        Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cGT.Pridobi()
                    Call PolniPodatkeOGTGrid()
                    Call SkrijGumbeAkcijaPovezani(True)
                End If
                Call OmogociTabe(1, True)
                Call NavigatorPovezani(True)
            Case ePovezan.RS
                If pNacinPovezani = 1 Then 'novi
                    cRS = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then 'če izberemo prvi nivo
                        selectedDataPovezani = False
                        Call PolniPodatkeORSGrid()
                        Call SkrijGumbeAkcijaPovezani(True)
                        Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cRS.Pridobi()
                    Call PolniPodatkeORSGrid()
                    Call SkrijGumbeAkcijaPovezani(True)
                End If
                Call OmogociTabe(3, True)
                Call NavigatorPovezani(True)
            Case ePovezan.HT
                If pNacinPovezani = 1 Then 'novi
                    cHT = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then 'če izberemo prvi nivo
                        selectedDataPovezani = False
                        Call PolniPodatkeOHTGrid()
                        Call SkrijGumbeAkcijaPovezani(True)
                        Call SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cHT.Pridobi()
                    Call PolniPodatkeOHTGrid()
                    Call SkrijGumbeAkcijaPovezani(True)
                End If
                Call OmogociTabe(2, True)
                Call NavigatorPovezani(True)
        End Select
    End Sub

    ''' <summary>
    ''' If shrani returns False, the editor stays in edit mode. A new entity makes the system
    ''' re-read its list with events off, then the last row is selected so the handler loads it. An
    ''' edited generator updates both name and priority cells. Distribution systems and heat stores
    ''' update only the name.
    ''' </summary>
    Private Sub btnPotrdiPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdiPovezani.Click
        Try
            Select Case povezan
                Case ePovezan.GT
                    If Not comGT.shrani() Then Exit Sub
                    Call SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        pgridPovezaniEventEnabled = False
                        cSistem.GT(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        Dim r As Data.DataRow = cSistem.GT(False).Rows.Find(gridPovezani.Rows(gridPovezani.RowSel).Item(0))
                        r.Item(1) = cGT.Item("naziv")
                        r.Item(2) = cGT.Item("prioriteta")
                    End If

                    comGT.EditMode = False
                    Call OmogociTabe(1, True)
                    Call NavigatorPovezani(True)
                Case ePovezan.RS
                    If Not comRS.shrani Then Exit Sub
                    Call SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        pgridPovezaniEventEnabled = False
                        cSistem.RS(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        Dim r As Data.DataRow = cSistem.RS(False).Rows.Find(gridPovezani.Rows(gridPovezani.RowSel).Item(0))
                        r.Item(1) = cRS.Item("naziv")
                    End If

                    comRS.EditMode = False
                    Call OmogociTabe(3, True)
                    Call NavigatorPovezani(True)
                Case ePovezan.HT
                    If Not comHT.shrani Then Exit Sub
                    Call SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        pgridPovezaniEventEnabled = False
                        cSistem.HT(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        Dim r As Data.DataRow = cSistem.HT(False).Rows.Find(gridPovezani.Rows(gridPovezani.RowSel).Item(0))
                        r.Item(1) = cHT.Item("naziv")
                    End If

                    comHT.EditMode = False
                    Call OmogociTabe(2, True)
                    Call NavigatorPovezani(True)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Puts the current linked editor into edit mode and locks its tab's neighbours and both grids.
    ''' The editor for povezan must already exist, which a visible edit button implies.
    ''' </summary>
    Private Sub btnUrediPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrediPovezani.Click
        Select Case povezan
            Case ePovezan.GT
                comGT.EditMode = True
                pNacinPovezani = 2
                Call SkrijGumbeAkcijaPovezani(False)

                Call NavigatorPovezani(False)
                Call OmogociTabe(1, False)
            Case ePovezan.RS
                comRS.EditMode = True
                pNacinPovezani = 2
                Call SkrijGumbeAkcijaPovezani(False)

                Call NavigatorPovezani(False)
                Call OmogociTabe(3, False)
            Case ePovezan.HT
                comHT.EditMode = True
                pNacinPovezani = 2
                Call SkrijGumbeAkcijaPovezani(False)

                Call NavigatorPovezani(False)
                Call OmogociTabe(2, False)
        End Select
    End Sub

    ''' <summary>
    ''' Same wizard restriction as adding: only distribution systems can be deleted when TipVnosa is
    ''' above 0. After a successful Brisi, the bound row is removed by its key and the selection
    ''' moves to the header. For generators, the list is also re-read through GT(True).
    ''' </summary>
    Private Sub btnBrisiPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisiPovezani.Click
        Dim r As Data.DataRow
        If cSistem.TipVnosa > 0 AndAlso Me.povezan <> ePovezan.RS Then
            MsgBox("Brisanje ni možno zaradi vnosa s čarovnikom!", MsgBoxStyle.Information, "Sistem tople vode")
            Exit Sub
        End If

        Select Case povezan
            Case ePovezan.GT
                If MsgBox("Brisali boste izbrani generator toplote. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje") = MsgBoxResult.Yes Then
                    Try
                        cGT.Brisi()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                        Exit Sub
                    End Try
                    r = cSistem.GT(False).Rows.Find(gridPovezani.Rows(gridPovezani.RowSel).Item(0))
                    cSistem.GT(False).Rows.Remove(r)
                    gridPovezani.Select(-1, 1, True)
                    cSistem.GT(True)
                End If
            Case ePovezan.RS
                If MsgBox("Brisali boste izbrani razvodni sistem. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje") = MsgBoxResult.Yes Then
                    Try
                        cRS.Brisi()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                        Exit Sub
                    End Try
                    r = cSistem.RS(False).Rows.Find(gridPovezani.Rows(gridPovezani.RowSel).Item(0))
                    cSistem.RS(False).Rows.Remove(r)
                    gridPovezani.Select(-1, 1, True)
                End If
            Case ePovezan.HT
                If MsgBox("Brisali boste izbrani hranilnik toplote. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje") = MsgBoxResult.Yes Then
                    Try
                        cHT.Brisi()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                        Exit Sub
                    End Try
                    r = cSistem.HT(False).Rows.Find(gridPovezani.Rows(gridPovezani.RowSel).Item(0))
                    cSistem.HT(False).Rows.Remove(r)
                    gridPovezani.Select(-1, 1, True)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs AnalizirajSistem, then replaces the entire content of the parent form's body panel with
    ''' a filled analysis view. This control is removed from that panel as a result.
    ''' </summary>
    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        cSistem.AnalizirajSistem()
        Dim cAn As New cAnalizaSistemTV(cSistem)
        cAn.Dock = DockStyle.Fill
        cAn.Location = New Point(0, 0)
        cAn.Name = "Analiza sistema TV"
        cAn.TabIndex = 0
        Dim o As Osnovni = Me.ParentForm()
        o.pnlBody.Controls.Clear()
        o.pnlBody.Controls.Add(cAn)
    End Sub

    ''' <summary>
    ''' Starts a manual new system: the current row is remembered for cancel, and an unsaved
    ''' SistemTV is opened in an editable editor. Everything else is locked. The header is selected
    ''' with events off so the selection handler does not replace the new cSistem.
    ''' </summary>
    Private Sub mnuRocni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRocni.Click
        oldRowSel = gridSistemi.RowSel
        cSistem = New SistemTV(skupni.izbraniProjekt, True)
        selectedData = True
        Call PolniPodatkeOsistemuGrid(True)
        Call SkrijPrikaziVsebino()
        Call OmogociTabe(0, False)
        pNacin = 1
        Call SkrijGumbeAkcija(False)
        Call Navigator(False)

        'dodajanje sistema, 1. nivo
        pgridEventEnabled = False
        gridSistemi.Select(-1, 1, True)
        pgridEventEnabled = True
    End Sub

    ''' <summary>
    ''' selectedGenCodes lists entities separated by ";". Each entity is a type code followed by
    ''' comma-separated key=value pairs. For example, "0,A=1;1,B=2;2" gives a system with A=1, a
    ''' generator G1 with B=2, and a distribution system. Entities after the system entry are
    ''' attached to the cSistem that entry built, so the system code must come first. The list order
    ''' is also the order of the dialog pages.
    ''' </summary>
    Private Sub mnuWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWizard.Click
        Dim tv1 As wizTV1
        Dim tv2 As wizTV2 = Nothing
        Dim graphTab() As String
        Dim graphTabValues() As String
        Dim graphTabDefinition() As String
        Dim funLoop As Integer 'zanka obravnave entitet s pomočjo čarovnika
        Dim firstRun As Boolean = True


        Dim genFirst As GeneratorTV = Nothing
        Dim graphEntities As New ArrayList

        Dim eGT As Int16 'stevec generatorjev
        Dim eHT As Int16 = 0 'stevec hranilnikov
        eGT = 0

        tv1 = New wizTV1()
        If tv1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        'preberi definicijo iz dialog
        If tv1.selectedGenCodes = "" Then
            MsgBox("Za izbrani sistem ni podanih definicij", MsgBoxStyle.Information, "Izbira sistema tople vode")
            Exit Sub
        End If
        graphTab = tv1.selectedGenCodes.Split(CType(";", Char()))
        For ig As Integer = 0 To graphTab.Length - 1
            graphTabValues = graphTab(ig).Split(CType(",", Char()))
            If graphTabValues.Length > 0 Then
                Select Case graphTabValues(0)
                    Case "0" 'sistem
                        cSistem = New SistemTV(skupni.izbraniProjekt, True)
                        cSistem.Item("Naziv") = "Sistem tople vode"
                        cSistem.Item("TipVnosa") = tv1.selectedType
                        For i1 As Integer = 1 To graphTabValues.Length - 1
                            graphTabDefinition = graphTabValues(i1).Split(CType("=", Char()))
                            If graphTabDefinition.Length > 0 Then
                                cSistem.Item(graphTabDefinition(0)) = convertValue(graphTabDefinition(1))
                                ' A key starting with "ID" also fills the key without those two
                                ' letters with the value Sifrant.PridobiVrednost returns. For
                                ' example, IDabc also sets abc.
                                If graphTabDefinition(0).Substring(0, 2).ToUpper = "ID" Then
                                    cSistem.Item(graphTabDefinition(0).Substring(2)) = Sifrant.PridobiVrednost(graphTabDefinition(0), cSistem.Item(graphTabDefinition(0)), "")
                                End If
                            End If

                        Next
                        cSistem.PridobiFiltre()

                        graphEntities.Add(cSistem)
                    ' Type 1 generators are named G1, G2 and so on by their count; type 9 is
                    ' always named S1. Every generator after the first is linked to the first
                    ' through pGTV.
                    Case "1", "9" 'generator tople vode, 9 = solarni kolektor
                        eGT = eGT + 1
                        cGT = New GeneratorTV(cSistem, True)
                        cGT.zaporedna = eGT
                        cGT.Item("naziv") = IIf(graphTabValues(0) = "1", String.Format("G{0}", eGT), "S1")

                        For i1 As Integer = 1 To graphTabValues.Length - 1
                            graphTabDefinition = graphTabValues(i1).Split(CType("=", Char()))
                            If graphTabDefinition.Length > 0 Then
                                cGT.Item(graphTabDefinition(0)) = convertValue(graphTabDefinition(1))
                                If graphTabDefinition(0).Substring(0, 2).ToUpper = "ID" Then
                                    cGT.Item(graphTabDefinition(0).Substring(2)) = Sifrant.PridobiVrednost(graphTabDefinition(0), cGT.Item(graphTabDefinition(0)), "")
                                End If
                            End If
                        Next

                        cGT.PridobiVrednostiVrstaGT()
                        If eGT = 1 Then
                            genFirst = cGT
                        Else

                            cGT.pGTV = genFirst
                        End If

                        graphEntities.Add(cGT)
                    Case "2" 'razvodni sistem
                        cRS = New RazvodniSistemTV(cSistem, True)
                        cRS.Item("naziv") = "Razvodni sistem"
                        graphEntities.Add(cRS)
                    ' Heat stores are numbered separately as H1, H2 and so on. zaporedna later
                    ' selects the system's VolH value for each one.
                    Case "3"
                        eHT = eHT + 1
                        cHT = New HranilnikToploteTV(cSistem, True)
                        cHT.zaporedna = eHT
                        cHT.Item("naziv") = String.Format("H{0}", eHT)
                        graphEntities.Add(cHT)
                End Select
            End If
        Next

        'preberi iz dialog tv1 ostale lasnosti
        '1. definiraj sistem
        funLoop = 0
        ' funLoop indexes graphEntities. An OK result moves to the next entity, and any other
        ' non-cancel result moves back one. The loop ends after the last entity is confirmed. The
        ' first and last pages are flagged for the dialog, and graphEntities(0) is passed as the
        ' system to every linked page.
        Do
            Dim v = graphEntities(funLoop)
            tv2 = New wizTV2()

            'ustvari izbran slike
            tv2.pbImage.Image = tv1.selectedImage
            If funLoop = 0 Then
                tv2.PrviEkran = True
            End If
            If funLoop = graphEntities.Count - 1 Then
                tv2.ZadnjiEkran = True
            End If

            Select Case v.GetType.Name
                Case "SistemTV"
                    cSistem = CType(v, SistemTV)
                    Call cSistem.Pridobi()
                    tv2.InputType = 0
                    tv2.cSistem = cSistem
                Case "GeneratorTV"
                    cGT = CType(v, GeneratorTV)
                    Call cGT.Pridobi()
                    'posebna obravnava za solarni kolektor
                    If cGT.Povezan Then 'slučaj kopije
                        cGT.Item("avtomaticnoDelovanje") = cGT.pGTV.Item("avtomaticnoDelovanje")
                        If Not cGT.Item("avtomaticnoDelovanje") Then
                            For i1 As Integer = 1 To 12
                                cGT.Item(String.Format("del{0:00}", i1)) = 100 - cGT.pGTV.Item(String.Format("del{0:00}", i1))
                            Next
                        End If
                    End If

                    tv2.InputType = 1
                    tv2.cSistem = graphEntities.Item(0)
                    tv2.cGT = cGT
                Case "RazvodniSistemTV"
                    cRS = CType(v, RazvodniSistemTV)
                    Call cRS.Pridobi()

                    tv2.InputType = 2
                    tv2.cSistem = graphEntities.Item(0)
                    tv2.cRS = cRS
                Case "HranilnikToploteTV"
                    cHT = CType(v, HranilnikToploteTV)
                    Call cHT.Pridobi()
                    ' Takes the volume from the system field numbered like this store, so H2 reads
                    ' VolH2.
                    cHT.Item("volAku") = cSistem.Item(String.Format("VolH{0}", cHT.zaporedna))
                    tv2.InputType = 3
                    tv2.cSistem = graphEntities.Item(0)
                    tv2.cHT = cHT
            End Select


            ' Cancelling any page abandons the wizard. If the system already has an Id above 0, it
            ' is deleted first.
            If tv2.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                If cSistem.Id > 0 Then
                    cSistem.Brisi()
                End If
                graphEntities.Clear()
                Exit Sub
            End If

            If tv2.DialogResult = Windows.Forms.DialogResult.OK Then
                funLoop = funLoop + 1
            Else
                funLoop = funLoop - 1
            End If
        Loop Until funLoop >= graphEntities.Count

        ' Only when the system was saved is the list reloaded with events off and the last row
        ' selected, so the selection handler loads the new system.
        If cSistem.Id > 0 Then
            pgridEventEnabled = False
            sistemi.Pridobi()
            pgridEventEnabled = True
            gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)
        End If
    End Sub

    ''' <summary>
    ''' A numeric text returns an Integer when it fits; otherwise it is parsed as a Double with
    ''' en-US rules, where the dot is the decimal separator. For example, "12" gives 12 and "2.5"
    ''' gives 2.5. A value starting with a quote loses its first and last characters, so "abc" in
    ''' quotes returns abc. Any other text is returned unchanged.
    ''' </summary>
    Private Function convertValue(ByVal valueIn As String) As Object
        Dim tmpValue As Integer

        If IsNumeric(valueIn) Then
            If Integer.TryParse(valueIn, tmpValue) Then
                Return tmpValue
            Else
                Dim culture As New Globalization.CultureInfo("en-US")
                Return Double.Parse(valueIn, culture)
            End If

        End If
        If valueIn.StartsWith("""") Then
            Return valueIn.Substring(1, valueIn.Length - 2)
        Else
            Return valueIn
        End If
    End Function

    ''' <summary>
    ''' Hides the heat-store tab when the system's StHra is 0. Nothing changes when no system is
    ''' selected.
    ''' </summary>
    Private Sub SkrijPrikaziHranilnike()
        If cSistem IsNot Nothing Then
            If cSistem.Item("StHra") = 0 Then
                tpHranilniki.TabVisible = False
            Else
                tpHranilniki.TabVisible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click acts as edit only on a data row, and only while the edit button is visible.
    ''' The button is hidden during an ongoing edit, so a double-click does nothing then.
    ''' </summary>
    Private Sub gridSistemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSistemi.DoubleClick
        If gridSistemi.RowSel > 0 AndAlso btnUredi.Visible Then
            btnUredi_Click(btnUredi, New EventArgs())
        End If
    End Sub

    Private Sub gridPovezani_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridPovezani.DoubleClick
        If gridPovezani.RowSel > 0 AndAlso btnUrediPovezani.Visible Then
            btnUrediPovezani_Click(btnUrediPovezani, New EventArgs())
        End If
    End Sub
End Class
