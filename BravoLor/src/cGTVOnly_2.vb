' Binds a GeneratorTV object to text boxes, pick pop-ups, a default-values checkbox and a
' C1FlexGrid. On load, stored values go into the controls and the grid rows get labels and styles.
' Grid column 1 is then filled with computed values and column 3 with a fixed value. Edits flow
' back into the generator: pick callbacks write ids or names, grid edits in column 2 go through
' setData, and surface changes recompute column 1. Text-box and checkbox changes reach the
' generator only while EditMode is true; checking the box locks column 2 and copies column 1 into
' it.
Imports BravoLor.GeneratorTV
Imports C1.Win.C1FlexGrid

Public Class cGTVOnly_2
    Implements cGTVOnly_I

    ''' <summary>
    ''' Shared by every handler; it must be assigned through Generator before Load runs, because
    ''' PodatkiToForm reads from it.
    ''' </summary>
    Private cGT As GeneratorTV
    ''' <summary>
    ''' Starts false, so the changed-value handlers ignore control values set while the form is
    ''' being filled.
    ''' </summary>
    Private pEditMode As Boolean = False
    Public Property Generator() As GeneratorTV Implements cGTVOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal value As GeneratorTV)
            cGT = value
        End Set
    End Property

    Public Property cbPrivzete_Checked() As Boolean Implements cGTVOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            cbPrivzete.Checked = value
        End Set
    End Property
    Public Property EditMode() As Boolean Implements cGTVOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' Applies the new mode to the controls at once, so callers need not call setEditMode
            ' themselves.
            setEditMode()
        End Set
    End Property
    ''' <summary>
    ''' Outside edit mode the pick buttons are hidden, so no pop-up can change the generator.
    ''' </summary>
    Public Sub setEditMode() Implements cGTVOnly_I.setEditMode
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

    Public Sub HideWhenFormulas() Implements cGTVOnly_I.HideWhenFormulas

    End Sub

    Public Sub LoadDataFromForm() Implements cGTVOnly_I.LoadDataFromForm

    End Sub
    Public Sub PodatkiToForm() Implements cGTVOnly_I.PodatkiToForm
        ' Displaying the data writes to the generator, forcing the priority key to "S".
        If cGT("prioriteta") <> "S" Then cGT("prioriteta") = "S"
        ' A zero surface leaves the text box as it is instead of showing "0".
        If cGT("povrsinaSSE") <> 0 Then txtPovrsinaSSE.MyText = CStr(cGT("povrsinaSSE"))
        txtVrstaSSE.MyText = CStr(cGT("VrstaSSE"))
        txtSmer.MyText = CStr(cGT("Smer"))
        txtNaklon.MyText = CStr(cGT("Naklon"))
        txtOgrevanjeH.MyText = CStr(cGT("VrstaOgrevanjaSSE"))
        cbPrivzete.Checked = CBool(cGT("privzeteVrednosti"))

        'napolni vnosne obrazce
        Dim i As Integer
        ' Only column 2 of rows 1 and 2 comes from the generator; columns 1 and 3 are computed by
        ' InformativniIzracun and NapolniDovoljeno.
        For i = 1 To 2
            gridInput(i, 2) = cGT.getData(i, 2)
        Next

    End Sub
    Public Function PreveriPolja() As Boolean Implements cGTVOnly_I.PreveriPolja
        Return True
    End Function
    Public Sub InformativniIzracun() Implements cGTVOnly_I.InformativniIzracun

        ' Row 1 is the constant 5 and row 2 is surface times 2 plus 25, so a surface of 10 gives
        ' 45; these cells are not stored.
        gridInput(1, 1) = 5
        gridInput(2, 1) = cGT("povrsinaSSE") * 2 + 25

    End Sub
    Private Sub NapolniDovoljeno() Implements cGTVOnly_I.NapolniDovoljeno
        ' Only row 1 of column 3 gets a value; row 2 stays empty and is styled dimmed in
        ' formatGridCells.
        gridInput(1, 3) = 5
    End Sub
    Public Sub NapolniPoProjektu() Implements cGTVOnly_I.NapolniPoProjektu
        ' Copies the computed column 1 into column 2 and stores both rows in the generator, which
        ' is how default values are applied.
        gridInput(1, 2) = gridInput(1, 1)
        cGT.setData(1, 2, gridInput(1, 2))
        gridInput(2, 2) = gridInput(2, 1)
        cGT.setData(2, 2, gridInput(2, 2))
    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point

        Dim p As Point
        ' Converts the box position to screen coordinates and moves it down by the box height, so
        ' the pop-up opens just under the field.
        p = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)

        Return p

    End Function

#Region "pick funkcije"
    Private Sub pickVrstaSSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaSSE.Click
        Dim pickObrazec As pickTabela
        '!!! Klic pick obrazca
        pickObrazec = New pickTabela
        pickObrazec.OznakaIn = CStr(cGT("idVrstaSSE"))
        pickObrazec.imeTabele = "VrstaSSE"
        pickObrazec.RefreshPodatki = AddressOf RefreshVrstaSSECallBackFn
        pickObrazec.Location = IzracunjaPozicijoZaPick(txtVrstaSSE)
        pickObrazec.Width = txtVrstaSSE.Width
        pickObrazec.Show()
    End Sub
    Private Sub RefreshVrstaSSECallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Only a changed id updates the text and calls PridobiVrednostiVrstaSSE; picking the same
        ' entry again does nothing.
        If cGT("idVrstaSSE") <> Id Then
            cGT("idVrstaSSE") = Id
            txtVrstaSSE.MyText = naziv
            cGT.PridobiVrednostiVrstaSSE()
        End If
    End Sub

    Private Sub pickSmer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSmer.Click
        Dim pickObrazec As pickSmer
        '!!! Klic pick obrazca
        pickObrazec = New pickSmer()
        ' The current text is passed as the starting selection.
        pickObrazec.IdSmerIn = txtSmer.MyText
        pickObrazec.Location = IzracunjaPozicijoZaPick(txtSmer)
        pickObrazec.Width = txtSmer.Width
        pickObrazec.RefreshPodatki = AddressOf RefreshSmerCallBackFn
        pickObrazec.Show()
    End Sub
    Private Sub RefreshSmerCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Direction is stored by its name; the Id argument is not used.
        If cGT("Smer") <> naziv Then
            cGT("Smer") = naziv
            txtSmer.MyText = naziv
        End If
    End Sub

    Private Sub pickNaklon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNaklon.Click
        Dim pickObrazec As pickKot
        '!!! Klic pick obrazca
        pickObrazec = New pickKot
        pickObrazec.Kot = pickKot.eKot.Kot4
        ' Empty text leaves KotIn unset; CByte throws on text that is not a whole number from 0 to
        ' 255.
        If txtNaklon.MyText <> "" Then pickObrazec.KotIn = CByte(txtNaklon.MyText)
        pickObrazec.Location = IzracunjaPozicijoZaPick(txtNaklon)
        pickObrazec.Width = txtNaklon.Width
        pickObrazec.RefreshPodatki = AddressOf RefreshNaklonCallBackFn
        pickObrazec.Show()
    End Sub
    Private Sub RefreshNaklonCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Tilt is stored as the numeric Id, while the box shows the name.
        If cGT("Naklon") <> Id Then
            cGT("Naklon") = Id
            txtNaklon.MyText = naziv
        End If
    End Sub

    Private Sub pickOgrevanjeH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickOgrevanjeH.Click
        Dim pickObrazec As pickTabela
        '!!! Klic pick obrazca
        pickObrazec = New pickTabela
        pickObrazec.OznakaIn = CStr(cGT("idVrstaOgrevanjaSSE"))
        pickObrazec.imeTabele = "VrstaOgrevanjaSSE"
        pickObrazec.RefreshPodatki = AddressOf RefreshOgrevanjeHCallBackFn
        pickObrazec.Location = IzracunjaPozicijoZaPick(txtOgrevanjeH)
        pickObrazec.Width = txtOgrevanjeH.Width
        pickObrazec.Show()
    End Sub
    Private Sub RefreshOgrevanjeHCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike the other callbacks, this one writes even when the same entry is picked again.
        cGT("idVrstaOgrevanjaSSE") = Id
        txtOgrevanjeH.MyText = naziv
    End Sub

#End Region

    Private Sub cGTVOnly_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PodatkiToForm must run first, so cbPrivzete.Checked is set before formatGridCells reads
        ' it to choose the column 2 style.
        PodatkiToForm()
        NapolniVnosneObrazceGrid()
        formatGridCells()

        InformativniIzracun()
        NapolniDovoljeno()
    End Sub
    Sub NapolniVnosneObrazceGrid()

        ' Labels for rows 1 and 2, written into header column 0.
        Dim f() As String = {"Delež toplotnih izgub razvodnega sistema SSE [%]", "Moč črpalk [W]"}

        For i As Int16 = 0 To f.Count - 1
            gridInput(i + 1, 0) = f(i)
        Next
    End Sub
    Private Sub formatGridCells()
        Dim crR As C1.Win.C1FlexGrid.CellRange

        For i As Int16 = 1 To 2
            gridInput.Rows(i).Height = 30
        Next i

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        ' In column 3, row 1 is read-only and row 2 is dimmed because it has no value.
        gridInput.SetCellStyle(1, 3, gridInput.Styles("sReadOnly"))
        crR = gridInput.GetCellRange(2, 3, 2, 3)
        crR.Style = gridInput.Styles("sDimmed")

        If cbPrivzete.Checked Then
            crR = gridInput.GetCellRange(1, 2, 2, 2)
            crR.Style = gridInput.Styles("sReadOnly")
        End If

        ' Clears the selection so no cell looks active when the form opens.
        gridInput.Select(-1, -1, True)
    End Sub
    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Whatever edit BeforeEdit lets through is stored under the same row and column in the
        ' generator.
        cGT.setData(e.Row, e.Col, gridInput(e.Row, e.Col))


    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 is editable; with the checkbox on, every row except header row 0 is
        ' cancelled, so both data rows are locked.
        If e.Col <> 2 Then
            e.Cancel = True
        Else
            If cbPrivzete.Checked Then
                If e.Row <> 0 Then
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        'onemogocimo spremembo celice
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' Changes the shared Normal style, so every cell using it changes colour.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub txtPovrsinaSSE_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtPovrsinaSSE.ValueChanged
        If pEditMode Then
            ' Empty text counts as a zero surface; CDbl throws on text that is not numeric.
            If txtPovrsinaSSE.MyText = "" Then
                cGT("povrsinaSSE") = 0
            Else
                cGT("povrsinaSSE") = CDbl(txtPovrsinaSSE.MyText)
            End If

            ' Column 1 depends on the surface, so it is recomputed; column 2 is copied again only
            ' while defaults are on.
            InformativniIzracun()
            If cbPrivzete.Checked Then NapolniPoProjektu()

        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        If pEditMode Then
            ' Outside edit mode the generator flag and the grid style are left unchanged.
            cGT("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim crR As CellRange
        crR = gridInput.GetCellRange(1, 2, 2, 2)
        If ro Then
            crR.Style = gridInput.Styles("sReadOnly")
        Else
            crR.Style = gridInput.Styles.Normal
        End If

        ' Turning defaults on overwrites column 2 with the computed values; turning them off keeps
        ' those values but makes the cells editable again.
        If ro Then
            NapolniPoProjektu()
        End If

    End Sub

End Class
