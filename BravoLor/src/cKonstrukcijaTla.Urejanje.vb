' Handles editing a construction and its layers (Sloji) on this control. It shows or hides the
' pickers and layer buttons for edit mode and validates the header fields and layer inputs. It
' turns button clicks into changes on cKonstrukcija and its Sloji table. Layer input is staged in
' cInputSloj: adding or inserting builds a new Sloj from a clone of it, while correcting copies it
' onto the selected cSloj. Each change is registered with cKonstrukcija.DodajSloj and with Sloji,
' and then U is recomputed into lblU. Confirming validates everything, saves, refreshes the
' construction list and leaves edit mode; cancelling reloads the construction or restores the
' earlier selection.
Option Explicit On 

Imports C1.Win.C1FlexGrid
Imports Syncfusion.Windows.Forms.Chart
Imports Syncfusion.Windows.Forms

Partial Public Class cKonstrukcijaTla
    Inherits UserControl


#Region "osnovni vnos podatkov"
    ''' <summary>
    ''' Each picker is shown only when omogoci is True and its paired text box is visible, so a
    ''' hidden field never gets a picker, even in edit mode. A shown picker is brought to the front
    ''' so it sits over the box it edits.
    ''' </summary>
    Private Sub pickersVisible(ByVal omogoci As Boolean)
        pickTip.Visible = omogoci And txtTip.Visible
        If pickTip.Visible Then
            pickTip.BringToFront()
        End If

        pickPrevodnostIzolacije.Visible = omogoci And txtPrevodnostIzolacije.Visible
        If pickPrevodnostIzolacije.Visible Then
            pickPrevodnostIzolacije.BringToFront()
        End If

        pickPrevodnostTal.Visible = omogoci And txtPrevodnostTal.Visible
        If pickPrevodnostTal.Visible Then
            pickPrevodnostTal.BringToFront()
        End If

        pickSkupinaMat.Visible = omogoci And txtSkupinaMat.Visible
        If pickSkupinaMat.Visible Then
            pickSkupinaMat.BringToFront()
        End If

        pickMatVSkupini.Visible = omogoci And txtMatVSkupini.Visible
        If pickMatVSkupini.Visible Then
            pickMatVSkupini.BringToFront()
        End If

        pickMaterial.Visible = omogoci And txtMaterial.Visible
        If pickMaterial.Visible Then
            pickMaterial.BringToFront()
        End If

        pickLinkKonstrukcija.Visible = omogoci And txtLinkKonstrukcija.Visible
        If pickLinkKonstrukcija.Visible Then
            pickLinkKonstrukcija.BringToFront()
        End If
    End Sub

#End Region

#Region "vnos podatkov o slojih"
    ''' <summary>
    ''' Outside edit mode every layer button is hidden. In edit mode the add button is always shown,
    ''' while insert, correct, delete and move need a selected layer row (RowSel above 0, because
    ''' grid row 0 is not a layer).
    ''' </summary>
    Private Sub OmogociGumbeSlojev()
        If pEditMode Then
            btnDodajSloj.Visible = True

            If gridSloji.RowSel > 0 Then
                btnVstaviSloj.Visible = True
                btnPopraviSloj.Visible = True
                btnBrisiSloj.Visible = True
                btnDown.Visible = True
                btnUp.Visible = True
            Else
                btnVstaviSloj.Visible = False
                btnPopraviSloj.Visible = False
                btnBrisiSloj.Visible = False
                btnDown.Visible = False
                btnUp.Visible = False
            End If
            ' Enabling is computed even while the buttons are hidden. With 4 grid rows (row 0 plus
            ' layers in rows 1 to 3), selecting row 1 disables Up and selecting row 3 disables
            ' Down.
            btnDown.Enabled = gridSloji.RowSel < gridSloji.Rows.Count - 1
            btnUp.Enabled = gridSloji.RowSel > 1
        Else
            btnDodajSloj.Visible = False
            btnVstaviSloj.Visible = False
            btnPopraviSloj.Visible = False
            btnBrisiSloj.Visible = False
            btnDown.Visible = False
            btnUp.Visible = False
        End If
    End Sub

#End Region

#Region "pagebar gumbi - Uredi"
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        ' A new Sloj tied to the current construction's Id becomes the staging layer, so layer
        ' fields do not start from whatever was staged before.
        cInputSloj = New Sloj(cKonstrukcija.Id, True, 1)
        pNacin = enuNacinVnosa.Uredi
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()

        ' The picture is shown as soon as editing starts, taken from the construction's PotSlika.
        PrikaziSliko()
    End Sub
#End Region

#Region "pagebar gumbi - Seznam"
    ''' <summary>
    ''' The image path is the application directory plus a separator plus PotSlika. A DBNull or
    ''' empty PotSlika hides the panel instead.
    ''' </summary>
    Private Sub PrikaziSliko()
        ' AndAlso lets the text comparison run only when PotSlika is not DBNull.
        If Not IsDBNull(cKonstrukcija.Item("PotSlika")) AndAlso cKonstrukcija.Item("PotSlika") <> "" Then
            pnlImage.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath + IO.Path.DirectorySeparatorChar + cKonstrukcija.Item("PotSlika"))
            ' The panel is brought forward only the first time it is shown; later calls just
            ' replace the background image.
            If Not pnlImage.Visible Then
                pnlImage.BringToFront()
                pnlImage.Visible = True
            End If
        Else
            UgasniSliko()
        End If
    End Sub

    Private Sub UgasniSliko()
        pnlImage.BackgroundImage = Nothing
        pnlImage.Visible = False
    End Sub

#End Region


#Region "Preveri osnovne podatke"
    ''' <summary>
    ''' Scans only the direct children of pnlPodatki whose runtime type name is exactly "cTextBox".
    ''' It stops at the first visible box marked CheckInput whose trimmed text is empty, shows that
    ''' box's ErrorMessage and focuses it, so at most one message appears per call. Boxes nested in
    ''' other containers are not checked.
    ''' </summary>
    Private Function PreveriOsnovnePodatke() As Boolean
        Dim vrniRezultat As Boolean = True

        Dim rc As DialogResult


        'osnovni podatki
        Dim txt As cTextBox


        For j As Int16 = 0 To pnlPodatki.Controls.Count - 1
            If pnlPodatki.Controls(j).GetType().Name = "cTextBox" Then
                txt = pnlPodatki.Controls(j)

                If txt.CheckInput And txt.Visible Then
                    If Trim(txt.MyText) = "" Then
                        rc = MsgBox(txt.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        txt.Focus()
                        vrniRezultat = False
                        Exit For
                    End If
                End If
            End If
        Next

        Return vrniRezultat
    End Function

#End Region



#Region "Preveri podatke"
    ''' <summary>
    ''' Checks run in order, and each one runs only if the previous ones passed, so the user sees at
    ''' most one error. The order is: header fields, at least one layer, the floor-heating layer
    ''' rule, and the link rule.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim vrniRezultat As Boolean = PreveriOsnovnePodatke()
        Dim rc As DialogResult

        If vrniRezultat AndAlso cKonstrukcija.Sloji.Rows.Count = 0 Then
            rc = MsgBox("Določiti je potrebno vsaj en sloj", MsgBoxStyle.Critical, "Napaka")
            vrniRezultat = False
        End If

        ' When the construction's type id is listed in skupni.idsTlaPodnoOgrevanje, at least one
        ' layer must have idSkupinaMat equal to skupni.idSkupinaMatEstrih.
        If vrniRezultat AndAlso Array.IndexOf(skupni.idsTlaPodnoOgrevanje, cKonstrukcija.Item("idTipKonstrukcije")) >= 0 Then

            Dim obstaja As Boolean = False

            'preveri, ali ima sloj <Estrih z registrom za ploskovno ogrevanje>
            For Each rw As DataRow In cKonstrukcija.Sloji.Rows
                If rw("idSkupinaMat") = skupni.idSkupinaMatEstrih Then
                    obstaja = True
                    Exit For
                End If
            Next

            If Not obstaja Then
                rc = MsgBox("Za tla s podnim ogrevanjem je potreben sloj <Estrih z registrom ploskovnega ogrevanja>", _
                            MsgBoxStyle.Critical, "Napaka")
                vrniRezultat = False
            End If
        End If

        ' For idTipKonstrukcije 20, idLinkKonstrukcija must be above zero; a zero or negative id
        ' counts as no link.
        If vrniRezultat AndAlso cKonstrukcija.Item("idTipKonstrukcije") = 20 Then
            If cKonstrukcija.Item("idLinkKonstrukcija") <= 0 Then

                rc = MsgBox("Konstrukcija mora biti povezana s konstrukcijo Tla vkopana v kleti. Če ne obstaja, jo morate dodati.", _
                                    MsgBoxStyle.Critical, "Napaka")
                vrniRezultat = False

            End If

        End If

        Return vrniRezultat
    End Function
#End Region

#Region "Storitveni gumbi"
    ''' <summary>
    ''' Turns the construction list and the left panel of the grandparent control on or off
    ''' together. Me.Parent.Parent must be an Osnovni for the cast to succeed.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridKonstrukcije.Enabled = omogoci

        Dim par As Osnovni = Me.Parent.Parent
        par.pnlLeft.Enabled = omogoci
    End Sub


    ''' <summary>
    ''' The context menu opens directly under btnNov, offset down by the button's height, in
    ''' pnlSeznam coordinates. Its items, such as nmuNova, start the actual entry.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Dim pt As Point = btnNov.Location
        pt.Offset(0, btnNov.Height)
        btnNov.ContextMenu.Show(pnlSeznam, pt)
    End Sub

#End Region

#Region "Form events"

    ''' <summary>
    ''' With no zone selected in skupni.izbranaCona nothing changes; otherwise pCona is taken from
    ''' the zone's "Cona" item and the list is refreshed.
    ''' </summary>
    Public Shadows Sub LoadIzbranaCona()
        If skupni.izbranaCona Is Nothing = False Then
            pCona = skupni.izbranaCona.Item("Cona")
            Me.PrikaziKonstrukcije()
        End If
    End Sub

    Private Sub cKonstrukcija_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIzbranaCona()
    End Sub

#End Region



#Region "gridSloji events"
    ''' <summary>
    ''' The handler does nothing while pgridEventSlojiEnabled is False. For a layer row, PridobiSloj
    ''' looks up the layer and a new Sloj with the same id is built if it returns Nothing. That
    ''' layer's data is then copied into cInputSloj, which the buttons and PrikaziPodatkeSloja work
    ''' from.
    ''' </summary>
    Private Sub gridSloji_AfterSelChange(ByVal sender As Object, ByVal e As RangeEventArgs) Handles gridSloji.AfterSelChange

        If pgridEventSlojiEnabled Then
            Dim Ids As Int16
            If gridSloji.RowSel > 0 Then
                ' Column 0 of the grid holds the key used to find the layer row, whose idSloj then
                ' loads the layer. Row 0 is never treated as a layer.
                Ids = cKonstrukcija.Sloji.Rows.Find(gridSloji.Rows(gridSloji.RowSel)(0))("idSloj")
                cSloj = cKonstrukcija.PridobiSloj(Ids)

                If cSloj Is Nothing Then
                    cSloj = New Sloj(cKonstrukcija.Id, Ids)
                End If

                cSloj.KopirajPodatke(cInputSloj)
                Me.OmogociGumbeSlojev()
                Me.PrikaziPodatkeSloja()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The box names are crossed: txtSkupinaMat shows VrstaMat and txtMatVSkupini shows SkupinaMat.
    ''' PolniPodatkeSloja writes them back with the same crossing. A Debelina below zero is the "not
    ''' set" value from ClearInputSloj and shows as an empty box.
    ''' </summary>
    Private Sub PrikaziPodatkeSloja()
        txtSkupinaMat.MyText = cInputSloj("VrstaMat")
        txtMatVSkupini.MyText = cInputSloj("SkupinaMat")
        txtMaterial.MyText = cInputSloj("ime")
        If cInputSloj("Debelina") < 0 Then
            txtDebelina.MyText = ""
        Else
            txtDebelina.MyText = cInputSloj("Debelina")
        End If

    End Sub
    ''' <summary>
    ''' Only the ids, names and Debelina are reset, to -1 or empty; lamb, mi, ro, cp and
    ''' DebelinaLock keep their earlier values. The reset values are then shown at once.
    ''' </summary>
    Private Sub ClearInputSloj()
        cInputSloj("idMaterial") = -1
        cInputSloj("ime") = ""
        cInputSloj("idVrstaMat") = -1
        cInputSloj("VrstaMat") = ""
        cInputSloj("idSkupinaMat") = -1
        cInputSloj("SkupinaMat") = ""
        cInputSloj("Debelina") = -1
        PrikaziPodatkeSloja()
    End Sub
#Region "Vnos lastnosti posameznega sloja"
    ''' <summary>
    ''' The type picker opens right under txtTip with the same width, preselected with the current
    ''' type, and gets Me as parControl.
    ''' </summary>
    Private Sub pickTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTip.Click
        Dim pIzbiraTip As New pickTipKonstrukcije
        pIzbiraTip.parControl = Me
        pIzbiraTip.VrstaKonstrukcije = pVrstaKonstrukcije
        pIzbiraTip.IdTipKonstrukcijeIn = cKonstrukcija.Item("idTipKonstrukcije")
        pIzbiraTip.Location = IzracunjaPozicijoZaPick(txtTip, Nothing)
        pIzbiraTip.Width = txtTip.Width
        pIzbiraTip.Show()
    End Sub

    ''' <summary>
    ''' Only acts in edit mode; after the type data is refilled, the picture is reloaded from
    ''' PotSlika.
    ''' </summary>
    Private Sub txtTip_ValueChanged(ByVal sender As cTextBox) Handles txtTip.ValueChanged
        If pEditMode Then
            Me.PolniPodatkeOKonstrukcijiTip(True)
            PrikaziSliko()
        End If
    End Sub

    ''' <summary>
    ''' The choice runs as a chain: group (idVrstaMat), then material in the group (idSkupinaMat),
    ''' then the material. This picker starts the chain, positioned relative to gbSloji.
    ''' </summary>
    Private Sub pickSkupinaMat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSkupinaMat.Click
        Dim pIzbiraSkupina As New pickVrstaMat
        pIzbiraSkupina.parControl = Me
        pIzbiraSkupina.IdVrstaMatIn = cInputSloj.Item("idVrstaMat")
        pIzbiraSkupina.Location = IzracunjaPozicijoZaPick(txtSkupinaMat, gbSloji)
        pIzbiraSkupina.Width = txtSkupinaMat.Width
        pIzbiraSkupina.Show()
    End Sub

    Private Sub pickMatVSkupini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickMatVSkupini.Click
        ' A group must already be chosen; an empty txtSkupinaMat or a Nothing idVrstaMat stops
        ' here with a warning.
        If cInputSloj("idVrstaMat") Is Nothing OrElse txtSkupinaMat.MyText = "" Then
            Dim rc As DialogResult = MsgBox("Določite skupino materiala", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pIzbiraMatVSkupini As New pickSkupinaMat
        pIzbiraMatVSkupini.parControl = Me

        pIzbiraMatVSkupini.IdSkupinaMatIn = cInputSloj("idSkupinaMat")
        pIzbiraMatVSkupini.IdVrstaMat = cInputSloj("idVrstaMat")
        pIzbiraMatVSkupini.Location = IzracunjaPozicijoZaPick(txtMatVSkupini, gbSloji)
        pIzbiraMatVSkupini.Width = txtMatVSkupini.Width
        pIzbiraMatVSkupini.Show()

    End Sub


    Private Sub pickMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickMaterial.Click
        ' A material group must be chosen first, checked the same way as the previous step.
        If cInputSloj("idSkupinaMat") Is Nothing OrElse txtMatVSkupini.MyText = "" Then
            Dim rc As DialogResult = MsgBox("Določite material v skupini", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pIzbiraMat As New pickMat
        pIzbiraMat.parControl = Me

        pIzbiraMat.IdMaterialIn = cInputSloj("idMaterial")
        pIzbiraMat.IdSkupinaMat = cInputSloj("idSkupinaMat")
        pIzbiraMat.IdVrstaMat = cInputSloj("idVrstaMat")
        pIzbiraMat.Location = IzracunjaPozicijoZaPick(txtMaterial, gbSloji)
        pIzbiraMat.Width = txtMaterial.Width
        pIzbiraMat.Show()
    End Sub
#End Region

#Region "Dodajanje, spreminjanje in brisanje slojev"
    ''' <summary>
    ''' CDbl fails on text that is not numeric, so callers run PreveriPodatkeMeteriala before this.
    ''' The crossed box-to-field mapping matches PrikaziPodatkeSloja.
    ''' </summary>
    Private Sub PolniPodatkeSloja()
        cInputSloj("Debelina") = CDbl(txtDebelina.MyText)
        cInputSloj("ime") = txtMaterial.MyText
        cInputSloj("SkupinaMat") = txtMatVSkupini.MyText
        cInputSloj("VrstaMat") = txtSkupinaMat.MyText
        ' The order matters: Debelina must be written above before it is used here, and "mi" must
        ' already come from a material pick. r is sd in m, as Sloji reads it: Debelina 20 and mi 10
        ' give r = 20 / 100 * 10 = 2.
        cInputSloj("r") = cInputSloj("Debelina") / 100 * cInputSloj("mi")
        cInputSloj("qb") = 0
    End Sub

    ''' <summary>
    ''' Rejects a missing material, then an empty or zero thickness. Both failures show a message,
    ''' focus txtMaterial and return False.
    ''' </summary>
    Private Function PreveriPodatkeMeteriala() As Boolean
        If cInputSloj("idMaterial") Is Nothing Then
            Dim rc As DialogResult
            rc = MsgBox("Material morate določiti", MsgBoxStyle.Critical, "Napaka")
            txtMaterial.Focus()
            Return False
        Else
            ' OrElse keeps CDbl from running on empty text.
            If txtDebelina.MyText = "" OrElse CDbl(txtDebelina.MyText) = 0 Then
                Dim rc As DialogResult
                rc = MsgBox("Debelino materiala morate določiti", MsgBoxStyle.Critical, "Napaka")
                txtMaterial.Focus()
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Both the header and the material checks must pass before anything changes. Header fields are
    ''' written before layer fields so IzracunajU sees current values. The new layer gets the next
    ''' id from Sloji, a position from Sloji.Pozicija(0, Nothing) and status Shranjen. It is
    ''' registered with the construction and appended to Sloji, and its grid row is found by
    ''' matching the id text in column 0 and selected.
    ''' </summary>
    Private Sub btnDodajSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDodajSloj.Click
        If Not PreveriOsnovnePodatke() Then
            Exit Sub
        End If
        If Not PreveriPodatkeMeteriala() Then
            Exit Sub
        End If

        PolniOsnovnePodatke()
        PolniPodatkeSloja()

        ' The new layer is built from a clone rather than from cInputSloj itself, so cInputSloj
        ' stays the input object for the next entry.
        Dim cNew As Sloj = cInputSloj.Clone
        cNew.Id = cKonstrukcija.Sloji.GetNextId
        cNew("Pozicija") = cKonstrukcija.Sloji.Pozicija(0, Nothing)
        cNew.Status = Sloj.eStatus.Shranjen

        cKonstrukcija.DodajSloj(cNew)
        cKonstrukcija.Sloji.DodajSloj(cNew)
        gridSloji.Select(gridSloji.FindRow(CStr(cNew.Id), 0, 0, False, True, False), 1)

        lblU.Text = formatU(cKonstrukcija.IzracunajU)

    End Sub

    ''' <summary>
    ''' Differs from adding only in placement. The position comes from Pozicija(1, cInputSloj) and
    ''' VstaviSloj places the layer relative to cInputSloj, which holds the data of the selected
    ''' layer.
    ''' </summary>
    Private Sub btnVstaviSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVstaviSloj.Click
        If Not PreveriOsnovnePodatke() Then
            Exit Sub
        End If
        If Not PreveriPodatkeMeteriala() Then
            Exit Sub
        End If


        PolniOsnovnePodatke()
        PolniPodatkeSloja()

        Dim cNew As Sloj = cInputSloj.Clone
        cNew.Id = cKonstrukcija.Sloji.GetNextId
        cNew("Pozicija") = cKonstrukcija.Sloji.Pozicija(1, cInputSloj)
        cNew.Status = Sloj.eStatus.Shranjen

        cKonstrukcija.DodajSloj(cNew)
        cKonstrukcija.Sloji.VstaviSloj(cNew, cInputSloj)
        gridSloji.Select(gridSloji.FindRow(CStr(cNew.Id), 0, 0, False, True, False), 1)

        lblU.Text = formatU(cKonstrukcija.IzracunajU)
    End Sub


    ''' <summary>
    ''' The staged input is copied onto the selected cSloj. A layer with status Shranjen keeps it;
    ''' any other status becomes Popravljen. The layer is registered again with the construction and
    ''' its row in Sloji is updated before U is recomputed.
    ''' </summary>
    Private Sub btnPopraviSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPopraviSloj.Click
        If Not PreveriOsnovnePodatke() Then
            Exit Sub
        End If
        If Not PreveriPodatkeMeteriala() Then
            Exit Sub
        End If

        PolniOsnovnePodatke()
        PolniPodatkeSloja()

        cInputSloj.KopirajPodatke(cSloj)
        If cSloj.Status <> Sloj.eStatus.Shranjen Then cSloj.Status = Sloj.eStatus.Popravljen

        cKonstrukcija.DodajSloj(cSloj)
        cKonstrukcija.Sloji.AzurirajSloj(cSloj)
        lblU.Text = formatU(cKonstrukcija.IzracunajU)

    End Sub

    Private Sub btnBrisiSloj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrisiSloj.Click

        ' A layer with a negative Id is simply removed from the construction. Otherwise it is
        ' marked Izbrisan and registered through DodajSloj. In both cases it leaves Sloji, the
        ' selection is cleared so the row buttons hide, and U is recomputed.
        If cSloj.Id < 0 Then
            'nov sloj, ki ga odstranimo iz collectiona, kjer si jih zapomnimo
            cKonstrukcija.OdstraniSloj(cSloj)
        Else
            cSloj.Status = Sloj.eStatus.Izbrisan
            cKonstrukcija.DodajSloj(cSloj)
        End If

        cKonstrukcija.Sloji.BrisiSloj(cSloj)

        gridSloji.Select(-1, 1, True)
        OmogociGumbeSlojev()
        PolniOsnovnePodatke()
        lblU.Text = formatU(cKonstrukcija.IzracunajU)
    End Sub

    ''' <summary>
    ''' Copies the nine header text boxes into the matching construction fields through
    ''' PolniPodatek. It runs before every layer change and before saving, so IzracunajU always
    ''' works from the current header inputs.
    ''' </summary>
    Private Sub PolniOsnovnePodatke()
        PolniPodatek(txtDebelinaIzolacije, "DebelinaIzolacije")
        PolniPodatek(txtGlobinaIzolacije, "GlobinaIzolacije")
        PolniPodatek(txtPrevodnostIzolacije, "PrevodnostIzolacije")
        PolniPodatek(txtTempMedij, "TempMedij")
        PolniPodatek(txtPovrsina, "Povrsina")
        PolniPodatek(txtObseg, "Obseg")
        PolniPodatek(txtDebelinaZidu, "DebelinaZidu")
        PolniPodatek(txtPrevodnostTal, "PrevodnostTal")
        PolniPodatek(txtGlobinaKleti, "GlobinaKleti")

    End Sub

#End Region

#Region "Gumbi Potrdi, Prekliči"
    ''' <summary>
    ''' Nothing is written unless PreveriPodatke passes. Saving sits in a Try, so a failing Shrani
    ''' only shows its message and the control stays in edit mode. After a save the zone's stanje at
    ''' index pVrstaKonstrukcije - 1 is set to True.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        Dim rc As DialogResult

        If PreveriPodatke() Then

            cKonstrukcija.Item("Naziv") = txtNaziv.MyText

            cKonstrukcija.Item("Povrsina") = CDbl(txtPovrsina.MyText)
            PolniOsnovnePodatke()

            lblU.Text = formatU(cKonstrukcija.IzracunajU)
            Try
                cKonstrukcija.Shrani()
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)

                If pNacin = enuNacinVnosa.Novo Then
                    ' Grid events are off while konstrukcije.Pridobi reloads the list, so the list
                    ' handlers do not react to the reload. Afterwards the last row is selected.
                    pgridEventEnabled = False
                    konstrukcije.Pridobi()
                    pgridEventEnabled = True

                    gridKonstrukcije.Select(gridKonstrukcije.Rows.Count - 1, 1, False)
                Else
                    ' An edited construction is updated in place: its list row is found by the key
                    ' in column 0, and columns 1 to 4 get Naziv, Ucalc, Povrsina and Status.
                    Dim r As DataRow = konstrukcije.Rows.Find(gridKonstrukcije.Rows(gridKonstrukcije.RowSel)(0))

                    r(1) = cKonstrukcija.Item("Naziv")
                    r(2) = cKonstrukcija.Item("Ucalc")
                    r(3) = cKonstrukcija.Item("Povrsina")
                    r(4) = cKonstrukcija.Item("Status")

                End If

                ' The staged layer and the layer selection are cleared before input is disabled,
                ' so the next edit starts empty.
                ClearInputSloj()
                gridSloji.Select(-1, 1, True)

                OmogociVnosnaPolja(False)
                UgasniSliko()

            Catch ex As Exception
                rc = MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For a new construction, the row saved in oldRowSel by nmuNova is reselected. If there was
    ''' none (-1), the content and buttons are hidden. For an edit, cKonstrukcija.Pridobi reloads
    ''' the construction and the fields are refilled, which drops unsaved header and layer changes.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        OmogociVnosnaPolja(False)
        If pNacin = enuNacinVnosa.Novo Then
            gridKonstrukcije.Select(oldRowSel, 1, True)
            If oldRowSel = -1 Then
                PolniPodatkeOKonstrukciji()
                selectedData = False
                SkrijPrikaziVsebino()
                SkrijPrikaziGumbe(False)
            End If
        Else
            cKonstrukcija.Pridobi()
            PolniPodatkeOKonstrukciji()
        End If
        ClearInputSloj()
        UgasniSliko()
    End Sub

#End Region

#Region "Context menu: Nova povezava"
    ''' <summary>
    ''' Shows the content if it is hidden and remembers the current list row for Cancel. It creates
    ''' a new KonstrukcijaTla for the selected project and zone and a staging layer for it. The
    ''' construction must exist before PolniPodatkeOKonstrukciji fills the fields from it; defaults
    ''' are applied last, over the enabled fields.
    ''' </summary>
    Private Sub nmuNova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmuNova.Click
        If Not selectedData Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If

        oldRowSel = gridKonstrukcije.RowSel

        pNacin = enuNacinVnosa.Novo
        cKonstrukcija = New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, True)
        cInputSloj = New Sloj(cKonstrukcija.Id, True, 1)

        PolniPodatkeOKonstrukciji()

        OmogociVnosnaPolja(True)
        txtTip.Focus()
        gridKonstrukcije.Select(-1, 1, True)

        'določimo prvi tip in material v sloju
        setDefaultVrednosti()

    End Sub

    ''' <summary>
    ''' The default name counts grid rows including row 0. With two constructions listed, Rows.Count
    ''' is 3 and the new name is "Tla 3". Focus comes before SelectAll so typing replaces the whole
    ''' name.
    ''' </summary>
    Private Sub setDefaultVrednosti()
        'določimo prvi tip konstrukcije
        Dim nazivKon As String = "Tla " & gridKonstrukcije.Rows.Count
        txtNaziv.Focus()

        txtNaziv.MyText = nazivKon
        txtNaziv.TextBox1.SelectAll()

        ' When a first type exists for pVrstaKonstrukcije, its id, picture path, Rai, Rae and Udov
        ' are copied onto the construction and its name is shown. Nothing leaves those fields
        ' untouched.
        Dim rPrviTip As Hashtable = TipKonstrukcije.PridobiPrviTipKonstrukcije(pVrstaKonstrukcije)

        If Not rPrviTip Is Nothing Then
            'parovnalnica vsebuje podatke
            cKonstrukcija.Item("idTipKonstrukcije") = rPrviTip("idTipKonstrukcije")
            cKonstrukcija.Item("PotSlika") = rPrviTip("PotSlika")
            cKonstrukcija.Item("Rai") = rPrviTip("Rai")
            cKonstrukcija.Item("Rae") = rPrviTip("Rae")
            cKonstrukcija.Item("Udov") = rPrviTip("Udov")

            txtTip.MyText = rPrviTip("Naziv")


        End If


        ' The first material group is filled in only when txtSkupinaMat is still empty; only
        ' idVrstaMat and the shown name are set.
        If txtSkupinaMat.MyText = "" Then


            'določimo prvo vrsto materiala
            Dim rPrviMaterial As Hashtable = VrsteMat.PridobiVrstoMateriala(1)
            If Not rPrviMaterial Is Nothing Then
                'parovnalnica vsebuje podatke
                cInputSloj("idVrstaMat") = rPrviMaterial("idVrstaMat")
                txtSkupinaMat.MyText = rPrviMaterial("Naziv")
            End If
        End If


        ' PrevodnostTal is set both on the construction and in its text box, so the next
        ' PolniOsnovnePodatke writes back the same value.
        cKonstrukcija.Item("PrevodnostTal") = 2
        txtPrevodnostTal.MyText = "2"
    End Sub

#End Region
#End Region

#Region "Seznam materialov: događaji na labelah materiala, vrste in vnosa"
    ''' <summary>
    ''' The highlight uses the same test as the click handler: a shown group whose idVrstaMat equals
    ''' skupni.idVrstaMatMoji. The color therefore appears only when a click will open the form, and
    ''' MouseLeave restores DimGray under the same test.
    ''' </summary>
    Private Sub lblMatVSkupini_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMatVSkupini.MouseHover
        If txtMatVSkupini.MyText <> "" AndAlso cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji Then
            lblMatVSkupini.ForeColor = Color.FromArgb(234, 131, 0)
        End If
    End Sub

    Private Sub lblMatVSkupini_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMatVSkupini.MouseLeave
        If txtMatVSkupini.MyText <> "" AndAlso cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji Then
            lblMatVSkupini.ForeColor = Color.DimGray
        End If
    End Sub
    ''' <summary>
    ''' Opens frmSkupinaMat modally with Mode True. On Yes only the shown name is updated; the ids
    ''' in cInputSloj stay as they were.
    ''' </summary>
    Private Sub lblMatVSkupini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMatVSkupini.Click
        If txtMatVSkupini.MyText <> "" AndAlso cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji Then
            Dim pSkupinaMat As New frmSkupinaMat
            pSkupinaMat.idVrstaMat = cInputSloj.Item("idVrstaMat")
            pSkupinaMat.Id = cInputSloj.Item("idSkupinaMat")
            pSkupinaMat.Mode = True

            pSkupinaMat.Location = IzracunjaPozicijoZaPick(txtMatVSkupini, gbSloji)
            Dim rc As DialogResult = pSkupinaMat.ShowDialog
            If rc = DialogResult.Yes Then
                txtMatVSkupini.MyText = pSkupinaMat.Podatki.Item("Naziv")

            End If
        End If
    End Sub


    Private Sub lblMaterial_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMaterial.MouseHover
        If txtMaterial.MyText <> "" AndAlso cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji Then
            lblMaterial.ForeColor = Color.FromArgb(234, 131, 0)
        End If
    End Sub

    Private Sub lblMaterial_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMaterial.MouseLeave
        If txtMaterial.MyText <> "" AndAlso cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji Then
            lblMaterial.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Unlike the group label, this opens for any chosen material; Mode is True only for
    ''' idVrstaMatMoji.
    ''' </summary>
    Private Sub lblMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMaterial.Click
        If txtMaterial.MyText <> "" Then

            Dim pMaterial As New frmMaterial
            pMaterial.Id = cInputSloj.Item("idMaterial")
            pMaterial.idSkupinaMat = cInputSloj.Item("idSkupinaMat")
            pMaterial.Location = IzracunjaPozicijoZaPick(txtMaterial, gbSloji)

            ' The final location aligns the form's right edge with txtMaterial's. A 200-wide box
            ' and a 300-wide form give an offset of -100, so the form starts 100 to the left.
            Dim poz As Point = IzracunjaPozicijoZaPick(txtMaterial, Nothing)
            poz.Offset(txtMaterial.Width - pMaterial.Width, 0)
            pMaterial.Location = poz

            If cInputSloj("idVrstaMat") = skupni.idVrstaMatMoji Then
                pMaterial.Mode = True
            Else
                pMaterial.Mode = False
            End If

            Dim rc As DialogResult = pMaterial.ShowDialog
            ' On Yes the material's id, lamb, mi, ro and cp replace those in cInputSloj, and
            ' thickness resets to 0. PreveriPodatkeMeteriala rejects 0, so a new thickness must be
            ' typed, and the new mi feeds PolniPodatkeSloja.
            If rc = DialogResult.Yes Then
                cInputSloj("idMaterial") = pMaterial.Id
                cInputSloj("lamb") = pMaterial.Podatki("lamb")
                cInputSloj("mi") = pMaterial.Podatki("mi")
                cInputSloj("ro") = pMaterial.Podatki("ro")
                cInputSloj("cp") = pMaterial.Podatki("cp")
                cInputSloj("Debelina") = 0
                txtDebelina.MyText = "0"
                txtMaterial.MyText = pMaterial.Podatki.Item("ime")

            End If
        End If
    End Sub
    ''' <summary>
    ''' In edit mode txtDebelina becomes read-only exactly when the staging layer's DebelinaLock
    ''' converts to True.
    ''' </summary>
    Private Sub txtMaterial_ValueChanged(ByVal sender As cTextBox) Handles txtMaterial.ValueChanged
        If pEditMode Then
            'enable debelino, če smemo
            txtDebelina.MyReadOnly = CBool(cInputSloj("DebelinaLock"))
        End If
    End Sub
#End Region

End Class
