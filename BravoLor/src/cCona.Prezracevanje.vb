' Handles the ventilation part of the zone control. It fills defaults into the record held in j
' for the mode chosen by j("idPrezracevanje"), opens calculator dialogs and writes their results
' back, and checks the values. Values and text boxes are kept in step through the net volume:
' KolZraka equals IzmZraka times the volume. Keys ending in P mirror the unsuffixed keys with
' their own boxes and dialogs. Each Init routine first calls the matching Init on j and then
' overwrites airflow keys, so the call order matters.
Partial Public Class cCona
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sets the natural-mode defaults, then derives KolZraka as half the typed net volume (300
    ''' gives 150), or 0 when the box is empty, and shows all four values to two decimals.
    ''' </summary>
    Private Sub InitPodatkiNaravnoPrezracevanje()
        j.InitNaravnoPrezracevanje()
        If txtNetoProstor.MyText <> "" Then
            j("KolZraka") = 0.5 * CDbl(txtNetoProstor.MyText)
        Else
            j("KolZraka") = 0
        End If
        ' Summer starts at the same rate as winter, so with the same airflow.
        j("KolZrakaP") = j("KolZraka")
        txtIzmenjavaZraka.MyText = Format(CDbl(j("IzmZraka")), "#0.##")
        txtIzmenjavaZrakaP.MyText = Format(CDbl(j("IzmZrakaP")), "#0.##")
        txtKolicinaZraka.MyText = Format(CDbl(j("KolZraka")), "#0.##")
        txtKolicinaZrakaP.MyText = Format(CDbl(j("KolZrakaP")), "#0.##")
    End Sub

    ''' <summary>
    ''' Same airflow default as the natural case, but the Dan* keys also start equal to KolZraka,
    ''' because the mechanical calculator opens with them.
    ''' </summary>
    Private Sub InitPodatkiMehanskoPrezracevanje()
        j.InitMehanskoPrezracevanje()
        If txtNetoProstor.MyText <> "" Then
            j("KolZraka") = 0.5 * CDbl(txtNetoProstor.MyText)
        Else
            j("KolZraka") = 0
        End If
        j("KolZrakaP") = j("KolZraka")
        j("DanKolZraka") = j("KolZraka")
        j("DanKolZrakaP") = j("KolZrakaP")
        txtIzmenjavaZraka50.MyText = CDbl(j("IzmZraka50"))
        txtLega.MyText = LegaStavbe(j("LegaStavbe"))
        txtZavetrovanost.MyText = Zavetrovanost(j("Zavetrovanost"))
        ' Checking rbpn raises CheckedChanged, which rbpd_CheckedChanged uses to recompute whether
        ' pickPred is visible.
        rbpn.Checked = True
    End Sub

    ''' <summary>
    ''' Only reloads the defaults and shows the stored percentage that KontrolaPrezracevanja's third
    ''' case subtracts from KolZraka.
    ''' </summary>
    Private Sub InitPodatkiMehanskoPrezracevanjeToplota()
        j.InitMehanskoPrezracevanjeToplota()
        txtIzkoristekVracanja.MyText = CDbl(j("IzkVracTop"))
    End Sub

    ''' <summary>
    ''' Opens the airflow calculator seeded from the stored hours and values, and on OK converts the
    ''' result through the net volume.
    ''' </summary>
    Private Sub pickIzmenjava_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickIzmenjava.Click
        If Trim(txtNetoProstor.MyText) = "" Then
            ' The net volume is required because the rate and the airflow are converted through it.
            MsgBox(txtNetoProstor.ErrorMessage, MsgBoxStyle.Critical, "Napaka") : Exit Sub
        End If
        Dim cc As CalcPrezrac = New CalcPrezrac
        cc.Location = IzracunjaPozicijoZaCalc(pickIzmenjava, cc.Width)
        ' Mode 1 edits the per-volume value IzmZraka, and any other mode edits the absolute
        ' KolZraka.
        If j("idPrezracevanje") = 1 Then
            cc.Type = CalcPrezrac.CalcType.Naravno
            cc.SetZacetneVrednosti(CShort(j("UrDanPrezrac")), CDbl(j("IzmZraka")), CDbl(j("DanKolZraka")))
        Else
            cc.Type = CalcPrezrac.CalcType.Mehansko
            cc.SetZacetneVrednosti(CShort(j("UrDanPrezrac")), CDbl(j("KolZraka")), CDbl(j("DanKolZraka")))
        End If
        If cc.ShowDialog() = Windows.Forms.DialogResult.OK Then
            j("DanKolZraka") = cc.DanVrednost

            ' Natural: a result of 0.5 with 300 in txtNetoProstor gives KolZraka 150. Otherwise a
            ' result of 150 gives IzmZraka 0.5.
            If j("idPrezracevanje") = 1 Then
                j("KolZraka") = cc.CalculateValue * CDbl(txtNetoProstor.MyText)
                j("IzmZraka") = cc.CalculateValue
            Else
                j("KolZraka") = cc.CalculateValue
                j("IzmZraka") = cc.CalculateValue / CDbl(txtNetoProstor.MyText)
            End If
            txtKolicinaZraka.MyText = Format(j("KolZraka"), "#0.##")
            txtIzmenjavaZraka.MyText = Format(j("IzmZraka"), "#0.##")
            ' Stored so the next opening of the dialog starts from the same hours.
            j("UrDanPrezrac") = cc.DanUr
        End If
    End Sub

    ''' <summary>
    ''' Works out the total value Vc for the unsuffixed keys and stores it in j("Vc"), returning
    ''' False without storing when both the per-volume and absolute limits are exceeded.
    ''' </summary>
    Private Function KontrolaPrezracevanja() As Boolean
        Dim E As Double, F As Double, Ic As Double, Vc As Double, Vs As Double, Vi As Double, Vf As Double, Deltac As Double
        ' A mode other than 1 to 3 leaves Vc at 0, which is still stored, and the function returns
        ' True.
        Select Case CInt(j("idPrezracevanje"))
            Case 1 'naravno
                Vc = CDbl(j("KolZraka"))
                ' Both conditions must hold. IzmZraka 0.8 with KolZraka 1000 still passes.
                If j("IzmZraka") > 0.7 And j("KolZraka") > 1200 Then
                    Return False
                End If
            Case 2 'mehansko
                Vf = CDbl(txtNetoProstor.MyText) 'wtf?
                Vs = CDbl(j("KolZraka"))
                Vi = CDbl(txtIzmenjavaZraka50.MyText)
                E = PrezracevanjeE(j("LegaStavbe"), j("Zavetrovanost"))
                F = PrezracevanjeF(j("Zavetrovanost"))
                ' With Vf 300, Vi 3, E 0.07: 300 × 3 × 0.07 × 1.5 = 94.5, plus Vs 150 gives Vc
                ' 244.5 and Ic 0.815, so the check passes because Vc is under 1200.
                Deltac = Vf * Vi * E * 1.5
                Vc = Deltac + Vs
                Ic = Vc / Vf
                If Ic > 0.7 And Vc > 1200 Then
                    Return False
                End If
            Case 3 'mehansko brez čvrstega prezračevanja
                Vf = CDbl(txtNetoProstor.MyText)
                ' KolZraka 150 with 80 in txtIzkoristekVracanja gives Vs = 150 × 0.2 = 30. This
                ' case has no limit check and always stores Vc.
                Vs = CDbl(j("KolZraka")) * (1 - CDbl(txtIzkoristekVracanja.MyText) / 100)
                Vi = CDbl(txtIzmenjavaZraka50.MyText)
                E = PrezracevanjeE(j("LegaStavbe"), j("Zavetrovanost"))
                F = PrezracevanjeF(j("Zavetrovanost"))
                Deltac = Vf * Vi * E
                Vc = Deltac + Vs
        End Select
        j("Vc") = Vc
        Return True
    End Function

    ''' <summary>
    ''' The P-key counterpart of KontrolaPrezracevanja, storing j("VcP"). Modes 2 and 3 share the
    ''' same formula here, and Vs is not reduced by the return percentage.
    ''' </summary>
    Private Function KontrolaPrezracevanjaPoleti() As Boolean
        Dim E As Double, F As Double, Ic As Double, Vc As Double, Vs As Double, Vi As Double, Vf As Double, Deltac As Double
        Select Case CInt(j("idPrezracevanje"))
            Case 1 'naravno
                Vc = CDbl(j("KolZrakaP"))
                If j("IzmZrakaP") > 0.7 And j("KolZrakaP") > 1200 Then
                    Return False
                End If
            Case 2 'mehansko
                Vf = CDbl(txtNetoProstor.MyText)
                Vs = CDbl(j("KolZrakaP"))
                Vi = CDbl(txtIzmenjavaZraka50.MyText)
                E = PrezracevanjeE(j("LegaStavbe"), j("Zavetrovanost"))
                F = PrezracevanjeF(j("Zavetrovanost"))
                ' Dividing by 1 + F/E damps the term. With Vf × Vi × E = 63 and F equal to E,
                ' Deltac is 31.5.
                Deltac = Vf * Vi * E / (1 + F / E)
                Vc = Deltac + Vs
                Ic = Vc / Vf
                If Ic > 0.7 And Vc > 1200 Then
                    Return False
                End If
            Case 3 'mehanosko brez Cvrstega prezracevanja
                Vf = CDbl(txtNetoProstor.MyText)
                Vs = CDbl(j("KolZrakaP"))
                Vi = CDbl(txtIzmenjavaZraka50.MyText)
                E = PrezracevanjeE(j("LegaStavbe"), j("Zavetrovanost"))
                F = PrezracevanjeF(j("Zavetrovanost"))
                Deltac = Vf * Vi * E / (1 + F / E)
                Vc = Deltac + Vs
        End Select
        j("VcP") = Vc
        Return True
    End Function

    ''' <summary>
    ''' Opens the temperature calculator seeded from the typed value, or from the stored one when
    ''' the box is empty, and keeps its hours and daily value for the next opening.
    ''' </summary>
    Private Sub calcTempP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles calcTempP.Click
        Dim cc As CalcPomoc
        cc = New CalcPomoc
        cc.Location = IzracunjaPozicijoZaCalc(calcTempP, cc.Width)
        cc.Type = CalcPomoc.CalcType.Temperatura
        If txtNotranjaTempP.MyText <> "" Then
            cc.SetZacetneVrednosti(CShort(j("UrDanTempP")), CDbl(j("DanTempP")), CDbl(txtNotranjaTempP.MyText))
        Else
            cc.SetZacetneVrednosti(CShort(j("UrDanTempP")), CDbl(j("DanTempP")), CDbl(j("NotranjaTempP")))
        End If
        If cc.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtNotranjaTempP.MyText = String.Format("{0:#0.#}", cc.CalculateValue)
            j("UrDanTempP") = cc.DanUr
            j("DanTempP") = cc.DanTemp
        End If
    End Sub

    ''' <summary>
    ''' The P-key twin of pickIzmenjava_Click, using the Dan*P and UrDanPrezracP keys so the two
    ''' sets do not overwrite each other.
    ''' </summary>
    Private Sub pickIzmenjavaP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickIzmenjavaP.Click
        If Trim(txtNetoProstor.MyText) = "" Then
            MsgBox(txtNetoProstor.ErrorMessage, MsgBoxStyle.Critical, "Napaka") : Exit Sub
        End If
        Dim cc As CalcPrezrac = New CalcPrezrac
        cc.Location = IzracunjaPozicijoZaCalc(pickIzmenjavaP, cc.Width)
        If j("idPrezracevanje") = 1 Then
            cc.Type = CalcPrezrac.CalcType.Naravno
            cc.SetZacetneVrednosti(CShort(j("UrDanPrezracP")), CDbl(j("IzmZrakaP")), CDbl(j("DanKolZrakaP")))
        Else
            cc.Type = CalcPrezrac.CalcType.Mehansko
            cc.SetZacetneVrednosti(CShort(j("UrDanPrezracP")), CDbl(j("KolZrakaP")), CDbl(j("DanKolZrakaP")))
        End If

        If cc.ShowDialog() = Windows.Forms.DialogResult.OK Then
            j("DanKolZrakaP") = cc.DanVrednost

            If j("idPrezracevanje") = 1 Then
                j("KolZrakaP") = cc.CalculateValue * CDbl(txtNetoProstor.MyText)
                j("IzmZrakaP") = cc.CalculateValue
            Else
                j("KolZrakaP") = cc.CalculateValue
                j("IzmZrakaP") = cc.CalculateValue / CDbl(txtNetoProstor.MyText)
            End If
            txtKolicinaZrakaP.MyText = Format(j("KolZrakaP"), "#0.##")
            txtIzmenjavaZrakaP.MyText = Format(j("IzmZrakaP"), "#0.##")
            j("UrDanPrezracP") = cc.DanUr
        End If
    End Sub

    ''' <summary>
    ''' The box must be filled, but the area handed to the dialog is j("NetoPovrsina"), which
    ''' txtNetoPovrsina_Leave keeps equal to the box.
    ''' </summary>
    Private Sub calcViriP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcViriP.Click
        If Trim(txtNetoPovrsina.MyText) = "" Then
            MsgBox(txtNetoPovrsina.ErrorMessage, MsgBoxStyle.Critical, "Napaka") : Exit Sub
        End If
        Dim cvp As CalcViriP
        cvp = New CalcViriP
        cvp.Location = IzracunjaPozicijoZaCalc(calcViriP, cvp.Width)
        ' A typed value takes precedence over the stored one as the dialog's starting value.
        If txtNotranjiViriP.MyText <> "" Then
            cvp.SetZacetneVrednosti(CShort(j("UrDanViriP")), CDbl(txtNotranjiViriP.MyText), CDbl(j("MocRazsvetljava")), CDbl(j("MocNaprave")), CInt(j("MocStLjudi")), CDbl(j("NetoPovrsina")))
        Else
            cvp.SetZacetneVrednosti(CShort(j("UrDanViriP")), CDbl(j("NotranjiViriP")), CDbl(j("MocRazsvetljava")), CDbl(j("MocNaprave")), CInt(j("MocStLjudi")), CDbl(j("NetoPovrsina")))
        End If
        cvp.lblNaslov.Text = "Notranji viri"
        If cvp.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtNotranjiViriP.MyText = Format(cvp.CalculateValue, "#0.#")
            j("NotranjiViriP") = cvp.CalculateValue
            j("UrDanViriP") = cvp.DanUr
            j("MocRazsvetljava") = cvp.Razsvetljava
            j("MocNaprave") = cvp.Naprave
            j("MocStLjudi") = cvp.StLjudi
        End If
    End Sub

    ''' <summary>
    ''' Stores the new area and recomputes the displayed value without showing a dialog.
    ''' </summary>
    Private Sub txtNetoPovrsina_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNetoPovrsina.Leave
        If Trim(txtNetoPovrsina.MyText) = "" Then Exit Sub
        ' This instance is never shown; it is only seeded from j so that ReCalculateValue can
        ' apply the new area.
        Dim cvp As CalcViriP = New CalcViriP
        j("NetoPovrsina") = CDbl(txtNetoPovrsina.MyText)
        cvp.SetZacetneVrednosti(CShort(j("UrDanViriP")), CDbl(j("NotranjiViriP")), CDbl(j("MocRazsvetljava")), CDbl(j("MocNaprave")), CInt(j("MocStLjudi")), CDbl(j("NetoPovrsina")))
        txtNotranjiViriP.MyText = Format(cvp.ReCalculateValue, "#0.##")
    End Sub

    ''' <summary>
    ''' Outside edit mode, leaving the box changes nothing.
    ''' </summary>
    Private Sub txtNetoProstor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNetoProstor.Leave
        If Not pEditMode Then Exit Sub

        ' An empty box keeps the previous NetoVolumen, so the values below are rescaled with the
        ' old volume.
        If txtNetoProstor.MyText <> "" Then
            j("NetoVolumen") = CDbl(txtNetoProstor.MyText)
        End If
        ' Natural mode keeps the per-volume values and rescales the absolute ones: IzmZraka 0.5
        ' with a volume changing from 300 to 400 gives KolZraka 200. Other modes keep the absolute
        ' values and recompute the per-volume ones.
        If j("idPrezracevanje") = 1 Then
            j("KolZraka") = j("IzmZraka") * j("NetoVolumen")
            j("KolZrakaP") = j("IzmZrakaP") * j("NetoVolumen")
        Else
            j("IzmZraka") = j("KolZraka") / j("NetoVolumen")
            j("IzmZrakaP") = j("KolZrakaP") / j("NetoVolumen")
        End If
        txtKolicinaZraka.MyText = Format(j("KolZraka"), "#0.##")
        txtKolicinaZrakaP.MyText = Format(j("KolZrakaP"), "#0.##")
        txtIzmenjavaZraka.MyText = Format(j("IzmZraka"), "#0.##")
        txtIzmenjavaZrakaP.MyText = Format(j("IzmZrakaP"), "#0.##")
    End Sub

    ''' <summary>
    ''' Caps the box at 100. Values of 100 or less, and an empty box, are left as typed.
    ''' </summary>
    Private Sub txtVlaznost_ValueChanged(ByVal sender As cTextBox) Handles txtVlaznost.ValueChanged
        If txtVlaznost.MyText <> "" AndAlso CInt(txtVlaznost.MyText) > 100 Then
            txtVlaznost.MyText = "100"
        End If
    End Sub

    ''' <summary>
    ''' Reformats to at most one decimal, so 21.25 is shown as one decimal.
    ''' </summary>
    Private Sub txtNotranjaTemp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotranjaTemp.Leave
        If txtNotranjaTemp.MyText <> "" Then
            txtNotranjaTemp.MyText = Format(CDbl(txtNotranjaTemp.MyText), "#0.#")
        End If
    End Sub

    Private Sub txtNotranjaTempP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotranjaTempP.Leave
        If txtNotranjaTempP.MyText <> "" Then
            txtNotranjaTempP.MyText = Format(CDbl(txtNotranjaTempP.MyText), "#0.#")
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so pickPred appears only in edit mode with rbpd
    ''' checked.
    ''' </summary>
    Private Sub rbpd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbpn.CheckedChanged, rbpd.CheckedChanged
        pickPred.Visible = pEditMode AndAlso rbpd.Checked
    End Sub

    ''' <summary>
    ''' Hands the same j to the dialog, so the dialog works on this zone's record directly.
    ''' </summary>
    Private Sub pickPred_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickPred.Click
        Dim F As frmPredgrevanje
        F = New frmPredgrevanje
        F.pcona = j
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sorting moves rows, so the row holding j.Id is found and selected again to keep the
    ''' selection on the current record.
    ''' </summary>
    Private Sub gridCone_AfterSort(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles gridCone.AfterSort
        If j Is Nothing Then Exit Sub
        Dim row As Integer = gridCone.FindRow(j.Id, 0, 0, False)
        gridCone.Select(row, 1, False)
    End Sub

    ''' <summary>
    ''' Fills the net volume as 80 % of the gross, so 500 gives 400.
    ''' </summary>
    Private Sub pickNeto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles calcNeto.Click
        If txtBrutoProstor.MyText <> "" Then
            txtNetoProstor.MyText = Math.Round(CDbl(txtBrutoProstor.MyText) * 0.8, 2)
            ' Calling the Leave handler rescales the airflow values at once, subject to its
            ' edit-mode guard.
            txtNetoProstor_Leave(txtNetoProstor, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Row 0 is excluded, and editing starts only when btnUredi is visible.
    ''' </summary>
    Private Sub gridCone_DoubleClick(sender As System.Object, e As System.EventArgs) Handles gridCone.DoubleClick
        If gridCone.RowSel > 0 AndAlso btnUredi.Visible Then btnUredi_Click(btnUredi, New EventArgs)
    End Sub
End Class
