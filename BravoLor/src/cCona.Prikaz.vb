' Shows the current project's zones in a grid and the chosen zone's details in a side panel, and
' switches that panel between viewing and editing. PrikaziCone loads and formats the list; picking
' a grid row runs gridCone_AfterSelChange, which builds a new Cona into j and refills the fields
' through PolniPodatkeOConi. The state shared by these methods is j (the zone on screen),
' izbranaCona (the remembered zone), selectedData (whether the detail panel shows) and
' pgridEventEnabled, which silences the selection handler while the grid is rebound. Editing is
' switched on through OmogociVnosnaPolja, and PreveriPodatke checks the visible inputs and the
' ventilation choice.
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports TXTextControl
Imports BravoLor.skupni

Partial Public Class cCona
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds the zone list for izbraniProjekt, reusing the existing cone object when there is
    ''' one. It records idPrikazanProjekt so that SamoOznaciTrenutnoCono can tell whether the grid
    ''' still belongs to the selected project.
    ''' </summary>
    Public Sub PrikaziCone()
        If cone Is Nothing Then
            cone = New cone(izbraniProjekt)
        Else
            cone.Projekt = izbraniProjekt
        End If
        ' With selectedData False, SkrijPrikaziVsebino hides the detail panel and sets izbranaCona
        ' to Nothing before the list is reloaded.
        selectedData = False
        SkrijPrikaziVsebino()

        NaslovnaVrstica(Me) = eNaslovTip.Cona
        ' Rebinding and formatting the grid can change the selection, so the handler is muted
        ' until the new rows and column layout are in place.
        pgridEventEnabled = False
        cone.Pridobi()
        gridCone.DataSource = cone
        formatiranjeSeznamaCon()

        pgridEventEnabled = True
        ' This is set before SamoOznaciTrenutnoCono is called below, so that its project check
        ' matches and it does not call PrikaziCone again.
        idPrikazanProjekt = izbraniProjekt.Id
        ' With a remembered zone, j points at it and the grid row is synced to it; otherwise the
        ' detail fields are cleared by PolniPodatkeOConi.
        If izbranaCona Is Nothing Then
            j = Nothing
        Else
            Me.j = izbranaCona
            SamoOznaciTrenutnoCono()
            If selectedData = False Then
                selectedData = True
                SkrijPrikaziVsebino()
            End If
        End If

        PolniPodatkeOConi()
        SkrijPrikaziGumbe(False)
        btnUredi.Enabled = Not isTempleteProjekt

    End Sub

    ''' <summary>
    ''' Moves the grid selection to izbranaCona without reloading, unless the selected project has
    ''' changed, in which case the whole list is rebuilt.
    ''' </summary>
    Public Sub SamoOznaciTrenutnoCono()
        If izbraniProjekt.Id <> idPrikazanProjekt Then
            PrikaziCone()
        Else
            If Not izbranaCona Is Nothing Then
                NaslovnaVrstica(Me) = eNaslovTip.Cona
                ' Column idCona of the selected row is compared with the remembered zone's Id, and
                ' a search happens only when they differ.
                If gridCone.Rows(gridCone.RowSel).Item("idCona") <> izbranaCona.Id Then
                    ' FindRow looks for the Id text in column 0 starting at row 0, ignoring case,
                    ' with a full match and no wrap; selecting the found row raises
                    ' AfterSelChange, which reloads j when the handler is enabled.
                    gridCone.Select(gridCone.FindRow(CStr(izbranaCona.Id), 0, 0, False, True, False), 1)
                End If
            Else
                NaslovnaVrstica(Me) = eNaslovTip.Projekt
            End If
        End If
    End Sub

    ''' <summary>
    ''' Column 0 holds the key that FindRow and the selection handler read, so it is hidden but must
    ''' stay first; column 3 is hidden too.
    ''' </summary>
    Private Sub formatiranjeSeznamaCon()
        With gridCone
            ' Turning Redraw off lets all column changes paint once instead of after each
            ' property.
            .Redraw = False
            .Cols.Item(0).Visible = False
            .Cols.Item(1).Width = 185
            .Cols.Item(1).Caption = "Cona"
            .Cols.Item(2).Width = 99
            .Cols.Item(2).Caption = "Volumen (m³)"
            .Cols.Item(2).TextAlign = TextAlignEnum.CenterCenter
            .Cols.Item(2).TextAlignFixed = TextAlignEnum.CenterCenter
            .Cols.Item(3).Visible = False
            .Redraw = True
        End With
        ' Row -1 clears the grid selection when no zone is remembered, so no row looks chosen
        ' while the panel is hidden.
        If izbranaCona Is Nothing Then
            gridCone.Select(-1, 1, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every selection change made by the user or by code, and is ignored while
    ''' pgridEventEnabled is False.
    ''' </summary>
    Private Sub gridCone_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridCone.AfterSelChange
        If pgridEventEnabled Then
            ' Row 0 is the grid's header row, so only a row index above 0 refers to a zone.
            If gridCone.RowSel > 0 Then
                If selectedData = False Then
                    selectedData = True
                    SkrijPrikaziVsebino()
                End If
                ' The hidden key in column 0 finds the matching row in cone through Rows.Find, and
                ' that row's first value, as an Integer, is the Id used to build the new Cona.
                j = New Cona(izbraniProjekt, CInt(cone.Rows.Find(gridCone.Rows(gridCone.RowSel).Item(0))(0)))
                PolniPodatkeOConi()
                ' j is filled into the fields first and then remembered, so that
                ' SamoOznaciTrenutnoCono can select it again later.
                izbranaCona = j

                NaslovnaVrstica(Me) = eNaslovTip.Cona

                If Not btnUredi.Visible Then
                    SkrijPrikaziGumbe(True)
                End If
            Else
                ' Without a zone row selected, Edit and Delete are hidden because they would act
                ' on j.
                If btnUredi.Visible Then
                    SkrijPrikaziGumbe(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides only the Edit and Delete buttons; btnNov stays as it is.
    ''' </summary>
    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
    End Sub

    ''' <summary>
    ''' Shows the detail panel when a zone is selected; when none is, it hides the panel and also
    ''' forgets izbranaCona.
    ''' </summary>
    Private Sub SkrijPrikaziVsebino()
        If selectedData Then
            pnlVsebinaOut.Visible = True
        Else
            pnlVsebinaOut.Visible = False
            izbranaCona = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Copies the zone in j into the panel's fields, or clears them when j is Nothing or not Valid.
    ''' Fields not written in a branch keep whatever they showed before.
    ''' </summary>
    Private Sub PolniPodatkeOConi()
        If Not j Is Nothing AndAlso j.Valid Then

            ' Projects with more than one zone show NazivNC instead of NazivN.
            If j.Projekt.Item("StCon") > 1 Then
                txtNamembnost.MyText = j.Item("NazivNC")
            Else
                txtNamembnost.MyText = j.Item("NazivN")
            End If
            txtNaziv.MyText = j.Item("Cona")
            txtNetoProstor.MyText = j.Item("NetoVolumen")
            ' SifraN picks how much of the zone is shown: "" stops after the name and net volume,
            ' "000" shows only tightness and the linked zone, and any other code shows the full
            ' set of fields.
            Select Case j.Item("SifraN")
                Case ""
                    Exit Sub
                Case "000"
                    txtTesnost.MyText = TesnostString(j.Item("Tesnost"))
                    txtPovezanaCona.MyText = j.Item("PovezanaCona")
                    txtPrezracevanje.MyText = ""
                Case Else
                    txtBrutoProstor.MyText = j.Item("BrutoVolumen")
                    txtNetoPovrsina.MyText = j.Item("NetoPovrsina")
                    lblRefPovrsina.Text = j.Item("RefNaziv")
                    txtRefPovrsina.MyText = j.Item("RefPovrsina")
                    txtVisina.MyText = j.Item("Visina")
                    txtSirina.MyText = j.Item("Sirina")
                    txtDolzina.MyText = j.Item("Dolzina")
                    txtStStanovanj.MyText = j.Item("stStanovanj")
                    txtStEtaz.MyText = j.Item("stEtaz")
                    txtNotranjaTemp.MyText = j.Item("NotranjaTemp")
                    txtNotranjaTempP.MyText = j.Item("NotranjaTempP")
                    ' When Prekinitve is set, both temperature boxes become read-only and the Yes
                    ' option is checked; otherwise they can be edited and No is checked.
                    If j.Item("Prekinitve") Then
                        txtNotranjaTemp.MyReadOnly = True
                        txtNotranjaTempP.MyReadOnly = True
                        rbOgrevanaDa.Checked = True
                    Else
                        txtNotranjaTemp.MyReadOnly = False
                        txtNotranjaTempP.MyReadOnly = False
                        rbOgrevanaNe.Checked = True
                    End If
                    txtNotranjiViri.MyText = j.Item("NotranjiViri")
                    ' "#0.#" keeps at most one decimal, so 3.14 shows as "3.1" and 3 shows as "3".
                    txtNotranjiViriP.MyText = Format(j.Item("NotranjiViriP"), "#0.#")
                    txtNacinGradnje.MyText = j.Item("NazivG")
                    txtVlaznost.MyText = j.Item("Vlaznost")
                    Dim prez As Integer = j.Item("idPrezracevanje")
                    txtPrezracevanje.MyText = NacinPrezracevanja(prez)
                    ' Each higher ventilation id shows more fields: 1 shows air exchange and air
                    ' quantity, 2 also shows n50, position, wind exposure and preheating, and 3
                    ' also shows heat recovery efficiency. Any other id sets only the ventilation
                    ' name.
                    Select Case j.Item("idPrezracevanje")
                        Case 1
                            ' "#0.##" rounds to two decimals and drops trailing zeros, so 1.256
                            ' shows as "1.26" and 0.50 shows as "0.5".
                            txtIzmenjavaZraka.MyText = Format(j.Item("IzmZraka"), "#0.##")
                            txtIzmenjavaZrakaP.MyText = Format(j.Item("IzmZrakaP"), "#0.##")
                            txtKolicinaZraka.MyText = Format(j.Item("KolZraka"), "#0.##")
                            txtKolicinaZrakaP.MyText = Format(j.Item("KolZrakaP"), "#0.##")
                        Case 2
                            txtIzmenjavaZraka.MyText = Format(j.Item("IzmZraka"), "#0.##")
                            txtIzmenjavaZrakaP.MyText = Format(j.Item("IzmZrakaP"), "#0.##")
                            txtKolicinaZraka.MyText = Format(j.Item("KolZraka"), "#0.##")
                            txtKolicinaZrakaP.MyText = Format(j.Item("KolZrakaP"), "#0.##")
                            txtIzmenjavaZraka50.MyText = j.Item("IzmZraka50")
                            txtLega.MyText = LegaStavbe(j.Item("LegaStavbe"))
                            txtZavetrovanost.MyText = Zavetrovanost(j.Item("Zavetrovanost"))
                            If j.Item("PredOgrevanje") Then
                                rbpd.Checked = True
                            Else
                                rbpn.Checked = True
                            End If
                        Case 3
                            txtIzmenjavaZraka.MyText = Format(j.Item("IzmZraka"), "#0.##")
                            txtIzmenjavaZrakaP.MyText = Format(j.Item("IzmZrakaP"), "#0.##")
                            txtKolicinaZraka.MyText = Format(j.Item("KolZraka"), "#0.##")
                            txtKolicinaZrakaP.MyText = Format(j.Item("KolZrakaP"), "#0.##")
                            txtIzmenjavaZraka50.MyText = j.Item("IzmZraka50")
                            txtLega.MyText = LegaStavbe(j.Item("LegaStavbe"))
                            txtZavetrovanost.MyText = Zavetrovanost(j.Item("Zavetrovanost"))
                            If j.Item("PredOgrevanje") Then
                                rbpd.Checked = True
                            Else
                                rbpn.Checked = True
                            End If
                            txtIzkoristekVracanja.MyText = j.Item("IzkVracTop")
                    End Select
            End Select
        Else
            ' The empty state puts 1 in the flats count and blanks every other box, including both
            ' heating options.
            txtNamembnost.MyText = ""
            txtRefPovrsina.MyText = ""
            txtNaziv.MyText = ""
            txtBrutoProstor.MyText = ""
            txtVisina.MyText = ""
            txtSirina.MyText = ""
            txtDolzina.MyText = ""
            txtStStanovanj.MyText = 1
            txtStEtaz.MyText = ""
            txtNetoProstor.MyText = ""
            txtNetoPovrsina.MyText = ""
            rbOgrevanaDa.Checked = False
            rbOgrevanaNe.Checked = False
            txtNotranjaTemp.MyText = ""
            txtNotranjaTempP.MyText = ""
            txtNotranjiViri.MyText = ""
            txtNotranjiViriP.MyText = ""
            txtNacinGradnje.MyText = ""
            txtVlaznost.MyText = ""
            txtPovezanaCona.MyText = ""
            txtTesnost.MyText = ""
            txtPrezracevanje.MyText = ""
            txtIzmenjavaZraka.MyText = ""
            txtIzmenjavaZrakaP.MyText = ""
            txtKolicinaZraka.MyText = ""
            txtKolicinaZrakaP.MyText = ""
            txtIzmenjavaZraka50.MyText = ""
            txtLega.MyText = ""
            txtZavetrovanost.MyText = ""
            txtIzkoristekVracanja.MyText = ""

        End If


    End Sub

    ''' <summary>
    ''' Returns the screen point just under the text box's lower-left corner. Location is relative
    ''' to the parent, so the parent converts it: a box at (10,20) with height 22 inside a parent at
    ''' screen (100,200) gives (110,242).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    ''' <summary>
    ''' Returns a screen point that lines up a form of width frmWidth with the button's right edge,
    ''' just below it. A button at screen (300,400) with size 24×24 and frmWidth 200 gives
    ''' (124,424).
    ''' </summary>
    Private Function IzracunjaPozicijoZaCalc(ByVal btn As Syncfusion.Windows.Forms.ButtonAdv, ByVal frmWidth As Integer) As Point
        Dim p As Point = btn.Parent.PointToScreen(btn.Location)
        p.Offset(btn.Width - frmWidth, btn.Height)
        Return p
    End Function

    ''' <summary>
    ''' Swaps the browse buttons (new, edit, delete) with the confirm and cancel buttons, so only
    ''' one set is visible at a time.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' Switches the panel between edit and view mode: it enables the inputs, shows the matching
    ''' pickers, swaps the button sets, sets pEditMode and blocks the navigator while editing.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtNamembnost.Enabled = omogoci
        txtNaziv.Enabled = omogoci
        txtBrutoProstor.Enabled = omogoci
        txtStEtaz.Enabled = omogoci
        txtVisina.Enabled = omogoci
        txtSirina.Enabled = omogoci
        txtDolzina.Enabled = omogoci
        txtRefPovrsina.Enabled = omogoci
        txtNetoProstor.Enabled = omogoci
        txtNetoPovrsina.Enabled = omogoci
        txtRefPovrsina.Enabled = omogoci
        txtStStanovanj.Enabled = omogoci
        rbOgrevanaDa.Enabled = omogoci
        rbOgrevanaNe.Enabled = omogoci
        txtNotranjaTemp.Enabled = omogoci
        txtNotranjaTempP.Enabled = omogoci
        txtNotranjiViri.Enabled = omogoci
        txtNotranjiViriP.Enabled = omogoci
        txtNacinGradnje.Enabled = omogoci
        txtPovezanaCona.Enabled = omogoci
        txtVlaznost.Enabled = omogoci
        txtTesnost.Enabled = omogoci
        txtPrezracevanje.Enabled = omogoci
        txtIzmenjavaZraka.Enabled = omogoci
        txtIzmenjavaZrakaP.Enabled = omogoci
        txtKolicinaZraka.Enabled = omogoci
        txtKolicinaZrakaP.Enabled = omogoci
        txtIzmenjavaZraka50.Enabled = omogoci
        txtLega.Enabled = omogoci
        txtZavetrovanost.Enabled = omogoci
        pnlPred.Enabled = omogoci
        txtIzkoristekVracanja.Enabled = omogoci

        ' pickersVisible reads fields of j, so a zone must be loaded before this is called.
        pickersVisible(omogoci)

        SkrijGumbeAkcija(Not omogoci)
        pEditMode = omogoci
        Navigator(Not omogoci)

    End Sub

    ''' <summary>
    ''' Each picker is shown only in edit mode and only when its text box is visible, and
    ''' BringToFront keeps it above the overlapping box.
    ''' </summary>
    Private Sub pickersVisible(ByVal omogoci As Boolean)
        pickNamembnost.Visible = omogoci And txtNamembnost.Visible
        pickcNacin.Visible = omogoci And txtNacinGradnje.Visible
        If pickcNacin.Visible Then pickcNacin.BringToFront()
        pickCona.Visible = omogoci And txtPovezanaCona.Visible
        If pickCona.Visible Then pickCona.BringToFront()
        pickTesnost.Visible = omogoci And txtTesnost.Visible
        If pickTesnost.Visible Then pickTesnost.BringToFront()
        pickPrezracevanje.Visible = omogoci And txtPrezracevanje.Visible
        If pickPrezracevanje.Visible Then pickPrezracevanje.BringToFront()
        pickIzmenjava.Visible = omogoci And txtIzmenjavaZraka.Visible
        If pickIzmenjava.Visible Then pickIzmenjava.BringToFront()
        pickIzmenjavaP.Visible = omogoci And txtIzmenjavaZrakaP.Visible
        If pickIzmenjavaP.Visible Then pickIzmenjavaP.BringToFront()
        pickLega.Visible = omogoci And txtLega.Visible
        If pickLega.Visible Then pickLega.BringToFront()
        pickZavetrovanost.Visible = omogoci And txtZavetrovanost.Visible
        If pickZavetrovanost.Visible Then pickZavetrovanost.BringToFront()


        ' The calculator buttons belong only to full zones, meaning SifraN is neither "000" nor
        ' "". And evaluates every operand, so j must not be Nothing even when omogoci is False.
        calcNeto.Visible = (j.Item("SifraN") <> "000") And (j.Item("SifraN") <> "") And omogoci
        If calcNeto.Visible Then calcNeto.BringToFront()
        ' The temperature calculators appear only when Prekinitve is set, which is the same case
        ' in which PolniPodatkeOConi makes the temperature boxes read-only; calcTempP simply
        ' mirrors calcTemp.
        calcTemp.Visible = ((j.Item("SifraN") <> "000") And (j.Item("SifraN") <> "")) And (j.Item("Prekinitve") And omogoci)
        If calcTemp.Visible Then calcTemp.BringToFront()
        calcTempP.Visible = calcTemp.Visible
        If calcTempP.Visible Then calcTempP.BringToFront()
        calcViri.Visible = (j.Item("SifraN") <> "000") And (j.Item("SifraN") <> "") And omogoci
        If calcViri.Visible Then calcViri.BringToFront()
        calcViriP.Visible = (j.Item("SifraN") <> "000") And (j.Item("SifraN") <> "") And omogoci
        If calcViriP.Visible Then calcViriP.BringToFront()
        pickPred.Visible = j.Item("PredOgrevanje") And omogoci
    End Sub

    ''' <summary>
    ''' Edit is reachable only after a row was selected, because SkrijPrikaziGumbe(True) runs only
    ''' then, and PrikaziCone disables it for template projects.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        pNacin = 0
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
    End Sub

    ''' <summary>
    ''' Returns True when every required visible input has text and both ventilation checks pass.
    ''' The result is built by assigning to the function name.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        PreveriPodatke = True
        Dim txt As cTextBox
        Dim i As Int16

        ' Only direct children of pnlVsebina are checked; boxes inside nested containers are not.
        For i = 0 To pnlVsebina.Controls.Count - 1
            ' The test compares the exact type name, so controls of a type derived from cTextBox
            ' are skipped.
            If pnlVsebina.Controls(i).GetType.Name = "cTextBox" Then
                txt = pnlVsebina.Controls(i)
                ' The check stops at the first blank required box: it shows that box's own
                ' ErrorMessage, moves focus to it and returns False.
                If txt.Visible And txt.CheckInput Then
                    If Trim(txt.MyText) = "" Then
                        MsgBox(txt.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        txt.Focus()
                        PreveriPodatke = False
                        Exit For
                    End If
                End If
            End If
        Next

        If PreveriPodatke Then
            ' OrElse skips the summer check when the first check already fails, and either failure
            ' gives the same message.
            If (Not KontrolaPrezracevanja()) OrElse (Not KontrolaPrezracevanjaPoleti()) Then
                MsgBox("Izberi mehansko prezračevanje z vračanjem toplote", MsgBoxStyle.Exclamation, "Opozorilo")
                PreveriPodatke = False
            End If
        End If

    End Function

End Class
