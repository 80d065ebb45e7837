''' <summary>
''' Edits one distribution-system record (cRS) in a form, with a seven-row grid that compares
''' computed guide values in column 1 against project values in column 2. On load, PodatkiToForm
''' copies the record's fields into the controls. NapolniVnosneObrazceGrid sets the row labels,
''' formatGridCells styles the grid, and InformativniIzracun derives column 1 from the linked zones.
''' Each picker callback, radio-button handler and zone change writes into cRS first, then
''' recomputes column 1. When privzeteVrednosti is set, NapolniPoProjektu copies column 1 over
''' column 2, and HideWhenFormulas refreshes which controls are shown for the current operating
''' mode.
''' </summary>
Public Class cRSOnly
    Public cRS As RazvodniSistem

    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Starts True and is held True while PodatkiToForm fills the controls; it is cleared only once
    ''' loading finishes.
    ''' </summary>
    Private pLoading As Boolean = True
    Private tipOgrevala As Int16 = 0
    Private mocGT As Double
    ''' <summary>
    ''' Setting this property also re-applies enabled and visible states to every input control, so
    ''' assigning the same value again still refreshes the form.
    ''' </summary>
    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            setEditMode()
        End Set
    End Property
    ''' <summary>
    ''' Validates before writing, so a record with an empty name is never saved. Any exception from
    ''' cRS.Shrani is shown to the user and reported as False rather than rethrown.
    ''' </summary>
    Public Function shrani() As Boolean
        If PreveriPolja() = False Then
            Return False
        End If
        ' Only the name is copied here; the other fields are already written into cRS by the
        ' change handlers and grid edits as they happen.
        cRS.Item("naziv") = txtNaziv.MyText
        Try
            cRS.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function
    Public Function PreveriPolja() As Boolean
        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' HideWhenFormulas runs first because it sets pickVrstaRS.Visible from txtVrstaRS.Enabled. The
    ''' assignment further down then recomputes that picker's visibility once the text box's enabled
    ''' state is current.
    ''' </summary>
    Private Sub setEditMode()
        HideWhenFormulas()
        txtCona.Enabled = pEditMode
        pickCona.Visible = pEditMode
        txtNaziv.Enabled = pEditMode
        pnlCrpalke.Enabled = pEditMode
        pnlIzoliraniCevovodi.Enabled = pEditMode
        pnlCirkulacija.Enabled = pEditMode
        ' The operating mode can only be typed when the system's TipVnosa is 0, matching the rule
        ' used for its picker in HideWhenFormulas.
        txtNacinDelovanja.Enabled = pEditMode AndAlso cRS.Sistem.Item("TipVnosa") = 0
        txtVrstaRS.Enabled = pEditMode
        pickVrstaRS.Visible = If(pEditMode AndAlso txtVrstaRS.Visible, 1, 0)
        gridInput.Enabled = pEditMode
        txtLegaRazvoda.Enabled = pEditMode
        pickLegaRazvoda.Visible = pEditMode

        cbPrivzete.Enabled = pEditMode
    End Sub
    ''' <summary>
    ''' Visibility depends on the record and system data, not only on edit mode. If idNacinDelovanja
    ''' is neither 1 nor 2, the VrstaRS and circulation controls keep whatever visibility they had
    ''' before.
    ''' </summary>
    Private Sub HideWhenFormulas()
        If cRS.Sistem("toplaVoda") = True Then
            lblNacinDelovanja.Visible = True
            txtNacinDelovanja.Visible = True
            pickNacinDelovanja.Visible = pEditMode AndAlso cRS.Sistem.Item("TipVnosa") = 0
        Else
            lblNacinDelovanja.Visible = False
            txtNacinDelovanja.Visible = False
            pickNacinDelovanja.Visible = False
        End If
        If cRS.Item("idNacinDelovanja") = 1 Then
            lblVrstaRS.Visible = True
            txtVrstaRS.Visible = True
            pickVrstaRS.Visible = txtVrstaRS.Enabled

            If pickVrstaRS.Visible Then pickVrstaRS.BringToFront()
            lblCirkulacija.Visible = False
            pnlCirkulacija.Visible = False
            ' Grid row 1 is the pump-power row. In mode 1 it is always shown; in mode 2 it is
            ' shown only while circulation is on.
            gridInput.Rows(1).Visible = True
        ElseIf cRS.Item("idNacinDelovanja") = 2 Then
            lblVrstaRS.Visible = False
            txtVrstaRS.Visible = False
            pickVrstaRS.Visible = False

            lblCirkulacija.Visible = True
            pnlCirkulacija.Visible = True
            gridInput.Rows(1).Visible = cRS.Item("cirkulacija")
        End If
    End Sub

    ''' <summary>
    ''' Converts the text box position to screen coordinates and moves it down by the box's height,
    ''' so a picker popup opens just below the field it fills.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Drawing.Point
        Dim res As Drawing.Point = txt.Parent.PointToScreen(txt.Location)
        res.Offset(0, txt.Height)
        Return res
    End Function
    Private Sub PodatkiToForm()
        If Not cRS Is Nothing Then
            pLoading = True
            ' A record without a zone inherits the system's zone when TipVnosa is above 0. The
            ' zone names are looked up and PridobiCone reloads the linked zones before the fields
            ' are displayed.
            If cRS.Item("idCona") = "" AndAlso cRS.Sistem.TipVnosa > 0 Then
                cRS.Item("idCona") = cRS.Sistem.Item("idCona")
                Dim mmCona As New cone(cRS.Sistem.Projekt)
                mmCona.PridobiPoVecId(cRS.Item("idCona"))
                cRS.Item("NazivCone") = mmCona.VrniNazive
                cRS.PridobiCone()
            End If
            txtNaziv.MyText = cRS.Item("naziv")
            txtCona.MyText = cRS.Item("NazivCone")
            txtNacinDelovanja.MyText = cRS.Item("NacinDelovanja")
            txtLegaRazvoda.MyText = cRS.Item("LegaRazvoda")
            txtVrstaRS.MyText = cRS.Item("VrstaRS")

            ' These assignments fire the radio-button CheckedChanged handlers. Those handlers only
            ' write back to cRS when pEditMode is set.
            If cRS.Item("cirkulacija") Then
                rbCirkulacijaDa.Checked = True
            Else
                rbCirkulacijaNe.Checked = True
            End If

            If cRS.Item("izoliraniCevovodi") Then
                rbIzoliraniCevovodiDa.Checked = True
            Else
                rbIzoliraniCevovodiNe.Checked = True
            End If
            cbPrivzete.Checked = cRS.Item("privzeteVrednosti")

            If cRS.Item("pogoniVProstoru") Then
                rbCrpalkeDa.Checked = True
            Else
                rbCrpalkeNe.Checked = True
            End If

            ' Column 2 is loaded for every data row, but column 4 is skipped for rows 2 and 3.
            ' Those cells are also blocked from selection in BeforeRowColChange.
            For Row As Integer = 1 To gridInput.Rows.Count - 1
                gridInput(Row, 2) = cRS.getData(Row, 2)
                If Row <> 2 AndAlso Row <> 3 Then
                    gridInput(Row, 4) = cRS.getData(Row, 4)
                End If
            Next
            HideWhenFormulas()

            tipOgrevala = cRS.Item("TipOgrevala")
            pLoading = False
        End If

    End Sub

    ''' <summary>
    ''' In mode 2 it returns the largest estimate across every generator and zone pair, starting
    ''' from 0. Zones whose PrikazVConi is 3 use a per-dwelling lookup by stStanovanj. Any other
    ''' zone uses Qw/365/6, so Qw = 21900 gives 60 and then 10. Other modes return the system's Qn.
    ''' The Double result is converted to the Integer return type.
    ''' </summary>
    Private Function InformativnaMocKotla() As Integer
        If cRS.Item("idNacinDelovanja") = 2 Then
            Dim mrez As Double = 0.0
            Dim grlmoc As Double
            Dim gtcol As GeneratorjiToplote = cRS.Sistem.GT
            Dim gtv As ArrayList = gtcol.ToObjectCollection

            Dim sistem As SistemOgrevanja = cRS.Sistem
            Dim nHTrows As Int16 = sistem.HT.Rows.Count
            For Each gt As GeneratorToplote In gtv
                For mcona As Int16 = 0 To sistem.SistemCone.Rows.Count - 1
                    If sistem.SistemCone.Rows(mcona).Item("PrikazVConi") = 3 Then
                        ' The heater lookup is used when the generator's idVrstaGT is 21 or when
                        ' the system's HT table has no rows; otherwise the boiler lookup is used.
                        If gt.Item("idVrstaGT") = 21 OrElse nHTrows = 0 Then
                            mrez = Math.Max(mrez, skupni.InfGenTV.MocGrelnika(sistem.SistemCone.Rows(mcona).Item("stStanovanj")))
                        Else

                            mrez = Math.Max(mrez, skupni.InfGenTV.MocKotla(sistem.SistemCone.Rows(mcona).Item("stStanovanj")))
                        End If
                    Else
                        grlmoc = sistem.Qw / 365
                        mrez = Math.Max(mrez, grlmoc / 6)
                    End If
                Next
            Next
            Return mrez
        Else
            Return cRS.Sistem.Qn
        End If
    End Function

    ''' <summary>
    ''' Sums pipe lengths over all linked zones from their width, length, height and floor count.
    ''' The formula set depends on operating mode, VrstaRS and LegaRazvoda, or on circulation in
    ''' mode 2. The results are written into column 1. Example, mode 2 with circulation and one zone
    ''' of Dolzina 20, Sirina 10, Visina 3, stEtaz 2: lv = 40 + 2.5 = 42.5, ls = 0.075*20*10*3*2 =
    ''' 90, la = 30, and lvUkrivljen = 200.
    ''' </summary>
    Private Sub InformativniIzracun()
        Dim lv As Double = 0
        Dim ls As Double = 0
        Dim la As Double = 0
        Dim lvUkrivljen As Double = 0
        Dim adejmi, llevel, hlevel, nlevel As Double

        ' Row 1 of column 1 is fifteen times the estimate from InformativnaMocKotla.
        gridInput(1, 1) = 15 * InformativnaMocKotla()

        For Each e As DictionaryEntry In cRS.PovezaneCone
            Dim povezanaCona As Cona = e.Value

            adejmi = povezanaCona.Item("Sirina")
            llevel = povezanaCona.Item("Dolzina")
            hlevel = povezanaCona.Item("Visina")
            nlevel = povezanaCona.Item("stEtaz")

            If cRS.Item("idNacinDelovanja") = 1 Then
                If cRS.Item("idVrstaRS") = 1 Then 'Slepa veja
                    lv += (2 * llevel + 0.0325 * adejmi * llevel) + 6
                    ls += (0.025 * llevel * adejmi * hlevel * nlevel) + (2 * (llevel + adejmi) * nlevel)
                    la += 0.1 * llevel * adejmi * nlevel
                Else
                    If cRS.Item("idLegaRazvoda") = 1 Then
                        lv += 2 * llevel + 0.01625 * llevel * adejmi * adejmi
                        ls += (0.025 * llevel * adejmi * hlevel * nlevel)
                    Else
                        lv += (2 * llevel + 0.0325 * adejmi * llevel) + 6
                        ls += (0.025 * llevel * adejmi * hlevel * nlevel)
                    End If
                    la += 0.55 * llevel * adejmi * nlevel

                End If
                ' lvUkrivljen accumulates floor area (length times width) in both modes and only
                ' drives the transmittance classes below.
                lvUkrivljen += llevel * adejmi
            Else
                If cRS.Item("cirkulacija") Then
                    lv += 2 * llevel + 0.0125 * llevel * adejmi
                    ls += 0.075 * llevel * adejmi * hlevel * nlevel
                Else
                    lv += llevel + 0.0625 * llevel * adejmi
                    ls += 0.038 * llevel * adejmi * hlevel * nlevel
                End If
                la += 0.075 * llevel * adejmi * nlevel
                lvUkrivljen += llevel * adejmi
            End If
        Next
        ' CInt rounds half to even, so the 42.5 from the example is stored as 42.
        gridInput(2, 1) = CInt(lv)
        gridInput(3, 1) = CInt(ls)
        gridInput(4, 1) = CInt(la)

        ' Insulated pipes get fixed transmittance values. Otherwise the class follows lvUkrivljen:
        ' up to 200 gives 1, up to 500 gives 2, and above that gives 3. The example's 200 lands in
        ' class 1. The same rule repeats for rows 6 and 7.
        If cRS.Item("izoliraniCevovodi") Then
            gridInput(5, 1) = 0.2
        Else
            If lvUkrivljen <= 200 Then
                gridInput(5, 1) = 1
            ElseIf lvUkrivljen <= 500 Then
                gridInput(5, 1) = 2
            Else
                gridInput(5, 1) = 3
            End If
        End If

        If cRS.Item("izoliraniCevovodi") Then
            gridInput(6, 1) = 0.255
        Else
            If lvUkrivljen <= 200 Then
                gridInput(6, 1) = 1
            ElseIf lvUkrivljen <= 500 Then
                gridInput(6, 1) = 2
            Else
                gridInput(6, 1) = 3
            End If
        End If

        If cRS.Item("izoliraniCevovodi") Then
            gridInput(7, 1) = 0.255
        Else
            If lvUkrivljen <= 200 Then
                gridInput(7, 1) = 1
            ElseIf lvUkrivljen <= 500 Then
                gridInput(7, 1) = 2
            Else
                gridInput(7, 1) = 3
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only row 1 gets an allowed value in column 3, copied from the computed pump power.
    ''' formatGridCells dims the rest of column 3.
    ''' </summary>
    Private Sub NapolniDovoljeno()
        gridInput(1, 3) = gridInput(1, 1)
    End Sub
    ''' <summary>
    ''' Switches column 2 between read-only and editable. Turning read-only on also overwrites the
    ''' project values with the computed ones, so any manual entries are lost.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 2, 7, 2)
        If ro Then
            cr.Style = gridInput.Styles("sReadOnly")
        Else
            cr.Style = gridInput.Styles.Normal
        End If
        If ro Then
            NapolniPoProjektu()
        End If
    End Sub
    ''' <summary>
    ''' Each copied value is also stored with cRS.setData, keeping the record in step with the grid.
    ''' Row 1 gets 0 in mode 2 without circulation, because the pump row is hidden then.
    ''' </summary>
    Public Sub NapolniPoProjektu()
        For row As Integer = 1 To 7
            If row = 1 Then
                If cRS.Item("idNacinDelovanja") = 1 OrElse cRS.Item("cirkulacija") Then
                    gridInput(row, 2) = gridInput(row, 1)
                Else
                    gridInput(row, 2) = 0
                End If
                cRS.setData(row, 2, gridInput(row, 2))
            Else
                gridInput(row, 2) = gridInput(row, 1)
                cRS.setData(row, 2, gridInput(row, 2))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The zone change handler is detached while the form is filled. Otherwise setting
    ''' txtCona.MyText could trigger PridobiCone and a recomputation halfway through loading. The
    ''' order matters: labels and styles come before the values that InformativniIzracun and
    ''' NapolniDovoljeno write.
    ''' </summary>
    Private Sub cRSOnly_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        RemoveHandler txtCona.ValueChanged, AddressOf txtCona_ValueChanged
        PodatkiToForm()
        NapolniVnosneObrazceGrid()
        formatGridCells()
        InformativniIzracun()
        NapolniDovoljeno()
        AddHandler txtCona.ValueChanged, AddressOf txtCona_ValueChanged
    End Sub

    ''' <summary>
    ''' Eight labels fill rows 1 to 8. The first label is replaced by the circulation-pump or
    ''' circulating-pump caption, depending on the operating mode.
    ''' </summary>
    Public Sub NapolniVnosneObrazceGrid()
        Dim glb() As String = {"", _
                               "Dolžina horizontalnega razvoda Lv [m]", _
                               "Dolžina dvižnega voda Ls [m]", _
                               "Dolžina priključnega voda La [m]", _
                               "Toplotna prehodnost horizontalnega razvoda [W/m²K]", _
                               "Toplotna prehodnost dvižnega voda [W/m²K]", _
                               "Toplotna prehodnost priključnega voda [W/m²K]", _
                               "Delež horiz. razvoda v neogrevanih prostorih [%]"}

        If cRS.Item("idNacinDelovanja") = 2 Then
            glb(0) = "Moč cirkulacijske črpalke [W]"
        Else
            glb(0) = "Moč obtočne črpalke [W]"
        End If

        For i As Short = 0 To glb.Count - 1
            gridInput(i + 1, 0) = glb(i)
        Next
    End Sub
    ''' <summary>
    ''' Column 1 is always read-only because it is recomputed from zone data. Column 2 is locked
    ''' only when defaults are selected. Row 1 of column 3 is read-only, and rows 2 to 8 of columns
    ''' 3 and 4 are dimmed.
    ''' </summary>
    Private Sub formatGridCells()
        For i As Int16 = 1 To gridInput.Rows.Count - 1
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")

        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")

        If cbPrivzete.Checked = True Then
            Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 2, 7, 2)
            cr.Style = gridInput.Styles("sReadOnly")
        End If
        Dim rng As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 3, 1, 3)
        rng.Style = gridInput.Styles("sReadOnly")
        rng = gridInput.GetCellRange(2, 3, 8, 3)
        rng.Style = gridInput.Styles("sDimmed")
        rng = gridInput.GetCellRange(2, 4, 8, 4)
        rng.Style = gridInput.Styles("sDimmed")
        rng = gridInput.GetCellRange(5, 1, 7, 1)
        rng.Style = gridInput.Styles("sToplPrehodnost")
        ' Clears the grid selection, so no cell appears active after styling.
        gridInput.Select(-1, -1, True)
    End Sub

    ''' <summary>
    ''' Every committed cell edit is written straight into the record at the same row and column.
    ''' </summary>
    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        cRS.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub
    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        If e.Col = 2 OrElse e.Col = 4 And (e.Row <> 2) And (e.Row <> 3) Then
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Stops the cursor from landing on the label column, the allowed-value column, or column 4 in
    ''' rows 2 and 3.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 OrElse (e.NewRange.c1 = 4 AndAlso ((e.NewRange.r1 = 2) Or (e.NewRange.r1 = 3))) Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Changes the shared Normal style, so every cell using it turns grey while the grid is
    ''' disabled.
    ''' </summary>
    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled = True Then
            gridInput.Styles("Normal").ForeColor = System.Drawing.Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = System.Drawing.Color.DimGray
        End If
    End Sub
    Private Sub rbTVDa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCrpalkeDa.CheckedChanged, rbCrpalkeNe.CheckedChanged
        If pEditMode Then
            cRS.Item("pogoniVProstoru") = rbCrpalkeDa.Checked
        End If
    End Sub
    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim mm As New pickConeMulti
        mm.PrikaziSamoOgrevane = True
        ' The picker is limited to heated zones, and NeuporabljeneCone supplies the restriction on
        ' which zones are offered.
        mm.PrikaziSamoNastete = cRS.NeuporabljeneCone()
        mm.parControl = Me
        If cRS.Item("idCona") <> "" Then
            mm.IdConaIn = cRS.Item("idCona")
        End If

        mm.Location = IzracunjaPozicijoZaPick(txtCona)
        mm.Width = txtCona.Width
        mm.Show()
    End Sub
    Private Sub pickNacinDelovanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNacinDelovanja.Click
        Dim mm As New pickTabela
        mm.OznakaIn = cRS.Item("idNacinDelovanja")
        mm.imeTabele = "NacinDelovanja"
        ' Limits choices to ids 1 and 2, the two modes HideWhenFormulas handles. The system's
        ' filterNamembnostRS text is appended as a further condition.
        mm.filterCriteria = " AND id > 0 AND id < 3" & cRS.Sistem.Item("filterNamembnostRS")
        mm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshNacinDelovanjaCallBackFn)
        mm.Location = IzracunjaPozicijoZaPick(txtNacinDelovanja)
        mm.Width = txtNacinDelovanja.Width
        mm.Show()
    End Sub
    ''' <summary>
    ''' Mode changes also relabel the grid, because the row 1 caption depends on the mode.
    ''' Visibility is refreshed last, so it reflects the new id.
    ''' </summary>
    Private Sub RefreshNacinDelovanjaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cRS.Item("idNacinDelovanja") = Id
        txtNacinDelovanja.MyText = naziv
        NapolniVnosneObrazceGrid()
        InformativniIzracun()
        If cRS.Item("privzeteVrednosti") Then
            NapolniPoProjektu()
        End If
        HideWhenFormulas()
    End Sub
    Private Sub pickVrstaRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaRS.Click
        Dim mm As New pickTabela
        mm.OznakaIn = cRS.Item("idVrstaRS")
        mm.imeTabele = "VrstaRS"
        mm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaRSCallBackFn)

        mm.Location = IzracunjaPozicijoZaPick(txtVrstaRS)
        mm.Width = txtVrstaRS.Width
        mm.Show()
    End Sub
    Private Sub RefreshVrstaRSCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cRS.Item("idVrstaRS") = Id
        txtVrstaRS.MyText = naziv
        InformativniIzracun()
        If cRS.Item("privzeteVrednosti") Then
            NapolniPoProjektu()
        End If
        HideWhenFormulas()
    End Sub

    Private Sub pickLegaRazvoda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickLegaRazvoda.Click
        Dim mm As New pickTabela
        mm.OznakaIn = cRS.Item("idLegaRazvoda")
        mm.imeTabele = "LegaRazvoda"
        ' For VrstaRS 1 in mode 1, the LegaRazvoda option with id 1 is filtered out.
        ' InformativniIzracun does not read LegaRazvoda on that path.
        If cRS.Item("idVrstaRS") = 1 AndAlso cRS.Item("idNacinDelovanja") = 1 Then
            mm.filterCriteria = " AND id > 1"
        End If
        mm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshLegaRazvodaCallBackFn)
        mm.Location = IzracunjaPozicijoZaPick(txtLegaRazvoda)
        mm.Width = txtLegaRazvoda.Width
        mm.Show()
    End Sub
    Private Sub RefreshLegaRazvodaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cRS.Item("idLegaRazvoda") = Id
        txtLegaRazvoda.MyText = naziv
        InformativniIzracun()
        If cRS.Item("privzeteVrednosti") Then
            NapolniPoProjektu()
        End If
        HideWhenFormulas()
    End Sub
    ''' <summary>
    ''' Both buttons share this handler, so it runs for the one being unchecked and for the one
    ''' being checked, recomputing twice. Without defaults, the project pump power is reset to 0 and
    ''' stored.
    ''' </summary>
    Private Sub rbCirkulacijaDa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCirkulacijaDa.CheckedChanged, rbCirkulacijaNe.CheckedChanged
        If pEditMode Then
            cRS.Item("cirkulacija") = rbCirkulacijaDa.Checked
            InformativniIzracun()
            If cRS.Item("privzeteVrednosti") Then
                NapolniPoProjektu()
            Else
                gridInput(1, 2) = 0
                cRS.setData(1, 2, gridInput(1, 2))
            End If
            HideWhenFormulas()
        End If
    End Sub

    Private Sub rbIzoliraniCevovodiDa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIzoliraniCevovodiDa.CheckedChanged, rbIzoliraniCevovodiNe.CheckedChanged
        If pEditMode Then
            cRS.Item("izoliraniCevovodi") = rbIzoliraniCevovodiDa.Checked
            InformativniIzracun()
            If cRS.Item("privzeteVrednosti") Then
                NapolniPoProjektu()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only applies in edit mode; PoProjektuReadOnly then locks and refills column 2, or unlocks
    ''' it.
    ''' </summary>
    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        If pEditMode Then
            cRS.Item("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub

    ''' <summary>
    ''' The linked zones must be reloaded before recomputing, because InformativniIzracun iterates
    ''' cRS.PovezaneCone.
    ''' </summary>
    Private Sub txtCona_ValueChanged(sender As cTextBox) Handles txtCona.ValueChanged
        cRS.PridobiCone()
        InformativniIzracun()
        If cRS.Item("privzeteVrednosti") Then
            NapolniPoProjektu()
        End If
    End Sub
End Class
