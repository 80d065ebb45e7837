''' <summary>
''' Edits the system object held in cSistem: it loads that object's fields into text boxes and a
''' grid of per-zone rows, enables inputs according to edit mode and input type, and writes changes
''' back. cSistem must be assigned before Load, because PodatkiToForm reads it and the grid is
''' rebuilt from its SistemTVCone table whenever the zone changes. Grid edits in columns 3 and 4
''' reach cSistem at once through setData. Text fields are copied back only when shrani runs.
''' pLoading marks the load phase so the generator-count handler does not write back while fields
''' are being filled.
''' </summary>
Public Class cTVOnly

    Public cSistem As SistemTV

    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Starts True so that ValueChanged handlers raised before or during PodatkiToForm are treated
    ''' as part of loading.
    ''' </summary>
    Private pLoading As Boolean = True
    Private toplotaRow As Integer


    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' Changing the mode reapplies the enabled state right away, and that requires cSistem
            ' to be set, since setEditMode reads TipVnosa.
            setEditMode()
        End Set
    End Property

    Public Function shrani() As Boolean

        ' Only the name is validated here. Numeric conversions below can throw, and the Catch
        ' block reports that and returns False.
        If PreveriPolja() = False Then
            Return False
        End If


        Try
            ' Assignments run in order, so a failed conversion leaves the earlier fields already
            ' written to cSistem and skips Shrani.
            cSistem("Naziv") = txtNaziv.MyText
            cSistem("StGen") = CInt(txtSteviloGen.MyText)
            cSistem("StHra") = CInt(txtSteviloHra.MyText)
            cSistem("VolH1") = CDbl(txtVolH1.MyText)
            cSistem("VolH2") = CDbl(txtVolH2.MyText)
            cSistem("TempTV") = CDbl(txtTempTV.MyText)
            cSistem("TempHV") = CDbl(txtTempHV.MyText)

            cSistem.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try

    End Function

    Public Function PreveriPolja() As Boolean

        If (txtNaziv.MyText = "") Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If

        Return True

    End Function

    Private Sub setEditMode()

        txtCona.Enabled = pEditMode
        pickCona.Visible = pEditMode
        txtNaziv.Enabled = pEditMode
        ' The generator and storage counts are editable only when TipVnosa is 0. TempTV is also
        ' editable for other input types when DvaGeneratorja is set.
        txtSteviloGen.Enabled = pEditMode And (cSistem.TipVnosa = 0)
        txtSteviloHra.Enabled = pEditMode And (cSistem.TipVnosa = 0)
        txtTempHV.Enabled = pEditMode
        txtTempTV.Enabled = pEditMode AndAlso ((cSistem.TipVnosa = 0) OrElse cSistem.DvaGeneratorja)
        txtVolH1.Enabled = pEditMode
        txtVolH2.Enabled = pEditMode
        cbPrivzete.Enabled = pEditMode

        gridInput.Enabled = pEditMode

    End Sub

    Private Sub HideWhenFormulas()
        If cSistem Is Nothing Then Exit Sub

        ' With TipVnosa 0 both volume rows are hidden. Otherwise row i shows only if i <= StHra,
        ' so StHra = 1 shows only VolH1 and StHra = 0 hides both.
        If cSistem.TipVnosa = 0 Then
            For i = 1 To 2
                Me.Controls.Item("lblVolH" & i).Visible = False
                Me.Controls.Item("txtVolH" & i).Visible = False
                Me.Controls.Item("lblVolH" & i & "Enota").Visible = False
            Next
        Else
            For i = 1 To 2
                Me.Controls.Item("lblVolH" & i).Visible = i <= cSistem("StHra")
                Me.Controls.Item("txtVolH" & i).Visible = i <= cSistem("StHra")
                Me.Controls.Item("lblVolH" & i & "Enota").Visible = i <= cSistem("StHra")
            Next
        End If

    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Converts to screen coordinates because the picker is a separate window, then shifts down
        ' by the box height so the picker opens just below txtCona.
        Dim where = txt.Parent.PointToScreen(txt.Location)
        where.Offset(0, txt.Height)
        Return (where)
    End Function

    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click

        Dim frmPick As New pickConeMulti

        frmPick.PrikaziSamoOgrevane = True
        frmPick.parControl = Me
        ' Passes the current zone id so the picker can start from it. An empty id leaves IdConaIn
        ' unset.
        If cSistem("idCona") <> "" Then
            frmPick.IdConaIn = CStr(cSistem("idCona"))
        End If
        frmPick.Location = IzracunjaPozicijoZaPick(txtCona)
        frmPick.Width = txtCona.Width
        frmPick.Show()

    End Sub

    Private Sub PodatkiToForm()
        If Me.cSistem Is Nothing Then
            Exit Sub
        End If

        pLoading = True
        txtCona.MyText = cSistem("NazivCone")
        ' With an empty zone name, the grid is rebuilt here by calling the handler directly.
        If (cSistem("NazivCone") = "") Then
            txtCona_ValueChanged(txtCona)
        End If

        txtNaziv.MyText = cSistem("Naziv")
        txtSteviloGen.MyText = cSistem("StGen")
        txtSteviloHra.MyText = cSistem("StHra")
        txtVolH1.MyText = cSistem("VolH1")
        txtVolH2.MyText = cSistem("VolH2")
        txtTempTV.MyText = cSistem("TempTV")
        txtTempHV.MyText = cSistem("TempHV")


        cbPrivzete.Checked = cSistem("privzeteVrednosti")

        HideWhenFormulas()
        ' Cleared last so that handlers raised by the assignments above still see the loading
        ' state.
        pLoading = False
    End Sub

    Private Sub cSistemOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PodatkiToForm()
    End Sub

    Private Sub txtCona_ValueChanged(ByVal sender As cTextBox) Handles txtCona.ValueChanged
        ' Syncs the zone table to the current idCona, then rebuilds the grid. Row 0 is the header,
        ' so there is one row per table row plus one.
        cSistem.UskladiTabeloCone(CStr(cSistem("idCona")))

        gridInput.Rows.Count = cSistem.SistemTVCone.Rows.Count + 1

        Dim grrow As Short = 1
        ' Deleted table rows are skipped, so trailing grid rows stay blank. For example, 3 table
        ' rows with 1 deleted give 4 grid rows, with rows 1 and 2 filled and row 3 empty.
        For crow As Integer = 0 To cSistem.SistemTVCone.Rows.Count - 1
            If cSistem.SistemTVCone.Rows(crow).RowState <> DataRowState.Deleted Then
                gridInput(grrow, 0) = String.Format("{0}: {1}", cSistem.SistemTVCone.Rows(crow)("Naziv"), cSistem.SistemTVCone.Rows(crow)("NazivN"))
                ' PrikazVConi = 3 selects the kWh/m²a label, and every other value selects Wh/m²d.
                gridInput(grrow, 1) = IIf(cSistem.SistemTVCone.Rows(crow)("PrikazVConi") = 3, "kWh/m²a", "Wh/m²d")
                gridInput(grrow, 2) = cSistem.SistemTVCone.Rows(crow)("SpecificnaToplota")
                gridInput(grrow, 3) = cSistem.SistemTVCone.Rows(crow)("toplota")
                gridInput(grrow, 4) = cSistem.SistemTVCone.Rows(crow)("dni")
                grrow += 1
            End If
        Next

        formatGridCells()

    End Sub

    Private Sub formatGridCells()
        For i As Short = 1 To gridInput.Rows.Count - 1
            gridInput.Rows(i).Height = 30
        Next
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        gridInput.Cols(2).Style = gridInput.Styles("sReadOnly")

        ' Selecting (-1, -1) clears the grid selection after the rebuild.
        gridInput.Select(-1, -1, True)

    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If (gridInput.Enabled) Then
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Only columns 3 and 4 are stored. The table row is e.Row - 1 to skip the header, the
        ' column passed is e.Col + 1, and empty cells are not written.
        If (e.Col = 3 Or e.Col = 4) Then
            If CStr(gridInput.Item(e.Row, e.Col)) <> "" Then
                cSistem.setData(e.Row - 1, e.Col + 1, CDbl(gridInput.Item(e.Row, e.Col)))
            End If
        End If
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Together with BeforeRowColChange, this keeps both editing and cursor movement inside
        ' columns 3 and 4.
        If (e.Col <> 3 And e.Col <> 4) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        If (e.NewRange.c1 <> 3 And e.NewRange.c1 <> 4) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtSteviloHra_ValueChanged(ByVal sender As cTextBox) Handles txtSteviloHra.ValueChanged
        ' Non-numeric text is ignored. StHra is updated immediately so that the volume fields'
        ' visibility follows the typed count.
        If cSistem Is Nothing OrElse Not IsNumeric(txtSteviloHra.MyText) Then Exit Sub
        cSistem("StHra") = CInt(txtSteviloHra.MyText)
        HideWhenFormulas()
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Acts only in edit mode, so setting the checkbox during PodatkiToForm neither writes back
        ' nor refills the grid.
        If (pEditMode) Then
            cSistem("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub

    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim column As C1.Win.C1FlexGrid.Column = gridInput.Cols.Item(3)

        ' When checked, column 3 becomes read-only and is filled from column 2. When unchecked,
        ' the column returns to the normal style but keeps its values.
        If ro = True Then
            column.Style = gridInput.Styles("sReadOnly")
        Else
            column.Style = gridInput.Styles.Normal
        End If

        If ro = True Then
            NapolniPoProjektu()
        End If
    End Sub

    Private Sub NapolniPoProjektu()
        ' Copies each row's column 2 into column 3 and stores it at (row - 1, 4), the same
        ' position AfterEdit uses for edits in column 3 (3 + 1 = 4).
        For row As Short = 1 To gridInput.Rows.Count - 1
            gridInput.Item(row, 3) = gridInput.Item(row, 2)
            cSistem.setData(row - 1, 4, gridInput.Item(row, 3))
        Next
    End Sub

    Private Sub txtSteviloGen_ValueChanged(ByVal sender As cTextBox) Handles txtSteviloGen.ValueChanged
        If (Not pLoading) Then
            If IsNumeric(txtSteviloGen.MyText) Then
                ' Counts above 3 are clamped, so typing 5 shows and stores 3. The value is stored
                ' as a Double.
                If CInt(txtSteviloGen.MyText) > 3 Then txtSteviloGen.MyText = 3
                cSistem("StGen") = CDbl(txtSteviloGen.MyText)
            End If
        End If
    End Sub

End Class
