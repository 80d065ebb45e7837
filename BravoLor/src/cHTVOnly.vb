' Edits one cHT record on a form with a name field, two picker fields, a checkbox and a small
' grid. In the grid, column 2 holds the user's values, column 1 holds a computed informative value
' for row 2, and columns 0 and 3 are labels and dimmed cells. Edits flow from the grid and the
' pickers into cHT, and then back into the computed cell. When cbPrivzete is checked, that
' computed value is copied into row 2, column 2, and the cell is locked. On load, the computed
' value comes first, then the record fields, then the styles that depend on the checkbox, then the
' row labels.
Option Strict Off

Imports C1.Win.C1FlexGrid

Public Class cHTVOnly
    Public cHT As HranilnikToploteTV
    Dim pEditMode As Boolean = False
    Dim pLoading As Boolean = True

    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' The setter reapplies control states right away, so EditMode can be toggled at any
            ' time after the controls exist.
            setEditMode()
        End Set
    End Property


#Region "Transakcije"
    ''' <summary>
    ''' Validates first, so nothing is written to cHT when the name is empty; a failed save reports
    ''' the exception and returns False instead of throwing.
    ''' </summary>
    Public Function shrani() As Boolean
        If PreveriPolja() = False Then Return False
        cHT.Item("naziv") = txtNaziv.MyText
        Try
            cHT.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function


    Public Function PreveriPolja() As Boolean
        If txtNaziv.MyText = "" Then MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka") : Return False

        Return True
    End Function

#End Region

    Private Sub setEditMode()
        txtNaziv.Enabled = pEditMode

        txtNamestitev.Enabled = pEditMode
        pickNamestitev.Visible = pEditMode

        txtGT.Enabled = pEditMode
        pickGT.Visible = pEditMode

        cbPrivzete.Enabled = pEditMode

        gridInput.Enabled = pEditMode
    End Sub

    Private Sub HideWhenFormulas()
    End Sub

#Region "Namestitev picker"
    ''' <summary>
    ''' Gives the screen point just below the textbox, so the picker window opens directly under the
    ''' field it fills.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    Private Sub pickNamestitev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim F As New pickTabela()
        F.OznakaIn = CStr(cHT.Item("idNamestitev"))
        F.imeTabele = "NamestitevGT"
        ' The picker reports its choice through this callback as an id and a display name.
        F.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn
        F.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        F.Width = txtNamestitev.Width
        F.Show()
    End Sub

    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Only a different id updates the record and its text, so picking the current entry again
        ' changes nothing.
        If cHT.Item("idNamestitev") <> Id Then
            cHT.Item("idNamestitev") = Id
            txtNamestitev.MyText = naziv

            cHT.PridobiVrednostiNamestitevHT()

        End If
    End Sub

#End Region

    Private Sub PodatkiToForm()
        ' When no record is assigned, the form is left blank.
        If cHT Is Nothing Then Exit Sub
        pLoading = True

        txtNaziv.MyText = cHT.Item("naziv")
        txtNamestitev.MyText = cHT.Item("Namestitev")
        txtGT.MyText = cHT.Item("NazivGTV")


        cbPrivzete.Checked = cHT.Item("privzeteVrednosti")

        ' Copies only the editable column (column 2) for rows 1 and 2; column 1 is filled by
        ' InformativniIzracun.
        For i As Integer = 1 To 2
            gridInput(i, 2) = cHT.getData(i, 2)
        Next

        pLoading = False
    End Sub


    Private Sub InformativniIzracun()
        ' A zero value in volAku skips the loss calculation and shows 0 in row 2, column 1.
        If cHT.Item("volAku") = 0 Then
            gridInput(2, 1) = 0
        Else
            gridInput(2, 1) = cHT.InformativneIzgubeHranilnka()
        End If
    End Sub

    Private Sub NapolniPoProjektu()
        ' Mirrors the computed cell into the user cell and also stores it in cHT, so the record
        ' matches what is shown.
        gridInput(2, 2) = gridInput(2, 1)
        cHT.setData(2, 2, gridInput(2, 2))

    End Sub


    Private Sub cGTOnly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before formatGridCells, because that method reads cbPrivzete, which
        ' PodatkiToForm sets.
        InformativniIzracun()
        PodatkiToForm()

        formatGridCells()
        NapolniVnosneObrazceGrid()
    End Sub

#Region "Grid"

    Public Sub NapolniVnosneObrazceGrid()
        Dim ar() As String = New String() {"Nazivna prostornina hranilnika toplote [l]", _
                                           "Dnevne toplotne izgube hranilnika toplote [kWh/d]"}
        ' Row i of the grid receives label ar(i-1), so labels fill rows 1 and 2 of column 0.
        Dim s As Int16
        For s = 0 To ar.Count - 1
            gridInput.Item(s + 1, 0) = ar(s)
        Next

    End Sub

    Private Sub formatGridCells()
        For r As Int16 = 1 To 2
            gridInput.Rows(r).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")

        Dim cr As CellRange

        'ReadOnly
        cr = gridInput.GetCellRange(1, 3, 2, 3)
        cr.Style = gridInput.Styles("sDimmed")

        ' Locks the row 2 user cell at load time when default values are active; afterwards
        ' PoProjektuReadOnly keeps that style in step with the checkbox.
        If cbPrivzete.Checked Then
            cr = gridInput.GetCellRange(2, 2, 2, 2)
            cr.Style = gridInput.Styles("sReadOnly")
        End If

        gridInput.Select(-1, -1, True)

    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        cHT.setData(e.Row, e.Col, gridInput(e.Row, e.Col))

        ' Only an edit to row 1, column 2 affects the computed value; in that case the dependent
        ' row 2 cell is refreshed as well.
        If e.Row = 1 AndAlso e.Col = 2 Then
            InformativniIzracun()
            If cbPrivzete.Checked Then NapolniPoProjektu()
        End If
    End Sub
    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 is editable. When cbPrivzete is checked, only row 1 stays editable; for
        ' example, an edit at (2,2) is cancelled.
        If e.Col <> 2 Then e.Cancel = True : Exit Sub
        If cbPrivzete.Checked AndAlso e.Row <> 1 Then e.Cancel = True
    End Sub
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        With e.NewRange
            ' Keeps the cursor off the label and dimmed columns by rejecting any selection that
            ' starts in column 0 or 3.
            If .c1 = 0 OrElse .c1 = 3 Then e.Cancel = True
        End With
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled = True Then
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Changes made while not in edit mode, including those set by PodatkiToForm while EditMode
        ' is still False, are not written back to the record.
        If Not pEditMode Then Return
        cHT.Item("privzeteVrednosti") = cbPrivzete.Checked

        PoProjektuReadOnly(cbPrivzete.Checked)
    End Sub

    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As CellRange
        cr = gridInput.GetCellRange(2, 2, 2, 2)
        If ro Then
            cr.Style = gridInput.Styles("sReadOnly")
        Else
            cr.Style = gridInput.Styles.Normal
        End If

        ' Turning the lock on immediately overwrites the user value with the computed one; turning
        ' it off leaves the current value as it is.
        If ro Then NapolniPoProjektu()
    End Sub

#End Region

#Region "Pick: Generator"
    Private Sub pickGT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickGT.Click
        ' A fresh generator list is fetched for the record's Sistem each time the picker is
        ' opened.
        Dim GTS As New GeneratorjiTV(cHT.Sistem)
        GTS.Pridobi()


        Dim F As New pickMultiNew()
        F.IdsIn = CStr(cHT.Item("idGTV"))
        F.TableSource = GTS
        F.RefreshPodatki = AddressOf RefreshGTSCallBackFn
        F.Location = IzracunjaPozicijoZaPick(txtGT)
        F.Width = txtGT.Width
        F.Show()
    End Sub

    Private Sub RefreshGTSCallBackFn(ByVal Ids As String, ByVal nazivi As String)
        ' The ids are compared as one string, so choosing the same set in a different order still
        ' counts as a change.
        If cHT.Item("idGTV") <> Ids Then
            cHT.Item("idGTV") = Ids
            txtGT.MyText = nazivi

            InformativniIzracun()
            If cbPrivzete.Checked Then NapolniPoProjektu()
        End If
    End Sub

#End Region

End Class
