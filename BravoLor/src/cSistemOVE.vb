' Lists the current project's OVE systems in a FlexGrid and shows the selected one in a cOVEOnly
' detail control placed in pnlForm. Selecting a row builds a SistemOve from the row's hidden key
' and rebuilds the detail control. New, Edit, Confirm and Cancel switch between browsing and
' editing, with pNacin recording which edit is under way. The pgridEventEnabled flag mutes
' AfterSelChange while the code itself rebinds or moves the selection. PrikaziSisteme has to run
' first, because it creates the sistemi list that Confirm and Delete change.
Imports C1.Win.C1FlexGrid

Public Class cSistemOVE

    Dim sistemi As SistemiOVE
    Dim pgridEventEnabled As Boolean = True
    Public cSistem As SistemOve
    ''' <summary>
    ''' Drives whether pnlVsebina and the row buttons are shown.
    ''' </summary>
    Dim selectedData As Boolean = False

    Private WithEvents comSistem As cOVEOnly

    Public Sub PrikaziSisteme()

        NaslovnaVrstica(Me) = eNaslovTip.Projekt

        ' The list object is reused across projects, and only its project is switched before
        ' reloading.
        If sistemi Is Nothing Then
            sistemi = New SistemiOVE(izbraniProjekt)
        Else
            sistemi.Projekt = izbraniProjekt
        End If

        sistemi.Pridobi()

        ' Rebinding raises selection events, so they are muted to keep a SistemOve from being
        ' built mid-bind.
        pgridEventEnabled = False
        gridSistemi.DataSource = sistemi
        pgridEventEnabled = True

        formatiranjeSeznamaSistemovGrid()

        ' Clearing the current system keeps buttons from acting on one left over from a previous
        ' project.
        cSistem = Nothing
        SkrijPrikaziGumbe(False)

    End Sub

    Private Sub formatiranjeSeznamaSistemovGrid()

        With gridSistemi
            .Redraw = False
            ' Column 0 holds the key that AfterSelChange reads.
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Redraw = True
            ' Row -1 clears the selection, so no system starts selected.
            .Select(-1, 1)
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

    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange

        If pgridEventEnabled Then

            ' Row 0 is the header row, so only a RowSel above 0 is a data row.
            If gridSistemi.RowSel > 0 Then
                cSistem = New SistemOve(izbraniProjekt, CInt(gridSistemi.Rows(gridSistemi.RowSel).Item(0)))
                selectedData = True
            Else
                cSistem = Nothing
                selectedData = False
            End If

            PolniPodatkeOsistemuGrid()
            SkrijGumbeAkcija(True)
            SkrijPrikaziVsebino()
        End If

    End Sub

    Private Sub PolniPodatkeOsistemuGrid(Optional ByVal editMode As Boolean = False)

        ' The old detail control is removed and disposed first, so pnlForm never holds more than
        ' one, and it stays empty when there is no current system.
        pnlForm.SuspendLayout()
        pnlForm.Controls.Clear()
        If comSistem IsNot Nothing Then comSistem.Dispose()


        If cSistem Is Nothing Then
            pnlForm.ResumeLayout(False)
            Exit Sub
        End If

        comSistem = New cOVEOnly
        comSistem.SuspendLayout()

        comSistem.cOVE = cSistem
        comSistem.EditMode = editMode
        pnlForm.Controls.Add(comSistem)

        comSistem.ResumeLayout(False)
        pnlForm.ResumeLayout(False)

    End Sub

    Private Sub Navigator(ByVal omogoci As Boolean)
        gridSistemi.Enabled = omogoci
        ' Needs the grandparent to be an Osnovni, otherwise CType throws InvalidCastException.
        Dim p As Osnovni = CType(Parent.Parent, Osnovni)
        p.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' True shows the browse buttons, and False shows only Confirm and Cancel.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)

        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub
    Dim oldRowSel As Int16
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click

        ' Remembered so Cancel can return to it, and it is -1 when nothing was selected.
        oldRowSel = CShort(gridSistemi.RowSel)
        cSistem = New SistemOve(izbraniProjekt, True)
        selectedData = True

        PolniPodatkeOsistemuGrid(True)
        SkrijPrikaziVsebino()

        pNacin = 1
        SkrijGumbeAkcija(False)
        Navigator(False)

        ' Clearing the selection with events muted keeps the new empty system in the detail panel.
        pgridEventEnabled = False
        gridSistemi.Select(-1, 1)
        pgridEventEnabled = True

    End Sub

    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click

        If pNacin = 1 Then
            cSistem = Nothing
            ' Selecting the old row raises AfterSelChange, which rebuilds the panel, and when the
            ' old row was -1 the reset is done here directly.
            gridSistemi.Select(oldRowSel, 1)

            If oldRowSel = -1 Then
                selectedData = False
                PolniPodatkeOsistemuGrid()
                SkrijGumbeAkcija(True)
                SkrijPrikaziVsebino()

            End If

        Else

            ' Reloading from storage drops the unsaved edits before the panel is rebuilt in view
            ' mode.
            cSistem.Pridobi()
            PolniPodatkeOsistemuGrid()
            SkrijGumbeAkcija(True)

        End If

        Navigator(True)

    End Sub

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

        Try

            ' When shrani returns False, the form stays in edit mode.
            If Not comSistem.shrani() Then
                Exit Sub
            End If

            Dim row As DataRow
            SkrijGumbeAkcija(True)


            If pNacin = 1 Then

                ' The list is reloaded with events muted, and the last row is then taken to be the
                ' new system, whose selection builds its SistemOve.
                pgridEventEnabled = False
                sistemi.Pridobi()
                pgridEventEnabled = True

                gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)


            Else

                ' Rows.Find matches the hidden key against the table's primary key, and only the
                ' name column is updated, so there is no full reload.
                row = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel).Item(0))

                row.Item(1) = cSistem.Item("Naziv")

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
        If MsgBox("Brisali boste izbrani sistem OVE. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje sistemov OVE") = MsgBoxResult.Yes Then
            Try
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            ' The row is removed only after Brisi succeeds, and clearing the selection then
            ' empties the detail panel.
            sistemi.Rows.Remove(sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel).Item(0)))
            gridSistemi.Select(-1, 1)
        End If
    End Sub

    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click

        ' The analysis is computed before its view replaces the parent form's whole body.
        cSistem.AnalizirajSistem()

        Dim cas As New cAnalizaSistemOVE(cSistem)
        cas.Dock = DockStyle.Fill
        cas.Location = New Point(0, 0)
        cas.Name = "Analiza sistema OVE"
        cas.TabIndex = 0

        Dim f As Osnovni = CType(ParentForm, Osnovni)
        f.pnlBody.Controls.Clear()
        f.pnlBody.Controls.Add(cas)

    End Sub

    Private Sub gridSistemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSistemi.DoubleClick

        ' Edit is visible only while browsing with a row selected, so a double-click does nothing
        ' during an edit.
        If gridSistemi.RowSel > 0 AndAlso btnUredi.Visible = True Then
            btnUredi_Click(btnUredi, New System.EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Holds 1 for a new system and 2 for an edit, and Confirm and Cancel branch on it.
    ''' </summary>
    Dim pNacin As Byte

End Class
