' A list-and-detail screen for the systems of the selected project. PrikaziSisteme loads the
' collection into gridSistemi, and each row selection builds cSistem from the hidden id in column
' 0 and hosts a new cPrezracOnly editor in pnlForm. New and edit put the control into a mode held
' in pNacin, swap the action buttons for confirm and cancel, and lock the grid and the parent's
' left panel until one of those is pressed. pgridEventEnabled is switched off around programmatic
' rebinding and selection so that AfterSelChange does not replace cSistem.
Imports C1
Imports Syncfusion

Public Class cSistemPrezrac

    ''' <summary>
    ''' Created on the first PrikaziSisteme and reused afterwards. Its rows are found by the id held
    ''' in grid column 0.
    ''' </summary>
    Dim sistemi As SistemiPrezrac
    ''' <summary>
    ''' While False, gridSistemi_AfterSelChange returns at once.
    ''' </summary>
    Dim pgridEventEnabled As Boolean = True

    Public cSistem As SistemPrezrac
    Private selectedData As Boolean = False

    ''' <summary>
    ''' Replaced on every PolniPodatkeOsistemuGrid call, which disposes the previous instance.
    ''' </summary>
    Private WithEvents comSistem As cPrezracOnly

    ''' <summary>
    ''' The row selected before btnNov, so cancel can go back to it. It is -1 when no row was
    ''' selected.
    ''' </summary>
    Private oldRowSel As Int16
    ' 1 - dodajanje, 2 - urejanje
    Private pNacin As Byte



    Public Sub PrikaziSisteme()
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt

        If sistemi Is Nothing Then
            sistemi = New SistemiPrezrac(skupni.izbraniProjekt)
        Else
            sistemi.Projekt = skupni.izbraniProjekt
        End If

        sistemi.Pridobi()

        ' Rebinding changes the selection, and the guard stops that from building a system.
        Me.pgridEventEnabled = False
        Me.gridSistemi.DataSource = sistemi
        Me.pgridEventEnabled = True

        formatiranjeSeznamaSistemovGrid()

        ' Leaves nothing selected and hides edit, delete and analysis. btnNov stays visible.
        cSistem = Nothing
        SkrijPrikaziGumbe(False)

    End Sub


    Private Sub formatiranjeSeznamaSistemovGrid()
        With Me.gridSistemi
            .Redraw = False
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Redraw = True
            ' Clears the row selection.
            .Select(-1, 1, True)
        End With
    End Sub

    Private Sub SkrijPrikaziVsebino()
        If selectedData Then
            pnlVsebina.Visible = True
        Else
            pnlVsebina.Visible = False
        End If

        SkrijPrikaziGumbe(selectedData)
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
    End Sub



    ''' <summary>
    ''' RowSel must be above 0 because row 0 is the fixed header row. For example, selecting row 3
    ''' builds the system from the id in Rows(3), column 0.
    ''' </summary>
    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange

        If Not Me.pgridEventEnabled Then Exit Sub

        If Me.gridSistemi.RowSel > 0 Then
            cSistem = New SistemPrezrac(skupni.izbraniProjekt, CInt(Me.gridSistemi.Rows(Me.gridSistemi.RowSel).Item(0)))
            selectedData = True
        Else
            cSistem = Nothing
            selectedData = False
        End If

        PolniPodatkeOsistemuGrid()
        ' Must come before SkrijPrikaziVsebino. That call then hides edit, delete and analysis
        ' again when no row is selected.
        SkrijGumbeAkcija(True)
        SkrijPrikaziVsebino()
    End Sub


    Private Sub PolniPodatkeOsistemuGrid(Optional ByVal editMode As Boolean = False)
        Me.pnlForm.SuspendLayout()
        ' The editor is removed before it is disposed. With no cSistem the panel stays empty.
        Me.pnlForm.Controls.Clear()
        If comSistem IsNot Nothing Then comSistem.Dispose()
        If cSistem Is Nothing Then
            Me.pnlForm.ResumeLayout(False)
            Exit Sub
        End If

        comSistem = New cPrezracOnly
        comSistem.SuspendLayout()
        comSistem.cPrezrac = cSistem
        comSistem.EditMode = editMode
        Me.pnlForm.Controls.Add(comSistem)
        comSistem.ResumeLayout(False)
        pnlForm.ResumeLayout(False)
    End Sub

    Private Sub Navigator(ByVal omogoci As Boolean)
        Me.gridSistemi.Enabled = omogoci
        ' Assumes the control sits two parents below an Osnovni form; the cast fails otherwise.
        Dim form As Osnovni = Me.Parent.Parent
        form.pnlLeft.Enabled = omogoci
    End Sub

    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub


    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Me.oldRowSel = Me.gridSistemi.RowSel
        ' Builds a fresh system for the project and opens its editor in edit mode.
        cSistem = New SistemPrezrac(skupni.izbraniProjekt, True)
        selectedData = True

        PolniPodatkeOsistemuGrid(True)
        SkrijPrikaziVsebino()
        pNacin = 1
        SkrijGumbeAkcija(False)
        Navigator(False)

        ' Clears the selection with the guard off, so the new unsaved cSistem is not replaced.
        Me.pgridEventEnabled = False
        Me.gridSistemi.Select(-1, 1, True)
        Me.pgridEventEnabled = True
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click

        If pNacin = 1 Then
            cSistem = Nothing
            ' With the guard on, reselecting the old row rebuilds cSistem and the editor. For -1
            ' the panel is cleared by hand below.
            Me.gridSistemi.Select(Me.oldRowSel, 1, True)
            If oldRowSel = -1 Then
                selectedData = False
                PolniPodatkeOsistemuGrid()
                SkrijGumbeAkcija(True)
                SkrijPrikaziVsebino()
            End If
        Else
            ' Edit mode: reloads the system, dropping unsaved changes, and rebuilds the editor in
            ' view mode.
            Me.cSistem.Pridobi()
            PolniPodatkeOsistemuGrid()
            SkrijGumbeAkcija(True)
        End If

        Navigator(True)
    End Sub

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

        Try
            '' obrtno preverjanje
            If comSistem.shrani = False Then Exit Sub


            ' If shrani returns False, the control stays in its mode with confirm and cancel
            ' shown.
            SkrijGumbeAkcija(True)

            If Me.pNacin = 1 Then
                ' dodaj novo
                pgridEventEnabled = False
                sistemi.Pridobi()
                pgridEventEnabled = True
                ' Assumes the new record comes last after reloading. With the guard on, this
                ' selection rebuilds cSistem from that row.
                Me.gridSistemi.Select(Me.gridSistemi.Rows.Count - 1, 1, False)
            Else
                ' uredi obstoječo
                Dim dr As DataRow = sistemi.Rows.Find(Me.gridSistemi.Rows(Me.gridSistemi.RowSel).Item(0))
                ' Only the name column of the bound row is refreshed, with no reload.
                dr.Item(1) = cSistem.Item("Naziv")
            End If

            comSistem.EditMode = False
            Navigator(True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
        End Try


    End Sub

    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        comSistem.EditMode = True
        pNacin = 2
        SkrijGumbeAkcija(False)
        Navigator(False)
    End Sub

    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click

        Dim opozorilo As MsgBoxResult
        opozorilo = MsgBox("Brisali boste izbrani sistem prezračevanja. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje sistemov tople vode")

        If opozorilo = MsgBoxResult.Yes Then
            Try
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try

            ' Reached only when Brisi succeeded. The row is then removed from the bound table by
            ' the grid row's id.
            Dim selected As DataRow = sistemi.Rows.Find(gridSistemi.Rows(Me.gridSistemi.RowSel).Item(0))

            sistemi.Rows.Remove(selected)
            gridSistemi.Select(-1, 1, True)
        End If


    End Sub

    ''' <summary>
    ''' The analysis view replaces everything in the parent form's pnlBody, this control included.
    ''' </summary>
    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        ' tukaj se določi krajevna temperatura
        Me.cSistem.AnalizirajSistem()

        Dim UCanal As New cAnalizaSistemPrezrac(cSistem)
        UCanal.Dock = DockStyle.Fill
        UCanal.Location = New System.Drawing.Point(0, 0)
        UCanal.Name = "Analiza sistema prezračevanja"
        UCanal.TabIndex = 0

        Dim frm As Osnovni = Me.ParentForm
        frm.pnlBody.Controls.Clear()
        frm.pnlBody.Controls.Add(UCanal)
    End Sub

    Private Sub gridSistemi_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles gridSistemi.AfterSort
        If cSistem Is Nothing Then Exit Sub
        ' Sorting moves rows, so the current system's row is found again by its id in column 0 and
        ' reselected.
        Dim index As Integer = Me.gridSistemi.FindRow(cSistem.Id, 0, 0, False)
        Me.gridSistemi.Select(index, 1, False)
    End Sub

    Private Sub gridSistemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSistemi.DoubleClick
        ' Edit is visible only with a row selected and outside add or edit mode, so a double-click
        ' does nothing otherwise.
        If gridSistemi.RowSel > 0 AndAlso btnUredi.Visible Then
            btnUredi_Click(btnUredi, New System.EventArgs)
        End If
    End Sub
End Class
