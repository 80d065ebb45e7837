''' <summary>
''' Edits one heating-system record held in cSistem, which is read and written by string field
''' names. On Load, PodatkiToForm copies the record into the controls while pLoading is set, so that
''' change handlers don't act on the values being filled in. EditMode decides which controls are
''' enabled, based on the record's TipVnosa and hot-water flag. The zone and type pickers send their
''' choices back into the record, and the grid mirrors cSistem.SistemCone, with edits in columns 3
''' and 4 pushed back through setData. shrani validates the fields, copies the main fields into the
''' record and calls cSistem.Shrani; cSistem must be assigned before EditMode is set or the control
''' loads.
''' </summary>
Public Class cSistemOnly

    ''' <summary>
    ''' Most handlers and setEditMode read this object without checking it for Nothing.
    ''' </summary>
    Public cSistem As SistemOgrevanja

    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Starts True so that change events raised before or during PodatkiToForm are ignored; it is
    ''' cleared only at the end of PodatkiToForm, so it stays True if cSistem was Nothing at load.
    ''' </summary>
    Private pLoading As Boolean = True


    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)

            pEditMode = value
            ' Setting the property reapplies the enabled state of every control at once, which
            ' reads cSistem.
            setEditMode()
        End Set
    End Property

    Public Function shrani() As Boolean


        ' Validation runs before any write, so a failed check leaves the record as it was.
        If PreveriPolja() = False Then
            Return False
        End If

        Try
            ' A non-numeric text makes CDbl throw; fields assigned before that conversion stay
            ' changed, and the Catch shows the message and returns False.
            cSistem("Naziv") = txtNaziv.MyText
            cSistem("StGen") = CDbl(txtSteviloGen.MyText)
            cSistem("TempTV") = CDbl(txtTempTV.MyText)
            cSistem("TempHV") = CDbl(txtTempHV.MyText)
            ' Vezava is stored as 0 for parallel and 1 for serial; Prioriteta is 1 for yes and 0
            ' for no.
            cSistem("Vezava") = IIf(rbVzporedno.Checked, 0, 1)
            cSistem("Prioriteta") = IIf(rbPrioritetaDa.Checked, 1, 0)


            cSistem.Shrani()
            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try


    End Function

    Public Function PreveriPolja() As Boolean


        ' Only the name is required here; the numeric fields are checked only by the conversions
        ' in shrani.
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
        ' The generator and storage counts can be edited only when TipVnosa is 0.
        txtSteviloGen.Enabled = pEditMode And (cSistem.TipVnosa = 0)
        txtSteviloHra.Enabled = pEditMode And (cSistem.TipVnosa = 0)

        txtTempTV.Enabled = pEditMode


        ' With TipVnosa above 0 and hot water on, the hot-water temperature is locked when StGenB
        ' is 1. With TipVnosa 0 the connection buttons stay enabled even outside edit mode, and in
        ' every other case they are disabled.
        If cSistem.TipVnosa > 0 AndAlso cSistem("toplaVoda") = True Then
            If cSistem("StGenB") = 1 Then
                txtTempTV.Enabled = False
            Else
                txtTempTV.Enabled = pEditMode
            End If
            rbVzporedno.Enabled = pEditMode
            rbZaporedno.Enabled = pEditMode


        ElseIf cSistem.TipVnosa = 0 Then

            rbVzporedno.Enabled = True
            rbZaporedno.Enabled = True

        Else
            rbVzporedno.Enabled = False
            rbZaporedno.Enabled = False
        End If


        rbPrioritetaDa.Enabled = pEditMode
        rbPrioritetaNe.Enabled = pEditMode

        txtVrsta.Enabled = pEditMode
        pickVrsta.Visible = pEditMode


        ' The hot-water panel is editable only in edit mode and only when TipVnosa is 0.
        pnlToplaVoda.Enabled = If(pEditMode AndAlso cSistem("TipVnosa") = 0, True, False)

        cbPrivzete.Enabled = pEditMode
        txtTempHV.Enabled = pEditMode
        gridInput.Enabled = pEditMode


    End Sub

    Private Sub HideWhenFormulas()
        ' The connection panel appears only when there is more than one generator; for example,
        ' StGen 2 shows it and 1 hides it.
        If Not cSistem Is Nothing AndAlso cSistem("StGen") > 1 Then
            pnlVezava.Visible = True
        Else
            pnlVezava.Visible = False
        End If


        If Not cSistem Is Nothing AndAlso cSistem("toplaVoda") Then
            pnlGridCone.Visible = True
        Else
            pnlGridCone.Visible = False
        End If

    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Converts the text box's top-left corner to screen coordinates and moves it down by the
        ' box height, so the popup opens right under the box.
        Dim res As Point = txt.Parent.PointToScreen(txt.Location)
        res.Offset(0, txt.Height)
        Return res
    End Function

    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click

        Dim pCona As New pickConeMulti
        pCona.PrikaziSamoOgrevane = True
        pCona.parControl = Me


        ' The current zone is passed only when one is set, so the picker opens empty otherwise.
        If cSistem("idCona") <> "" Then pCona.IdConaIn = cSistem("idCona")

        pCona.Location = IzracunjaPozicijoZaPick(txtCona)

        pCona.Width = txtCona.Width

        pCona.Show()

    End Sub

    Private Sub pickVrsta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrsta.Click

        Dim pVrsta As New pickTabela
        pVrsta.OznakaIn = cSistem("idVrsta")
        pVrsta.imeTabele = "VrstaOgrevalnegaSistema"
        ' The chosen row comes back through RefreshVrstaCallBackFn, which stores the id and
        ' reloads the table values.
        pVrsta.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaCallBackFn)


        pVrsta.Location = IzracunjaPozicijoZaPick(txtVrsta)
        pVrsta.Width = txtVrsta.Width

        pVrsta.Show()

    End Sub


    Private Sub PodatkiToForm()
        If Not cSistem Is Nothing Then

            pLoading = True

            txtCona.MyText = cSistem("NazivCone")
            ' When there is no zone name, the grid rebuild is called directly.
            If cSistem("NazivCone") = "" Then txtCona_ValueChanged(txtCona)

            txtNaziv.MyText = cSistem("Naziv")

            txtSteviloGen.MyText = cSistem("StGen")
            txtSteviloHra.MyText = cSistem("StHra")

            If cSistem("Vezava") = 1 Then
                rbZaporedno.Checked = True
            Else
                rbVzporedno.Checked = True
            End If



            If cSistem("toplaVoda") Then
                rbTVDa.Checked = True
            Else
                rbTVNe.Checked = True
            End If

            txtVrsta.MyText = cSistem("Vrsta")

            ' Prioriteta is compared as the string "1" here, while shrani writes the number 1.
            If cSistem("Prioriteta") = "1" Then
                rbPrioritetaDa.Checked = True
            Else : rbPrioritetaNe.Checked = True
            End If

            cbPrivzete.Checked = cSistem("privzeteVrednosti")
            txtTempTV.MyText = cSistem("TempTV")
            txtTempHV.MyText = cSistem("TempHV")

            HideWhenFormulas()
            pLoading = False
        End If

    End Sub


    Private Sub txtSteviloGen_ValueChanged(ByVal sender As cTextBox) Handles txtSteviloGen.ValueChanged
        If Not pLoading Then
            If IsNumeric(txtSteviloGen.MyText) Then
                ' Counts above 3 are clamped; for example, 5 becomes 3 before being stored.
                If CInt(txtSteviloGen.MyText) > 3 Then
                    txtSteviloGen.MyText = 3
                End If
                cSistem("StGen") = CDbl(txtSteviloGen.MyText)
            End If
            HideWhenFormulas()
        End If
    End Sub


    Private Sub cSistemOnly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PodatkiToForm()
    End Sub

    Private Sub rbVzporedno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVzporedno.CheckedChanged, rbZaporedno.CheckedChanged
        If Not pLoading Then
            HideWhenFormulas()
        End If
    End Sub

    Private Sub RefreshVrstaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cSistem("idVrsta") = Id
        txtVrsta.MyText = naziv

        cSistem.PridobiTabelaricneVrednosti()

    End Sub

    Private Sub rbTVDa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTVDa.CheckedChanged


        If pEditMode Then
            ' The flag is written back only in edit mode, but the grid rebuild and panel
            ' visibility below run in every mode.
            cSistem("toplaVoda") = rbTVDa.Checked

        End If

        If rbTVDa.Checked Then
            txtCona_ValueChanged(txtCona)
        End If

        HideWhenFormulas()
    End Sub

    Private Sub txtCona_ValueChanged(ByVal sender As cTextBox) Handles txtCona.ValueChanged
        If cSistem("toplaVoda") = True Then

            ' The zone table is synced to the selected zone first, then the grid gets one header
            ' row plus one row per table row.
            cSistem.UskladiTabeloCone(cSistem("idCona"))

            gridInput.Rows.Count = cSistem.SistemCone.Rows.Count + 1

            Dim r As Int16 = 1
            For i As Integer = 0 To cSistem.SistemCone.Rows.Count - 1

                ' Deleted rows are skipped and r advances only for kept rows, so with 3 rows of
                ' which one is deleted, grid rows 1 and 2 are filled and row 3 stays blank.
                If cSistem.SistemCone.Rows(i).RowState = DataRowState.Deleted Then Continue For

                gridInput.Item(r, 0) = String.Format("{0}: {1}", cSistem.SistemCone.Rows(i).Item("Naziv"), cSistem.SistemCone.Rows(i).Item("NazivN"))
                ' PrikazVConi 3 shows the annual unit; any other value shows the daily unit.
                gridInput.Item(r, 1) = IIf(cSistem.SistemCone.Rows(i).Item("PrikazVConi") = 3, "kWh/m²a", "Wh/m²d")
                gridInput.Item(r, 2) = cSistem.SistemCone.Rows(i).Item("SpecificnaToplota")
                gridInput.Item(r, 3) = cSistem.SistemCone.Rows(i).Item("toplota")
                gridInput.Item(r, 4) = cSistem.SistemCone.Rows(i).Item("dni")
                r += 1
            Next i

            formatGridCells()
        End If
    End Sub
    Private Sub formatGridCells()

        For i As Int16 = 1 To gridInput.Rows.Count - 1
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        gridInput.Cols(2).Style = gridInput.Styles("sReadOnly")

        ' Clears the selection, so no cell starts selected.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled = True Then
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else : gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit


        If e.Col = 3 OrElse e.Col = 4 Then
            If CStr(gridInput(e.Row, e.Col)) <> "" Then
                ' Grid row r maps to data row r-1, and grid column c maps to setData column c+1;
                ' for example, an edit at row 2, column 3 calls setData(1, 4, value). Empty cells
                ' are not written.
                cSistem.setData(e.Row - 1, e.Col + 1, CDbl(gridInput(e.Row, e.Col)))
            End If
        End If

    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only columns 3 and 4 accept edits, and the next handler also stops the cursor from
        ' moving onto any other column.
        If e.Col <> 3 AndAlso e.Col <> 4 Then
            e.Cancel = True
        End If

    End Sub
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange

        If (e.NewRange.c1 <> 3) AndAlso (e.NewRange.c1 <> 4) Then

            e.Cancel = True
        End If
    End Sub

    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)

        Dim hCol As C1.Win.C1FlexGrid.Column
        hCol = gridInput.Cols(3)

        ' With defaults on, column 3 gets the read-only style, and NapolniPoProjektu overwrites it
        ' with the column 2 values.
        If ro Then
            hCol.Style = gridInput.Styles("sReadOnly")
        Else
            hCol.Style = gridInput.Styles.Normal
        End If

        If ro Then

            NapolniPoProjektu()

        End If

    End Sub

    Private Sub NapolniPoProjektu()
        Dim i As Int16

        For i = 1 To gridInput.Rows.Count - 1
            gridInput.Item(i, 3) = gridInput.Item(i, 2)
            ' Uses the same mapping as AfterEdit: grid column 3 is setData column 4, and grid row
            ' i is data row i-1.
            cSistem.setData(i - 1, 4, gridInput.Item(i, 3))
        Next

    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged

        If pEditMode Then

            ' Outside edit mode, a change to the checkbox touches neither the record nor the grid.
            cSistem("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)

        End If


    End Sub

    Private Sub txtSteviloHra_ValueChanged(ByVal sender As cTextBox) Handles txtSteviloHra.ValueChanged
        ' Unlike the StGen handler, this one has no pLoading check, so filling the field at load
        ' also writes StHra back as an integer.
        If cSistem Is Nothing Then Exit Sub

        If IsNumeric(txtSteviloHra.MyText) Then
            cSistem("StHra") = CInt(txtSteviloHra.MyText)
        End If
        HideWhenFormulas()
    End Sub

End Class
