''' <summary>
''' Lists the cooling systems of the current project (izbraniProjekt) in gridSistemi and shows the
''' selected one in a cHlaOnly detail control inside pnlForm, from which it can be edited, deleted
''' or analysed. The grid selection handler is the single place that turns a row into cSistem, so
''' code that changes the grid programmatically turns pgridEventEnabled off when it must not replace
''' cSistem. New systems come either from manual entry or from a wizard that builds systems from
''' definition codes and steps through them in wizHla2 dialogs. While a new or edited system is
''' open, pNacin records which mode applies, the action buttons swap for Potrdi/Preklici, and
''' Navigator locks the grid and the parent form's left panel until the user confirms or cancels.
''' </summary>
Public Class cSistemHla

    Private sistemi As SistemiHlajenja
    ''' <summary>
    ''' When False, gridSistemi_AfterSelChange does nothing, so rebinding or selecting rows from
    ''' code leaves cSistem and the detail panel as they are.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    Public cSistem As SistemHlajenja
    Private selectedData As Boolean = False
    Private WithEvents comSistem As cHlaOnly
    ''' <summary>
    ''' Grid row selected before manual entry started, restored by Preklici; -1 means no row was
    ''' selected.
    ''' </summary>
    Private oldRowSel As Short
    ''' <summary>
    ''' 1 while a new system is being entered (mnuRocni), 2 while editing (btnUredi); Potrdi and
    ''' Preklici branch on it.
    ''' </summary>
    Private pNacin As Byte

    ''' <summary>
    ''' Reuses one SistemiHlajenja collection, points it at the current project, reloads it and
    ''' binds it with the selection handler suppressed, then clears the current system and hides the
    ''' row buttons.
    ''' </summary>
    Public Sub PrikaziSisteme()
        NaslovnaVrstica(Me) = eNaslovTip.Projekt

        If sistemi Is Nothing Then
            sistemi = New SistemiHlajenja(izbraniProjekt)
        Else
            sistemi.Projekt = izbraniProjekt
        End If

        sistemi.Pridobi()

        pgridEventEnabled = False
        gridSistemi.DataSource = sistemi
        pgridEventEnabled = True

        formatiranjeSeznamaSistemovGrid()
        cSistem = Nothing
        SkrijPrikaziGumbe(False)

    End Sub

    Private Sub formatiranjeSeznamaSistemovGrid()

        With gridSistemi
            .Redraw = False
            .Cols(0).Visible = False
            .Cols(1).Width = 170
            .Redraw = True
            ' Clearing the selection with the handler enabled sets cSistem to Nothing and hides
            ' pnlVsebina; column 0 stays hidden but holds the id the other handlers read.
            .Select(-1, 1, True)
        End With
    End Sub

    Private Sub SkrijPrikaziVsebino()
        If Me.selectedData Then
            Me.pnlVsebina.Visible = True
        Else
            Me.pnlVsebina.Visible = False
        End If
        Me.SkrijPrikaziGumbe(Me.selectedData)
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)

        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
    End Sub

    Private Sub gridSistemi_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridSistemi.AfterSelChange
        If pgridEventEnabled Then
            ' Only a RowSel above 0 is treated as a system row; 0 or -1 leaves no current system.
            If gridSistemi.RowSel > 0 Then
                ' Each selection builds a fresh SistemHlajenja from the id in column 0 instead of
                ' reusing the previous object.
                cSistem = New SistemHlajenja(izbraniProjekt, CInt(gridSistemi.Rows(gridSistemi.RowSel)(0)))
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

    ''' <summary>
    ''' Rebuilds the detail control from scratch every time, disposing the previous one; with no
    ''' cSistem the panel is left empty. Only mnuRocni passes editMode True.
    ''' </summary>
    Private Sub PolniPodatkeOsistemuGrid(Optional ByVal editMode As Boolean = False)
        Me.pnlForm.SuspendLayout()
        Me.pnlForm.Controls.Clear()
        If Me.comSistem IsNot Nothing Then Me.comSistem.Dispose()
        If Me.cSistem Is Nothing Then
            Me.pnlForm.ResumeLayout(False)
            Return
        End If
        Me.comSistem = New cHlaOnly
        comSistem.SuspendLayout()
        comSistem.cHla = Me.cSistem
        comSistem.EditMode = editMode
        Me.pnlForm.Controls.Add(Me.comSistem)
        comSistem.ResumeLayout(False)
        pnlForm.ResumeLayout(False)

    End Sub

    Private Sub Navigator(ByVal omogoci As Boolean)
        gridSistemi.Enabled = omogoci
        ' Assumes this control sits two levels below an Osnovni form.
        Dim x As Osnovni = Me.Parent.Parent
        x.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' True shows the row action buttons and hides Potrdi/Preklici; False does the opposite, so the
    ''' two sets are never visible together.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        'Skrij gumbe akcija
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click

        Dim x As Point = btnNov.Location
        ' Moves the point to the button's bottom edge so the menu opens just below it, in
        ' pnlSeznam coordinates.
        x.Offset(0, btnNov.Height)
        btnNov.ContextMenuStrip.Show(pnlSeznam, x)

    End Sub

    Private Sub btnPreklici_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreklici.Click

        If pNacin = 1 Then
            'Razveljavi
            cSistem = Nothing
            ' Reselecting the earlier row fires the selection handler, which reloads that system;
            ' when the earlier value was -1 the panel and buttons are reset directly below.
            gridSistemi.Select(oldRowSel, 1, True)
            'Nov
            If oldRowSel = -1 Then
                selectedData = False
                PolniPodatkeOsistemuGrid()
                SkrijGumbeAkcija(True)
                SkrijPrikaziVsebino()
            End If
        Else
            'Uredi
            cSistem.Pridobi()
            ' After Pridobi, the detail control is rebuilt from cSistem so unsaved edits no longer
            ' show.
            PolniPodatkeOsistemuGrid()
            SkrijGumbeAkcija(True)
        End If
        Navigator(True)

    End Sub

    Private Sub btnPotrdi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

        Try
            ' If shrani returns False nothing changes and the form stays in new or edit mode.
            If Me.comSistem.shrani Then
                SkrijGumbeAkcija(True)

                If pNacin = 1 Then
                    'Nov PC
                    pgridEventEnabled = False
                    ' The list is reloaded with the handler suppressed, then the last row is
                    ' selected with it enabled, which loads that row as cSistem.
                    sistemi.Pridobi()
                    pgridEventEnabled = True

                    gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)

                Else
                    'Sprememba
                    Dim x As DataRow = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel)(0))
                    ' For an edit only the name column of the bound row, found by the id in column
                    ' 0, is updated instead of reloading the list.
                    x(1) = Me.cSistem.Item("Naziv")
                End If

                Me.comSistem.EditMode = False
                Navigator(True)
            End If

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
        Dim message, caption As String
        Dim result As MsgBoxResult
        ' Define the message to display.
        message = "Brisali boste izbrani sistem Hlajenja. Nadaljujem?"
        caption = "Brisanje sistemov Hlajenja"
        result = MsgBox(message, MsgBoxStyle.YesNo, "Brisanje sistemov Hlajenja")

        ' If the yes button was clicked.
        If result = MsgBoxResult.Yes Then
            ' Brisi
            Try
                ' If deletion throws, the message is shown and the grid row is kept.
                cSistem.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            Dim x As DataRow = sistemi.Rows.Find(gridSistemi.Rows(gridSistemi.RowSel)(0))
            ' Removing the bound row and clearing the selection lets the handler hide the detail
            ' panel.
            sistemi.Rows.Remove(x)
            gridSistemi.Select(-1, 1, True)
        End If
    End Sub

    Private Sub mnuRocni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRocni.Click

        ' New entry keeps the old selection for cancel, then clears the grid selection with the
        ' handler suppressed so the unsaved new cSistem is not replaced.
        oldRowSel = gridSistemi.RowSel
        cSistem = New SistemHlajenja(izbraniProjekt, True)

        selectedData = True

        PolniPodatkeOsistemuGrid(True)
        SkrijPrikaziVsebino()
        'Menu vnosa
        pNacin = 1
        SkrijGumbeAkcija(False)
        Navigator(False)
        pgridEventEnabled = False
        gridSistemi.Select(-1, 1, True)
        pgridEventEnabled = True

    End Sub

    ''' <summary>
    ''' Builds systems from the codes chosen in wizHla1, then shows one wizHla2 step per system with
    ''' forward and back movement; cancelling deletes the current system if it has an Id.
    ''' </summary>
    Private Sub mnuWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWizard.Click

        'ID=1;Sist_Hlajenja=15;Ime_projekta="Projekt xxx";tlZunani=22.2;tlNotranji=33;
        '&Pominitev=1.8;Vhodna_moc_hlajenja=0.03;Stopinje_hlajenja=42;Koeficient_zavetrovanja=0.5;Avg_hitrost_vetra=2
        '2ID=3;ime_projekta="nekje"DO=11.2;tloP=33.3;dolzinaL=23;dolzinaĆ=33;ID_sist_hlajenjaFK=3;

        Dim stillGoing As Boolean = True


        Dim frmWizInput As wizHla2 = Nothing

        Dim aryCHlajenjaWiz As New ArrayList

        'Postavi Wizhla 1
        Dim frmHlaSel As New wizHla1

        Dim wizStr() As String
        Dim wizSubStr() As String
        Dim wizProperty() As String

        If frmHlaSel.ShowDialog = DialogResult.Cancel Then Exit Sub
        If frmHlaSel.selectedGenCodes = "" Then
            MsgBox("Za izbrani sistem ni podanih definicij", _
            MsgBoxStyle.OkOnly + MsgBoxStyle.Information, _
            "Izbira sistema hlajenja")
            Exit Sub
        End If

        'Props
        'ID=1;Sist_Hlajenja=15;Ime_projekta="Projekt xxx";tlZunani=22.2;itd
        'ID=3;ime_projekta="nekje"DO=11.2;tloP=33.3

        wizStr = frmHlaSel.selectedGenCodes.Split(";"c) '"1=ID=0,Naz_zavetrovanja=1"
        ' Codes are split by ";" into entries and each entry by "," into fields; only entries
        ' whose first field is "0" create a system, others are skipped.
        For icWiz = 0 To wizStr.Length - 1

            wizSubStr = wizStr(icWiz).Split(","c) 'HlaID=0,Naz_zavetrovanja=1,tlZa=1,d1=3.3

            If wizSubStr.Length > 0 Then

                'Preveri tip produkta
                Select Case wizSubStr(0)
                    Case "0"

                        'Privzeti parametri
                        cSistem = New SistemHlajenja(izbraniProjekt, True)
                        cSistem.Item("Naziv") = "Sistem hlajenja"

                        'Specifičen tip vnosa za izbrahni proizvajalec
                        cSistem.Item("TipVnosa") = frmHlaSel.selectedType

                        For icProps = 1 To wizSubStr.Length - 1

                            ' Fields without "=" are ignored. A key starting with "ID" in any case
                            ' also fills the key without that prefix: for "IDAbc=1", Item("IDAbc")
                            ' becomes 1 and Item("Abc") gets Sifrant.PridobiVrednost("IDAbc", 1,
                            ' "HlaAbc").
                            wizProperty = wizSubStr(icProps).Split("="c)
                            If wizProperty.Length > 1 Then
                                cSistem.Item(wizProperty(0)) = convertValue(wizProperty(1))
                                If wizProperty(0).Substring(0, 2).ToUpper = "ID" Then
                                    cSistem.Item(wizProperty(0).Substring(2)) = Sifrant.PridobiVrednost(wizProperty(0), CInt(cSistem.Item(wizProperty(0))), "Hla" & wizProperty(0).Substring(2))
                                End If
                            End If
                        Next

                        cSistem.PridobiFiltre()

                        aryCHlajenjaWiz.Add(cSistem)

                End Select

            End If
        Next

        Dim i As Integer = 0
        Dim tmpProp As Object

        If aryCHlajenjaWiz.Count = 0 Then Exit Sub


        ' i indexes the step; OK moves forward, any other non-cancel result moves back, and the
        ' loop ends once i reaches the number of systems.
        Do

            tmpProp = aryCHlajenjaWiz.Item(i)

            'Setup the input box
            frmWizInput = New wizHla2
            frmWizInput.pbImage.Image = frmHlaSel.selectedImage

            'First and list screen setup
            If i = 0 Then
                frmWizInput.PrviEkran = True
            End If
            If i = aryCHlajenjaWiz.Count - 1 Then
                frmWizInput.ZadnjiEkran = True
            End If


            'classtype instance Check
            Select Case tmpProp.GetType().Name
                Case "SistemHlajenja"
                    cSistem = DirectCast(tmpProp, SistemHlajenja)
                    ' Pridobi runs each time a step is shown, including when returning to it.
                    cSistem.Pridobi()
                    frmWizInput.InputType = 0 'CHla
                    frmWizInput.cSistem = cSistem
            End Select


            If frmWizInput.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                ' On cancel, a system with Id above 0 is deleted and the wizard ends without
                ' refreshing the grid.
                If cSistem.Id > 0 Then
                    cSistem.Brisi()
                End If
                aryCHlajenjaWiz.Clear()
                Exit Sub
            End If

            'Increment the counter
            If frmWizInput.DialogResult = Windows.Forms.DialogResult.OK Then
                i += 1
            Else
                i -= 1
            End If


        Loop Until i >= aryCHlajenjaWiz.Count


        ' Vrni grid izbora
        If cSistem.Id > 0 Then
            pgridEventEnabled = False
            sistemi.Pridobi()
            pgridEventEnabled = True
            gridSistemi.Select(gridSistemi.Rows.Count - 1, 1, False)
        End If


    End Sub

    ''' <summary>
    ''' Tries Integer first, then Double with a "." decimal separator whatever the current culture,
    ''' then strips surrounding quotes. Example: "15" gives Integer 15, "22.2" gives Double 22.2,
    ''' and a quoted name gives the text inside the quotes.
    ''' </summary>
    Private Function convertValue(ByVal valueIn As String) As Object
        If IsNumeric(valueIn) Then
            Dim valueInt As Integer

            If Integer.TryParse(valueIn, valueInt) Then
                Return valueInt
            Else
                Dim frnCi As New System.Globalization.CultureInfo("en-US")

                Return System.Double.Parse(valueIn, frnCi)
            End If

        ElseIf valueIn.StartsWith("""") Then


            Return valueIn.Substring(1, valueIn.Length - 2)

        Else
            Return valueIn
        End If

    End Function

    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        ' The analysis control replaces everything in the parent form's pnlBody, so this section
        ' leaves the view.
        cSistem.AnalizirajSistem()

        Dim form As Osnovni
        Dim tp As New cAnalizaSistemHlajenja(cSistem)
        tp.Dock = DockStyle.Fill
        tp.Location = New Point(0, 0)
        tp.Name = "Analiza sistema hlajenja"
        tp.TabIndex = 0
        form = Me.ParentForm
        form.pnlBody.Controls.Clear()
        form.pnlBody.Controls.Add(tp)
    End Sub

    Private Sub gridSistemi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSistemi.DoubleClick
        ' Double-click edits only when a row is selected and btnUredi is visible, so it does
        ' nothing during new entry or editing.
        If gridSistemi.RowSel > 0 AndAlso btnUredi.Visible Then
            'Uredi
            btnUredi_Click(btnUredi, New EventArgs)
        End If
    End Sub
End Class
