' A user control that lists the windows and doors of the selected zone in a C1FlexGrid and shows
' the selected one's data in text boxes, where it can be added, edited, copied or deleted. Setting
' Cona or loading the control runs PrikaziOkna, which lays out the fields for the zone and reloads
' the pOkna list as the grid's data source. Selecting a row builds an Okno in l and fills the
' fields. Edit, new and wizard entries switch on edit mode, in which value-changed handlers
' recompute the transmittances, Fs and Zascita on l. Confirm validates, saves and then patches or
' reloads the grid. pgridEventEnabled keeps reloads from firing selection logic, and pNacin tells
' the confirm and cancel paths whether an existing window is being edited or a new one is being
' entered.
Imports C1.Win.C1FlexGrid
Imports Syncfusion.Windows.Forms.Tools
Imports BravoLor.DorvinoPaneli

Public Class cOkno
    ''' <summary>
    ''' Window list for the current zone, created once and then re-pointed at the selected project
    ''' and zone. Its rows are the grid's data, and they are looked up by the key held in grid
    ''' column 0.
    ''' </summary>
    Dim pOkna As Okna
    ''' <summary>
    ''' True while the input fields are editable. The type and glazing-share handlers recompute only
    ''' when it is set, and it is passed to frmTipOkno as its Mode.
    ''' </summary>
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' Gate for gridOkna_AfterSelChange. It is cleared around Pridobi and rebinding so that the
    ''' selection changes caused by reloading do not build Okno objects.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    ''' <summary>
    ''' The window shown or being edited. It is Nothing when no row is selected, and most handlers
    ''' dereference it.
    ''' </summary>
    Public l As Okno
    ''' <summary>
    ''' Grid row that was selected before a new entry began, restored on cancel; -1 means none.
    ''' </summary>
    Dim oldRowSel As Short
    ''' <summary>
    ''' Maps string indexes "0", "1", … to imList images. It is used as the ImageMap of the status
    ''' column, so a cell value equal to a key is drawn as that image.
    ''' </summary>
    Dim imgStatus As Hashtable
    ''' <summary>
    ''' 0 while editing an existing window, 1 while entering a new one. It decides whether confirm
    ''' reloads the list or patches the selected row, and what cancel restores.
    ''' </summary>
    Dim pNacin As Byte
    ''' <summary>
    ''' Lets the column layout be applied only on the first load.
    ''' </summary>
    Dim pFormatSeznamDone As Boolean = False
    Dim pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.Nedolocena
    ''' <summary>
    ''' Whether the details panel pnlVsebina should be shown; SkrijPrikaziVsebino applies it.
    ''' </summary>
    Dim selectedData As Boolean = False
    ''' <summary>
    ''' Zone code. While it is empty, NapolniOkna does nothing.
    ''' </summary>
    Dim pCona As String


    ''' <summary>
    ''' Setting the zone code always triggers a full re-layout and reload, even when the value is
    ''' unchanged.
    ''' </summary>
    Public Property Cona() As String
        Set(ByVal Value As String)
            pCona = Value
            PrikaziOkna()
        End Set
        Get
            Return pCona
        End Get
    End Property

    ''' <summary>
    ''' The value minus one is used as the index passed to the zone's setStanje after saving or
    ''' deleting, so it must not be left at a value for which that index is meaningless.
    ''' </summary>
    Public Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Set(ByVal value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = value
        End Set
        Get
            Return pVrstaKonstrukcije
        End Get
    End Property

    ''' <summary>
    ''' Reloads the list. Grid events are disabled before Pridobi and binding, and re-enabled only
    ''' after formatting and clearing the selection, so the rebinding never creates an Okno.
    ''' </summary>
    Sub NapolniOkna()
        ' Nothing is loaded without a selected zone or a zone code.
        If skupni.izbranaCona Is Nothing Then
            Exit Sub
        End If
        If pCona = "" Then
            Exit Sub
        End If
        ' The details panel is hidden until a row is picked again.
        selectedData = False
        SkrijPrikaziVsebino()
        If pOkna Is Nothing Then
            pOkna = New Okna(skupni.izbraniProjekt, skupni.izbranaCona)
        Else
            pOkna.Projekt = skupni.izbraniProjekt
            pOkna.Cona = skupni.izbranaCona
        End If

        pgridEventEnabled = False


        pOkna.Pridobi()
        PrikaziSeznam()
        gridOkna.DataSource = pOkna
        formatiranjeSeznamaOken()
        ' Clearing l makes PolniPodatkeOOknu take its default branch, so the fields show blank or
        ' new-entry values.
        l = Nothing
        PolniPodatkeOOknu()
        SkrijPrikaziGumbe(False)
        pgridEventEnabled = True


    End Sub
    ''' <summary>
    ''' Builds the image map once and formats the grid columns once, then clears the selection on
    ''' every call.
    ''' </summary>
    Private Sub formatiranjeSeznamaOken()
        If imgStatus Is Nothing Then
            imgStatus = New Hashtable
            For i As Int16 = 0 To imList.Images.Count - 1
                imgStatus.Add(CStr(i), imList.Images(i))
            Next
        End If

        If Not pFormatSeznamDone Then
            With gridOkna
                .Redraw = False
                ' Taller header row so the two-line captions built with vbLf fit.
                .Rows(0).HeightDisplay = 30

                ' Column 0 holds the key used by Rows.Find and FindRow, so it is hidden but must
                ' stay first.
                .Cols(0).Visible = False
                'Naziv
                .Cols(1).Width = 98
                'UVrata
                .Cols(2).Width = 60
                .Cols(2).Caption = "U" & vbLf & "(W/m²K)"
                .Cols(2).TextAlign = TextAlignEnum.CenterCenter
                .Cols(2).TextAlignFixed = TextAlignEnum.CenterCenter
                ' "#0.##" shows at most two decimals, e.g. 1.456 displays as 1.46 and 1.5 as 1.5.
                .Cols(2).Format = "#0.##"
                'Povrsina
                .Cols(3).Width = 56
                .Cols(3).Caption = "Površina" & vbLf & "(m²)"
                .Cols(3).TextAlign = TextAlignEnum.CenterCenter
                .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter
                .Cols(3).Format = "#0.#"
                'Zascita
                .Cols(4).Width = 54
                .Cols(4).Caption = "Senčenje" & vbLf & "(g.Fs.Fc)"
                .Cols(4).TextAlign = TextAlignEnum.CenterCenter
                .Cols(4).TextAlignFixed = TextAlignEnum.CenterCenter
                .Cols(4).Format = "#0.00"
                'Status slika
                .Cols(5).Width = 16
                .Cols(5).Caption = ""
                ' Status values written into column 5 (l.Status on confirm) are shown as the image
                ' whose key equals the value's text.
                .Cols(5).ImageMap = imgStatus
                .Cols(5).ImageAlign = ImageAlignEnum.CenterCenter
                .Cols(5).ImageAndText = False

                .Redraw = True
                pFormatSeznamDone = True
            End With
        End If
        ' Row -1 means no selection, so no window is shown after a reload.
        gridOkna.Select(-1, 1, True)
    End Sub

    ''' <summary>
    ''' Copies l's fields into the text boxes when l is valid. Otherwise it writes new-entry
    ''' defaults: angles 0, no shading on either side, glazing share 0.7, shading lowered in summer,
    ''' and empty computed values.
    ''' </summary>
    Private Sub PolniPodatkeOOknu()
        If Not l Is Nothing AndAlso l.Valid Then
            txtNaziv.MyText = CStr(l.Item("Naziv"))
            txtTip.MyText = CStr(l.Item("NazivTip"))
            txtPovrsina.MyText = CStr(l.Item("Povrsina"))
            txtSmer.MyText = CStr(l.Item("Smer"))
            txtNaklon.MyText = CStr(l.Item("Naklon"))
            txtKot1.MyText = CStr(l.Item("Kot1"))
            txtKot2.MyText = CStr(l.Item("Kot2"))
            txtKot3.MyText = CStr(l.Item("Kot3"))
            txtSencilaZnotraj.MyText = CStr(l.Item("SenciloZnotraj"))
            txtSencilaZunaj.MyText = CStr(l.Item("SenciloZunaj"))
            ' "0.0##" keeps one to three decimals, e.g. 0.65432 shows as 0.654 and 0.7 as 0.7.
            txtDelezZasteklitve.MyText = Format(l.Item("DelezZasteklitve"), "0.0##")
            txtTopPrehOkna.MyText = Format(l.Item("TopPrehOkna"), "#0.000")
            txtEnergPrehOkna.MyText = Format(l.Item("EnergPrehOkna"), "#0.00")
            txtFaktorSencenja.MyText = Format(l.Item("FaktorSencenja"), "#0.00")
            txtZascita.MyText = Format(l.Item("Zascita"), "#0.00")
            ' The stored enum is turned into display text; the same text is what pickSencilaStalno
            ' later receives.
            txtSencilaStalno.MyText = sencilaStatus(l.Item("SencilaStalno"))
        Else
            txtTip.MyText = ""
            txtNaziv.MyText = ""
            txtPovrsina.MyText = ""
            txtSmer.MyText = ""
            txtNaklon.MyText = ""
            txtKot1.MyText = "0"
            txtKot2.MyText = "0"
            txtKot3.MyText = "0"
            txtSencilaZnotraj.MyText = "Okno brez senčila"
            txtSencilaZunaj.MyText = "Okno brez senčila"
            txtDelezZasteklitve.MyText = Format(0.7, "0.0###")
            txtTopPrehOkna.MyText = ""
            txtEnergPrehOkna.MyText = ""
            txtFaktorSencenja.MyText = ""
            txtSencilaStalno.MyText = sencilaStatus(Okno.SencilaEnum.SpuscenaPoleti)
            txtZascita.MyText = ""
        End If
    End Sub

    ''' <summary>
    ''' Takes the zone code from the selected zone's "Cona" field and reloads. It writes pCona
    ''' directly, so the reload runs once rather than through the property setter as well.
    ''' </summary>
    Sub LoadIzbranaCona()
        If skupni.izbranaCona Is Nothing Then Exit Sub
        pCona = CStr(skupni.izbranaCona.Item("Cona"))
        PrikaziOkna()
    End Sub

    Sub IzracunajFo()
    End Sub

    ''' <summary>
    ''' Derives the whole-unit values on l. A window with a tso object gets U from
    ''' tso.ToplotnaPrehodnost. A window without one gets the area-weighted mix: share 0.7, glazing
    ''' 1.1 and frame 1.4 give 0.7*1.1+0.3*1.4 = 1.19. Its energy value is share times glazing
    ''' value, e.g. 0.7*0.6 = 0.42. A door takes TopPrehVrat and an energy value of 0.
    ''' </summary>
    Sub IzracunajPrehodnosti()
        If CBool(l.Item("JeOkno")) Then
            If l.tso IsNot Nothing Then
                l.Item("TopPrehOkna") = l.tso.ToplotnaPrehodnost(CDbl(l.Item("TopPrehZasteklitve")), CDbl(l.Item("TopPrehOkvirja")))
                l.Item("EnergPrehOkna") = l.Item("DelezZasteklitve") * l.Item("EnergPrehZasteklitve")
            Else
                l.Item("TopPrehOkna") = l.Item("DelezZasteklitve") * l.Item("TopPrehZasteklitve") + (1 - l.Item("DelezZasteklitve")) * l.Item("TopPrehOkvirja")
                l.Item("EnergPrehOkna") = l.Item("DelezZasteklitve") * l.Item("EnergPrehZasteklitve")
            End If
        Else
            l.Item("TopPrehOkna") = l.Item("TopPrehVrat")
            l.Item("EnergPrehOkna") = 0
        End If

        ' Both results are shown with three decimals here, while PolniPodatkeOOknu shows the
        ' energy value with two.
        txtTopPrehOkna.MyText = Format(l.Item("TopPrehOkna"), "#0.000")
        txtEnergPrehOkna.MyText = Format(l.Item("EnergPrehOkna"), "#0.000")
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
    End Sub

    ''' <summary>
    ''' Pickers are always hidden here; they reappear only through OmogociVnosnaPolja(True).
    ''' </summary>
    Private Sub SkrijPrikaziVsebino()
        pnlVsebina.Visible = selectedData
        pickersVisible(False)
    End Sub

    ''' <summary>
    ''' Locks the grid and the host's left panel while editing, so the selection cannot change
    ''' mid-edit. The DirectCast requires the control to sit two levels inside an Osnovni, otherwise
    ''' it throws.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridOkna.Enabled = omogoci
        Dim o As Osnovni = DirectCast(Me.Parent.Parent, Osnovni)
        o.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' Switches edit mode on or off. It needs l to be set, because the glazing share is editable
    ''' only when l has no tso; in that case the share comes from the wizard. The action buttons are
    ''' swapped for confirm and cancel, the navigation is locked, and the pickers follow the same
    ''' flag.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtTip.Enabled = omogoci
        txtNaziv.Enabled = omogoci
        txtPovrsina.Enabled = omogoci
        txtDelezZasteklitve.Enabled = omogoci AndAlso l.tso Is Nothing
        txtSmer.Enabled = omogoci
        txtNaklon.Enabled = omogoci
        txtKot1.Enabled = omogoci
        txtKot2.Enabled = omogoci
        txtKot3.Enabled = omogoci
        txtSencilaZunaj.Enabled = omogoci
        txtSencilaZnotraj.Enabled = omogoci
        txtSencilaStalno.Enabled = omogoci
        SkrijGumbeAkcija(Not omogoci)
        pEditMode = omogoci
        Navigator(Not omogoci)
        pickersVisible(omogoci)
    End Sub

    ''' <summary>
    ''' A picker is shown only when editing and its text box is visible. Fields hidden for a "000"
    ''' zone therefore never get a picker, and BringToFront keeps each shown picker above the
    ''' overlapping controls.
    ''' </summary>
    Private Sub pickersVisible(ByVal omogoci As Boolean)
        pickTip.Visible = omogoci And txtTip.Visible
        If pickTip.Visible Then pickTip.BringToFront()
        pickSmer.Visible = omogoci And txtSmer.Visible
        If pickSmer.Visible Then pickSmer.BringToFront()
        pickNaklon.Visible = omogoci And txtNaklon.Visible
        If pickNaklon.Visible Then pickNaklon.BringToFront()
        pickKot1.Visible = omogoci And txtKot1.Visible
        If pickKot1.Visible Then pickKot1.BringToFront()
        pickKot2.Visible = omogoci And txtKot2.Visible
        If pickKot2.Visible Then pickKot2.BringToFront()
        pickKot3.Visible = omogoci And txtKot3.Visible
        If pickKot3.Visible Then pickKot3.BringToFront()
        pickSencilaZunaj.Visible = omogoci And txtSencilaZunaj.Visible
        If pickSencilaZunaj.Visible Then pickSencilaZunaj.BringToFront()
        pickSenilaZnotraj.Visible = omogoci And txtSencilaZnotraj.Visible
        If pickSenilaZnotraj.Visible Then pickSenilaZnotraj.BringToFront()
        pickSencilaStalno.Visible = omogoci And txtSencilaStalno.Visible
        If pickSencilaStalno.Visible Then pickSencilaStalno.BringToFront()
    End Sub


    ''' <summary>
    ''' Editing an existing window sets pNacin to 0, so confirm patches the grid row instead of
    ''' reloading.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        pNacin = 0
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
    End Sub

    ''' <summary>
    ''' Stops at the first problem: it shows a message, focuses the field and returns False. First
    ''' it checks for required visible text boxes left empty, then for a slope outside 0–90 (only
    ''' when the slope is shown), then for a glazing share outside 0–1. CDbl throws on non-numeric
    ''' text.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim ok As Boolean = True
        For i As Int16 = 0 To pnlPodatki.Controls.Count - 1
            ' Only controls directly in pnlPodatki whose runtime type name is exactly cTextBox are
            ' checked.
            If pnlPodatki.Controls(i).GetType.Name = "cTextBox" Then
                With DirectCast(pnlPodatki.Controls(i), cTextBox)
                    If .Visible AndAlso .CheckInput AndAlso Trim(.MyText) = "" Then
                        MsgBox(.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        .Focus()
                        ok = False
                        Exit For
                    End If
                End With
            End If
        Next
        If ok And txtNaklon.Visible Then
            If CDbl(txtNaklon.MyText) > 90 Or CDbl(txtNaklon.MyText) < 0 Then
                MsgBox("Naklon je lahko med 0 in 90", MsgBoxStyle.Critical, "Napaka")
                txtNaklon.Focus()
                ok = False
            End If
        End If
        If ok Then
            If CDbl(txtDelezZasteklitve.MyText) > 1 OrElse CDbl(txtDelezZasteklitve.MyText) < 0 Then
                MsgBox("Delež zasteklitve je lahko med 0 in 1", MsgBoxStyle.Critical, "Napaka")
                txtDelezZasteklitve.Focus()
                ok = False

            End If
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Saves the edited window: copies the fields into l, saves it, then updates the grid. Any
    ''' exception from saving is shown, and the form stays in edit mode so the user can retry or
    ''' cancel.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() Then
            l.Item("Naziv") = txtNaziv.MyText
            l.Item("TopPrehOkna") = CDbl(txtTopPrehOkna.MyText)
            l.Item("EnergPrehOkna") = CDbl(txtEnergPrehOkna.MyText)
            l.Item("Povrsina") = CDbl(txtPovrsina.MyText)
            l.Item("Zascita") = CDbl(txtZascita.MyText)
            l.Item("DelezZasteklitve") = CDbl(txtDelezZasteklitve.MyText)
            ' Zones with code "000" have no orientation fields, so direction, slope and angles are
            ' kept as stored and only Fs is recomputed, with its result not displayed.
            If skupni.izbranaCona.Item("SifraN") <> "000" Then
                l.Item("Smer") = txtSmer.MyText
                l.Item("Naklon") = CDbl(txtNaklon.MyText)
                l.Item("Kot1") = CDbl(txtKot1.MyText)
                l.Item("Kot2") = CDbl(txtKot2.MyText)
                l.Item("Kot3") = CDbl(txtKot3.MyText)
                txtFaktorSencenja.MyText = Format(l.Fs(), "#0.00")
                txtZascita.MyText = Format(l.Zascita(), "#0.00")
            Else
                l.Fs()
            End If
            Try
                l.Shrani()
                ' Marks the zone as having entries of this construction kind, at index
                ' VrstaKonstrukcije minus one.
                skupni.izbranaCona.setStanje(CInt(pVrstaKonstrukcije - 1), True)
                If pNacin = 1 Then
                    ' A new record needs a full reload; events are off during it and back on
                    ' before the last row is selected, so that selection rebuilds l from the
                    ' stored record.
                    pgridEventEnabled = False
                    pOkna.Pridobi()
                    pgridEventEnabled = True
                    gridOkna.Select(gridOkna.Rows.Count - 1, 1, False)
                Else
                    ' For an edited record, only the visible grid columns of the matching row are
                    ' patched, found by the key in column 0 of the selected row.
                    Dim r As DataRow = pOkna.Rows.Find(gridOkna.Rows(gridOkna.RowSel)(0))
                    r(1) = l.Item("Naziv")
                    r(2) = l.Item("TopPrehOkna")
                    r(3) = l.Item("Povrsina")
                    r(4) = l.Item("Zascita")
                    r(5) = l.Status
                End If
                OmogociVnosnaPolja(False)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Leaves edit mode. For a new entry, the previous row is reselected, which reloads it via
    ''' AfterSelChange; when there was none, the fields are refilled and the panel and buttons
    ''' hidden. For an edit, l.Pridobi reloads the stored values so unconfirmed changes are dropped.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        OmogociVnosnaPolja(False)
        pEditMode = False
        If pNacin = 1 Then
            gridOkna.Select(oldRowSel, 1, True)
            If oldRowSel = -1 Then
                PolniPodatkeOOknu()
                selectedData = False
                SkrijPrikaziVsebino()
                SkrijPrikaziGumbe(False)
            End If
        Else
            l.Pridobi()
            PolniPodatkeOOknu()
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, the record is deleted first; if that fails, the grid is left untouched.
    ''' Otherwise the row is removed from pOkna. When the list becomes empty, the zone's state for
    ''' this construction kind is cleared, and the selection and l are reset.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbrano okno. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje okna") = MsgBoxResult.Yes Then
            Try
                l.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try
            Dim r As DataRow = pOkna.Rows.Find(gridOkna.Rows(gridOkna.RowSel)(0))
            pOkna.Rows.Remove(r)
            If pOkna.Rows.Count = 0 Then
                skupni.izbranaCona.setStanje(CInt(pVrstaKonstrukcije - 1), False)
            End If
            gridOkna.Select(-1, 1, True)
            l = Nothing
            SkrijPrikaziVsebino()
        End If
    End Sub

    ''' <summary>
    ''' Sets the title-bar mode, lays out the fields and reloads. DolociPoljaZaPrikaz reads
    ''' izbranaCona before any null check, so a zone must already be selected.
    ''' </summary>
    Sub PrikaziOkna()
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.ConaPick

        DolociPoljaZaPrikaz()
        NapolniOkna()
    End Sub

    ''' <summary>
    ''' Zone code "000" hides orientation, slope, angle, shading, energy and protection fields and
    ''' their pickers. The U row then moves up from top 310 to 114 to close the gap.
    ''' </summary>
    Private Sub DolociPoljaZaPrikaz()
        Dim hasDirekcija As Boolean = skupni.izbranaCona.Item("SifraN") <> "000"
        Dim yZascita As Integer = IIf(skupni.izbranaCona.Item("SifraN") <> "000", 310, 114)
        lblSmer.Visible = hasDirekcija
        txtSmer.Visible = hasDirekcija
        pickSmer.Visible = hasDirekcija
        pickNaklon.Visible = hasDirekcija
        lblNaklon.Visible = hasDirekcija
        txtNaklon.Visible = hasDirekcija
        lblSencenje.Visible = hasDirekcija
        Label3.Visible = hasDirekcija
        Label4.Visible = hasDirekcija
        Label5.Visible = hasDirekcija
        txtKot1.Visible = hasDirekcija
        txtKot2.Visible = hasDirekcija
        txtKot3.Visible = hasDirekcija
        pickKot1.Visible = hasDirekcija
        pickKot2.Visible = hasDirekcija
        pickKot3.Visible = hasDirekcija
        lblSencilaZunaj.Visible = hasDirekcija
        txtSencilaZunaj.Visible = hasDirekcija
        pickSencilaZunaj.Visible = hasDirekcija
        lblSencilaZnotraj.Visible = hasDirekcija
        txtSencilaZnotraj.Visible = hasDirekcija
        pickSenilaZnotraj.Visible = hasDirekcija
        lblEnergPrehodnost.Visible = hasDirekcija
        txtEnergPrehOkna.Visible = hasDirekcija
        lblFaktorSencenja.Visible = hasDirekcija
        txtFaktorSencenja.Visible = hasDirekcija
        lblZascita.Visible = hasDirekcija
        LblZascitaLegenda.Visible = hasDirekcija
        txtZascita.Visible = hasDirekcija
        lblSencilaStalno.Visible = hasDirekcija
        txtSencilaStalno.Visible = hasDirekcija
        pickSencilaStalno.Visible = hasDirekcija

        lblTopoltnaPrehodnost.Top = yZascita
        txtTopPrehOkna.Top = yZascita
        lblEnota1.Top = yZascita
    End Sub

    Private Sub SkrijSeznam()
        pnlPodatki.Visible = False
        lblNaslov.LabelText = ""
        gridOkna.Visible = False
        btnNov.Visible = False
        SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' Shows the list with its title and the New button, but keeps Edit and Delete hidden until a
    ''' row is selected.
    ''' </summary>
    Private Sub PrikaziSeznam()
        pnlPodatki.Visible = True
        lblNaslov.LabelText = "Okna in vrata"
        gridOkna.Visible = True
        btnNov.Visible = True
        SkrijPrikaziGumbe(False)
    End Sub


    Private Sub cOkna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIzbranaCona()
    End Sub

    ''' <summary>
    ''' Opens the type picker non-modally, directly below txtTip and as wide as it, preset to the
    ''' current type. The choice comes back through RefreshTipOknoCallBackFn.
    ''' </summary>
    Private Sub pickTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTip.Click

        Dim formP As New pickTipiOkno
        formP.showQbisAir = True
        formP.parControl = Me
        formP.RefreshPodatki = AddressOf RefreshTipOknoCallBackFn
        formP.IdTipOknoIn = l.Item("IdTipOkno")

        formP.Location = IzracunjaPozicijoZaPick(txtTip)
        formP.Width = txtTip.Width
        formP.Show()
    End Sub

    ''' <summary>
    ''' The area is copied into l first because both paths end by refilling the text boxes from l.
    ''' Id -1 on a window without tso opens the wizard; cancelling it changes nothing. Any other
    ''' result goes through lblTip_Click.
    ''' </summary>
    Private Sub RefreshTipOknoCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        If txtPovrsina.MyText <> "" Then
            l.Item("Povrsina") = CDbl(txtPovrsina.MyText)
        End If
        If Id = -1 AndAlso l.tso Is Nothing Then

            Dim formQair As New wizTPOkna
            formQair.tip = DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA
            If formQair.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            UpdateQairOkno(formQair.idTipOkna, formQair.delezZasteklitve, formQair.IzbranoOkno)
        Else
            lblTip_Click(lblTip, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Screen point of the text box's bottom-left corner. A box at (10,20) in a parent whose client
    ''' origin is at screen (300,400), with height 21, gives (310,441).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As Control) As Point
        Dim pos As Point = txt.Parent.PointToScreen(txt.Location)
        pos.Offset(0, txt.Height)
        Return pos
    End Function

    ''' <summary>
    ''' The add menu (new, saved, copy, wizard) opens just under the New button.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click

        Dim pos As Point = btnNov.Location
        pos.Offset(0, btnNov.Height)
        btnNov.ContextMenu.Show(pnlSeznam, pos)
    End Sub

    ''' <summary>
    ''' A newly set type recomputes transmittances and Fs, but only in edit mode; clearing the type
    ''' blanks the computed values.
    ''' </summary>
    Private Sub txtTip_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtTip.ValueChanged
        If pEditMode Then
            If txtTip.MyText <> "" Then
                IzracunajPrehodnosti()
                l.Fs()

            Else
                txtTopPrehOkna.MyText = ""
                txtEnergPrehOkna.MyText = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Row 0 is the header, so RowSel &gt; 0 means a data row. The window id is read through the
    ''' row found by the key in hidden column 0. If the Okno cannot be built, the error is shown and
    ''' the fields and buttons are reset.
    ''' </summary>
    Private Sub gridOkna_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridOkna.AfterSelChange
        If pgridEventEnabled Then
            If gridOkna.RowSel > 0 Then
                If Not selectedData Then
                    selectedData = True
                    SkrijPrikaziVsebino()
                End If

                Try
                    l = New Okno(skupni.izbraniProjekt, skupni.izbranaCona, CInt(pOkna.Rows.Find(gridOkna.Rows(gridOkna.RowSel)(0))(0)))
                Catch ex As Exception
                    MsgBox(ex.Message)
                    l = Nothing
                    PolniPodatkeOOknu()
                    SkrijPrikaziGumbe(False)
                    Exit Sub
                End Try
                PolniPodatkeOOknu()
                If Not btnUredi.Visible Then SkrijPrikaziGumbe(True)
            Else
                selectedData = False
                If btnUredi.Visible Then SkrijPrikaziGumbe(False)
            End If
        End If
    End Sub

    Private Sub pickSmer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSmer.Click
        Dim formP As New pickSmer
        formP.parControl = Me
        formP.IdSmerIn = txtSmer.MyText
        formP.Location = IzracunjaPozicijoZaPick(txtSmer)
        formP.Width = txtSmer.Width
        formP.Show()
    End Sub

    Private Sub pickNaklon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNaklon.Click
        Dim formP As New pickKot
        formP.parControl = Me
        formP.Kot = pickKot.eKot.Kot4
        ' CByte rounds a decimal slope to a whole number and throws on text that is non-numeric or
        ' above 255.
        If txtNaklon.MyText <> "" Then formP.KotIn = CByte(txtNaklon.MyText)
        formP.Location = IzracunjaPozicijoZaPick(txtNaklon)
        formP.Width = txtNaklon.Width
        formP.Show()
    End Sub

    Private Sub pickKot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickKot1.Click
        Dim formP As New pickKot
        formP.parControl = Me
        formP.Kot = pickKot.eKot.Kot1
        If txtKot1.MyText <> "" Then formP.KotIn = CByte(txtKot1.MyText)
        formP.Location = IzracunjaPozicijoZaPick(txtKot1)
        formP.Width = txtKot1.Width
        formP.Show()
    End Sub

    Private Sub pickKot2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickKot2.Click
        Dim formP As New pickKot
        formP.parControl = Me
        formP.Kot = pickKot.eKot.Kot2
        If txtKot2.MyText <> "" Then formP.KotIn = CByte(txtKot2.MyText)
        formP.Location = IzracunjaPozicijoZaPick(txtKot2)
        formP.Width = txtKot2.Width
        formP.Show()
    End Sub

    Private Sub pickKot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickKot3.Click
        Dim formP As New pickKot
        formP.parControl = Me
        formP.Kot = pickKot.eKot.Kot3
        If txtKot3.MyText <> "" Then formP.KotIn = CByte(txtKot3.MyText)
        formP.Location = IzracunjaPozicijoZaPick(txtKot3)
        formP.Width = txtKot3.Width
        formP.Show()
    End Sub

    Private Sub pickSencilaZunaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSencilaZunaj.Click
        Dim formP As New pickSencila
        formP.parControl = Me
        formP.Nacin = pickSencila.eNacin.Zunanji
        ' The current shading id is read from l, so a window must be loaded.
        formP.IdSenciloIn = CInt(l.Item("idSencilaZunaj"))
        formP.Location = IzracunjaPozicijoZaPick(txtSencilaZunaj)
        formP.Width = txtSencilaZunaj.Width
        formP.Show()
    End Sub

    Private Sub pickSenilaZnotraj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSenilaZnotraj.Click
        Dim formP As New pickSencila
        formP.parControl = Me
        formP.Nacin = pickSencila.eNacin.Notranji
        formP.IdSenciloIn = CInt(l.Item("idSencilaZnotraj"))
        formP.Location = IzracunjaPozicijoZaPick(txtSencilaZnotraj)
        formP.Width = txtSencilaZnotraj.Width
        formP.Show()
    End Sub

    ''' <summary>
    ''' The label is highlighted only when a type is set, because clicking it opens that type.
    ''' </summary>
    Private Sub lblTip_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTip.MouseEnter
        If txtTip.MyText <> "" Then lblTip.ForeColor = Color.FromArgb(234, 131, 0)
    End Sub

    Private Sub lblTip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTip.MouseLeave
        lblTip.ForeColor = Color.DimGray
    End Sub

    ''' <summary>
    ''' Without tso, it opens frmTipOkno for the current type, right-aligned with txtTip. Yes adopts
    ''' the returned type, refreshes its data into l and recomputes. No removes the type and zeroes
    ''' its transmittances, so a window then computes U 0 and energy 0. With tso, and only in edit
    ''' mode, it reopens the wizard preloaded with the current tso.
    ''' </summary>
    Private Sub lblTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTip.Click
        If l.tso Is Nothing Then
            If Not l Is Nothing AndAlso l.Item("idTipOkno") > 0 Then
                Dim formP As New frmTipOkno

                Dim res As DialogResult

                formP.Id = CInt(l.Item("idTipOkno"))
                formP.Mode = pEditMode
                Dim pos As Point = IzracunjaPozicijoZaPick(txtTip)
                pos.Offset(txtTip.Width - formP.Width, 0)
                formP.Location = pos
                res = formP.ShowDialog()
                If res = Windows.Forms.DialogResult.Yes Then
                    txtTip.MyText = formP.txtNaziv.MyText
                    l.Item("idTipOkno") = formP.Id
                    l.OsveziTipOkna()
                    PolniPodatkeOOknu()
                    IzracunajPrehodnosti()
                    txtZascita.MyText = Format(l.Zascita, "#0.00")
                ElseIf res = Windows.Forms.DialogResult.No Then
                    l.Item("idTipOkno") = 0
                    l.Item("TopPrehZasteklitve") = 0
                    l.Item("TopPrehOkvirja") = 0
                    l.Item("EnergPrehZasteklitve") = 0
                    IzracunajPrehodnosti()
                    txtTip.MyText = ""
                End If

            End If

        Else
            If Me.pEditMode Then
                Dim form2 As New wizTPOkna
                form2.tip = DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA
                form2.IzbranoOkno = l.tso
                If form2.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                UpdateQairOkno(form2.idTipOkna, form2.delezZasteklitve, form2.IzbranoOkno)
            End If
        End If
    End Sub

    ''' <summary>
    ''' While editing, only confirm and cancel are visible; otherwise New, Edit and Delete are
    ''' shown.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    Private Sub pickSencilaStalno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSencilaStalno.Click
        Dim formP As New pickSencilaStalno
        formP.parControl = Me
        formP.SencilaStalnoIn = txtSencilaStalno.MyText
        formP.Location = IzracunjaPozicijoZaPick(txtSencilaStalno)
        formP.Width = txtSencilaStalno.Width
        formP.Show()
    End Sub

    ''' <summary>
    ''' Angle, direction and shading handlers fire whenever the text changes, including when
    ''' PolniPodatkeOOknu fills the fields. They are guarded only by l being set, and they keep l,
    ''' Fs and Zascita in step with the boxes.
    ''' </summary>
    Private Sub txtKot1_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtKot1.ValueChanged
        If txtKot1.MyText <> "" AndAlso Not l Is Nothing Then
            l.Item("Kot1") = CDbl(txtKot1.MyText)
            IzracunajFo()
            txtFaktorSencenja.MyText = Format(l.Fs(), "#0.00")
            txtZascita.MyText = Format(l.Zascita(), "#0.00")
        End If
    End Sub

    Private Sub txtKot2_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtKot2.ValueChanged
        If txtKot2.MyText <> "" AndAlso Not l Is Nothing Then
            l.Item("Kot2") = CDbl(txtKot2.MyText)
            IzracunajFo()
            txtFaktorSencenja.MyText = Format(l.Fs(), "#0.00")
            txtZascita.MyText = Format(l.Zascita(), "#0.00")
        End If
    End Sub

    Private Sub txtKot3_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtKot3.ValueChanged
        If txtKot3.MyText <> "" AndAlso Not l Is Nothing Then
            l.Item("Kot3") = CDbl(txtKot3.MyText)
            IzracunajFo()
            txtFaktorSencenja.MyText = Format(l.Fs(), "#0.00")
            txtZascita.MyText = Format(l.Zascita(), "#0.00")
        End If
    End Sub

    Private Sub txtSmer_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtSmer.ValueChanged
        If txtSmer.MyText <> "" AndAlso Not l Is Nothing Then
            l.Item("Smer") = txtSmer.MyText
            txtFaktorSencenja.MyText = Format(l.Fs(), "#0.00")
            txtZascita.MyText = Format(l.Zascita(), "#0.00")
            ' The direction affects the warning as well, so the icon is redrawn.
            IzrisiKlicaj()
        End If
    End Sub

    ''' <summary>
    ''' Shared by three fields; Zascita is recomputed only once all three are non-empty.
    ''' </summary>
    Private Sub txtSencilaZnotraj_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtSencilaZnotraj.ValueChanged, txtSencilaZunaj.ValueChanged, txtEnergPrehOkna.ValueChanged
        If txtSencilaZnotraj.MyText <> "" And txtSencilaZunaj.MyText <> "" And txtEnergPrehOkna.MyText <> "" And Not l Is Nothing Then
            txtZascita.MyText = Format(l.Zascita(), "#0.00")
        End If

    End Sub

    Private Sub txtSencilaStalno_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtSencilaStalno.ValueChanged
        If txtSencilaStalno.MyText <> "" AndAlso Not l Is Nothing Then
            txtFaktorSencenja.MyText = Format(l.Fs(), "#0.00")
            txtZascita.MyText = Format(l.Zascita(), "#0.00")
        End If
    End Sub

    Private Sub pickKot1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickKot1.VisibleChanged
    End Sub

    ''' <summary>
    ''' Shows no icon without data; otherwise icon 2 with the warning text when Zascita exceeds 0.5
    ''' and the direction is not "S", and icon 1 in all other cases. For example, 0.62 with
    ''' direction "J" warns, while 0.62 with "S" does not.
    ''' </summary>
    Private Sub IzrisiKlicaj()
        If txtZascita.MyText = "" OrElse l Is Nothing Then
            lblKlicaj.ImageIndex = 0
            lblOpozorilo.Visible = False
            lblKlicaj.Visible = False
        Else
            If l.Zascita() > 0.5 AndAlso l.Item("Smer") <> "S" Then
                lblKlicaj.ImageIndex = 2
                lblOpozorilo.Visible = True
                lblKlicaj.Visible = True
            Else
                lblKlicaj.ImageIndex = 1
                lblOpozorilo.Visible = False
                lblKlicaj.Visible = True
            End If
        End If
    End Sub

    Private Sub txtZascita_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtZascita.ValueChanged
        IzrisiKlicaj()
    End Sub

    ''' <summary>
    ''' Maps the enum to display text; any value other than the two named ones shows "Nikoli".
    ''' </summary>
    Private Function sencilaStatus(ByVal sencilo As Okno.SencilaEnum) As String
        If sencilo = Okno.SencilaEnum.SpuscenaStalno Then
            Return "Senčila in zavese stalno"
        ElseIf sencilo = Okno.SencilaEnum.SpuscenaPoleti Then
            Return "Poleti"
        End If
        Return "Nikoli"
    End Function

    ''' <summary>
    ''' Starts a new window: remembers the current row for cancel, sets pNacin to 1, and creates an
    ''' unsaved Okno. It fills the defaults, enters edit mode, clears the grid selection and
    ''' proposes a name.
    ''' </summary>
    Private Sub nmuNova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmuNova.Click
        If Not selectedData Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If
        oldRowSel = gridOkna.RowSel
        pNacin = 1
        l = New Okno(skupni.izbraniProjekt, skupni.izbranaCona, True)
        PolniPodatkeOOknu()
        OmogociVnosnaPolja(True)
        gridOkna.Select(-1, 1, True)
        setDefaultVrednosti("Okno")
    End Sub

    ''' <summary>
    ''' The proposed name counts grid rows including the header, so with three windows listed it is
    ''' "Okno 4". The slope defaults to 90.
    ''' </summary>
    Private Sub setDefaultVrednosti(ByVal imeOkna As String)
        Dim stNaziv As String = imeOkna & " " & gridOkna.Rows.Count
        txtNaziv.Focus()
        txtNaziv.MyText = stNaziv
        txtNaziv.TextBox1.SelectAll()
        txtNaklon.MyText = "90"
    End Sub

    ''' <summary>
    ''' Places the saved-window picker so that its bottom edge meets the top of btnNov, adding up
    ''' the offsets of btnNov, pnlSeznam, the parent and the form. vsota is the form's non-client
    ''' height minus 3, e.g. height 600 with client height 570 gives 27.
    ''' </summary>
    Private Sub mnuShranjena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShranjena.Click
        Dim formP As New pickOkna
        formP.parControl = Me
        Dim vsota As Short = FindForm().Height - (FindForm().ClientSize.Height + 3)
        Dim pos As Point = New Point(btnNov.Left + pnlSeznam.Left + Parent.Left + FindForm().Left + 4, btnNov.Top + pnlSeznam.Top + Parent.Top + FindForm().Top + vsota)
        pos.Offset(0, -1 * formP.Height)
        formP.Location = pos
        formP.Show()
    End Sub


    ''' <summary>
    ''' Reloads with events off, then selects the row whose key equals the copy's id; this selection
    ''' fires AfterSelChange and loads it. Edit mode then starts on the copy.
    ''' </summary>
    Public Sub DodajKopijoOkna(ByVal idIzbranoOkno As Integer)
        pgridEventEnabled = False
        pOkna.Pridobi()
        pgridEventEnabled = True
        Dim row As Integer = gridOkna.FindRow(idIzbranoOkno, 0, 0, False)
        gridOkna.Select(row, 1, False)
        btnUredi_Click(btnUredi, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Sorting moves rows, so the current window is reselected by its id in column 0.
    ''' </summary>
    Private Sub gridOkna_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles gridOkna.AfterSort
        If l Is Nothing Then Exit Sub
        Dim row As Integer = gridOkna.FindRow(l.Id, 0, 0, False)
        gridOkna.Select(row, 1, False)
    End Sub

    ''' <summary>
    ''' Unsaved windows (id below 1) cannot be copied. The copy gets the name with " (Kopija)"
    ''' appended and opens for editing.
    ''' </summary>
    Private Sub mnuPodvoji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPodvoji.Click
        Dim idIzbranoOkno As Integer = l.Id
        If idIzbranoOkno < 1 Then Exit Sub
        Dim stOkno As String = CStr(l.Item("Naziv"))
        Dim stOknoNew As String = stOkno & " (Kopija)"
        Dim id As Integer
        Dim st As New OknaPick
        id = st.KopijaOkna(idIzbranoOkno, stOknoNew)
        DodajKopijoOkna(id)
    End Sub

    Private Sub cmDodaj_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDodaj.Popup
        ' Copy is offered only while a data row is selected.
        mnuPodvoji.Enabled = gridOkna.RowSel > 0
    End Sub

    ''' <summary>
    ''' In edit mode, an empty glazing share counts as 0 and the transmittances are recomputed at
    ''' once.
    ''' </summary>
    Private Sub txtDelezZasteklitve_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtDelezZasteklitve.ValueChanged
        If pEditMode Then
            If txtDelezZasteklitve.MyText = "" Then
                l.Item("DelezZasteklitve") = 0
            Else
                l.Item("DelezZasteklitve") = CDbl(txtDelezZasteklitve.MyText)
            End If
            IzracunajPrehodnosti()
        End If

    End Sub

    ''' <summary>
    ''' Prepares a new entry, then runs the wizard; the new window is built from its result.
    ''' </summary>
    Private Sub mnuQair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQair.Click
        PripravaVnosa()
        Dim formQair As New wizTPOkna
        formQair.tip = DorvinoPaneli.eVrstaPanelov.QBISSAIROKNA
        If formQair.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        DodajQairOkno(formQair.idTipOkna, formQair.delezZasteklitve, formQair.IzbranoOkno)
    End Sub

    ''' <summary>
    ''' Same preparation as nmuNova: shows the details panel, remembers the row for cancel and sets
    ''' pNacin to 1.
    ''' </summary>
    Public Sub PripravaVnosa()
        If Not selectedData Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If
        oldRowSel = gridOkna.RowSel
        pNacin = 1
    End Sub

    ''' <summary>
    ''' Creates an unsaved window bound to the wizard's tso. The type data is refreshed before the
    ''' glazing share is set, and both are in place before the transmittances and Zascita are
    ''' computed. Edit mode then disables the glazing share because tso is set.
    ''' </summary>
    Public Sub DodajQairOkno(ByVal idtipOkno As Integer, ByVal delezZasteklitve As Double, ByVal tso As DorvinoOkno)
        l = New Okno(skupni.izbraniProjekt, skupni.izbranaCona, True)
        l.tso = tso
        l.Item("idTipOkno") = idtipOkno
        l.OsveziTipOkna()
        l.Item("DelezZasteklitve") = delezZasteklitve
        IzracunajPrehodnosti()

        PolniPodatkeOOknu()
        OmogociVnosnaPolja(True)
        txtZascita.MyText = Format(l.Zascita, "#0.00")

        gridOkna.Select(-1, 1, True)
        setDefaultVrednosti("Qbis Air")
    End Sub

    ''' <summary>
    ''' Applies a wizard result to the current window without changing edit mode. The glazing-share
    ''' field is locked again whenever tso is present.
    ''' </summary>
    Public Sub UpdateQairOkno(ByVal idtipOkno As Integer, ByVal delezZasteklitve As Double, ByVal tso As DorvinoOkno)
        l.tso = tso
        l.Item("idTipOkno") = idtipOkno
        l.OsveziTipOkna()
        l.Item("DelezZasteklitve") = delezZasteklitve
        IzracunajPrehodnosti()

        PolniPodatkeOOknu()
        txtZascita.MyText = Format(l.Zascita, "#0.00")
        txtDelezZasteklitve.Enabled = l.tso Is Nothing
    End Sub

    ''' <summary>
    ''' Double-click edits only when Edit is visible, i.e. a row is selected and no edit is in
    ''' progress.
    ''' </summary>
    Private Sub gridOkna_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridOkna.DoubleClick
        If gridOkna.RowSel > 0 AndAlso btnUredi.Visible Then
            btnUredi_Click(btnUredi, New System.EventArgs())
        End If
    End Sub

End Class
