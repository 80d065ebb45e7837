''' <summary>
''' A Windows Forms control that shows and edits one Ogrevalo object through a regulation text box
''' with a pick popup and a C1FlexGrid. On load it styles the grid, copies the object's values into
''' it, labels the rows, reads the generator power and fills the allowed-value cell from it. Grid
''' edits are written back cell by cell. The BeforeEdit and BeforeRowColChange handlers restrict
''' editing to column 2 and to column 4 outside rows 2 and 3. EditMode switches the text box, the
''' pick button and the grid on or off together.
''' </summary>
Public Class cOgrevalaOnly_3
    Implements cOgrevalaOnly_I
    Public cO As Ogrevalo
    Private pEditMode As Boolean = False
    Private pLoading As Boolean = True
    Private tipOgrevala As Short = 0
    Private mocGT As Double
    Property Ogrevalo() As Ogrevalo Implements cOgrevalaOnly_I.Ogrevalo
        Get
            Return cO
        End Get
        Set(ByVal Value As Ogrevalo)
            cO = Value
        End Set
    End Property
    Property EditMode() As Boolean Implements cOgrevalaOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' The setter applies the new state to the controls at once, so callers don't need to
            ' call setEditMode themselves.
            setEditMode()
        End Set
    End Property
    Private Sub setEditMode() Implements cOgrevalaOnly_I.setEditMode
        Me.txtRegulacija.Enabled = pEditMode
        Me.pickRegulacija.Visible = pEditMode
        Me.gridInput.Enabled = pEditMode
    End Sub

    Private Sub HideWhenFormulas() Implements cOgrevalaOnly_I.HideWhenFormulas

    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As System.Drawing.Point
        ' The text box location is relative to its parent, so it is turned into screen coordinates
        ' and then moved down by the box height. This places the popup directly below the text
        ' box.
        Dim pos As System.Drawing.Point = txt.Parent.PointToScreen(txt.Location)
        pos.Offset(0, txt.Height)
        Return pos
    End Function 'IzracunjaPozicijoZaPick

    Private Sub pickRegulacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickRegulacija.Click
        ' The pick list is filtered by heating type, so a type of 0 stops the pick before the
        ' popup opens.
        If cO("TipOgrevala") = 0 Then
            MsgBox("Najprej določite vrsto ogrevala", MsgBoxStyle.Exclamation, "Opozorilo")
            Return
        End If
        Dim pick As New pickTabela
        With pick
            .OznakaIn = cO("idRegulacijaTemp")
            .imeTabele = "RegulacijaTemperature"
            ' The filter starts with AND and is appended to the pick's own criteria. For example,
            ' type 3 gives "AND TipOgrevala = 3".
            .filterCriteria = String.Format("AND TipOgrevala = {0}", cO("TipOgrevala"))
            .RefreshPodatki = AddressOf Me.RefreshRegulacijaTempCallBackFn
            .Location = Me.IzracunjaPozicijoZaPick(Me.txtRegulacija)
            .Width = Me.txtRegulacija.Width
            .Show()
        End With 'pick
    End Sub 'pickRegulacija_Click


    ''' <summary>
    ''' The pick popup calls this with the chosen row's Id and name. The Id is stored first, so the
    ''' object can then reload the values that depend on it.
    ''' </summary>
    Private Sub RefreshRegulacijaTempCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO("idRegulacijaTemp") = Id
        txtRegulacija.MyText = naziv
        cO.PridobiVrednostiRegulacijaTemperature()
    End Sub

    Private Sub PodatkiToForm() Implements cOgrevalaOnly_I.PodatkiToForm
        If cO IsNot Nothing Then
            ' The flag is raised while the controls are filled from the object and cleared at the
            ' end.
            pLoading = True
            txtRegulacija.MyText = CStr(cO("RegulacijaTemp"))


            ' Row 0 is the header, so grid row n maps to getData(n, col). Column 4 is skipped for
            ' rows 2 and 3, matching the cells that BeforeEdit refuses.
            For row As Integer = 1 To Me.gridInput.Rows.Count - 1
                gridInput(row, 2) = Me.cO.getData(CShort(row), 2)
                If Not row = 2 AndAlso Not row = 3 Then
                    gridInput(row, 4) = Me.cO.getData(CShort(row), 4)
                End If
            Next


            HideWhenFormulas()
            tipOgrevala = cO("TipOgrevala")
            pLoading = False
        End If
    End Sub

    Private Sub InformativniIzracun() Implements cOgrevalaOnly_I.InformativniIzracun

    End Sub

    Private Sub NapolniDovoljeno() Implements cOgrevalaOnly_I.NapolniDovoljeno
        ' Row 1, column 3 shows 1.5% of the generator power. For example, mocGT 200 gives 3. It
        ' relies on mocGT, so it must run after the load handler sets it.
        gridInput(1, 3) = mocGT * 0.015
    End Sub

    Private Sub cOOnly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        formatGridCells()
        PodatkiToForm()
        NapolniVnosneObrazceGrid()
        ' This must come before NapolniDovoljeno, which reads mocGT.
        mocGT = cO.Sistem.MocGeneratorjev()
        InformativniIzracun()
        NapolniDovoljeno()
    End Sub

    Sub NapolniVnosneObrazceGrid()
        'dobiti text vseh polj
        Dim vnosi As String() = {"Nazivna moč ventilatorjev in regulatorjev [W]"}
        ' Label i goes into column 0 of row i+1. With the single label, only row 1 gets one.
        For i As Short = 0 To vnosi.Count - 1
            Me.gridInput(i + 1, 0) = vnosi(i)
        Next
    End Sub 'NapolniVnosneObrazceGrid

    Private Sub formatGridCells()
        For i As Short = 1 To Me.gridInput.Rows.Count - 1
            Me.gridInput.Rows(i).Height = 30
        Next
        Me.gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        Me.gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        Me.gridInput.SetCellStyle(1, 3, gridInput.Styles("sReadOnly"))
        Me.gridInput.SetCellStyle(1, 1, gridInput.Styles("sDimmed"))
        ' Passing -1, -1 clears the initial selection.
        Me.gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As System.Object, _
                                    ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' The same row and column that index the grid index the object, mirroring getData in
        ' PodatkiToForm.
        cO.setData(CShort(e.Row), CShort(e.Col), Me.gridInput(e.Row, e.Col))
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 is editable, plus column 4 except in rows 2 and 3. For example, cell (2,4)
        ' is cancelled and cell (1,4) is allowed.
        If e.Col <> 2 AndAlso Not (e.Col = 4 And Not e.Row = 2 And Not e.Row = 3) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' This keeps the cursor out of the header column 0, the computed column 3 and the locked
        ' cells in column 4.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 OrElse (e.NewRange.c1 = 4 AndAlso (e.NewRange.r1 = 2 Or e.NewRange.r1 = 3)) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridInput.EnabledChanged
        If Me.gridInput.Enabled Then
            ' The Normal style text turns grey when the grid is disabled, so it reads as inactive.
            Me.gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            Me.gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Public Sub LoadDataFromForm() Implements cOgrevalaOnly_I.LoadDataFromForm

    End Sub

    Public Sub NapolniPoProjektu() Implements cOgrevalaOnly_I.NapolniPoProjektu

    End Sub

    Public Function PreveriPolja() As Boolean Implements cOgrevalaOnly_I.PreveriPolja
        Return True
    End Function

End Class
