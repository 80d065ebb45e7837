''' <summary>
''' A user interface for one HranilnikToplote object held in cHT, which must be assigned before Load
''' or EditMode is used. Load copies cHT values into text boxes and a two-row grid, labels and
''' styles the grid, then fills column 1 with informative values. Column 2 holds the stored values,
''' and each grid edit goes back to cHT through setData at the same row and column. When cbPrivzete
''' is checked, the heat-loss cell is derived from the volume. Picker popups report choices through
''' callbacks that update cHT and the text boxes, and shrani validates the name before calling
''' cHT.Shrani.
''' </summary>
Public Class cHTOnly

#Region "ATRIBUTI"
    Public cHT As HranilnikToplote
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Starts as True so CheckedChanged events raised before PodatkiToForm finishes are ignored.
    ''' </summary>
    Private pLoading As Boolean = True
#End Region

#Region "LASTNOSTI"
    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' setEditMode reads cHT.Sistem, so setting EditMode before cHT is assigned fails.
            setEditMode()
        End Set
    End Property
#End Region

#Region "METODE"
    Public Function shrani() As Boolean
        ' On failed validation the method returns False and nothing is written to cHT.
        If PreveriPolja() = False Then Return False
        cHT("naziv") = txtNaziv.MyText
        Try
            cHT.Shrani()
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

    Private Sub setEditMode()
        If cHT.Sistem("toplaVoda") = True Then
            txtNacinDelovanja.Visible = True
            lblNacinDelovanja.Visible = True
        Else
            txtNacinDelovanja.Visible = False
            lblNacinDelovanja.Visible = False
        End If
        ' And and AndAlso share precedence and evaluate left to right, so the picker shows only
        ' when editing, when the mode row is visible, and when the system's entry type is
        ' IzPreglednice.
        pickNacinDelovanja.Visible = pEditMode And txtNacinDelovanja.Visible AndAlso cHT.Sistem.TipVnosa = skupni.tipVnosa.IzPreglednice
        txtNaziv.Enabled = pEditMode
        txtNamestitev.Enabled = pEditMode
        pickNamestitev.Visible = pEditMode
        txtGT.Enabled = pEditMode
        pickGT.Visible = pEditMode
        cbPrivzete.Enabled = pEditMode
        gridInput.Enabled = pEditMode
    End Sub

    ''' <summary>
    ''' Repeats only the visibility part of setEditMode, so the mode picker's visibility is left as
    ''' it is.
    ''' </summary>
    Private Sub HideWhenFormulas()
        If cHT.Sistem("toplaVoda") = True Then
            txtNacinDelovanja.Visible = True
            lblNacinDelovanja.Visible = True
        Else
            txtNacinDelovanja.Visible = False
            lblNacinDelovanja.Visible = False
        End If
    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Drawing.Point
        ' Converts from parent coordinates to screen coordinates. Moving down by the box height
        ' opens the popup just below it, so a 22-pixel-high box puts the popup 22 pixels under its
        ' top edge.
        Dim tocka As Point = txt.Parent.PointToScreen(txt.Location)
        tocka.Offset(0, txt.Height)
        Return tocka
    End Function

    Private Sub pickNamestitev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHT("idNamestitev")
        pick.imeTabele = "NamestitevGT"
        pick.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        pick.Width = txtNamestitev.Width
        pick.Show()
    End Sub

    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Values are reloaded only when a different item is picked, so re-picking the same item
        ' keeps the current values.
        If cHT("idNamestitev") <> Id Then
            cHT("idNamestitev") = Id
            txtNamestitev.MyText = naziv
            cHT.PridobiVrednostiNamestitevHT()
        End If
    End Sub

    Private Sub PodatkiToForm()
        If cHT IsNot Nothing Then
            ' Guards cbPrivzete.Checked below so its CheckedChanged handler does not write back
            ' while loading.
            pLoading = True
            txtNaziv.MyText = cHT("naziv")
            txtNamestitev.MyText = cHT("Namestitev")
            txtGT.MyText = cHT("NazivGT")
            cbPrivzete.Checked = cHT("privzeteVrednosti")
            txtNacinDelovanja.MyText = cHT("NacinDelovanja")
            ' Copies only the stored values in column 2, rows 1 and 2. Column 1 is filled later by
            ' InformativniIzracun.
            For i As Integer = 1 To 2
                gridInput.Item(i, 2) = cHT.getData(i, 2)
            Next
            pLoading = False
        End If
    End Sub

    Private Sub InformativniIzracun()
        If cHT IsNot Nothing Then
            ' Above mode 1, the informative volume is recomputed from the system's dwelling count.
            ' Otherwise the current cell value stays.
            If cHT("idNacinDelovanja") > 1 Then
                gridInput.Item(1, 1) = skupni.InfGenTV(cHT.Sistem.skupnoSteviloStanovanj)
            End If
            Dim volAku As Double = gridInput.Item(1, 1)
            ' Loss is 0.4 + 0.14·V^0.45. For example, V = 1000 gives 1000^0.45 ≈ 22.39, so 0.14 ×
            ' 22.39 + 0.4 ≈ 3.53. A zero informative volume falls back to cHT's volAku, and both
            ' zero gives 0.
            If volAku = 0 Then
                If cHT("volAku") = 0 Then
                    gridInput.Item(2, 1) = 0
                Else
                    gridInput.Item(2, 1) = 0.4 + 0.14 * (cHT("volAku") ^ 0.45)
                End If
            Else
                gridInput.Item(2, 1) = 0.4 + 0.14 * (volAku ^ 0.45)
            End If
        End If
    End Sub

    Private Sub NapolniPoProjektu()
        ' With no stored volume, the informative volume from column 1 is taken as the stored one
        ' in both the grid and cHT.
        If cHT("volAku") = 0 Then
            cHT("volAku") = gridInput.Item(1, 1)
            gridInput.Item(1, 2) = cHT("volAku")
            cHT.setData(1, 2, gridInput.Item(1, 2))
        End If
        If cHT("volAku") = 0 Then
            gridInput.Item(2, 2) = 0
        Else
            ' ^ binds tighter than *, so this matches the formula in InformativniIzracun. The
            ' result is always pushed to cHT at (2, 2).
            gridInput.Item(2, 2) = 0.4 + 0.14 * CDbl(cHT("volAku")) ^ 0.45
        End If
        cHT.setData(2, 2, gridInput.Item(2, 2))
    End Sub

    Private Sub cGTOnly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data must load first because formatGridCells reads cbPrivzete.Checked to style the loss
        ' cell.
        PodatkiToForm()
        formatGridCells()
        NapolniVnosneObrazceGrid()
        InformativniIzracun()
    End Sub

    Public Sub NapolniVnosneObrazceGrid()
        Dim nazivi As String() = {"Nazivna prostornina hranilnika toplote [l]", _
                               "Toplotne izgube hranilnika toplote pri pogojih preizkušanja [kWh/d]"}

        ' Labels go into column 0 of rows 1 and 2, and row 0 is left as the header.
        For i As Int16 = 0 To nazivi.Count - 1
            gridInput.Item(i + 1, 0) = nazivi(i)
        Next
    End Sub

    Private Sub formatGridCells()
        For i As Int16 = 1 To 2
            gridInput.Rows.Item(i).Height = 30
        Next
        gridInput.Cols.Item(0).Style = gridInput.Styles.Item("sRowHeader")
        gridInput.Cols.Item(1).Style = gridInput.Styles.Item("sReadOnly")
        ' Column 3 is shown dimmed. With defaults on, the loss cell (2, 2) looks read-only,
        ' matching the BeforeEdit rule.
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 3, 2, 3)
        cr.Style = gridInput.Styles.Item("sDimmed")
        If cbPrivzete.Checked Then
            cr = gridInput.GetCellRange(2, 2, 2, 2)
            cr.Style = gridInput.Styles.Item("sReadOnly")
        End If

        ' Clears any selection so no cell appears highlighted after load.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Grid row and column are used directly as cHT data coordinates, so the grid layout must
        ' match getData and setData.
        cHT.setData(e.Row, e.Col, gridInput.Item(e.Row, e.Col))
        ' Only a stored-volume edit triggers recalculation. With defaults on, the loss is then
        ' re-derived from the new volume.
        If e.Row = 1 AndAlso e.Col = 2 Then
            InformativniIzracun()
            If cbPrivzete.Checked Then NapolniPoProjektu()
        End If
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 accepts edits, and with defaults on only the volume in row 1.
        If e.Col <> 2 Then
            e.Cancel = True
            Return
        Else
            If cbPrivzete.Checked AndAlso e.Row <> 1 Then e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' Keeps the cursor out of the label column 0 and the dimmed column 3.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' Changes the grid's shared Normal style, so every cell using it changes colour.
            gridInput.Styles.Item("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles.Item("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Setting Checked during loading also raises this event. The edit-mode and loading guards
        ' keep that from writing back or refilling values.
        If pEditMode AndAlso Not pLoading Then
            cHT("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Turning defaults on restyles the cell and overwrites the loss from the volume. Turning them
    ''' off only restyles it and keeps the current value.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(2, 2, 2, 2)
        If ro Then
            cr.Style = gridInput.Styles.Item("sReadOnly")
        Else
            cr.Style = gridInput.Styles.Normal
        End If
        If ro Then NapolniPoProjektu()
    End Sub

    Private Sub pickGT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickGT.Click

        ' The generator list is rebuilt from the system on each click.
        Dim GT As New GeneratorjiToplote(cHT.Sistem)
        GT.Pridobi()

        Dim pick As New pickMultiNew
        pick.IdsIn = cHT("idGT")
        pick.TableSource = GT
        pick.RefreshPodatki = AddressOf RefreshGTSCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtGT)
        pick.Width = txtGT.Width
        pick.Show()
    End Sub

    Private Sub RefreshGTSCallBackFn(ByVal Ids As String, ByVal nazivi As String)
        ' Ids is a string of selected ids, and nothing is changed if it matches the current value.
        If cHT("idGT") <> Ids Then
            cHT("idGT") = Ids
            txtGT.MyText = nazivi
        End If
    End Sub

    Private Sub pickNacinDelovanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNacinDelovanja.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHT("idNacinDelovanja")
        pick.imeTabele = "NacinDelovanja"
        ' Appended to the picker's query condition, so only rows with id above 0 are offered.
        pick.filterCriteria = " AND id > 0"
        pick.RefreshPodatki = AddressOf RefreshNacinDelovanjaCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtNacinDelovanja)
        pick.Width = txtNacinDelovanja.Width
        pick.Show()
    End Sub

    Private Sub RefreshNacinDelovanjaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Applied even when unchanged. Visibility and the informative volume depend on
        ' idNacinDelovanja, since modes above 1 replace column 1's volume.
        cHT("idNacinDelovanja") = Id
        txtNacinDelovanja.MyText = naziv
        HideWhenFormulas()
        InformativniIzracun()
    End Sub


#End Region

End Class
