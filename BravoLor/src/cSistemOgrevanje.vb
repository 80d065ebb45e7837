' Drives a screen that lists the project's SistemOgrevanja records in gridSistemi and, on tabs 1
' to 4, the GT, HT, RS and O records linked to the selected one in a shared gridPovezani.
' Selecting a row builds the matching object from the id in hidden column 0 and hosts a fresh
' editor control on that tab page. The New, Edit, Confirm and Cancel buttons then move each level
' through a small state held in pNacin or pNacinPovezani (1 new, 2 edit), locking other tabs and
' navigation meanwhile. The pgridEventEnabled flags mute the selection handlers whenever code
' rebinds or clears a grid, so rebinding does not rebuild the current objects. PrikaziSisteme must
' run first because it creates sistemi, and mnuWizard_Click offers a second path that builds
' objects from a wizOg1 code string, shows a wizOg2 dialog for each, and rebalances the
' pokritjeEnergije shares of O records.
Imports System.Globalization
Public Class cSistemOgrevanje
    ''' <summary>
    ''' Records which linked list gridPovezani currently shows. The PrikaziGrid methods set it, and
    ''' every Povezani handler uses it to pick the object, editor and tab index to act on. NO is the
    ''' starting value before any linked tab has been opened.
    ''' </summary>
    Private Enum ePovezan
        NO = 0
        GT = 1
        RS = 2
        O = 3
        HT = 4
    End Enum
    ' wizOg2.InputType values.
    Private Enum eInputType
        Sistem = 0
        Generator = 1
        RS = 2
        Hranilnik = 3
        Ogrevalo = 4
    End Enum

    ''' <summary>
    ''' Data source of gridSistemi. It is created on the first PrikaziSisteme call and reused
    ''' afterwards, so the other handlers assume that call has already happened. Rows.Find on it
    ''' needs the table to have a primary key matching the id in grid column 0.
    ''' </summary>
    Private sistemi As SistemiOgrevanja
    Private pAnalizaStavba As AnalizaStavba
    ''' <summary>
    ''' While this is False, gridSistemi_AfterSelChange ignores selection changes. Code sets it
    ''' False around rebinding or programmatic clearing so that cSistem and its editor are not
    ''' rebuilt, and must set it back to True afterwards. pgridPovezaniEventEnabled plays the same
    ''' role for gridPovezani.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    Private pgridPovezaniEventEnabled As Boolean = True
    ''' <summary>
    ''' Holds the system that is selected or being entered. The linked GT, RS, O and HT objects are
    ''' always created against it, so the linked tabs need it to be non-null.
    ''' </summary>
    Public cSistem As SistemOgrevanja
    ''' <summary>
    ''' Row of gridSistemi that was selected before a New began, or -1 if none; Cancel reselects it.
    ''' </summary>
    Dim oldRowSel As Int16
    Dim oldRowSelPovezani As Int16
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' Set to 1 while a new system is being entered and 2 while an existing one is edited;
    ''' btnPotrdi and btnPreklici branch on it. pNacinPovezani has the same meaning for linked
    ''' records.
    ''' </summary>
    Dim pNacin As Byte
    Dim pNacinPovezani As Byte
    ''' <summary>
    ''' True when cSistem holds a selected or new system. It controls pnlForm visibility and the
    ''' btnUredi, btnBrisi and btnAnaliza buttons; selectedDataPovezani does the same for the linked
    ''' buttons.
    ''' </summary>
    Dim selectedData As Boolean = False
    Dim selectedDataPovezani As Boolean = False
    Dim pTrenutnaConaId As Integer = -1
    ''' <summary>
    ''' Each PolniPodatke method recreates its editor whenever an object is shown, and these fields
    ''' keep the editor last hosted. Confirm and Edit call shrani and EditMode on them directly.
    ''' </summary>
    Private WithEvents comSistem As cSistemOnly
    Private WithEvents comGT As cGTOnly
    Private WithEvents comRS As cRSOnly
    Private WithEvents comO As cOgrevalaOnly
    Private WithEvents comHT As cHTOnly
    ''' <summary>
    ''' Holds the linked object selected or being entered on each tab. The field is reset to Nothing
    ''' when its list is rebound, and the wizard also uses it as a working variable.
    ''' </summary>
    Public cO As Ogrevalo
    Public cGT As GeneratorToplote
    Public cRS As RazvodniSistem
    Public cHT As HranilnikToplote
    Private povezan As ePovezan = ePovezan.NO

    ''' <summary>
    ''' Entry point for showing the screen. It points the shared sistemi table at izbraniProjekt,
    ''' fetches it, and binds it to gridSistemi with selection events muted. It then resets to tab 0
    ''' with no system chosen and the row buttons hidden.
    ''' </summary>
    Public Sub PrikaziSisteme()
        NaslovnaVrstica(Me) = eNaslovTip.Projekt
        Me.tabSistem.SelectedIndex = 0
        If sistemi Is Nothing Then
            sistemi = New SistemiOgrevanja(izbraniProjekt)
        Else
            sistemi.Projekt = izbraniProjekt
        End If
        sistemi.Pridobi()
        ' Binding can move the grid selection; with events off, no SistemOgrevanja is constructed
        ' for whichever row the grid lands on.
        pgridEventEnabled = False
        Me.gridSistemi.DataSource = sistemi
        pgridEventEnabled = True
        Me.formatiranjeSeznamaSistemovGrid()
        cSistem = Nothing
        SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' Shows the editor panel and the row buttons only when a system is selected or being entered.
    ''' </summary>
    Private Sub SkrijPrikaziVsebino()
        If selectedData Then
            pnlForm.Visible = True
        Else
            pnlForm.Visible = False
        End If
        SkrijPrikaziGumbe(selectedData)
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        Me.btnUredi.Visible = prikazi
        Me.btnBrisi.Visible = prikazi
        Me.btnAnaliza.Visible = prikazi
    End Sub

    Private Sub SkrijPrikaziGumbePovezani(ByVal prikazi As Boolean)
        Me.btnUrediPovezani.Visible = prikazi
        Me.btnBrisiPovezani.Visible = prikazi
    End Sub

    ''' <summary>
    ''' Sets TabEnabled on every tab except tabIndex and leaves that tab untouched. For example,
    ''' OmogociTabe(1, False) during GT entry keeps the user on the GT tab, and OmogociTabe(1, True)
    ''' releases the other tabs again.
    ''' </summary>
    Private Sub OmogociTabe(ByVal tabIndex As Integer, ByVal omogoci As Boolean)
        Dim i As Int16
        For i = 0 To Me.tabSistem.TabPages.Count - 1
            If i <> tabIndex Then
                Me.tabSistem.TabPages(i).TabEnabled = omogoci
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides id column 0, which the selection handlers read, sizes the name column, and clears the
    ''' selection to row -1. Redraw stays off during the changes so the grid repaints only once.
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

    Private Sub formatiranjeSeznamaGridPovezani()
        With gridPovezani
            .Redraw = False
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Redraw = True
            .Select(-1, 1, True)
        End With
    End Sub

    ''' <summary>
    ''' Same as formatiranjeSeznamaGridPovezani, but also hides column 2 of the GT list.
    ''' </summary>
    Private Sub formatiranjeSeznamaGridPovezaniGT()
        With gridPovezani
            .Redraw = False
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Cols(2).Visible = False
            .Redraw = True
            .Select(-1, 1, True)
        End With
    End Sub

    ''' <summary>
    ''' Row 0 is the header, so RowSel &gt; 0 means a data row. In that case a SistemOgrevanja is
    ''' built from the id in hidden column 0; a row whose column 0 holds 17 gives
    ''' SistemOgrevanja(izbraniProjekt, 17). Any other selection clears cSistem. The editor, action
    ''' buttons, panel and HT tab visibility are then all refreshed to match.
    ''' </summary>
    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange
        If pgridEventEnabled Then
            If gridSistemi.RowSel > 0 Then
                cSistem = New SistemOgrevanja(izbraniProjekt, CInt(gridSistemi.Rows.Item(gridSistemi.RowSel).Item(0)))
                selectedData = True
            Else
                cSistem = Nothing
                selectedData = False
            End If
            Me.PolniPodatkeOsistemuGrid()
            Me.SkrijGumbeAkcija(True)
            Me.SkrijPrikaziVsebino()
            Me.SkrijPrikaziHranilnike()
        End If
    End Sub

    ''' <summary>
    ''' Opens the button's context menu, whose items mnuRocni and mnuWizard start the manual and
    ''' wizard paths. Offsetting by the button's height places the menu at its bottom-left corner,
    ''' in pnlButtons coordinates.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Dim tocka As Point = btnNov.Location
        tocka.Offset(0, btnNov.Height)
        btnNov.ContextMenuStrip.Show(pnlButtons, tocka)
    End Sub

    ''' <summary>
    ''' Removes the editor currently on tpsistem and, when cSistem is set, hosts a new cSistemOnly
    ''' bound to it. editMode True opens the editor ready for input, as the New path needs. With
    ''' cSistem Nothing, the page is left empty.
    ''' </summary>
    Private Sub PolniPodatkeOsistemuGrid(ByVal Optional editMode As Boolean = False)
        tpsistem.Controls.Clear()
        If cSistem Is Nothing Then Exit Sub
        comSistem = New cSistemOnly
        comSistem.cSistem = cSistem
        comSistem.EditMode = editMode
        tpsistem.Controls.Add(comSistem)
    End Sub


    ''' <summary>
    ''' Cancel for the system level. In new mode (pNacin 1) the unsaved object is dropped and the
    ''' row selected before New is reselected. That selection runs AfterSelChange, which rebuilds
    ''' the editor from that row.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        If pNacin = 1 Then
            cSistem = Nothing
            gridSistemi.Select(oldRowSel, 1, True)
            ' With no earlier selection there is no row to rebuild from, so the empty editor, the
            ' buttons and the hidden panel are set here directly.
            If oldRowSel = -1 Then
                selectedData = False
                Me.PolniPodatkeOsistemuGrid(False)
                Me.SkrijGumbeAkcija(True)
                Me.SkrijPrikaziVsebino()
            End If
        Else
            ' In edit mode, cSistem.Pridobi is called and the editor is rebuilt in view mode from
            ' cSistem, replacing the editor that held the unconfirmed input.
            cSistem.Pridobi()
            Me.PolniPodatkeOsistemuGrid()
            Me.SkrijGumbeAkcija(True)
        End If
        ' Both branches unlock the tabs and navigation that btnUredi or mnuRocni locked.
        Me.OmogociTabe(0, True)
        Me.Navigator(True)
    End Sub

    ''' <summary>
    ''' Confirm for the system level. If comSistem.shrani returns False, the screen stays in input
    ''' mode with Confirm and Cancel shown. An exception is reported in a message box, and any steps
    ''' before it stay applied.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        Try
            If Not comSistem.shrani() Then Exit Sub
            Me.SkrijGumbeAkcija(True)
            Me.SkrijPrikaziHranilnike()
            If pNacin = 1 Then
                ' A new record appears in the grid only after sistemi is refetched, so events are
                ' muted for the refetch. The last row is then selected with events on, which
                ' builds cSistem from that row; this relies on the new record being listed last.
                pgridEventEnabled = False
                sistemi.Pridobi()
                pgridEventEnabled = True
                gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)
            Else
                ' For an edit, only the name cell is rewritten, which avoids a full refetch. The
                ' table row is found by the id in column 0 of the selected grid row, and column 1
                ' takes cSistem's Naziv.
                Dim sRow As DataRow = sistemi.Rows.Find(gridSistemi.Rows.Item(gridSistemi.RowSel).Item(0))
                sRow.Item(1) = cSistem("Naziv")
            End If
            comSistem.EditMode = False
            Me.OmogociTabe(0, True)
            Me.Navigator(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the hosted editor to input mode and locks navigation and the other tabs until
    ''' Confirm or Cancel runs.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        comSistem.EditMode = True
        pNacin = 2
        Me.SkrijGumbeAkcija(False)
        Me.Navigator(False)
        Me.OmogociTabe(0, False)
    End Sub

    ''' <summary>
    ''' gridSistemi is enabled only on tab 0 and only when omogoci is True. The pnlLeft of the
    ''' Osnovni form two parents up is toggled too, so this control must sit exactly two levels
    ''' below an Osnovni.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        Me.gridSistemi.Enabled = (Me.tabSistem.SelectedIndex = 0) And omogoci
        Dim pForm As Osnovni = Me.Parent.Parent
        pForm.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' Adds gridPovezani to the Navigator lock, for linked-record input.
    ''' </summary>
    Private Sub NavigatorPovezani(ByVal omogoci As Boolean)
        Navigator(omogoci)
        Me.gridPovezani.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' Switches between the browse buttons and the Confirm/Cancel pair, so only one set is visible
    ''' at a time.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        Me.btnNov.Visible = prikazi
        Me.btnUredi.Visible = prikazi
        Me.btnBrisi.Visible = prikazi
        Me.btnAnaliza.Visible = prikazi
        Me.btnPotrdi.Visible = Not prikazi
        Me.btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub SkrijGumbeAkcijaPovezani(ByVal prikazi As Boolean)
        Me.btnNovPovezani.Visible = prikazi
        Me.btnUrediPovezani.Visible = prikazi
        Me.btnBrisiPovezani.Visible = prikazi
        Me.btnPotrdiPovezani.Visible = Not prikazi
        Me.btnPrekliciPovezani.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' Deletes the selected system after confirmation. If Brisi throws, the error is shown and the
    ''' grid row stays. Otherwise the row is found in sistemi by its id and removed, and the
    ''' selection is cleared.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbrani sistem. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje sistemov") = MsgBoxResult.Yes Then
            Try
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            Dim sRow As DataRow = sistemi.Rows.Find(gridSistemi.Rows.Item(gridSistemi.RowSel).Item(0))
            sistemi.Rows.Remove(sRow)
            gridSistemi.Select(-1, 1, True)
        End If
    End Sub

    ''' <summary>
    ''' Tab 0 shows the system buttons; tabs 1 to 4 show gbGrids with gridPovezani instead, filled
    ''' by the matching PrikaziGrid method. The indices are 1 GT, 2 HT, 3 RS and 4 O, the same ones
    ''' OmogociTabe receives elsewhere. Those methods dereference cSistem, so a system must be
    ''' selected before a linked tab is opened.
    ''' </summary>
    Private Sub tabSistem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabSistem.SelectedIndexChanged
        ' Layout is suspended so that swapping pnlButtons and gbGrids is laid out only once.
        pnlSeznam.SuspendLayout()
        If tabSistem.SelectedIndex = 0 Then
            pnlButtons.Visible = True
        Else
            pnlButtons.Visible = False
        End If
        gbGrids.Visible = Not pnlButtons.Visible
        pnlSeznam.ResumeLayout()
        Select Case tabSistem.SelectedIndex
            Case 0
                gridSistemi.Enabled = True
            Case 1
                Me.PrikaziGridGT()
                gridSistemi.Enabled = False
            Case 2
                Me.PrikaziGridHT()
                gridSistemi.Enabled = False
            Case 3
                Me.PrikaziGridRS()
                gridSistemi.Enabled = False
            Case 4
                Me.PrikaziGridOgrevala()
                gridSistemi.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Rebinds gridPovezani to cSistem.GT(True) with events muted, resets cGT and marks the GT list
    ''' as active. With at least one data row (Rows.Count &gt; 1, since row 0 is the header), row 1
    ''' is selected with events on, so AfterSelChange builds cGT and its editor. With no data rows,
    ''' the page is emptied and edit/delete are hidden.
    ''' </summary>
    Private Sub PrikaziGridGT()
        gbGrids.Text = "Generatorji toplote"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.GT(True)
        Me.formatiranjeSeznamaGridPovezaniGT()
        pgridPovezaniEventEnabled = True
        cGT = Nothing
        povezan = ePovezan.GT
        If gridPovezani.Rows.Count > 1 Then
            gridPovezani.Select(1, 1, True)
        Else
            PolniPodatkeOGTGrid()
            SkrijPrikaziGumbePovezani(False)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as PrikaziGridGT for the RS list, which comes from RSVse(True) and uses the
    ''' plain formatter.
    ''' </summary>
    Private Sub PrikaziGridRS()
        gbGrids.Text = "Razvodni sistemi"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.RSVse(True)
        Me.formatiranjeSeznamaGridPovezani()
        pgridPovezaniEventEnabled = True
        cRS = Nothing
        povezan = ePovezan.RS
        If gridPovezani.Rows.Count > 1 Then
            gridPovezani.Select(1, 1, True)
        Else
            PolniPodatkeORSGrid()
            SkrijPrikaziGumbePovezani(False)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as PrikaziGridGT for the O list.
    ''' </summary>
    Private Sub PrikaziGridOgrevala()
        gbGrids.Text = "Ogrevala"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.Ogrevala(True)
        Me.formatiranjeSeznamaGridPovezani()
        pgridPovezaniEventEnabled = True
        cO = Nothing
        povezan = ePovezan.O
        If gridPovezani.Rows.Count > 1 Then
            gridPovezani.Select(1, 1, True)
        Else
            PolniPodatkeOOGrid()
            SkrijPrikaziGumbePovezani(False)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as PrikaziGridGT for the HT list.
    ''' </summary>
    Private Sub PrikaziGridHT()
        gbGrids.Text = "Hranilniki toplote"
        pgridPovezaniEventEnabled = False
        gridPovezani.DataSource = cSistem.HT(True)
        Me.formatiranjeSeznamaGridPovezani()
        pgridPovezaniEventEnabled = True
        cHT = Nothing
        povezan = ePovezan.HT
        If gridPovezani.Rows.Count > 1 Then
            gridPovezani.Select(1, 1, True)
        Else
            PolniPodatkeOHTGrid()
            SkrijPrikaziGumbePovezani(False)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on povezan. A data row builds a linked object of that kind from cSistem and the
    ''' id in column 0, while the header or no row clears it. Each branch then rebuilds the tab's
    ''' editor and shows edit/delete only when something is selected.
    ''' </summary>
    Private Sub gridPovezani_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridPovezani.AfterSelChange
        If pgridPovezaniEventEnabled Then
            Select Case povezan
                Case ePovezan.GT
                    If gridPovezani.RowSel > 0 Then
                        cGT = New GeneratorToplote(cSistem, CInt(gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0)))
                        selectedDataPovezani = True
                    Else
                        cGT = Nothing
                        selectedDataPovezani = False
                    End If
                    Me.PolniPodatkeOGTGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                    Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                Case ePovezan.RS
                    If gridPovezani.RowSel > 0 Then
                        cRS = New RazvodniSistem(cSistem, CInt(gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0)))
                        selectedDataPovezani = True
                    Else
                        cRS = Nothing
                        selectedDataPovezani = False
                    End If
                    Me.PolniPodatkeORSGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                    Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                Case ePovezan.O
                    If gridPovezani.RowSel > 0 Then
                        cO = New Ogrevalo(cSistem, CInt(gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0)))
                        selectedDataPovezani = True
                    Else
                        cO = Nothing
                        selectedDataPovezani = False
                    End If
                    Me.PolniPodatkeOOGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                    Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                Case ePovezan.HT
                    If gridPovezani.RowSel > 0 Then
                        cHT = New HranilnikToplote(cSistem, CInt(gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0)))
                        selectedDataPovezani = True
                    Else
                        cHT = Nothing
                        selectedDataPovezani = False
                    End If
                    Me.PolniPodatkeOHTGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                    Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same contract as PolniPodatkeOsistemuGrid, applied to the GT tab: the old editor is always
    ''' removed, and no new one is created while cGT is Nothing.
    ''' </summary>
    Private Sub PolniPodatkeOGTGrid(ByVal Optional editMode As Boolean = False)
        tpGeneratorji.Controls.Clear()
        If cGT Is Nothing Then Exit Sub
        comGT = New cGTOnly
        comGT.cGT = cGT
        comGT.EditMode = editMode
        tpGeneratorji.Controls.Add(comGT)
    End Sub


    ''' <summary>
    ''' Same contract for the RS tab and cRS.
    ''' </summary>
    Private Sub PolniPodatkeORSGrid(ByVal Optional editMode As Boolean = False)
        tpRazvodni.Controls.Clear()
        If cRS Is Nothing Then Exit Sub
        comRS = New cRSOnly
        comRS.cRS = cRS
        comRS.EditMode = editMode
        tpRazvodni.Controls.Add(comRS)
    End Sub


    ''' <summary>
    ''' Same contract for the O tab and cO.
    ''' </summary>
    Private Sub PolniPodatkeOOGrid(ByVal Optional editMode As Boolean = False)
        tpOgrevala.Controls.Clear()
        If cO Is Nothing Then Exit Sub
        comO = New cOgrevalaOnly
        comO.cO = cO
        comO.EditMode = editMode
        tpOgrevala.Controls.Add(comO)
    End Sub

    ''' <summary>
    ''' Same contract for the HT tab and cHT.
    ''' </summary>
    Private Sub PolniPodatkeOHTGrid(ByVal Optional editMode As Boolean = False)
        tpHranilniki.Controls.Clear()
        If cHT Is Nothing Then Exit Sub
        comHT = New cHTOnly
        comHT.cHT = cHT
        comHT.EditMode = editMode
        tpHranilniki.Controls.Add(comHT)
    End Sub

    ''' <summary>
    ''' Systems with TipVnosa above 0, which the wizard sets from wizOg1.selectedType, only allow
    ''' new RS records; other kinds are refused with a message.
    ''' </summary>
    Private Sub btnNovPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovPovezani.Click
        If cSistem.TipVnosa > 0 AndAlso povezan <> ePovezan.RS Then
            MsgBox("Dodajanje ni možno zaradi vnosa s čarovnikom!", MsgBoxStyle.Information, "Sistem ogrevanja")
            Exit Sub
        End If
        Select Case povezan
            Case ePovezan.GT
                Me.NovGT()
            Case ePovezan.RS
                Me.NovRS()
            Case ePovezan.HT
                Me.NovHT()
            Case ePovezan.O
                Me.NovO()
        End Select
    End Sub

    ''' <summary>
    ''' Starts entry of a new GT. The grid row is remembered for Cancel, and the previous cGT is
    ''' kept so that a refused attempt leaves the current object in place.
    ''' </summary>
    Private Sub NovGT()
        oldRowSelPovezani = gridPovezani.RowSel
        Dim prejsnjiGT As GeneratorToplote = cGT
        cGT = New GeneratorToplote(cSistem, True)
        ' The limit is the system's StGen: once stGen plus stSol reaches it, nothing more is
        ' added. For example, StGen 2 with stGen 1 and stSol 1 gives 1 + 1 = 2, so the attempt is
        ' refused.
        If cSistem.GT.stGen + cSistem.GT.stSol = cSistem("StGen") Then
            MsgBox("Vnešeno je že maksimalno število generatorjev!", MsgBoxStyle.Information, "Sistem ogrevanja")
            cGT = prejsnjiGT
            Exit Sub
        End If
        ' Prioriteta is normally the next position as text, so stGen 1 gives "2". The exception is
        ' StGen 3 with two generators and stSol 0, where the new record gets "S".
        If cSistem("StGen") = 3 AndAlso cSistem.GT.stGen = 2 AndAlso cSistem.GT.stSol = 0 Then
            cGT("Prioriteta") = "S"
        Else
            cGT("Prioriteta") = CStr(cSistem.GT.stGen + 1)
        End If
        selectedDataPovezani = True
        Me.PolniPodatkeOGTGrid(True)
        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
        Me.OmogociTabe(1, False)
        pNacinPovezani = 1
        Me.SkrijGumbeAkcijaPovezani(False)
        Me.NavigatorPovezani(False)
        ' The grid selection is cleared with events muted, so the new cGT is not replaced by a
        ' selection-driven rebuild.
        pgridPovezaniEventEnabled = False
        Me.gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True

    End Sub

    ''' <summary>
    ''' Starts a new RS. idNacinDelovanja is set first to 1 and then to 2 to ask NeuporabljeneCone
    ''' about each mode, and i counts the modes that still return entries. The system's
    ''' filterNamembnostRS is then narrowed to those modes before the editor opens.
    ''' </summary>
    Private Sub NovRS()
        oldRowSelPovezani = gridPovezani.RowSel
        Dim prejsnjiRS As RazvodniSistem = cRS
        cRS = New RazvodniSistem(cSistem, True)
        Dim i As Byte = 0
        cRS("idNacinDelovanja") = 1
        cSistem("filterNamembnostRS") = ""
        If cRS.NeuporabljeneCone.Length > 0 Then
            i += 1
            cSistem("filterNamembnostRS") = " AND id = 1"
        End If
        cRS("idNacinDelovanja") = 2
        If cRS.NeuporabljeneCone.Length > 0 Then
            i += 1
            cSistem("filterNamembnostRS") = " AND id = 2"
        End If
        ' Worked cases: if only mode 2 has entries, i is 1 and the filter is " AND id = 2" from
        ' the second test. If both modes do, i is 2 and the OR filter is used. If neither does,
        ' the previous cRS is restored and entry stops.
        If i = 0 Then
            MsgBox("Vse cone so že uporabljene")
            cRS = prejsnjiRS
            Exit Sub
        ElseIf i = 2 Then
            cSistem("filterNamembnostRS") = " AND (id = 1 OR id = 2)"
        End If
        ' Mode 1 is written back as the new record's starting value once both tests are done.
        cRS("idNacinDelovanja") = 1
        selectedDataPovezani = True
        Me.PolniPodatkeORSGrid(True)
        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
        Me.OmogociTabe(3, False)
        pNacinPovezani = 1
        Me.SkrijGumbeAkcijaPovezani(False)
        Me.NavigatorPovezani(False)
        pgridPovezaniEventEnabled = False
        Me.gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True
    End Sub

    ''' <summary>
    ''' Starts a new O record; there is no count check here, and the previous cO is not kept.
    ''' </summary>
    Private Sub NovO()
        oldRowSelPovezani = gridPovezani.RowSel
        cO = New Ogrevalo(cSistem, True)
        selectedDataPovezani = True
        Me.PolniPodatkeOOGrid(True)
        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
        Me.OmogociTabe(4, False)
        pNacinPovezani = 1
        Me.SkrijGumbeAkcijaPovezani(False)
        Me.NavigatorPovezani(False)
        pgridPovezaniEventEnabled = False
        Me.gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True
    End Sub

    ''' <summary>
    ''' Starts a new HT record the same way, with no count check.
    ''' </summary>
    Private Sub NovHT()
        oldRowSelPovezani = gridPovezani.RowSel
        cHT = New HranilnikToplote(cSistem, True)
        selectedDataPovezani = True
        Me.PolniPodatkeOHTGrid(True)
        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
        Me.OmogociTabe(2, False)
        pNacinPovezani = 1
        Me.SkrijGumbeAkcijaPovezani(False)
        Me.NavigatorPovezani(False)
        pgridPovezaniEventEnabled = False
        Me.gridPovezani.Select(-1, 1, True)
        pgridPovezaniEventEnabled = True
    End Sub

    ''' <summary>
    ''' Cancel for the linked level, with one branch per kind that mirrors btnPreklici_Click. New
    ''' entries are dropped and the earlier row is reselected, or the page is emptied when there was
    ''' none. For edits, Pridobi is called and the editor is rebuilt in view mode. Each branch then
    ''' unlocks using the tab index of its kind.
    ''' </summary>
    Private Sub btnPrekliciPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrekliciPovezani.Click
        Select Case povezan
            Case ePovezan.GT
                If pNacinPovezani = 1 Then
                    cGT = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then
                        selectedDataPovezani = False
                        Me.PolniPodatkeOGTGrid(False)
                        Me.SkrijGumbeAkcijaPovezani(True)
                        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cGT.Pridobi()
                    Me.PolniPodatkeOGTGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                End If
                Me.OmogociTabe(1, True)
                Me.NavigatorPovezani(True)
            Case ePovezan.RS
                If pNacinPovezani = 1 Then
                    cRS = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then
                        selectedDataPovezani = False
                        Me.PolniPodatkeORSGrid(False)
                        Me.SkrijGumbeAkcijaPovezani(True)
                        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cRS.Pridobi()
                    Me.PolniPodatkeORSGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                End If
                Me.OmogociTabe(3, True)
                Me.NavigatorPovezani(True)
            Case ePovezan.O
                If pNacinPovezani = 1 Then
                    cO = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then
                        selectedDataPovezani = False
                        Me.PolniPodatkeOOGrid(False)
                        Me.SkrijGumbeAkcijaPovezani(True)
                        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cO.Pridobi()
                    Me.PolniPodatkeOOGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                End If
                Me.OmogociTabe(4, True)
                Me.NavigatorPovezani(True)
            Case ePovezan.HT
                If pNacinPovezani = 1 Then
                    cHT = Nothing
                    gridPovezani.Select(oldRowSelPovezani, 1, True)
                    If oldRowSelPovezani = -1 Then
                        selectedDataPovezani = False
                        Me.PolniPodatkeOHTGrid(False)
                        Me.SkrijGumbeAkcijaPovezani(True)
                        Me.SkrijPrikaziGumbePovezani(selectedDataPovezani)
                    End If
                Else
                    cHT.Pridobi()
                    Me.PolniPodatkeOHTGrid()
                    Me.SkrijGumbeAkcijaPovezani(True)
                End If
                Me.OmogociTabe(2, True)
                Me.NavigatorPovezani(True)
        End Select

    End Sub

    ''' <summary>
    ''' Confirm for the linked level. Each branch returns early when its editor's shrani reports
    ''' False, which leaves input mode on. New records are picked up by calling the list getter with
    ''' True and selecting the last grid row. Edits only rewrite the name cell found by id, as
    ''' btnPotrdi_Click does for systems.
    ''' </summary>
    Private Sub btnPotrdiPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdiPovezani.Click

        Dim sRow As DataRow
        Try

            Select Case povezan
                Case ePovezan.GT
                    If Not Me.comGT.shrani Then Exit Sub
                    Me.SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        ' Events stay muted while the list getter runs. The Select that follows
                        ' runs with events on, so AfterSelChange builds the linked object from the
                        ' last row.
                        pgridPovezaniEventEnabled = False
                        cSistem.GT(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        sRow = cSistem.GT.Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                        sRow.Item(1) = cGT("naziv")
                    End If
                    Me.comGT.EditMode = False
                    Me.OmogociTabe(1, True)
                    Me.NavigatorPovezani(True)
                Case ePovezan.RS
                    If Not Me.comRS.shrani Then Exit Sub
                    Me.SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        pgridPovezaniEventEnabled = False
                        cSistem.RSVse(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        sRow = cSistem.RSVse.Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                        sRow.Item(1) = cRS("naziv")
                    End If
                    Me.comRS.EditMode = False
                    Me.OmogociTabe(3, True)
                    Me.NavigatorPovezani(True)
                Case ePovezan.O
                    If Not Me.comO.shrani Then Exit Sub
                    Me.SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        pgridPovezaniEventEnabled = False
                        cSistem.Ogrevala(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        sRow = cSistem.Ogrevala.Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                        sRow.Item(1) = cO("naziv")
                    End If
                    Me.comO.EditMode = False
                    Me.OmogociTabe(4, True)
                    Me.NavigatorPovezani(True)
                Case ePovezan.HT
                    If Not Me.comHT.shrani Then Exit Sub
                    Me.SkrijGumbeAkcijaPovezani(True)
                    If pNacinPovezani = 1 Then
                        pgridPovezaniEventEnabled = False
                        cSistem.HT(True)
                        pgridPovezaniEventEnabled = True
                        gridPovezani.Select(gridPovezani.Rows.Count - 1, 1, False)
                    Else
                        sRow = cSistem.HT.Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                        sRow.Item(1) = cHT("naziv")
                    End If
                    Me.comHT.EditMode = False
                    Me.OmogociTabe(2, True)
                    Me.NavigatorPovezani(True)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the current kind's editor into input mode and locks both grids and the other tabs until
    ''' Confirm or Cancel runs.
    ''' </summary>
    Private Sub btnUrediPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUrediPovezani.Click
        Select Case povezan
            Case ePovezan.GT
                Me.comGT.EditMode = True
                pNacinPovezani = 2
                Me.SkrijGumbeAkcijaPovezani(False)
                Me.NavigatorPovezani(False)
                Me.OmogociTabe(1, False)
            Case ePovezan.RS
                ' For RS, the filter is pinned to the record's own idNacinDelovanja, so mode 2
                ' gives " AND id = 2". NovRS, by contrast, widens it to every mode that has free
                ' entries.
                cSistem("filterNamembnostRS") = " AND id = " & cRS("idNacinDelovanja")
                Me.comRS.EditMode = True
                pNacinPovezani = 2
                Me.SkrijGumbeAkcijaPovezani(False)
                Me.NavigatorPovezani(False)
                Me.OmogociTabe(3, False)
            Case ePovezan.O
                Me.comO.EditMode = True
                pNacinPovezani = 2
                Me.SkrijGumbeAkcijaPovezani(False)
                Me.NavigatorPovezani(False)
                Me.OmogociTabe(4, False)
            Case ePovezan.HT
                Me.comHT.EditMode = True
                pNacinPovezani = 2
                Me.SkrijGumbeAkcijaPovezani(False)
                Me.NavigatorPovezani(False)
                Me.OmogociTabe(2, False)
        End Select
    End Sub

    ''' <summary>
    ''' Deletes the selected linked record after confirmation, and refuses non-RS kinds on
    ''' wizard-built systems as btnNovPovezani does. If Brisi fails, the error is shown and the row
    ''' stays. Otherwise the row is found by id in the list the getter returns with False, removed
    ''' there, and the grid selection is cleared.
    ''' </summary>
    Private Sub btnBrisiPovezani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisiPovezani.Click
        Dim sRow As DataRow
        If cSistem.TipVnosa > 0 AndAlso povezan <> ePovezan.RS Then
            MsgBox("Brisanje ni možno zaradi vnosa s čarovnikom!", MsgBoxStyle.Information, "Sistem ogrevanja")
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
                    sRow = cSistem.GT(False).Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                    cSistem.GT(False).Rows.Remove(sRow)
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
                    sRow = cSistem.RSVse(False).Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                    cSistem.RSVse(False).Rows.Remove(sRow)
                    gridPovezani.Select(-1, 1, True)
                End If
            Case ePovezan.O
                If MsgBox("Brisali boste izbrano ogrevalo. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje") = MsgBoxResult.Yes Then
                    Try
                        cO.Brisi()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                        Exit Sub
                    End Try
                    sRow = cSistem.Ogrevala(False).Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                    cSistem.Ogrevala(False).Rows.Remove(sRow)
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
                    sRow = cSistem.HT(False).Rows.Find(Me.gridPovezani.Rows.Item(gridPovezani.RowSel).Item(0))
                    cSistem.HT(False).Rows.Remove(sRow)
                    gridPovezani.Select(-1, 1, True)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs AnalizirajSistem on the selected system. It then clears the parent Osnovni form's
    ''' pnlBody and adds a cAnalizaSistemOgrevanje built on that system, docked to fill the panel.
    ''' </summary>
    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        cSistem.AnalizirajSistem()
        Dim pAnaliza As New cAnalizaSistemOgrevanje(cSistem)
        pAnaliza.Dock = DockStyle.Fill
        pAnaliza.Location = New Point(0, 0)
        pAnaliza.Name = "Analiza sistema ogrevanja"
        pAnaliza.TabIndex = 0

        Dim pForm As Osnovni = Me.ParentForm

        pForm.pnlBody.Controls.Clear()
        pForm.pnlBody.Controls.Add(pAnaliza)
    End Sub

    ''' <summary>
    ''' Manual entry of a new system. The current row is remembered for Cancel, and a new
    ''' SistemOgrevanja is hosted in input mode with pNacin 1. The other tabs, the navigation and
    ''' the browse buttons are locked until Confirm or Cancel.
    ''' </summary>
    Private Sub mnuRocni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRocni.Click
        oldRowSel = gridSistemi.RowSel
        cSistem = New SistemOgrevanja(izbraniProjekt, True)
        selectedData = True
        Me.PolniPodatkeOsistemuGrid(True)
        Me.SkrijPrikaziVsebino()
        Me.OmogociTabe(0, False)
        pNacin = 1
        Me.SkrijGumbeAkcija(False)
        Me.Navigator(False)
        ' Clearing the selection with events muted keeps AfterSelChange from replacing the new
        ' cSistem.
        pgridEventEnabled = False
        Me.gridSistemi.Select(-1, 1, True)
        pgridEventEnabled = True
    End Sub

    ''' <summary>
    ''' Wizard path. wiz1.selectedGenCodes is a ';'-separated list of entries, and each entry is a
    ''' ','-separated list whose first element picks the kind and whose remaining elements are
    ''' key=value settings. A first pass builds one object per entry into arr. A second pass walks
    ''' arr showing a wizOg2 dialog for each object, and finally gridSistemi is refreshed if the
    ''' system has an Id above 0.
    ''' </summary>
    Private Sub mnuWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWizard.Click
        Dim wiz1 As wizOg1
        Dim wiz2 As wizOg2 = Nothing
        Dim codesString() As String
        Dim codes() As String, index As Integer
        Dim cols() As String
        Dim pAction As Boolean = True

        Dim i As Integer
        Dim arr As ArrayList = New ArrayList()
        Dim trenutni As Object
        Dim koef As Double
        Dim zaprZac As Integer
        Dim ko1 As Ogrevalo
        Dim ko2 As Ogrevalo
        Dim ko3 As Ogrevalo
        Dim k As Integer

        ' lO4 and lO0 keep the O records created for dicConiId keys "4" and "0", in order; the
        ' coverage rebalancing after each O dialog walks these lists by index.
        Dim lO4 As List(Of Ogrevalo) = New List(Of Ogrevalo)
        Dim lO0 As List(Of Ogrevalo) = New List(Of Ogrevalo)

        ' ngeni counts generator entries and solari counts HT entries; both feed the default names
        ' and zaporedna.
        Dim ngeni As Short = 0
        Dim solari As Short = 0
        Dim ntoplaVoda As Boolean = False
        Dim lastGen As GeneratorToplote = Nothing

        wiz1 = New wizOg1()

        If wiz1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' An empty code string gives nothing to build, so the wizard stops before any object is
        ' created.
        If wiz1.selectedGenCodes = "" Then
            MsgBox("Za izbrani sistem ni podanih definicij", MsgBoxStyle.Information, "Izbira sistema ogrevanja")
            Exit Sub
        End If

        ntoplaVoda = wiz1.ToplaVoda

        codesString = wiz1.selectedGenCodes.Split(";")

        For Each ccc As String In codesString
            codes = ccc.Split(",")
            If codes.Length > 0 Then
                ' Entry "0" has to come before the others, because later entries are created
                ' against Me.cSistem and the dialog pass reads arr(0) as the SistemOgrevanja.
                Select Case codes(0)
                    Case "0"
                        Me.cSistem = New SistemOgrevanja(izbraniProjekt, True)
                        Me.cSistem.Item("Naziv") = "Sistem ogrevanja"
                        Me.cSistem.Item("TipVnosa") = wiz1.selectedType
                        Me.cSistem.Item("toplaVoda") = ntoplaVoda
                        ' Each key=value pair is stored in the item under its key after
                        ' convertValue. A key starting with ID in any case also gets
                        ' Sifrant.PridobiVrednost stored under the key minus its first two
                        ' characters. For example, idAbc=3 sets idAbc to 3 and Abc to the value
                        ' looked up for it.
                        For index = 1 To codes.Length - 1
                            cols = codes(index).Split("=")
                            If cols.Length > 0 Then
                                Me.cSistem.Item(cols(0)) = convertValue(cols(1))
                                If cols(0).Substring(0, 2).ToUpper = "ID" Then ' predpostavlja se da se id-ji vedno začnejo s "ID"
                                    Me.cSistem.Item(cols(0).Substring(2)) = Sifrant.PridobiVrednost(cols(0), Me.cSistem.Item(cols(0)), "")
                                End If
                            End If
                        Next
                        Me.cSistem.PridobiFiltre()
                        Me.cSistem.PridobiTabelaricneVrednosti()
                        arr.Add(Me.cSistem)
                    ' Codes 1 and 9 both create a GT and both advance ngeni. Code 1 is named G
                    ' plus the count, and code 9 is named S1. The first GT becomes lastGen, and
                    ' every later one gets it as pGT, so all of them point to the first GT rather
                    ' than the one before.
                    Case "1", "9"
                        ngeni += 1
                        Me.cGT = New GeneratorToplote(Me.cSistem, True)
                        Me.cGT.zaporedna = ngeni
                        Me.cGT.Item("naziv") = IIf(codes(0) = "1", String.Format("G{0}", ngeni), "S1")
                        For index = 1 To codes.Length - 1
                            cols = codes(index).Split("=")
                            If cols.Length > 0 Then
                                Me.cGT.Item(cols(0)) = convertValue(cols(1))
                                If cols(0).Substring(0, 2).ToUpper = "ID" Then
                                    Me.cGT.Item(cols(0).Substring(2)) = Sifrant.PridobiVrednost(cols(0), Me.cGT.Item(cols(0)), "")
                                End If
                            End If
                        Next
                        Me.cGT.PridobiDelovanjeTC()
                        Me.cGT.PridobiTabelaricneVrednosti()
                        If ngeni = 1 Then
                            lastGen = Me.cGT
                        Else
                            Me.cGT.pGT = lastGen
                        End If
                        arr.Add(Me.cGT)
                    Case "2"
                        Me.cRS = New RazvodniSistem(cSistem, True)
                        For index = 1 To codes.Length - 1
                            cols = codes(index).Split("=")
                            If cols.Length > 0 Then
                                Me.cRS.Item(cols(0)) = convertValue(cols(1))
                                If cols(0).Substring(0, 2).ToUpper = "ID" Then
                                    Me.cRS.Item(cols(0).Substring(2)) = Sifrant.PridobiVrednost(cols(0), Me.cRS.Item(cols(0)), "")
                                End If
                            End If
                        Next
                        ' With ntoplaVoda set, the RS name follows idNacinDelovanja 1 or 2, and
                        ' any other mode gets the plain name. Without ntoplaVoda, the plain name
                        ' is always used.
                        If ntoplaVoda Then
                            If Me.cRS.Item("idNacinDelovanja") = 1 Then
                                Me.cRS.Item("naziv") = "Razvodni sistem (ogrevanje)"
                            ElseIf Me.cRS.Item("idNacinDelovanja") = 2 Then
                                Me.cRS.Item("naziv") = "Razvodni sistem (topla voda)"
                            Else
                                Me.cRS.Item("naziv") = "Razvodni sistem"
                            End If
                        Else
                            Me.cRS.Item("naziv") = "Razvodni sistem"
                        End If
                        arr.Add(Me.cRS)
                    Case "4"
                        ' dicConiId holds zone id strings under keys "0" and "4". For each
                        ' non-empty one, an O record is created with that idConPoVisinah and with
                        ' VisinaCone from cone.PridobiMaxVisino, and it is added to lO0 or lO4 as
                        ' well as to arr.
                        Dim dicConiId As Hashtable = cone.PridobiIdConaPoVisinah(izbraniProjekt.Id)
                        If dicConiId("0").ToString.Length > 0 Then 'vnos ogrevala v spodnjo polovico
                            Me.cO = New Ogrevalo(cSistem, True)
                            Me.cO.Item("naziv") = "Ogrevalo"
                            Me.cO.Item("idConPoVisinah") = dicConiId("0")
                            Me.cO.Item("VisinaCone") = cone.PridobiMaxVisino(cO.Item("idConPoVisinah"))
                            lO0.Add(cO)
                            arr.Add(cO)
                        End If
                        If dicConiId("4").ToString.Length > 0 Then 'vnos ogrevala v zgornjo polovico
                            Me.cO = New Ogrevalo(cSistem, True)
                            Me.cO.Item("naziv") = "Ogrevalo"
                            Me.cO.Item("idConPoVisinah") = dicConiId("4")
                            Me.cO.Item("VisinaCone") = cone.PridobiMaxVisino(cO.Item("idConPoVisinah"))
                            lO4.Add(cO)
                            arr.Add(cO)
                        End If
                    Case "3"
                        ' Code 3 creates an HT numbered by solari and named H1, H2 and so on; its
                        ' zaporedna later selects which VolH item of the system seeds volAku.
                        solari += 1
                        Me.cHT = New HranilnikToplote(Me.cSistem, True)
                        Me.cHT.zaporedna = solari
                        Me.cHT.Item("naziv") = String.Format("H{0}", solari)
                        For index = 1 To codes.Length - 1
                            cols = codes(index).Split("=")
                            If cols.Length > 0 Then
                                Me.cHT.Item(cols(0)) = convertValue(cols(1))
                                If cols(0).Substring(0, 2).ToUpper = "ID" Then
                                    Me.cHT.Item(cols(0).Substring(2)) = Sifrant.PridobiVrednost(cols(0), Me.cHT.Item(cols(0)), "")
                                End If
                            End If
                        Next
                        arr.Add(Me.cHT)
                End Select
            End If
        Next

        ' Dialog pass: i moves forward on OK and back on any other non-Cancel result. The loop
        ' ends once i reaches arr.Count, so arr can grow or shrink while it runs.
        i = 0
        Do
            pAction = False
            trenutni = arr(i)
            wiz2 = New wizOg2
            wiz2.pbImage.Image = wiz1.selectedImage
            If i = 0 Then wiz2.PrviEkran = True
            If i = arr.Count - 1 Then wiz2.ZadnjiEkran = True
            ' Dispatch uses the runtime type name, so these strings must match the class names
            ' exactly.
            Select Case trenutni.GetType().Name
                Case "SistemOgrevanja"
                    cSistem = DirectCast(trenutni, SistemOgrevanja)
                    cSistem.Pridobi()
                    wiz2.InputType = eInputType.Sistem
                    wiz2.cSistem = cSistem

                Case "GeneratorToplote"
                    Me.cGT = DirectCast(trenutni, GeneratorToplote)
                    cGT.Pridobi()
                    ' A GT with Povezan set copies avtomaticnoDelovanje from its pGT. When that is
                    ' off, it takes the complementary monthly shares del01 to del12: if pGT has
                    ' del03 = 70, this GT gets del03 = 30.
                    If cGT.Povezan Then
                        cGT.Item("avtomaticnoDelovanje") = cGT.pGT.Item("avtomaticnoDelovanje")
                        If Not cGT.Item("avtomaticnoDelovanje") Then
                            For index = 1 To 12
                                cGT.Item(String.Format("del{0:00}", index)) = 100 - cGT.pGT.Item(String.Format("del{0:00}", index))
                            Next
                        End If
                    End If
                    wiz2.InputType = eInputType.Generator
                    wiz2.cSistem = CType(arr(0), SistemOgrevanja)
                    wiz2.cGT = cGT
                Case "RazvodniSistem"
                    Me.cRS = DirectCast(trenutni, RazvodniSistem)
                    cRS.Pridobi()
                    wiz2.InputType = eInputType.RS
                    wiz2.cSistem = CType(arr(0), SistemOgrevanja)
                    wiz2.cRS = cRS
                Case "Ogrevalo"
                    Me.cO = DirectCast(trenutni, Ogrevalo)
                    cO.Pridobi()
                    ' An O record without idConZaVisino gets no dialog. It is removed from arr and
                    ' pAction skips ShowDialog; i stays unchanged, so the next item moves into
                    ' slot i and is handled on the next round.
                    If cO.idConZaVisino.length > 0 Then
                        ' Otherwise its idCona comes from idConZaVisino, and NazivCone from the
                        ' names cone returns for those ids.
                        Me.cO("idCona") = cO.idConZaVisino
                        Dim c As New cone(izbraniProjekt)
                        c.PridobiPoVecId(Me.cO("idCona"))
                        Me.cO("NazivCone") = c.VrniNazive
                        wiz2.InputType = eInputType.Ogrevalo
                        wiz2.cSistem = CType(arr(0), SistemOgrevanja)
                        wiz2.cO = cO
                    Else
                        arr.RemoveAt(i)
                        pAction = True
                    End If
                Case "HranilnikToplote"
                    Me.cHT = DirectCast(trenutni, HranilnikToplote)
                    cHT.Pridobi()
                    ' Only an HT not yet saved (Id -1) gets a default volAku, taken from the
                    ' system item VolH plus zaporedna, such as VolH2 for H2, or 0 when that item
                    ' is Nothing.
                    If Me.cHT.Id = -1 Then Me.cHT("volAku") = IIf(Me.cSistem.Item(String.Format("VolH{0}", Me.cHT.zaporedna)) Is Nothing, 0, Me.cSistem.Item(String.Format("VolH{0}", Me.cHT.zaporedna)))
                    wiz2.InputType = eInputType.Hranilnik
                    wiz2.cSistem = CType(arr(0), SistemOgrevanja)
                    wiz2.cHT = cHT

            End Select

            If Not pAction Then
                If wiz2.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    ' Cancel abandons the whole wizard, and a system that already has an Id above
                    ' 0 is deleted with Brisi before leaving.
                    If Me.cSistem.Id > 0 Then Me.cSistem.Brisi()
                    arr.Clear()
                    Exit Sub
                ElseIf wiz2.DialogResult = Windows.Forms.DialogResult.OK Then
                    'updating values for conaOgrevala
                    If trenutni.GetType().Name.Equals("Ogrevalo") AndAlso Me.cO.EnablePokritjeEnergije Then
                        ' Coverage rebalancing runs after the dialog of an O record whose share
                        ' was editable. In the lO4 group, koef sums the pokritjeEnergije of the
                        ' records up to and including this one, at index k. The remainder up to
                        ' 100 is then handed on, or surplus records are dropped.
                        If Me.cO.Item("VisinaCone") > 4 Then
                            k = lO4.IndexOf(Me.cO)

                            koef = 0
                            For zaprZac = 0 To k
                                koef += lO4.Item(zaprZac).Item("pokritjeEnergije")
                            Next
                            ' When this is the last record and koef is under 100, a new O record
                            ' takes 100 - koef and is inserted right after the current item so its
                            ' dialog comes next. For example, a single record at 60 gets a second
                            ' one at 40 that stays editable, while a record added when two already
                            ' exist gets a fixed share.
                            If k = lO4.Count - 1 Then
                                If koef < 100 Then
                                    'Dodajanje novega ogrevala
                                    ko1 = New Ogrevalo(cSistem, True)
                                    ko1.Item("naziv") = "Ogrevalo" + (lO4.Count + 1).ToString
                                    ko1.Item("idConPoVisinah") = Me.cO.Item("idConPoVisinah")
                                    ko1.Item("VisinaCone") = Me.cO.Item("VisinaCone")
                                    ko1.Item("idCona") = Me.cO.Item("idCona")
                                    ko1.Item("pokritjeEnergije") = 100 - koef
                                    If lO4.Count = 2 Then
                                        ko1.EnablePokritjeEnergije = False
                                    Else
                                        ko1.EnablePokritjeEnergije = True
                                    End If
                                    If k = 0 Then ko1.SumPokritjeEnergije = lO4.Item(0).Item("pokritjeEnergije") 'prva metoda pri prvem ogrevalu izračuna sumaPokritje
                                    lO4.Add(ko1)
                                    arr.Insert(i + 1, ko1)
                                End If
                            Else
                                ' When this is not the last record, the next record's share is set
                                ' to 100 - koef and saved at once. For example, shares 50 and 30
                                ' give the third record 20.
                                If koef < 100 Then
                                    ko2 = lO4.Item(k + 1)
                                    ko2.Pridobi()
                                    If k = 0 Then ko2.SumPokritjeEnergije = lO4.Item(0).Item("pokritjeEnergije") 'prva metoda pri prvem ogrevalu izračuna sumaPokritje
                                    ko2.Item("pokritjeEnergije") = 100 - koef
                                    ko2.Shrani()
                                Else
                                    ' koef at or above 100 leaves nothing for the records after
                                    ' this one. With one record after it, that record is removed
                                    ' from arr and lO4 and deleted with Brisi; otherwise the two
                                    ' records after it are removed and deleted.
                                    If k = lO4.Count - 2 Then
                                        ko2 = lO4.Item(k + 1)
                                        ko2.Pridobi()
                                        arr.Remove(ko2)
                                        lO4.Remove(ko2)
                                        ko2.Brisi()
                                    Else
                                        ' With two heaters after this one, the entry at k+2 is
                                        ' removed first, so index k+1 still points at the second
                                        ' heater when that one is removed.
                                        ko3 = lO4.Item(k + 2)
                                        ko3.Pridobi()
                                        arr.Remove(ko3)
                                        lO4.Remove(ko3)
                                        ko3.Brisi()
                                        ko3 = lO4.Item(k + 1)
                                        ko3.Pridobi()
                                        arr.Remove(ko3)
                                        lO4.Remove(ko3)
                                        ko3.Brisi()
                                    End If

                                End If
                            End If
                        Else
                            ' In the lO0 group, only this record's own share is compared. When it
                            ' is the last record and under 100, a fixed-share record is added with
                            ' 100 minus the first record's share, so 70 gives 30.
                            k = lO0.IndexOf(Me.cO)
                            If k = lO0.Count - 1 Then
                                If Me.cO.Item("pokritjeEnergije") < 100 Then
                                    ko1 = New Ogrevalo(cSistem, True)
                                    ko1.Item("naziv") = "Ogrevalo" + (lO0.Count + 1).ToString
                                    ko1.Item("idConPoVisinah") = Me.cO.Item("idConPoVisinah")
                                    ko1.Item("idCona") = Me.cO.Item("idCona")
                                    ko1.Item("VisinaCone") = Me.cO.Item("VisinaCone")
                                    ko1.Item("pokritjeEnergije") = 100 - lO0.Item(0).Item("pokritjeEnergije")
                                    ko1.EnablePokritjeEnergije = False
                                    lO0.Add(ko1)
                                    arr.Insert(i + 1, ko1)
                                End If
                            Else
                                ' When this is not the last record, the next one gets 100 minus
                                ' this record's share and is saved. At 100 or above, the next one
                                ' is removed from both lists and deleted instead.
                                If Me.cO.Item("pokritjeEnergije") < 100 Then
                                    ko2 = lO0.Item(k + 1)
                                    ko2.Pridobi()
                                    ko2.Item("pokritjeEnergije") = 100 - lO0.Item(k).Item("pokritjeEnergije")
                                    ko2.Shrani()
                                Else
                                    ko3 = lO0.Item(k + 1)
                                    ko3.Pridobi()
                                    arr.Remove(ko3)
                                    lO0.Remove(ko3)
                                    ko3.Brisi()
                                End If
                            End If
                        End If
                    End If
                    i += 1
                Else
                    i -= 1
                End If
            End If
        Loop Until i >= arr.Count

        ' The system grid is refetched only when the system ended up with an Id above 0. The last
        ' row is then selected with events on so the new system is shown, which relies on it being
        ' listed last.
        If Me.cSistem.Id > 0 Then
            pgridEventEnabled = False
            sistemi.Pridobi()
            pgridEventEnabled = True

            Me.gridSistemi.Select(Me.gridSistemi.Rows.Count - 1, 1, False)
        End If
    End Sub

    ''' <summary>
    ''' Turns a wizard value string into a typed value, returned as Object. Text that parses as an
    ''' Integer returns an Integer, so "12" gives 12. Other numeric text is read as a Double with
    ''' en-US rules, where "." is the decimal point, so "2.5" gives 2.5. Non-numeric text returns
    ''' the string itself, with the first and last characters removed when it starts with a double
    ''' quote, so "abc" in quotes gives abc.
    ''' </summary>
    Private Function convertValue(ByVal valueIn As String)
        Dim i As Integer
        Dim d As Double
        Dim ci As CultureInfo = New CultureInfo("en-US")
        If IsNumeric(valueIn) Then
            If Integer.TryParse(valueIn, i) Then
                Return i
            Else
                d = Double.Parse(valueIn, ci)
                Return d
            End If
        Else
            If valueIn.StartsWith("""") Then
                Return valueIn.Substring(1, valueIn.Length - 2) 'removing '"' from string
            Else
                Return valueIn
            End If
        End If
    End Function

    ''' <summary>
    ''' Hides the HT tab when the system's StHra is 0 and shows it otherwise; with no system
    ''' selected, the tab keeps its current visibility.
    ''' </summary>
    Private Sub SkrijPrikaziHranilnike()
        If cSistem IsNot Nothing Then
            If cSistem("StHra") = 0 Then
                Me.tpHranilniki.TabVisible = False
            Else
                Me.tpHranilniki.TabVisible = True
            End If
        End If
    End Sub

    Private Sub gridSistemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSistemi.DoubleClick
        ' Double-click acts as a shortcut for Edit, only on a data row and only while btnUredi is
        ' visible, which means a system is selected and input mode is not already on.
        If gridSistemi.RowSel > 0 AndAlso btnUredi.Visible Then btnUredi_Click(btnUredi, New EventArgs)
    End Sub

    Private Sub gridPovezani_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridPovezani.DoubleClick
        ' Same shortcut for linked records, gated on btnUrediPovezani being visible.
        If gridPovezani.RowSel > 0 AndAlso btnUrediPovezani.Visible Then btnUrediPovezani_Click(btnUrediPovezani, New EventArgs)
    End Sub
End Class
