' Command handlers for the floor construction user control: popup pickers for soil and insulation
' conductivity and for the linked construction, deleting, duplicating and analysing a
' construction, and moving layers up or down. They all work on the current construction
' cKonstrukcija and the current layer cSloj. Pickers write results back either through parControl
' = Me or through a callback delegate. The flags pgridEventEnabled and pgridEventSlojiEnabled are
' turned off while the grids are reloaded or reordered, so their selection handlers do not run on
' half-updated data.
Imports CustomControl.OrientAbleTextControls

Partial Public Class cKonstrukcijaTla
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each kind has an explicit numeric value, typed Long, and Nedolocena = 0 stands for no kind
    ''' chosen.
    ''' </summary>
    Enum eVrstaKonstrukcije As Long
        Nedolocena = 0
        Zunanje = 1
        Strehe = 2
        Tla = 3
        OknaInVrata = 4
        ToplotniMostovi = 5
        Notranje = 6
        PredeleniZid = 7
        OknaInVrataVpredelnemZidu = 8
        ZunanjiOvojNeogrevanegaProstora = 9
    End Enum


    ''' <summary>
    ''' The picker gets the current soil conductivity as its starting value and a reference to this
    ''' control. It opens beside txtPrevodnostTal at a fixed width of 80.
    ''' </summary>
    Private Sub pickPrevodnostTal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPrevodnostTal.Click
        Dim pick As New pickPrevodnost
        pick.Vrsta = pickPrevodnost.VrstaPrevodnosti.Tal
        pick.parControl = Me
        pick.PrevodnostIn = cKonstrukcija("PrevodnostTal")
        pick.Location = IzracunjaPozicijoZaPick(txtPrevodnostTal, Nothing)
        pick.Width = 80
        pick.Show()
    End Sub

    ''' <summary>
    ''' This works the same way as the soil picker, but with the insulation kind and the
    ''' PrevodnostIzolacije column.
    ''' </summary>
    Private Sub pickPrevodnostIzolacije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPrevodnostIzolacije.Click
        Dim pick As New pickPrevodnost
        pick.Vrsta = pickPrevodnost.VrstaPrevodnosti.Izolacije
        pick.parControl = Me
        pick.PrevodnostIn = cKonstrukcija("PrevodnostIzolacije")
        pick.Location = IzracunjaPozicijoZaPick(txtPrevodnostIzolacije, Nothing)
        pick.Width = 80
        pick.Show()
    End Sub

    'skrije gumbe akcije, prikaze gumbe za potrditev ali preklic nad objekti
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        ' With prikazi True, the action buttons show and confirm/cancel hide. With False it is the
        ' reverse, so only one group is visible at a time.
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        ' A construction that other constructions link to is refused before the user is asked
        ' anything.
        If cKonstrukcija.ImaPovezane() Then
            MsgBox("Konstrukcija je povezane na druge konstrukcijo zato jo ni mogoče brisati", MsgBoxStyle.Exclamation, "Brisanje konstrukcije")
            Return
        End If

        If MsgBox("Brisali boste izbrano konstrukcijo. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje konstrukcije") = MsgBoxResult.Yes Then
            Try
                cKonstrukcija.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Return
            End Try

            ' Rows.Find searches on the table's primary key, so grid column 0 of the selected row
            ' must hold that key.
            Dim r As DataRow = konstrukcije.Rows.Find(gridKonstrukcije.Rows(gridKonstrukcije.RowSel)(0))

            konstrukcije.Rows.Remove(r)

            If konstrukcije.Rows.Count = 0 Then
                ' When the last construction of this kind is gone, the zone's state for the kind
                ' is cleared. The index is the kind number minus one.
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, False)
            End If

            ' Clearing the grid selection and then cKonstrukcija lets SkrijPrikaziVsebino redraw
            ' the control with nothing selected.
            gridKonstrukcije.Select(-1, 1, True)

            cKonstrukcija = Nothing
            SkrijPrikaziVsebino()
        End If
    End Sub

    Private Sub mnuShranjena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShranjena.Click
        Dim pick As New pickKonstrukcijeTla
        pick.parControl = Me

        ' Form height minus client height gives the title bar and border thickness, less 3. For
        ' example, 600 - 570 - 3 = 27.
        Dim a As Short = CType(FindForm().Height - FindForm().ClientSize.Height - 3, Short)

        ' Screen coordinates are built by adding the offsets of the button, panel, parent and
        ' form. The point is then moved up by the picker's height so the popup ends at the button.
        Dim gLoc As New System.Drawing.Point(Me.btnNov.Left + Me.pnlSeznam.Left + Me.Parent.Left + FindForm().Left + 4, Me.btnNov.Bottom + Me.pnlSeznam.Top + Me.Parent.Top + FindForm().Top + a)
        gLoc.Offset(0, -1 * pick.Height)
        pick.Location = gLoc
        pick.Show()
    End Sub

    Public Sub DodajKopijoKonstrukcije(ByVal idIzbranaKonstrukcija As Integer)
        ' Grid events are off during the reload so that refilling the table does not trigger
        ' selection handlers. The copy is then found by id in column 0, selected and opened for
        ' editing.
        pgridEventEnabled = False
        konstrukcije.Pridobi()
        pgridEventEnabled = True
        Dim row As Integer = gridKonstrukcije.FindRow(idIzbranaKonstrukcija, 0, 0, False)
        gridKonstrukcije.Select(row, 1, False)
        btnUredi_Click(btnUredi, New EventArgs)
    End Sub

    Private Sub txtPolje_ValueChanged(ByVal sender As cTextBox) Handles txtDebelinaIzolacije.ValueChanged, txtGlobinaIzolacije.ValueChanged, txtGlobinaKleti.ValueChanged, txtObseg.ValueChanged, txtPovrsina.ValueChanged, txtPrevodnostIzolacije.ValueChanged, txtPrevodnostTal.ValueChanged, txtTempMedij.ValueChanged, txtDebelinaZidu.ValueChanged
        ' Only edits made in edit mode on visible fields are written.
        If pEditMode AndAlso sender.Visible Then
            ' The conductivity fields are left out here, so a change in them neither writes to the
            ' construction nor recomputes U in this handler.
            If sender.Name = "txtPrevodnostTal" OrElse sender.Name = "txtPrevodnostIzolacije" Then
                Exit Sub
            End If
            ' The column name is the control name without its first three characters. For example,
            ' "txtPovrsina" (length 11) gives Substring(3, 8) = "Povrsina".
            PolniPodatek(sender, sender.Name.Substring(3, sender.Name.Length - 3))
            lblU.Text = skupni.formatU(cKonstrukcija.IzracunajU)
        End If
    End Sub

    Private Sub btnAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnaliza.Click
        Dim frm As New frmPrintKonstSingle
        frm.KonstId = cKonstrukcija.Id
        frm.IsKonstTla = True
        frm.Show()

    End Sub

    ''' <summary>
    ''' Swaps the Pozicija of the selected layer with the layer in the next grid row. If layer 2 is
    ''' at position 2 and the next one at 3, they end at 3 and 2.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim slojId As Integer
        Dim rngOld As C1.Win.C1FlexGrid.CellRange

        'Stevilka pozicije izbranega sloja

        If gridSloji.RowSel >= gridSloji.Rows.Count - 1 Then Exit Sub

        ' Events and redraw are off while both layers change, so the grid is not re-sorted or
        ' re-handled between the two writes.
        pgridEventSlojiEnabled = False
        gridSloji.Redraw = False


        Dim poz As Integer = cSloj("Pozicija")

        slojId = gridSloji.Rows(gridSloji.RowSel + 1)("idSloj")

        Dim s As Sloj = cKonstrukcija.PridobiSloj(slojId)
        ' A layer not yet held by the construction is created from the grid id so it can take part
        ' in the swap.
        If s Is Nothing Then
            s = New Sloj(cKonstrukcija.Id, slojId, 0)
        End If

        cSloj("Pozicija") = s("Pozicija")
        ' A layer with status Shranjen keeps it. Any other status becomes Popravljen.
        If cSloj.Status <> Sloj.eStatus.Shranjen Then cSloj.Status = Sloj.eStatus.Popravljen
        cKonstrukcija.DodajSloj(cSloj)
        cKonstrukcija.Sloji.AzurirajSlojPozicija(cSloj)

        s("Pozicija") = poz
        If s.Status <> Sloj.eStatus.Shranjen Then s.Status = Sloj.eStatus.Popravljen
        cKonstrukcija.DodajSloj(s)
        cKonstrukcija.Sloji.AzurirajSlojPozicija(s)

        pgridEventSlojiEnabled = True
        gridSloji.Redraw = True

        Dim newRow As Integer = gridSloji.FindRow(CStr(cSloj.Id), 0, 0, False, True, False)
        ' If the layer lands on the row that is already selected, Select raises no change, so the
        ' selection handler is called directly to refresh the layer view.
        If gridSloji.RowSel = newRow Then
            gridSloji.Select(newRow, 1, True)
            gridSloji_AfterSelChange(gridSloji, New C1.Win.C1FlexGrid.RangeEventArgs(rngOld, rngOld))
        Else
            gridSloji.Select(newRow, 1, True)
        End If

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' Row 0 is the header, so row 1 is the first layer and cannot move up.
        If gridSloji.RowSel <= 1 Then Exit Sub
        Dim slojId, poz As Integer


        pgridEventSlojiEnabled = False
        gridSloji.Redraw = False


        ' This mirrors btnDown_Click, swapping positions with the layer in the previous row.
        poz = cSloj("Pozicija")

        slojId = gridSloji.Rows(gridSloji.RowSel - 1)("idSloj")

        Dim s As Sloj = cKonstrukcija.PridobiSloj(slojId)
        If s Is Nothing Then
            s = New Sloj(cKonstrukcija.Id, slojId, 0)
        End If

        cSloj("Pozicija") = s("Pozicija")
        If cSloj.Status <> Sloj.eStatus.Shranjen Then cSloj.Status = Sloj.eStatus.Popravljen
        cKonstrukcija.DodajSloj(cSloj)
        cKonstrukcija.Sloji.AzurirajSlojPozicija(cSloj)

        s("Pozicija") = poz
        If s.Status <> Sloj.eStatus.Shranjen Then s.Status = Sloj.eStatus.Popravljen
        cKonstrukcija.DodajSloj(s)
        cKonstrukcija.Sloji.AzurirajSlojPozicija(s)

        pgridEventSlojiEnabled = True
        gridSloji.Redraw = True

        gridSloji.Select(gridSloji.FindRow(CStr(cSloj.Id), 0, 0, False, True, False), 1)

        ' Down is enabled only when the layer is not in the last row, and Up only when it is below
        ' the first data row.
        btnDown.Enabled = gridSloji.RowSel < gridSloji.Rows.Count - 1
        btnUp.Enabled = gridSloji.RowSel > 1

    End Sub

    ''' <summary>
    ''' Sorting moves rows, so the current construction is found again by its id and reselected.
    ''' </summary>
    Private Sub gridKonstrukcije_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles gridKonstrukcije.AfterSort
        If Me.cKonstrukcija Is Nothing Then Exit Sub
        Dim row As Integer = gridKonstrukcije.FindRow(Me.cKonstrukcija.Id, 0, 0, False)
        gridKonstrukcije.Select(row, 1, False)
    End Sub

    Private Sub mnuPodvoji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPodvoji.Click
        Dim idIzbranaKonstrukcija As Integer = cKonstrukcija.Id
        ' Ids below 1 are not duplicated.
        If idIzbranaKonstrukcija < 1 Then Exit Sub

        Dim s As String = CType(cKonstrukcija("Naziv"), String)
        ' The copy's name gets a suffix, for example "Klet" becomes "Klet (Kopija)". The new id
        ' from KopijaKonstrukcije is then loaded and opened for editing.
        Dim sNaziv As String = s & " (Kopija)"

        Dim pick As New KonstrukcijeTlaPick
        Dim idKonstrukcijaKopija As Integer = pick.KopijaKonstrukcije(idIzbranaKonstrukcija, sNaziv)

        DodajKopijoKonstrukcije(idKonstrukcijaKopija)
    End Sub

    Private Sub cmDodaj_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmDodaj.Popup
        ' Duplicating needs a data row selected, since row 0 is the header.
        mnuPodvoji.Enabled = gridKonstrukcije.RowSel > 0
    End Sub

    Private Sub pickLinkKonstrukcija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickLinkKonstrukcija.Click
        Dim pick As New pickVkopanaTla
        pick.idCona = cKonstrukcija.Cona.Id
        pick.IdKonstrukcijaIn = cKonstrukcija("idLinkKonstrukcija")
        ' Instead of a parent reference, this picker reports its choice through
        ' RefreshLinkKonstrukcijaCallBackFn.
        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshLinkKonstrukcijaCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtLinkKonstrukcija, Nothing)
        pick.Width = 120
        pick.Show()
    End Sub

    Private Sub RefreshLinkKonstrukcijaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Only a different id is written. Writing it updates the shown name and recomputes U,
        ' because the linked construction affects it.
        If cKonstrukcija("idLinkKonstrukcija") <> Id Then
            cKonstrukcija("idLinkKonstrukcija") = Id
            txtLinkKonstrukcija.MyText = naziv
            lblU.Text = skupni.formatU(cKonstrukcija.IzracunajU)
        End If
    End Sub

    Private Sub gridKonstrukcije_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridKonstrukcije.DoubleClick
        If gridKonstrukcije.RowSel > 0 Then
            ' A double-click edits only while the action buttons are shown, not while
            ' confirm/cancel is pending.
            If btnUredi.Visible = True Then
                btnUredi_Click(btnUredi, New System.EventArgs)
            End If
        End If
    End Sub

End Class
