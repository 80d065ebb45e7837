''' <summary>
''' User control that lists the current project's ventilation systems from SistemiPrezrac in
''' gridSistemi and shows the selected one in a cPrezracOnly control inside pnlForm. PrikaziSisteme
''' loads the list, and selecting a row builds cSistem from that row's column 0 key and rebuilds the
''' detail control. btnNov and btnUredi set pNacin, replace the row buttons with btnPotrdi and
''' btnPreklici, and lock navigation until one of those two is clicked. pgridEventEnabled is cleared
''' around grid changes whose selection events must not rebuild cSistem.
''' </summary>
Public Class cSistemMoj
    Private sistemi As SistemiPrezrac
    ''' <summary>
    ''' While False, gridSistemi_AfterSelChange ignores selection changes.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    Public cSistem As SistemPrezrac
    Private selectedData As Boolean = False
    Private WithEvents comSistem As cPrezracOnly
    ''' <summary>
    ''' Row selected when btnNov_Click began, restored by btnPreklici_Click; -1 means no row was
    ''' selected.
    ''' </summary>
    Private oldRowSel As Int16
    ''' <summary>
    ''' Set to 1 by btnNov_Click and 2 by btnUredi_Click; btnPotrdi_Click and btnPreklici_Click
    ''' treat any value other than 1 as editing.
    ''' </summary>
    Private pNacin As Byte

    Public Sub PrikaziSisteme()

        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt

        ' The list object is created once and reused, only pointed at the currently chosen project
        ' on later calls.
        If sistemi Is Nothing Then
            sistemi = New SistemiPrezrac(skupni.izbraniProjekt)
        Else
            sistemi.Projekt = skupni.izbraniProjekt
        End If

        sistemi.Pridobi()
        ' Binding can raise selection events, so the handler is switched off until the data source
        ' is set.
        Me.pgridEventEnabled = False
        Me.gridSistemi.DataSource = sistemi
        Me.pgridEventEnabled = True

        formatiranjeSeznamaSistemovGrid()
        cSistem = Nothing
        SkrijPrikaziGumbe(False)
    End Sub

    Private Sub formatiranjeSeznamaSistemovGrid()
        With Me.gridSistemi
            .Redraw = False
            ' Column 0 holds the key read by AfterSelChange and the Rows.Find calls, so it is kept
            ' but hidden.
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Redraw = True
            ' Row -1 leaves no row selected after loading.
            .Select(-1, 1, True)
        End With
    End Sub

    Private Sub SkrijPrikaziVsebino()
        If Me.selectedData Then
            Me.pnlForm.Visible = True
        Else
            Me.pnlForm.Visible = False
        End If
        SkrijPrikaziGumbe(Me.selectedData)
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        Me.btnUredi.Visible = prikazi
        Me.btnBrisi.Visible = prikazi
        Me.btnAnaliza.Visible = prikazi
    End Sub

    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange
        If Me.pgridEventEnabled Then
            ' Only rows above 0 are treated as data rows, and their column 0 value is the key
            ' passed to SistemPrezrac.
            If gridSistemi.RowSel > 0 Then
                cSistem = New SistemPrezrac(skupni.izbraniProjekt, CInt(gridSistemi.Rows(gridSistemi.RowSel)(0)))
                Me.selectedData = True
            Else
                cSistem = Nothing
                Me.selectedData = False
            End If

            PolniPodatkeOsistemuGrid()
            Me.SkrijGumbeAkcija(True)
            Me.SkrijPrikaziVsebino()
        End If
    End Sub

    Private Sub PolniPodatkeOsistemuGrid(Optional ByVal editMode As Boolean = False)

        Me.pnlForm.SuspendLayout()
        ' The old detail control is disposed before the panel is cleared, so pnlForm never holds
        ' more than one cPrezracOnly.
        If comSistem IsNot Nothing Then comSistem.Dispose()
        Me.pnlForm.Controls.Clear()

        If cSistem Is Nothing Then
            Me.pnlForm.ResumeLayout(False)
            Exit Sub
        End If

        comSistem = New cPrezracOnly
        comSistem.SuspendLayout()
        comSistem.cPrezrac = Me.cSistem
        comSistem.EditMode = editMode

        Me.pnlForm.Controls.Add(comSistem)
        comSistem.ResumeLayout(False)
        Me.pnlForm.ResumeLayout(False)

    End Sub

    Private Sub Navigator(ByVal omogoci As Boolean)
        Me.gridSistemi.Enabled = omogoci
        ' Disables the grandparent Osnovni form's pnlLeft along with the grid, so the user cannot
        ' move elsewhere while a record is being created or edited.
        Dim osn As Osnovni = Me.Parent.Parent
        osn.pnlLeft.Enabled = omogoci
    End Sub

    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        Me.btnNov.Visible = prikazi
        Me.btnUredi.Visible = prikazi
        Me.btnBrisi.Visible = prikazi
        Me.btnAnaliza.Visible = prikazi

        Me.btnPotrdi.Visible = Not prikazi
        Me.btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Me.oldRowSel = Me.gridSistemi.RowSel
        cSistem = New SistemPrezrac(skupni.izbraniProjekt, True)
        Me.selectedData = True
        PolniPodatkeOsistemuGrid(True)
        Me.SkrijPrikaziVsebino()
        pNacin = 1
        SkrijGumbeAkcija(False)
        Navigator(False)
        ' The selection is cleared with events off, so the handler cannot replace the new cSistem
        ' with Nothing.
        Me.pgridEventEnabled = False
        Me.gridSistemi.Select(-1, 1, True)
        Me.pgridEventEnabled = True
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        If pNacin = 1 Then
            cSistem = Nothing
            ' Reselecting the old row with events on lets AfterSelChange reload it; -1 is already
            ' selected after btnNov_Click, so that case is reset by hand below.
            Me.gridSistemi.Select(oldRowSel, 1, True)
            If Me.oldRowSel = -1 Then
                Me.selectedData = False
                PolniPodatkeOsistemuGrid()
                Me.SkrijGumbeAkcija(True)
                Me.SkrijPrikaziVsebino()
            End If
        Else
            ' In edit mode cSistem.Pridobi is called, then the detail control is rebuilt
            ' read-only.
            cSistem.Pridobi()
            PolniPodatkeOsistemuGrid()
            Me.SkrijGumbeAkcija(True)
        End If
        Navigator(True)
    End Sub

    Private Sub btnPotrdi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

        Try
            ' If shrani returns False the form stays in new or edit mode, so the user can correct
            ' the data and confirm again.
            If Not comSistem.shrani Then
                Exit Sub
            End If

            Me.SkrijGumbeAkcija(True)

            If pNacin = 1 Then
                Me.pgridEventEnabled = False
                ' A new record is shown by reloading the whole list, then selecting the last grid
                ' row with events on so the handler loads it.
                Me.sistemi.Pridobi()
                Me.pgridEventEnabled = True
                Me.gridSistemi.Select(Me.gridSistemi.Rows.Count - 1, 1, False)
            Else
                ' After an edit only column 1 of the bound row, found by the grid's column 0 key,
                ' is updated from Naziv instead of reloading the list.
                Dim dataRow As DataRow = Me.sistemi.Rows.Find(Me.gridSistemi.Rows(Me.gridSistemi.RowSel)(0))
                dataRow(1) = cSistem("Naziv")
            End If

            Me.comSistem.EditMode = False

            Navigator(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try

    End Sub

    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        Me.comSistem.EditMode = True
        Me.pNacin = 2
        Me.SkrijGumbeAkcija(False)
        Me.Navigator(False)
    End Sub

    Private Sub btnBrisi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbrani sistem prezračevanja. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje sistemov tople vode") = MsgBoxResult.Yes Then
            Try
                ' If deletion fails the grid row is kept and the handler stops here.
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try

            ' The row is removed from the bound table by its key, then the selection is cleared.
            Dim dataRow As DataRow = Me.sistemi.Rows.Find(Me.gridSistemi.Rows(Me.gridSistemi.RowSel)(0))
            sistemi.Rows.Remove(dataRow)
            Me.gridSistemi.Select(-1, 1, True)
        End If
    End Sub

    Private Sub btnAnaliza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        ' The analysis is run on cSistem before the analysis view is built from it, and that view
        ' replaces everything in the parent form's pnlBody.
        cSistem.AnalizirajSistem()

        Dim cAnaliza As cAnalizaSistemPrezrac = New cAnalizaSistemPrezrac(cSistem)
        cAnaliza.Dock = System.Windows.Forms.DockStyle.Fill
        cAnaliza.Location = New System.Drawing.Point(0, 0)
        cAnaliza.Name = "Analiza sistema prezračevanja"
        cAnaliza.TabIndex = 0

        Dim osn As Osnovni = Me.ParentForm
        osn.pnlBody.Controls.Clear()
        osn.pnlBody.Controls.Add(cAnaliza)

    End Sub

End Class
