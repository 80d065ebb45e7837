' Shows and edits one GeneratorToplote object through text boxes, picker popups, a checkbox and a
' four-column grid, implementing cGTOnly_I. On load, the generator's values are copied into the
' controls. The grid then gets its row labels, its styles, a computed column 1 and a fixed column
' 3. Edits flow back into the generator: pickers report a choice through a RefreshPodatkiDelegate
' callback, while text and checkbox changes are stored only in edit mode. While the defaults
' checkbox is ticked, column 2 mirrors column 1 and is styled read-only.
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms

Public Class cGTOnly_2
    Implements BravoLor.cGTOnly_I

    ''' <summary>
    ''' The generator this control reads and writes through its indexer and its (row, col) data; it
    ''' must be set before Load, which reads it straight away.
    ''' </summary>
    Private cGT As GeneratorToplote
    Public Property Generator() As GeneratorToplote Implements BravoLor.cGTOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal value As GeneratorToplote)
            cGT = value
        End Set
    End Property

    Public Property cbPrivzete_Checked() As Boolean Implements BravoLor.cGTOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            cbPrivzete.Checked = value
        End Set
    End Property

    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Setting the property reapplies the enabled and visible states at once, so callers need not
    ''' call setEditMode too.
    ''' </summary>
    Public Property EditMode() As Boolean Implements BravoLor.cGTOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Inputs are enabled only in edit mode, and each pick button is hidden outside it, so pickers
    ''' can only be opened while editing.
    ''' </summary>
    Public Sub setEditMode() Implements BravoLor.cGTOnly_I.setEditMode
        txtPovrsinaSSE.Enabled = pEditMode

        txtVrstaSSE.Enabled = pEditMode
        pickVrstaSSE.Visible = pEditMode

        txtSmer.Enabled = pEditMode
        pickSmer.Visible = pEditMode

        txtNaklon.Enabled = pEditMode
        pickNaklon.Visible = pEditMode

        txtOgrevanjeH.Enabled = pEditMode
        pickOgrevanjeH.Visible = pEditMode

        cbPrivzete.Enabled = pEditMode

        gridInput.Enabled = pEditMode
    End Sub

    Public Sub HideWhenFormulas() Implements BravoLor.cGTOnly_I.HideWhenFormulas

    End Sub

    Public Sub LoadDataFromForm() Implements BravoLor.cGTOnly_I.LoadDataFromForm
    End Sub

    Public Sub PodatkiToForm() Implements BravoLor.cGTOnly_I.PodatkiToForm

        ' Prioriteta is forced to "S" whenever the data is shown here, assigned only when it
        ' differs.
        If cGT("Prioriteta") <> "S" Then cGT("Prioriteta") = "S"

        ' A zero area leaves the text box as it is rather than writing 0 into it.
        If cGT("povrsinaSSE") <> 0 Then txtPovrsinaSSE.MyText = cGT("povrsinaSSE")
        txtVrstaSSE.MyText = cGT("VrstaSSE")
        txtSmer.MyText = cGT("Smer")
        txtNaklon.MyText = cGT("Naklon")
        txtOgrevanjeH.MyText = cGT("VrstaOgrevanjaSSE")
        ' Setting Checked raises CheckedChanged, but that handler stores values only in edit mode.
        cbPrivzete.Checked = cGT("privzeteVrednosti")

        ' Column 2 rows 1 and 2 come from the same (row, 2) positions that AfterEdit and
        ' NapolniPoProjektu write.
        For i = 1 To 2
            gridInput(i, 2) = cGT.getData(i, 2)
        Next

    End Sub

    Public Function PreveriPolja() As Boolean Implements BravoLor.cGTOnly_I.PreveriPolja

        Return True

    End Function

    ''' <summary>
    ''' Fills the read-only column 1: row 1 is always 5, and row 2 is area × 2 + 25, e.g. area 10
    ''' gives 45.
    ''' </summary>
    Public Sub InformativniIzracun() Implements BravoLor.cGTOnly_I.InformativniIzracun
        gridInput(1, 1) = 5
        gridInput(2, 1) = cGT("povrsinaSSE") * 2 + 25
    End Sub

    ''' <summary>
    ''' Only row 1 of column 3 gets a value; row 2 of that column is styled dimmed.
    ''' </summary>
    Private Sub NapolniDovoljeno() Implements BravoLor.cGTOnly_I.NapolniDovoljeno
        gridInput(1, 3) = 5
    End Sub

    ''' <summary>
    ''' Copies column 1 into column 2 for both rows and stores each value in the generator.
    ''' </summary>
    Public Sub NapolniPoProjektu() Implements BravoLor.cGTOnly_I.NapolniPoProjektu
        gridInput(1, 2) = gridInput(1, 1)
        cGT.setData(1, 2, gridInput(1, 2))
        gridInput(2, 2) = gridInput(2, 1)
        cGT.setData(2, 2, gridInput(2, 2))
    End Sub

    ''' <summary>
    ''' Converts the box's location from its parent's client coordinates to screen coordinates, then
    ''' moves it down by the box height so a popup sits directly under the box.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point
        p = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    Private Sub pickVrstaSSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaSSE.Click
        Dim f As New pickTabela
        f.OznakaIn = cGT("idVrstaSSE")
        f.imeTabele = "VrstaSSE"
        ' Show does not wait for a choice; the chosen Id and name arrive later through this
        ' callback.
        f.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaSSECallBackFn)
        f.Location = IzracunjaPozicijoZaPick(txtVrstaSSE)
        f.Width = txtVrstaSSE.Width
        f.Show()
    End Sub

    Private Sub RefreshVrstaSSECallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Stores only a changed id, and only then calls PridobiVrednostiVrstaSSE on the generator.
        If cGT("idVrstaSSE") <> Id Then
            cGT("idVrstaSSE") = Id
            txtVrstaSSE.MyText = naziv
            cGT.PridobiVrednostiVrstaSSE()
        End If
    End Sub

    Private Sub pickSmer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSmer.Click
        Dim f As New pickSmer
        f.IdSmerIn = txtSmer.MyText
        f.Location = IzracunjaPozicijoZaPick(txtSmer)
        f.Width = txtSmer.Width
        f.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshSmerCallBackFn)
        f.Show()
    End Sub

    Private Sub RefreshSmerCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Direction is compared and stored by its name, not by the Id passed in.
        If cGT("Smer") <> naziv Then
            cGT("Smer") = naziv
            txtSmer.MyText = naziv
        End If
    End Sub

    Private Sub pickNaklon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNaklon.Click
        Dim f As New pickKot
        f.Kot = pickKot.eKot.Kot4
        ' Empty text leaves KotIn unset; otherwise the text is converted to a Byte.
        If txtNaklon.MyText <> "" Then f.KotIn = CType(txtNaklon.MyText, Byte)
        f.Location = IzracunjaPozicijoZaPick(txtNaklon)
        f.Width = txtNaklon.Width
        f.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshNaklonCallBackFn)
        f.Show()
    End Sub

    Private Sub RefreshNaklonCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Tilt is stored as the numeric Id, while the box shows the name.
        If cGT("Naklon") <> Id Then
            cGT("Naklon") = Id
            txtNaklon.MyText = naziv
        End If
    End Sub

    Private Sub pickOgrevanjeH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickOgrevanjeH.Click
        Dim f As New pickTabela
        f.OznakaIn = cGT("idVrstaOgrevanjaSSE")
        f.imeTabele = "VrstaOgrevanjaSSE"
        ' The appended filter leaves the row with Id 1 out of the offered list.
        f.filterCriteria = " AND Id <> 1"
        f.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshOgrevanjeHCallBackFn)
        f.Location = IzracunjaPozicijoZaPick(txtOgrevanjeH)
        f.Width = txtOgrevanjeH.Width
        f.Show()
    End Sub

    Private Sub RefreshOgrevanjeHCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike the other callbacks, this one stores the choice without checking for a change.
        cGT("idVrstaOgrevanjaSSE") = Id
        txtOgrevanjeH.MyText = naziv
    End Sub

    ''' <summary>
    ''' Order matters: formatGridCells reads the checkbox state that PodatkiToForm sets.
    ''' </summary>
    Private Sub cGTOnly_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PodatkiToForm()

        NapolniVnosneObrazceGrid()
        formatGridCells()

        InformativniIzracun()
        NapolniDovoljeno()
    End Sub

    Public Sub NapolniVnosneObrazceGrid()
        ' New String(1) creates two elements, one label for each data row.
        Dim VnosniObrazec() As String = New String(1) {"Delež toplotnih izgub razvodnega sistema SSE [%]", _
                                                    "Moč črpalk [W]"}

        For i As Int16 = 0 To (VnosniObrazec.Count - 1)
            gridInput(i + 1, 0) = VnosniObrazec(i)
        Next
    End Sub

    Private Sub formatGridCells()
        For i As Int16 = 1 To 2
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols.Item(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols.Item(1).Style = gridInput.Styles("sReadOnly")

        gridInput.SetCellStyle(1, 3, gridInput.Styles("sReadOnly"))

        'dimmed cells
        Dim rng As C1.Win.C1FlexGrid.CellRange

        rng = gridInput.GetCellRange(2, 3, 2, 3)
        rng.Style = gridInput.Styles("sDimmed")

        If cbPrivzete.Checked = True Then
            rng = gridInput.GetCellRange(1, 2, 2, 2)
            rng.Style = gridInput.Styles("sReadOnly")
        End If

        ' Selecting (-1, -1) clears the grid's selection after formatting.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' BeforeEdit lets only column 2 be edited, so this writes the edited value back at that
        ' same row and column.
        cGT.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 may be edited; with defaults ticked, every row other than 0 is also
        ' cancelled, which locks rows 1 and 2.
        If e.Col <> 2 Then e.Cancel = True
        If cbPrivzete.Checked = True AndAlso e.Row <> 0 Then e.Cancel = True
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' Keeps the cursor off column 0 and column 3; column 1 can still be selected, but
        ' BeforeEdit blocks editing it.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then e.Cancel = True
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled = True Then
            ' This changes the shared Normal style, so every cell that uses it turns gray while
            ' the grid is disabled.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub txtPovrsinaSSE_ValueChanged(ByVal sender As cTextBox) Handles txtPovrsinaSSE.ValueChanged
        ' Gating on edit mode keeps the load-time assignment in PodatkiToForm from writing back;
        ' an empty box stores 0.
        If pEditMode Then
            If txtPovrsinaSSE.MyText.Length > 0 Then
                cGT("povrsinaSSE") = CType(txtPovrsinaSSE.MyText, Double)
            Else
                cGT("povrsinaSSE") = 0
            End If

            InformativniIzracun()
            ' With defaults on, the recomputed column 1 is copied into column 2 and into the
            ' generator.
            If cbPrivzete.Checked Then NapolniPoProjektu()
        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        If pEditMode Then
            cGT("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Restyles column 2 rows 1 and 2; ticking also copies column 1 into them, while unticking
    ''' keeps their current values.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim rng As C1.Win.C1FlexGrid.CellRange
        rng = gridInput.GetCellRange(1, 2, 2, 2)

        If ro Then
            rng.Style = gridInput.Styles("sReadOnly")
        Else
            rng.Style = gridInput.Styles.Normal
        End If

        If ro Then
            NapolniPoProjektu()
        End If
    End Sub

End Class
