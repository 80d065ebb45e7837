Imports C1.Win.C1FlexGrid

Partial Public Class cKonstrukcija
    Inherits System.Windows.Forms.UserControl

#Region "Sloji"
    Private Sub OmogociGumbeSlojev()
        ' Adding needs only edit mode; inserting, changing, deleting and moving also need a
        ' selected layer row.
        Dim izbran As Boolean = pEditMode AndAlso gridSloji.RowSel > 0
        btnDodajSloj.Visible = pEditMode
        btnVstaviSloj.Visible = izbran
        btnPopraviSloj.Visible = izbran
        btnBrisiSloj.Visible = izbran
        btnDown.Visible = izbran
        btnUp.Visible = izbran
        ' Row 1 is the first layer and the last row the last one.
        btnDown.Enabled = gridSloji.RowSel < gridSloji.Rows.Count - 1
        btnUp.Enabled = gridSloji.RowSel > 1
    End Sub

    Private Sub gridSloji_AfterSelChange(ByVal sender As Object, ByVal e As RangeEventArgs) Handles gridSloji.AfterSelChange
        ' Ignored while the layer grid is rebound or rows are swapped, and for the header row or
        ' no selection.
        If pgridEventSlojiEnabled AndAlso gridSloji.RowSel > 0 AndAlso k IsNot Nothing Then
            ' A layer with pending edits is taken from the construction, any other one is loaded.
            Dim idSloj As Integer = gridSloji.Rows(gridSloji.RowSel)("idSloj")
            cSloj = k.PridobiSloj(idSloj)
            ' Nothing means k holds no pending change for this id, so the layer is read afresh.
            If cSloj Is Nothing Then
                cSloj = New Sloj(k.Id, idSloj)
            End If
            ' The input layer is created once and reused for every selection.
            If cInputSloj Is Nothing Then cInputSloj = New Sloj(k.Id, True)

            ' Edits go to the input layer and reach cSloj only through Popravi.
            cSloj.KopirajPodatke(cInputSloj)
            Me.OmogociGumbeSlojev()
            Me.PrikaziPodatkeSloja()
        End If
    End Sub

    ''' <summary>
    ''' A double-click on a layer of a manufacturer panel opens the panel's adjustment wizard
    ''' (sheets, insulation and thickness) while the construction is edited.
    ''' </summary>
    Private Sub gridSloji_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSloji.DoubleClick
        ' Acts only in edit mode, on a selected layer, for a construction linked to a panel
        ' through an idTP of 1 or more.
        If Not pEditMode OrElse gridSloji.RowSel < 1 OrElse Not IsNumeric(k("idTP")) OrElse k("idTP") < 1 Then Exit Sub
        Dim qb As Integer = gridSloji.Rows(gridSloji.RowSel)("qb")
        ' qb below 4 marks an ordinary, hand-entered layer.
        If qb < 4 Then Exit Sub

        Dim wiz As New wizTPKUpdate
        wiz.selectedType = k("idTP")
        wiz.tip = VrstaPanela(qb)
        ' When Init returns False an information message is shown and nothing changes.
        If Not wiz.Init() Then
            MsgBox("Prezračevanega panela ni mogoče spreminjati", MsgBoxStyle.Information, "Panel")
            Exit Sub
        End If
        ' The wizard starts from this construction's panel layers (the core without the sheets).
        For i As Integer = 0 To k.Sloji.DefaultView.Count - 1
            ' Each panel layer is passed with its pending edits if k holds any, otherwise as
            ' stored.
            If k.Sloji.DefaultView(i)("qb") >= 4 Then
                Dim id As Integer = k.Sloji.DefaultView(i)("idSloj")
                Dim s As Sloj = k.PridobiSloj(id)
                If s Is Nothing Then s = New Sloj(k.Id, id)
                wiz.UpdateSloj(s("idSkupinaMat"), s("idMaterial"), s("Debelina"))
            End If
        Next
        If wiz.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' The panel's layers are replaced in their order; surplus old ones are deleted.
        Dim stari As New List(Of Integer)
        For i As Integer = 0 To k.Sloji.DefaultView.Count - 1
            If k.Sloji.DefaultView(i)("qb") >= 4 Then stari.Add(k.Sloji.DefaultView(i)("idSloj"))
        Next
        ' With 3 old and 2 new layers, i 0 and 1 overwrite and i 2 deletes; with 2 old and 4 new,
        ' two are overwritten and two appended at the end.
        For i As Integer = 0 To Math.Max(stari.Count, wiz.IzbraniPanel.sloji.Count) - 1
            If i < stari.Count Then
                Dim s As Sloj = k.PridobiSloj(stari(i))
                If s Is Nothing Then s = New Sloj(k.Id, stari(i))
                If i < wiz.IzbraniPanel.sloji.Count Then
                    PolniSlojPanela(s, wiz.IzbraniPanel.sloji(i), qb)
                    ' An unsaved layer keeps Shranjen so it is still inserted; a stored one
                    ' becomes Popravljen.
                    If s.Status <> Sloj.eStatus.Shranjen Then s.Status = Sloj.eStatus.Popravljen
                    ' Registered as pending on k and refreshed in the grid's table, the same pair
                    ' of steps Popravi uses.
                    k.DodajSloj(s)
                    k.Sloji.AzurirajSloj(s)
                Else
                    BrisiSloj(s)
                End If
            Else
                DodajSlojPanela(wiz.IzbraniPanel.sloji(i), qb)
            End If
        Next
        ' U is recomputed once, after all layers are replaced.
        lblU.Text = formatU(k.IzracunajU)
    End Sub

    Private Sub PrikaziPodatkeSloja()
        ' The group-kind box shows VrstaMat and the in-group box SkupinaMat; PolniPodatkeSloja
        ' writes them back the same way.
        txtSkupinaMat.MyText = cInputSloj("VrstaMat")
        txtMatVSkupini.MyText = cInputSloj("SkupinaMat")
        txtMaterial.MyText = cInputSloj("ime")
        ' A negative thickness marks an unset one.
        If cInputSloj("Debelina") < 0 Then
            txtDebelina.MyText = ""
        Else
            txtDebelina.MyText = cInputSloj("Debelina")
        End If
    End Sub

    Private Sub ClearInputSloj()
        ' Ids of -1 mark an unset material, which PreveriPodatkeMateriala rejects, and a thickness
        ' of -1 shows as an empty box.
        cInputSloj("idMaterial") = -1
        cInputSloj("ime") = ""
        cInputSloj("idVrstaMat") = -1
        cInputSloj("VrstaMat") = ""
        cInputSloj("idSkupinaMat") = -1
        cInputSloj("SkupinaMat") = ""
        cInputSloj("Debelina") = -1
        PrikaziPodatkeSloja()
    End Sub

    Private Sub PolniPodatkeSloja()
        ' Both callers run PreveriPodatkeMateriala first, so the text is non-empty and positive
        ' here.
        cInputSloj("Debelina") = CDbl(txtDebelina.MyText)
        cInputSloj("ime") = txtMaterial.MyText
        cInputSloj("SkupinaMat") = txtMatVSkupini.MyText
        cInputSloj("VrstaMat") = txtSkupinaMat.MyText
        ' sd in m, as Sloji reads it: Debelina / 100 * µ.
        cInputSloj("r") = cInputSloj("Debelina") / 100 * cInputSloj("mi")
        ' qb 0 marks a hand-entered layer, so a panel layer changed through Popravi no longer
        ' counts as part of the panel.
        cInputSloj("qb") = 0
    End Sub

    Private Function PreveriPodatkeMateriala() As Boolean
        If cInputSloj("idMaterial") Is Nothing OrElse cInputSloj("idMaterial") < 1 Then
            MsgBox("Material morate določiti", MsgBoxStyle.Critical, "Napaka")
            txtMaterial.Focus()
            Return False
        End If
        ' OrElse keeps CDbl from running on an empty box.
        If txtDebelina.MyText = "" OrElse CDbl(txtDebelina.MyText) <= 0 Then
            MsgBox("Debelino materiala morate določiti", MsgBoxStyle.Critical, "Napaka")
            txtDebelina.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Dodaj appends the input layer after the last one, Vstavi puts it above the selected one.
    ''' A clone is stored, so the input layer can be edited further.
    ''' </summary>
    Private Sub btnDodajSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDodajSloj.Click, btnVstaviSloj.Click
        ' The construction's base data are checked and written to k before the layer, as Popravi
        ' also does.
        If Not PreveriOsnovnePodatke() OrElse Not PreveriPodatkeMateriala() Then Exit Sub
        PolniOsnovnePodatke()
        PolniPodatkeSloja()

        Dim cNew As Sloj = cInputSloj.Clone
        ' The clone gets a fresh id from the layer table; BrisiSloj treats layers with negative
        ' ids as not yet saved.
        cNew.Id = k.Sloji.GetNextId
        If sender Is btnVstaviSloj Then
            cNew("Pozicija") = k.Sloji.Pozicija(1, cInputSloj)
        Else
            cNew("Pozicija") = k.Sloji.Pozicija(0, Nothing)
        End If
        DodajNovSloj(cNew)
        lblU.Text = formatU(k.IzracunajU)
    End Sub

    ''' <summary>
    ''' Shared by Dodaj, Vstavi and panel layers: Shranjen marks a layer to be inserted, and it is
    ''' registered on k and added to the grid's table.
    ''' </summary>
    Private Sub DodajNovSloj(ByVal cNew As Sloj)
        cNew.KonstrukcijaId = k.Id
        cNew.Status = Sloj.eStatus.Shranjen
        k.DodajSloj(cNew)
        k.Sloji.DodajSloj(cNew)
        ' Selecting the new row loads it into cSloj and the input fields.
        gridSloji.Select(gridSloji.FindRow(CStr(cNew.Id), 0, 0, False, True, False), 1)
    End Sub

    Private Sub btnPopraviSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPopraviSloj.Click
        If Not PreveriOsnovnePodatke() OrElse Not PreveriPodatkeMateriala() Then Exit Sub
        PolniOsnovnePodatke()
        PolniPodatkeSloja()

        ' The input values are copied into the selected layer object, which may be the very one k
        ' already holds as pending.
        cInputSloj.KopirajPodatke(cSloj)
        ' A layer not saved yet stays Shranjen, so it is still inserted.
        If cSloj.Status <> Sloj.eStatus.Shranjen Then cSloj.Status = Sloj.eStatus.Popravljen
        k.DodajSloj(cSloj)
        k.Sloji.AzurirajSloj(cSloj)
        lblU.Text = formatU(k.IzracunajU)
    End Sub

    Private Sub btnBrisiSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrisiSloj.Click
        BrisiSloj(cSloj)
        ' Clearing the selection hides the per-layer buttons via OmogociGumbeSlojev.
        gridSloji.Select(-1, 1, True)
        OmogociGumbeSlojev()
        lblU.Text = formatU(k.IzracunajU)
        ' Deleting the last panel layer hides the panel label and can bring back the add-panel
        ' button.
        PrikaziPanel()
    End Sub

    ''' <summary>
    ''' A layer not saved yet is simply forgotten; a stored one is deleted on Shrani.
    ''' </summary>
    Private Sub BrisiSloj(ByVal s As Sloj)
        If s.Id < 0 Then
            k.OdstraniSloj(s)
        Else
            s.Status = Sloj.eStatus.Izbrisan
            k.DodajSloj(s)
        End If
        ' In both cases the row leaves the grid's table at once.
        k.Sloji.BrisiSloj(s)
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click, btnDown.Click
        ' Worked example: Up on row 2 targets row 1; Up on row 1 targets row 0, the header, and
        ' exits.
        Dim sosed As Integer = gridSloji.RowSel + IIf(sender Is btnUp, -1, 1)
        ' Row 0 is the header.
        If sosed < 1 OrElse sosed > gridSloji.Rows.Count - 1 Then Exit Sub

        ' Layer events are off while the rows reorder, so the swap does not reload cSloj.
        pgridEventSlojiEnabled = False
        gridSloji.Redraw = False
        k.ZamenjajSloja(cSloj, gridSloji.Rows(sosed)("idSloj"))
        gridSloji.Redraw = True
        pgridEventSlojiEnabled = True

        ' The view is sorted by Pozicija, so the layer now sits on the neighbour's row.
        gridSloji.Select(gridSloji.FindRow(CStr(cSloj.Id), 0, 0, False, True, False), 1)
        OmogociGumbeSlojev()
    End Sub
#End Region

#Region "Material sloja"
    Private Sub pickSkupinaMat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSkupinaMat.Click
        Dim pick As New pickVrstaMat
        ' Each picker gets this control to report its choice back, and opens under its box with
        ' the same width.
        pick.parControl = Me
        pick.IdVrstaMatIn = cInputSloj("idVrstaMat")
        pick.Location = IzracunjaPozicijoZaPick(txtSkupinaMat)
        pick.Width = txtSkupinaMat.Width
        pick.Show()
    End Sub

    Private Sub pickMatVSkupini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickMatVSkupini.Click
        ' Materials are chosen level by level: a group kind, then a group within it, then a
        ' material, each requiring the previous one.
        If cInputSloj("idVrstaMat") Is Nothing OrElse txtSkupinaMat.MyText = "" Then
            MsgBox("Določite skupino materiala", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pick As New pickSkupinaMat
        pick.parControl = Me
        pick.IdSkupinaMatIn = cInputSloj("idSkupinaMat")
        pick.IdVrstaMat = cInputSloj("idVrstaMat")
        pick.Location = IzracunjaPozicijoZaPick(txtMatVSkupini)
        pick.Width = txtMatVSkupini.Width
        pick.Show()
    End Sub

    Private Sub pickMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickMaterial.Click
        If cInputSloj("idSkupinaMat") Is Nothing OrElse txtMatVSkupini.MyText = "" Then
            MsgBox("Določite material v skupini", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pick As New pickMat
        pick.parControl = Me
        pick.IdMaterialIn = cInputSloj("idMaterial")
        pick.IdSkupinaMat = cInputSloj("idSkupinaMat")
        pick.IdVrstaMat = cInputSloj("idVrstaMat")
        pick.Location = IzracunjaPozicijoZaPick(txtMaterial)
        pick.Width = txtMaterial.Width
        pick.Show()
    End Sub

    Private Sub txtMaterial_ValueChanged(ByVal sender As cTextBox) Handles txtMaterial.ValueChanged
        ' A material with a fixed thickness in its group locks the thickness field.
        If pEditMode Then
            ' A missing or DBNull DebelinaLock counts as unlocked.
            txtDebelina.MyReadOnly = cInputSloj("DebelinaLock") IsNot Nothing AndAlso Not IsDBNull(cInputSloj("DebelinaLock")) AndAlso CBool(cInputSloj("DebelinaLock"))
        End If
    End Sub

    ''' <summary>
    ''' The labels open the material or own material group; own ones (idVrstaMatMoji) can be
    ''' edited there, and the labels then act as links.
    ''' </summary>
    Private Sub lblMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMaterial.Click
        If txtMaterial.MyText = "" Then Exit Sub
        Dim frm As New frmMaterial
        frm.Id = cInputSloj("idMaterial")
        frm.idSkupinaMat = cInputSloj("idSkupinaMat")
        ' The form opens in edit mode only for the own-materials kind.
        frm.Mode = cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji
        Dim poz As Point = IzracunjaPozicijoZaPick(txtMaterial)
        ' Aligns the form's right edge with the box's: a 200-wide box and a 350-wide form move it
        ' 150 to the left.
        poz.Offset(txtMaterial.Width - frm.Width, 0)
        frm.Location = poz
        ' Properties reach only the input layer; the layer list changes on Dodaj or Popravi.
        If frm.ShowDialog = DialogResult.Yes Then
            For Each kljuc As String In New String() {"lamb", "mi", "ro", "cp", "mvl", "mmvl", "dopkon", "kontrolavl", "dr"}
                cInputSloj(kljuc) = frm.Podatki(kljuc)
            Next
            cInputSloj("idMaterial") = frm.Id
            txtMaterial.MyText = frm.Podatki("ime")
        End If
    End Sub

    Private Sub lblMatVSkupini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMatVSkupini.Click
        ' Only own material groups can be opened for editing.
        If Not JeMojMaterial(txtMatVSkupini) Then Exit Sub
        Dim frm As New frmSkupinaMat
        frm.idVrstaMat = cInputSloj("idVrstaMat")
        frm.Id = cInputSloj("idSkupinaMat")
        frm.Mode = True
        frm.Location = IzracunjaPozicijoZaPick(txtMatVSkupini)
        If frm.ShowDialog = DialogResult.Yes Then
            txtMatVSkupini.MyText = frm.Podatki("Naziv")
        End If
    End Sub

    Private Sub lblMaterial_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMaterial.MouseHover, lblMatVSkupini.MouseHover
        ' Hovering colours the label only when it acts as a link; MouseLeave restores it.
        If JeMojMaterial(IIf(sender Is lblMaterial, txtMaterial, txtMatVSkupini)) Then sender.ForeColor = Color.FromArgb(234, 131, 0)
    End Sub

    Private Sub lblMaterial_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMaterial.MouseLeave, lblMatVSkupini.MouseLeave
        If JeMojMaterial(IIf(sender Is lblMaterial, txtMaterial, txtMatVSkupini)) Then sender.ForeColor = Color.DimGray
    End Sub

    Private Function JeMojMaterial(ByVal txt As cTextBox) As Boolean
        Return txt.MyText <> "" AndAlso cInputSloj IsNot Nothing AndAlso cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji
    End Function
#End Region

#Region "Paneli Qbiss One, Qbiss Air, Trimoterm"
    ''' <summary>
    ''' The panel wizard of the family; Nothing when cancelled.
    ''' </summary>
    Private Function IzberiPanel(ByVal tip As DorvinoPaneli.eVrstaPanelov) As DorvinoPanel
        Dim wiz As New wizTPKonstrukcija
        wiz.tip = tip
        If wiz.ShowDialog() <> DialogResult.OK Then Return Nothing
        Return wiz.IzbraniPanel
    End Function

    ''' <summary>
    ''' The layers of a panel carry its family in qb: 4 Qbiss One, 5 Qbiss Air, 6 Trimoterm (the
    ''' codes the reports read).
    ''' </summary>
    Private Function KodaPanela(ByVal tip As DorvinoPaneli.eVrstaPanelov) As Integer
        Select Case tip
            Case DorvinoPaneli.eVrstaPanelov.QBISSONE : Return 4
            Case DorvinoPaneli.eVrstaPanelov.QBISSAIR : Return 5
            ' Both roof and facade variants of the third family map to 6.
            Case Else : Return 6
        End Select
    End Function

    Private Function VrstaPanela(ByVal qb As Integer) As DorvinoPaneli.eVrstaPanelov
        Select Case qb
            Case 4 : Return DorvinoPaneli.eVrstaPanelov.QBISSONE
            Case 5 : Return DorvinoPaneli.eVrstaPanelov.QBISSAIR
            Case Else
                ' Code 6 maps back to the roof variant for the roof kind, otherwise the facade
                ' one.
                If pVrstaKonstrukcije = eVrstaKonstrukcije.Strehe Then Return DorvinoPaneli.eVrstaPanelov.TRIMOTERMSTREHE
                Return DorvinoPaneli.eVrstaPanelov.TRIMOTERM
        End Select
    End Function

    Private Function VrstaTrimoterm() As DorvinoPaneli.eVrstaPanelov
        Return VrstaPanela(6)
    End Function

    ''' <summary>
    ''' Menu Dodaj → Qbiss One / Qbiss Air / Trimoterm: a new construction made of the chosen panel.
    ''' </summary>
    Private Sub mnuQOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQOne.Click, mnuQAir.Click, mnuTTerm.Click
        Dim tip As DorvinoPaneli.eVrstaPanelov
        If sender Is mnuQOne Then
            tip = DorvinoPaneli.eVrstaPanelov.QBISSONE
        ElseIf sender Is mnuQAir Then
            tip = DorvinoPaneli.eVrstaPanelov.QBISSAIR
        Else
            tip = VrstaTrimoterm()
        End If
        Dim panel As DorvinoPanel = IzberiPanel(tip)
        If panel Is Nothing Then Exit Sub

        ' A new construction is started first, so the name and layers are filled into it.
        nmuNova_Click(nmuNova, New EventArgs)
        txtNaziv.MyText = panel.ime
        DodajPanel(panel, tip)
    End Sub

    ''' <summary>
    ''' Dodaj DORVINO (menu cmDORVINO): the chosen panel's layers are added to the construction being
    ''' edited.
    ''' </summary>
    Private Sub btnDodajDorvino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodajDorvino.Click
        ' The panel-family menu opens just below the button.
        cmDORVINO.Show(btnDodajDorvino, New Point(0, btnDodajDorvino.Height))
    End Sub

    Private Sub cmiQone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmiQone.Click, cmiQair.Click, cmiTT.Click
        Dim tip As DorvinoPaneli.eVrstaPanelov
        If sender Is cmiQone Then
            tip = DorvinoPaneli.eVrstaPanelov.QBISSONE
        ElseIf sender Is cmiQair Then
            tip = DorvinoPaneli.eVrstaPanelov.QBISSAIR
        Else
            tip = VrstaTrimoterm()
        End If
        Dim panel As DorvinoPanel = IzberiPanel(tip)
        If panel IsNot Nothing Then DodajPanel(panel, tip)
    End Sub

    Private Sub DodajPanel(ByVal panel As DorvinoPanel, ByVal tip As DorvinoPaneli.eVrstaPanelov)
        ' idTP links the construction to the panel and lets a double-click on its layers open the
        ' adjustment wizard.
        k("idTP") = panel.id
        k("Prezracevana") = IIf(panel.prezracevana, skupni.ePrezracevanje.Prezracevana, skupni.ePrezracevanje.Neprezracevana)
        For Each sl As DorvinoPanelSloj In panel.sloji
            ' Each panel layer is appended after the last existing layer, in the panel's order.
            DodajSlojPanela(sl, KodaPanela(tip))
        Next
        lblU.Text = formatU(k.IzracunajU)
        PrikaziPanel()
    End Sub

    Private Sub DodajSlojPanela(ByVal sl As DorvinoPanelSloj, ByVal qb As Integer)
        Dim s As New Sloj(k.Id, True)
        PolniSlojPanela(s, sl, qb)
        s.Id = k.Sloji.GetNextId
        s("Pozicija") = k.Sloji.Pozicija(0, Nothing)
        DodajNovSloj(s)
    End Sub

    ''' <summary>
    ''' A panel layer takes its material's properties from the catalogue.
    ''' </summary>
    Private Sub PolniSlojPanela(ByVal s As Sloj, ByVal sl As DorvinoPanelSloj, ByVal qb As Integer)
        ' The catalogue material is loaded once per layer, supplying both the copied properties
        ' and µ.
        Dim mat As New Material(sl.idMaterial)
        For Each kljuc As String In New String() {"ime", "lamb", "mi", "ro", "cp", "mvl", "mmvl", "dopkon", "kontrolavl", "dr"}
            s(kljuc) = mat(kljuc)
        Next
        s("idMaterial") = sl.idMaterial
        s("idSkupinaMat") = sl.idSkupinaMat
        s("idVrstaMat") = sl.idVrstaMat
        s("SkupinaMat") = sl.SkupinaMat
        s("VrstaMat") = sl.VrstaMat
        s("Debelina") = sl.debelina
        ' Same sd rule as PolniPodatkeSloja, using the panel's thickness in cm and the catalogue
        ' µ.
        s("r") = sl.debelina / 100 * mat("mi")
        ' qb records the panel family, which PrikaziPanel and the double-click wizard read back.
        s("qb") = qb
    End Sub
#End Region

End Class
