' Drives the zone editing form: the confirm and cancel buttons, creating and deleting zones, and
' showing, hiding and resetting groups of input fields. Values move between the text boxes and the
' keyed fields of j, and the grid and the cone table mirror the result. The handlers share state:
' pNacin (1 while a new zone is being entered, set in btnNov_Click), pEditMode, oldRowSel,
' selectedData and j itself. A new zone starts in btnNov_Click and ends in btnPotrdi_Click or
' btnPreklici_Click. Changes to the use code and the ventilation type fire ValueChanged handlers
' that choose which field groups are visible and, in edit mode, clear them.
Imports System.Math
Partial Public Class cCona
    Inherits System.Windows.Forms.UserControl


#Region " PotrdiPrekliciEventi "
    ''' <summary>
    ''' Only runs when PreveriPodatke returns True. The CDbl, CInt and CByte conversions run before
    ''' the Try, so they depend on that validation having accepted every text box read here.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() = True Then
            j("Cona") = txtNaziv.MyText
            j("NetoVolumen") = CDbl(txtNetoProstor.MyText)

            ' For use code "000" only the name and net volume are copied. Every other code,
            ' including an empty one, takes the Else branch and copies the full set of fields.
            If j("SifraN") = "000" Then
            Else
                ' The id is turned into a string and compared with the numeric cases. Case 2
                ' stores the air change at 50 Pa and the pre-heating flag, and case 3 also stores
                ' the recovery efficiency. Any other id, such as 1, stores none of the three.
                Select Case CStr(j("idPrezracevanje"))
                    Case 2
                        j("IzmZraka50") = CDbl(txtIzmenjavaZraka50.MyText)
                        j("PredOgrevanje") = CBool(rbpd.Checked)

                    Case 3
                        j("IzmZraka50") = CDbl(txtIzmenjavaZraka50.MyText)
                        j("PredOgrevanje") = CBool(rbpd.Checked)
                        j("IzkVracTop") = CDbl(txtIzkoristekVracanja.MyText)
                End Select

                j("BrutoVolumen") = CDbl(txtBrutoProstor.MyText)
                j("NetoPovrsina") = CDbl(txtNetoPovrsina.MyText)
                j("Visina") = CDbl(txtVisina.MyText)
                j("Sirina") = CDbl(txtSirina.MyText)
                j("Dolzina") = CDbl(txtDolzina.MyText)
                ' For codes "111" and "112" the reference area is copied from the net area,
                ' because PodatkiOgrevana hides txtRefPovrsina for those codes.
                If j("SifraN") = "111" Or j("SifraN") = "112" Then
                    j("RefPovrsina") = j("NetoPovrsina")
                Else
                    j("RefPovrsina") = CDbl(txtRefPovrsina.MyText)
                End If
                j("stStanovanj") = CInt(txtStStanovanj.MyText)
                j("stEtaz") = CInt(txtStEtaz.MyText)
                ' CByte limits humidity to 0–255; a larger value throws.
                j("Vlaznost") = CByte(txtVlaznost.MyText)
                If rbOgrevanaDa.Checked = True Then j("Prekinitve") = True Else j("Prekinitve") = False

                j("NotranjaTemp") = CDbl(txtNotranjaTemp.MyText)
                j("NotranjaTempP") = CDbl(txtNotranjaTempP.MyText)
                j("NotranjiViri") = CDbl(txtNotranjiViri.MyText)
            End If

            Try
                j.Shrani()
                Dim r As DataRow
                ' In new mode the whole cone table is reloaded with pgridEventEnabled off, so grid
                ' events do not fire during the refill. The last grid row is then selected. In
                ' edit mode only columns 1 and 2 of the existing row are updated, and that row is
                ' found by the key in the first cell of the selected grid row.
                If pNacin = 1 Then
                    pgridEventEnabled = False
                    Me.cone.Pridobi()
                    pgridEventEnabled = True
                    Me.gridCone.Select(gridCone.Rows.Count - 1, 1, False)
                Else
                    r = Me.cone.Rows.Find(Me.gridCone.Rows(gridCone.RowSel)(0))
                    r(1) = j("Cona")
                    r(2) = j("NetoVolumen")
                    skupni.OsveziCono()
                End If

                ' These two steps run only after a successful save. On an exception the message is
                ' shown and the inputs stay enabled, so the user can retry.
                OmogociVnosnaPolja(False)
                skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Cona
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' In new mode the selection saved in oldRowSel is restored, and if there was none (-1) the
    ''' content and buttons are hidden again. In edit mode j.Pridobi is called and the controls are
    ''' refilled, so unsaved typing is dropped.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        OmogociVnosnaPolja(False)
        If Me.pNacin = 1 Then
            gridCone.Select(oldRowSel, 1, True)
            If oldRowSel = -1 Then
                selectedData = False
                SkrijPrikaziVsebino()
                PolniPodatkeOConi()
                SkrijPrikaziGumbe(False)
            End If
        Else
            j.Pridobi()
            PolniPodatkeOConi()
        End If
    End Sub
#End Region

#Region " Spremembe "
    Private Sub Navigator(ByVal omogoci As Boolean)
        Me.gridCone.Enabled = omogoci
        ' Parent.Parent must be an Osnovni; otherwise CType throws InvalidCastException.
        Dim oParent As Osnovni = CType(Me.Parent.Parent, Osnovni)
        oParent.pnlLeft.Enabled = omogoci
    End Sub
#End Region

#Region " Ogrevane variabele "
    ''' <summary>
    ''' Choosing heated in edit mode makes both temperatures read-only and reachable only through
    ''' the calculators. An empty box opens its calculator at once, and a filled one is stored as
    ''' the day temperature.
    ''' </summary>
    Private Sub rbOgrevanaDa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOgrevanaDa.CheckedChanged
        If rbOgrevanaDa.Checked = True And pEditMode = True Then
            calcTemp.Visible = True
            calcTempP.Visible = True
            txtNotranjaTemp.MyReadOnly = True
            txtNotranjaTempP.MyReadOnly = True

            If txtNotranjaTemp.MyText = "" Then
                calcTemp_Click(calcTemp, New EventArgs())
            Else
                j("DanTemp") = CDbl(txtNotranjaTemp.MyText)
            End If

            If txtNotranjaTempP.MyText = "" Then
                calcTempP_Click(calcTempP, New EventArgs())
            Else
                j("DanTempP") = CDbl(txtNotranjaTempP.MyText)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The calculators are hidden in any mode. Only in edit mode do empty boxes get the defaults 20
    ''' and 26 and become editable again.
    ''' </summary>
    Private Sub rbOgrevanaNe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOgrevanaNe.CheckedChanged
        If rbOgrevanaNe.Checked = True Then
            calcTemp.Visible = False
            calcTempP.Visible = False

            If pEditMode = True Then
                If txtNotranjaTemp.MyText = "" Then txtNotranjaTemp.MyText = "20"
                txtNotranjaTemp.MyReadOnly = False

                If txtNotranjaTempP.MyText = "" Then txtNotranjaTempP.MyText = "26"
                txtNotranjaTempP.MyReadOnly = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Seeds the temperature calculator with the stored hours and day temperature and the current
    ''' box value, falling back to j("NotranjaTemp") when the box is empty. On OK only the box text,
    ''' hours and day temperature change. NotranjaTemp itself is written later, from the box, in
    ''' btnPotrdi_Click. Format "{0:#0.#}" turns 20.0 into "20" and 21.4 into "21.4".
    ''' </summary>
    Private Sub calcTemp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles calcTemp.Click
        Dim cp As New CalcPomoc
        cp.Location = IzracunjaPozicijoZaCalc(calcTemp, cp.Width)
        cp.Type = CalcPomoc.CalcType.Temperatura

        If txtNotranjaTemp.MyText <> "" Then
            cp.SetZacetneVrednosti(j("UrDanTemp"), j("DanTemp"), CDbl(txtNotranjaTemp.MyText))
        Else
            cp.SetZacetneVrednosti(j("UrDanTemp"), j("DanTemp"), CDbl(j("NotranjaTemp")))
        End If

        If cp.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtNotranjaTemp.MyText = String.Format("{0:#0.#}", cp.CalculateValue)
            j("UrDanTemp") = cp.DanUr
            j("DanTemp") = cp.DanTemp

        End If
    End Sub

    ''' <summary>
    ''' Every picker here follows the same pattern: it gets this control as parControl and the
    ''' current value, is placed under its text box and is opened modelessly with Show, so the
    ''' handler returns before a choice is made. This one takes the width of txtNaziv rather than of
    ''' its own box.
    ''' </summary>
    Private Sub pickNamembnost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamembnost.Click
        Dim pn As New pickNamembnost(NamembnostCone.ePrikaz.PrikazVConi)
        pn.parControl = Me
        pn.IdNamembnostIn = j("idNamembnost")
        pn.Location = IzracunjaPozicijoZaPick(txtNamembnost)
        pn.Width = txtNaziv.Width
        pn.Show()
    End Sub

    Private Sub pickcNacin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickcNacin.Click
        Dim pn As New pickNacinGradnje
        pn.parControl = Me
        pn.IdNacinGradnjeIn = j("idNacinGradnje")
        pn.Location = IzracunjaPozicijoZaPick(txtNacinGradnje)
        pn.Width = txtNacinGradnje.Width
        pn.Show()
    End Sub

    ''' <summary>
    ''' Blocks a new zone once the row count reaches the project's StCon. For example, with StCon 3
    ''' and 3 rows the warning is shown and the handler exits.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNov.Click
        If skupni.izbraniProjekt("StCon") <= Me.cone.Rows.Count Then
            MsgBox("Vnešeno je že " & Me.cone.Rows.Count & " con, kot je določeno na projektu", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If

        If selectedData = False Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If

        ' The current selection is kept in oldRowSel so that cancel can restore it.
        oldRowSel = Me.gridCone.RowSel
        pNacin = 1
        j = New Cona(skupni.izbraniProjekt, True)
        PolniPodatkeOConi()
        skupni.izbranaCona = j

        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
        gridCone.Select(-1, 1, True)

        ' Runs after PolniPodatkeOConi so that its defaults overwrite what was just filled in.
        setDefaultVrednosti()
    End Sub

    Private Sub setDefaultVrednosti()
        ' The name comes from the grid row count; with Rows.Count = 3 it becomes "Cona 3".
        ' SelectAll below lets the first keystroke replace it.
        Dim NewName As String = "Cona " & gridCone.Rows.Count
        txtNaziv.Focus()
        txtNaziv.MyText = NewName
        txtVlaznost.MyText = j("Vlaznost")

        txtNaziv.TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Same flow as calcTemp_Click, but the use code is passed in. On OK the result is written
    ''' straight into NotranjiViri, and the calculator's DanTemp is stored as DanViri.
    ''' </summary>
    Private Sub calcViri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcViri.Click
        Dim cp As New CalcPomoc
        cp.Location = IzracunjaPozicijoZaCalc(calcViri, cp.Width)
        cp.SifraNamembnosti = j("SifraN")
        cp.Type = CalcPomoc.CalcType.Viri

        If txtNotranjiViri.MyText <> "" Then
            cp.SetZacetneVrednosti(j("UrDanViri"), j("DanViri"), CDbl(txtNotranjiViri.MyText))
        Else
            cp.SetZacetneVrednosti(j("UrDanViri"), j("DanViri"), CDbl(j("NotranjiViri")))
        End If
        cp.lblNaslov.Text = "Notranji viri"
        If cp.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtNotranjiViri.MyText = Format(cp.CalculateValue, "#0.#")
            j("NotranjiViri") = cp.CalculateValue
            j("UrDanViri") = cp.DanUr
            j("DanViri") = cp.DanTemp
        End If
    End Sub

    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim pc As New pickCone
        ' Only heated zones are listed, and NePrikaziCone leaves out this zone's own Id so it
        ' cannot be linked to itself.
        pc.PrikaziSamoOgrevane = True
        pc.parControl = Me
        pc.IdConaIn = j("idPovezanaCona")
        pc.Location = IzracunjaPozicijoZaPick(txtPovezanaCona)
        pc.Width = txtPovezanaCona.Width
        pc.NePrikaziCone = j.Id
        pc.Show()

    End Sub


#Region " Prilagodi namembnosti "

    ''' <summary>
    ''' Outside edit mode only visibility changes, so loading a zone keeps its values. In edit mode
    ''' the fields of the group being hidden are cleared.
    ''' </summary>
    Private Sub txtNamembnost_ValueChanged(ByVal sender As cTextBox) Handles txtNamembnost.ValueChanged
        If j IsNot Nothing Then
            Select Case CStr(j("SifraN"))
                Case ""
                    PodatkiOgrevana(False)
                    PodatkiNeogrevana(False)
                    If pEditMode = True Then
                        InitPodatkiOgrevana()
                        InitPodatkiNeogrevana()
                    End If

                Case "000" 'nezavzni prepuh
                    ' The hide call must come before the show call, because both groups share
                    ' lblNetoProstor, txtNetoProstor and lblEnota2. In the reverse order the
                    ' shared net volume would end up hidden.
                    PodatkiOgrevana(False)
                    PodatkiNeogrevana(True)
                    lblNetoProstor.Text = "Neto prostornina"
                    If pEditMode = True Then
                        InitPodatkiOgrevana()
                    End If

                Case Else
                    PodatkiNeogrevana(False)
                    PodatkiOgrevana(True)
                    lblNetoProstor.Text = "Neto ogrevana prostornina"
                    If pEditMode = True Then
                        InitPodatkiNeogrevana()
                        ' Clearing the unheated fields and then loading defaults means a switch to
                        ' a heated code always starts from construction method 1.
                        DefaultPodatkiOgrevana()

                    End If
            End Select

        Else
            PodatkiOgrevana(False)
            PodatkiNeogrevana(False)

        End If
        If pEditMode Then pickersVisible(pEditMode)
    End Sub

    Private Sub DefaultPodatkiOgrevana()
        j("idNacinGradnje") = 1

        ' Looks up the name and code for construction method 1 and copies them into the box and
        ' into SifraG.
        Dim x As Hashtable = NacinGradnje.PridobiPoId(j("idNacinGradnje"))
        txtNacinGradnje.MyText = x("Naziv")
        j("SifraG") = x("Sifra")

        Me.txtNotranjiViri.MyText = CStr(j("NotranjiViri"))
        txtNotranjiViriP.MyText = Format(CDbl(j("NotranjiViriP")), "#0.#")
        Me.txtVlaznost.MyText = CStr(j("Vlaznost"))
        txtNotranjaTemp.MyText = String.Format("{0:#0.#}", j("NotranjaTemp"))
        txtNotranjaTempP.MyText = String.Format("{0:#0.#}", j("NotranjaTempP"))

        ' Checking "no" fires rbOgrevanaNe_CheckedChanged when the state changes, which fills
        ' empty temperatures with 20 and 26.
        rbOgrevanaNe.Checked = True

    End Sub

    Private Sub PodatkiOgrevana(ByVal prikazi As Boolean)

        lblNetoProstor.Visible = prikazi
        txtNetoProstor.Visible = prikazi
        lblEnota2.Visible = prikazi

        lblBrutoProstor.Visible = prikazi
        txtBrutoProstor.Visible = prikazi
        lblStEtaz.Visible = prikazi
        txtStEtaz.Visible = prikazi
        lblVisinaEtaze.Visible = prikazi
        lblVisinaEnota.Visible = prikazi
        txtVisina.Visible = prikazi
        txtSirina.Visible = prikazi
        lblSirina.Visible = prikazi
        lblEnotaSirina.Visible = prikazi
        txtDolzina.Visible = prikazi
        lblDolzina.Visible = prikazi
        lblEnotaDolzina.Visible = prikazi
        lblEnota1.Visible = prikazi

        lblNetoPovrsina.Visible = prikazi
        txtNetoPovrsina.Visible = prikazi
        lblEnota3.Visible = prikazi

        ' When prikazi is False, AndAlso stops before j is read. This matters because the handler
        ' also calls this with j set to Nothing.
        lblRefPovrsina.Visible = (prikazi = True AndAlso j("SifraN") <> "111" AndAlso j("SifraN") <> "112")
        txtRefPovrsina.Visible = (prikazi = True AndAlso j("SifraN") <> "111" AndAlso j("SifraN") <> "112")
        lblEnota7.Visible = (prikazi = True AndAlso j("SifraN") <> "111" AndAlso j("SifraN") <> "112")

        lblStStanovanj.Visible = (prikazi = True AndAlso j("SifraN") = "112")
        txtStStanovanj.Visible = (prikazi = True AndAlso j("SifraN") = "112")
        ' In the multi-flat case ("112") a count of "1" is raised to "2".
        If txtStStanovanj.Visible = True And txtStStanovanj.MyText = "1" Then
            txtStStanovanj.MyText = "2"
        End If

        lblOgrevano.Visible = prikazi
        rbOgrevanaDa.Visible = prikazi
        rbOgrevanaNe.Visible = prikazi
        lblNotranjaTemp.Visible = prikazi
        lblNotranjaTempP.Visible = prikazi
        txtNotranjaTemp.Visible = prikazi
        txtNotranjaTempP.Visible = prikazi
        lblEnota4.Visible = prikazi
        lblEnotaTempP.Visible = prikazi
        lblNotranjiViri.Visible = prikazi
        lblNotranjiViriP.Visible = prikazi
        txtNotranjiViri.Visible = prikazi
        txtNotranjiViriP.Visible = prikazi
        lblEnota5.Visible = prikazi
        lblEnota5P.Visible = prikazi
        lblNacinGradnje.Visible = prikazi
        txtNacinGradnje.Visible = prikazi
        lblVlaznost.Visible = prikazi
        txtVlaznost.Visible = prikazi
        lblEnota6.Visible = prikazi
        lblPrezracevanje.Visible = prikazi
        txtPrezracevanje.Visible = prikazi

    End Sub

    Private Sub PodatkiNeogrevana(ByVal prikazi As Boolean)
        lblNetoProstor.Visible = prikazi
        txtNetoProstor.Visible = prikazi
        lblEnota2.Visible = prikazi

        lblTesnost.Visible = prikazi
        txtTesnost.Visible = prikazi
        lblPovezanaCona.Visible = prikazi
        txtPovezanaCona.Visible = prikazi

    End Sub

    ''' <summary>
    ''' rbOgrevanaNe is checked before the temperatures are cleared, so the 20/26 defaults its
    ''' handler may add are wiped by the next lines. After the boxes are cleared, j.InitOgrevane is
    ''' called.
    ''' </summary>
    Private Sub InitPodatkiOgrevana()
        Me.txtBrutoProstor.MyText = ""
        Me.txtVisina.MyText = ""
        Me.txtSirina.MyText = ""
        Me.txtDolzina.MyText = ""
        Me.txtStStanovanj.MyText = "1"
        Me.txtNetoPovrsina.MyText = ""
        Me.rbOgrevanaNe.Checked = True
        Me.txtNotranjaTemp.MyText = ""

        Me.txtNotranjaTempP.MyText = ""
        Me.txtNotranjiViri.MyText = ""
        Me.txtNotranjiViriP.MyText = ""
        Me.txtRefPovrsina.MyText = ""
        Me.txtNacinGradnje.MyText = ""
        Me.txtVlaznost.MyText = ""
        Me.txtPrezracevanje.MyText = "Še ni določeno"

        j.InitOgrevane()
    End Sub

    ''' <summary>
    ''' Clears the tightness and linked zone boxes, then calls j.InitNeogrevane.
    ''' </summary>
    Private Sub InitPodatkiNeogrevana()
        Me.txtTesnost.MyText = ""
        Me.txtPovezanaCona.MyText = ""

        j.InitNeogrevane()
    End Sub

    ''' <summary>
    ''' Each of the three ventilation routines toggles one group of controls. The txtPrezracevanje
    ''' handler combines them per ventilation type.
    ''' </summary>
    Private Sub PodatkiNaravnoPrezracevanje(ByVal prikazi As Boolean)
        lblSteviloIzmenjav.Visible = prikazi
        lblSteviloIzmenjavP.Visible = prikazi
        txtIzmenjavaZraka.Visible = prikazi
        txtIzmenjavaZrakaP.Visible = prikazi
        lblEnotaIzmenjavaZ.Visible = prikazi
        lblEnotaIzmenjavaZP.Visible = prikazi
        lblKolicinaZraka.Visible = prikazi
        lblKolicinaZrakaP.Visible = prikazi
        txtKolicinaZraka.Visible = prikazi
        txtKolicinaZrakaP.Visible = prikazi
        lblKolicinaZrakaEnota.Visible = prikazi
        lblKolicinaZrakaEnotaP.Visible = prikazi
    End Sub
    Private Sub PodatkiMehanskoPrezracevanje(ByVal prikazi As Boolean)
        lblImenjave50Pa.Visible = prikazi
        txtIzmenjavaZraka50.Visible = prikazi
        lblIzmenjavaZraka50Enota.Visible = prikazi
        lblLega.Visible = prikazi
        txtLega.Visible = prikazi
        lblZavetrovanost.Visible = prikazi
        txtZavetrovanost.Visible = prikazi
        lblPred.Visible = prikazi
        pnlPred.Visible = prikazi
    End Sub
    Private Sub PodatkiMehanskoPrezracevanjeToplota(ByVal prikazi As Boolean)
        lblIzkoristekVracanja.Visible = prikazi
        txtIzkoristekVracanja.Visible = prikazi
        lblIzkoristekVracanjaEnota.Visible = prikazi
    End Sub

#End Region

#End Region

    Private Sub pickTesnost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTesnost.Click
        Dim p As New pickTesnost
        p.parControl = Me
        p.TesnostIn = j("Tesnost")
        p.Location = IzracunjaPozicijoZaPick(txtTesnost)
        p.Width = txtTesnost.Width
        p.Show()
    End Sub

    ''' <summary>
    ''' If j.Brisi throws, the message is shown and the grid and table are left untouched.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbrano cono. Nadaljujem?", MsgBoxStyle.YesNo, "Brisanje konstrukcije") = MsgBoxResult.Yes Then

            Try
                j.Brisi()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try

            ' The row key is read from RowSel before Select(-1) clears the selection, so this
            ' order must stay. j is then set to Nothing and shared through skupni before the
            ' controls are refilled.
            Dim r As DataRow = Me.cone.Rows.Find(Me.gridCone.Rows(gridCone.RowSel)(0))
            Me.cone.Rows.Remove(r)
            Me.gridCone.Select(-1, 1, True)
            j = Nothing
            skupni.izbranaCona = j
            PolniPodatkeOConi()

        End If
    End Sub

    Private Sub pickPrezracevanje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickPrezracevanje.Click
        Dim pn As New pickNacinPrezracevanja
        pn.parControl = Me
        pn.idPrezracevanjeIn = j("idPrezracevanje")
        pn.Location = IzracunjaPozicijoZaPick(txtPrezracevanje)
        pn.Width = txtPrezracevanje.Width
        pn.Show()
    End Sub

    Private Sub pickLega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickLega.Click
        Dim p As New pickLegaStavbe
        p.parControl = Me
        p.OznakaIn = j("LegaStavbe")
        p.Location = IzracunjaPozicijoZaPick(txtLega)
        p.Width = txtLega.Width
        p.Show()
    End Sub

    Private Sub pickZavetrovanost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickZavetrovanost.Click
        Dim p As New pickZavetrovanost
        p.parControl = Me
        p.OznakaIn = j("Zavetrovanost")
        p.Location = IzracunjaPozicijoZaPick(txtZavetrovanost)
        p.Width = txtZavetrovanost.Width
        p.Show()
    End Sub

    ''' <summary>
    ''' Ventilation groups apply only to zones with a real use code other than "000". Type 1 shows
    ''' natural ventilation only, 2 adds the mechanical group, 3 also adds heat recovery, and any
    ''' other id shows none. In edit mode all three groups are reset for every type.
    ''' </summary>
    Private Sub txtPrezracevanje_ValueChanged(ByVal sender As cTextBox) Handles txtPrezracevanje.ValueChanged

        If j IsNot Nothing Then
            If j("SifraN") <> "000" And j("SifraN") <> "" Then

                Select Case CInt(j("idPrezracevanje"))
                    Case 1
                        PodatkiNaravnoPrezracevanje(True)
                        PodatkiMehanskoPrezracevanje(False)
                        PodatkiMehanskoPrezracevanjeToplota(False)

                        If pEditMode = True Then
                            InitPodatkiMehanskoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanjeToplota()
                            InitPodatkiNaravnoPrezracevanje()
                        End If

                    Case 2
                        Me.PodatkiNaravnoPrezracevanje(True)
                        Me.PodatkiMehanskoPrezracevanje(True)
                        Me.PodatkiMehanskoPrezracevanjeToplota(False)
                        If pEditMode Then
                            InitPodatkiNaravnoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanjeToplota()
                        End If

                    Case 3
                        Me.PodatkiNaravnoPrezracevanje(True)
                        Me.PodatkiMehanskoPrezracevanje(True)
                        Me.PodatkiMehanskoPrezracevanjeToplota(True)
                        If pEditMode Then
                            InitPodatkiNaravnoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanjeToplota()
                        End If

                    Case Else
                        PodatkiNaravnoPrezracevanje(False)
                        PodatkiMehanskoPrezracevanje(False)
                        PodatkiMehanskoPrezracevanjeToplota(False)
                        If pEditMode = True Then
                            InitPodatkiNaravnoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanje()
                            InitPodatkiMehanskoPrezracevanjeToplota()
                        End If
                End Select

            Else
                PodatkiNaravnoPrezracevanje(False)
                PodatkiMehanskoPrezracevanje(False)
                PodatkiMehanskoPrezracevanjeToplota(False)
            End If

        Else
            PodatkiNaravnoPrezracevanje(False)
            PodatkiMehanskoPrezracevanje(False)
            PodatkiMehanskoPrezracevanjeToplota(False)

        End If

        ' In edit mode pickersVisible is refreshed after the groups change.
        If pEditMode Then pickersVisible(pEditMode)
    End Sub
End Class
