' Stand-in for the ComponentOne C1FlexGrid grid control, written from the program's calls. It is a
' DataGridView in virtual mode over a model of its own: rows and columns whose indices include the
' fixed rows (row 0 holds the captions), drawn by the stand-in itself (C1FlexGrid.Paint.vb). The
' fixed rows are drawn in the view's column-header band, so they stay put when the rows scroll.
Imports System.ComponentModel
Imports System.Globalization
Imports GridRow = C1.Win.C1FlexGrid.Row

Public Class C1FlexGrid
    Inherits DataGridView

    Friend pRows As New List(Of GridRow)
    Friend pCols As New List(Of Column)
    Private ReadOnly pRowColl As RowCollection
    Private ReadOnly pColColl As ColumnCollection
    Private ReadOnly pStyles As CellStyleCollection
    Private ReadOnly pTree As GridTree

    ' The cursor (Row, Col) and the other end of the selection (RowSel, ColSel); -1 = none.
    Private pRow As Integer = -1
    Private pCol As Integer = -1
    Private pRowSel As Integer = -1
    Private pColSel As Integer = -1
    ' True while the bound table, emptied to be refilled, has not yet given the cursor row back.
    Private pRefill As Boolean

    Private pSource As Object
    Private pView As DataView
    Private pSortCol As Integer = -1
    Private pSortDesc As Boolean

    ' >0 while the stand-in itself changes the view; True while a key or click is handled.
    Private pSyncing As Integer
    Private pUserMove As Boolean
    Private pEditPushed As Boolean
    Private pRedraw As Boolean = True
    Private pMousePos As Point
    Private pMouseIn As Boolean
    Private pMouseCell As New Point(-1, -1)

    Private pColumnInfo As String
    Private pStyleInfo As String
    Private pAllowEditing As Boolean = True
    Private pAllowSorting As AllowSortingEnum = CType(1, AllowSortingEnum)
    Private pAllowResizing As AllowResizingEnum = CType(1, AllowResizingEnum)
    Private pBorderStyle As Util.BaseControls.BorderStyleEnum = Util.BaseControls.BorderStyleEnum.Fixed3D
    Private pExtendLastCol As Boolean

    Public Event BeforeRowColChange(ByVal sender As Object, ByVal e As RangeEventArgs)
    Public Event AfterSelChange(ByVal sender As Object, ByVal e As RangeEventArgs)
    Public Event BeforeEdit(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event AfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event AfterSort(ByVal sender As Object, ByVal e As SortColEventArgs)
    Public Event MouseEnterCell(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event MouseLeaveCell(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event BeforeMouseDown(ByVal sender As Object, ByVal e As BeforeMouseDownEventArgs)

    Public Sub New()
        pRowColl = New RowCollection(Me)
        pColColl = New ColumnCollection(Me)
        pStyles = New CellStyleCollection(Me)
        pTree = New GridTree(Me)
        VirtualMode = True
        AutoGenerateColumns = False
        AllowUserToAddRows = False
        AllowUserToDeleteRows = False
        AllowUserToResizeRows = False
        RowHeadersVisible = False
        MultiSelect = False
        ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        MyBase.SelectionMode = DataGridViewSelectionMode.CellSelect
        EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        ShowCellToolTips = False
        BackColor = SystemColors.Window
        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        AddHandler VerticalScrollBar.VisibleChanged, Sub() FitLastCol()
        ' C1's scrollbars leave the focus on the grid (the pickers close on the grid's LostFocus)
        For Each sb As ScrollBar In {HorizontalScrollBar, VerticalScrollBar}
            GetType(Control).GetMethod("SetStyle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sb, {ControlStyles.Selectable, False})
        Next
        ' A new grid has 50 rows and 10 columns, one of each fixed, until the designer's settings
        ' replace them (designers write only the counts that differ; cMEI writes to row 1, column 6
        ' of a grid whose ColumnInfo comes later).
        pColColl.pFixed = 1
        SetColCount(10)
        SetRowCount(50)
    End Sub

#Region "Settings the designers make"
    Public Property AllowDragging As AllowDraggingEnum
    Public Property AutoSearch As AutoSearchEnum
    Public Property FocusRect As FocusRectEnum = CType(1, FocusRectEnum)
    Public Property HighLight As HighLightEnum = CType(1, HighLightEnum)
    Public Property KeyActionEnter As KeyActionEnum = CType(1, KeyActionEnum)
    Public Property ShowButtons As ShowButtonsEnum
    Public Property ShowCursor As Boolean
    Public Property ShowSortPosition As ShowSortPositionEnum = CType(1, ShowSortPositionEnum)
    Public Property DrawMode As DrawModeEnum
    Public Property EditOptions As EditFlags
    Public Property SetupEditorControl As Boolean
    Public Property AllowMerging As AllowMergingEnum
    Public Property AllowMergingFixed As AllowMergingEnum

    Public Shadows Property SelectionMode() As SelectionModeEnum = SelectionModeEnum.Cell

    Public Property AllowEditing() As Boolean
        Get
            Return pAllowEditing
        End Get
        Set(ByVal value As Boolean)
            pAllowEditing = value
            [ReadOnly] = Not value
        End Set
    End Property

    Public Property AllowSorting() As AllowSortingEnum
        Get
            Return pAllowSorting
        End Get
        Set(ByVal value As AllowSortingEnum)
            pAllowSorting = value
        End Set
    End Property

    Public Property AllowResizing() As AllowResizingEnum
        Get
            Return pAllowResizing
        End Get
        Set(ByVal value As AllowResizingEnum)
            pAllowResizing = value
            AllowUserToResizeColumns = value <> AllowResizingEnum.None
        End Set
    End Property

    Public Shadows Property BorderStyle() As Util.BaseControls.BorderStyleEnum
        Get
            Return pBorderStyle
        End Get
        Set(ByVal value As Util.BaseControls.BorderStyleEnum)
            pBorderStyle = value
            MyBase.BorderStyle = CType(CInt(value), System.Windows.Forms.BorderStyle)
        End Set
    End Property

    ''' <summary>The last visible column fills the width left over.</summary>
    Public Property ExtendLastCol() As Boolean
        Get
            Return pExtendLastCol
        End Get
        Set(ByVal value As Boolean)
            pExtendLastCol = value
            ApplyColumns()
        End Set
    End Property

    ''' <summary>False stops repainting during bulk changes; True repaints.</summary>
    Public Property Redraw() As Boolean
        Get
            Return pRedraw
        End Get
        Set(ByVal value As Boolean)
            pRedraw = value
            If value Then Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' "count,fixed,0,0,0,defaultWidth,Columns:" then per column "i{Width:n;Name:"x";Caption:"y";
    ''' Style:"...";StyleFixed:"...";DataType:System.Double;Format:N2;AllowEditing:False;
    ''' Visible:False;TextAlign:CenterCenter;}" separated by tabs. Nothing or "" changes nothing.
    ''' </summary>
    Public Property ColumnInfo() As String
        Get
            Return pColumnInfo
        End Get
        Set(ByVal value As String)
            pColumnInfo = value
            If String.IsNullOrEmpty(value) Then Return
            Dim at As Integer = value.IndexOf("Columns:", StringComparison.Ordinal)
            Dim head() As String = If(at < 0, value, value.Substring(0, at)).Split(","c)
            Dim n As Integer
            pColColl.pFixed = If(head.Length > 1 AndAlso Integer.TryParse(head(1), n), n, 0)
            If head.Length > 5 AndAlso Integer.TryParse(head(5), n) Then pColColl.pDefaultSize = n
            pCols = New List(Of Column)
            SetColCount(If(Integer.TryParse(head(0), n), n, 0))
            If at < 0 Then Return
            Dim rest As String = value.Substring(at + 8)
            Dim i As Integer = 0
            While i < rest.Length
                Dim open As Integer = rest.IndexOf("{"c, i)
                If open < 0 Then Exit While
                Dim close As Integer = open + 1
                Dim quoted As Boolean = False
                While close < rest.Length AndAlso (quoted OrElse rest(close) <> "}"c)
                    If rest(close) = """"c Then quoted = Not quoted
                    close += 1
                End While
                Dim idx As Integer = CInt(rest.Substring(i, open - i).Trim(ChrW(9), " "c, ChrW(13), ChrW(10)))
                Dim col As Column = pColColl(idx)
                For Each kv As KeyValuePair(Of String, String) In Pairs(rest.Substring(open + 1, close - open - 1))
                    Select Case kv.Key.ToLowerInvariant()
                        Case "width" : col.pWidth = CInt(kv.Value)
                        Case "name" : col.pName = kv.Value
                        Case "caption" : col.pCaption = kv.Value
                        Case "style"
                            col.pStyle = New CellStyle(Me, Nothing)
                            ApplyStyle(col.pStyle, kv.Value)
                        Case "stylefixed"
                            col.pStyleFixed = New CellStyle(Me, Nothing)
                            ApplyStyle(col.pStyleFixed, kv.Value)
                        Case "datatype" : col.pOwn.pDataType = ParseType(kv.Value)
                        Case "format" : col.pOwn.pFormat = kv.Value
                        Case "textalign" : col.pOwn.pAlign = ParseEnum(Of TextAlignEnum)(kv.Value)
                        Case "allowediting" : col.pAllowEditing = CBool(kv.Value)
                        Case "visible" : col.pVisible = CBool(kv.Value)
                    End Select
                Next
                i = close + 1
            End While
            ApplyColumns()
        End Set
    End Property

    ''' <summary>Named styles "Name{Key:Value;...}" separated by tabs or line breaks.</summary>
    Public Property StyleInfo() As String
        Get
            Return pStyleInfo
        End Get
        Set(ByVal value As String)
            pStyleInfo = value
            If String.IsNullOrEmpty(value) Then Return
            For Each entry As String In value.Split(New Char() {ChrW(9), ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                Dim open As Integer = entry.IndexOf("{"c)
                Dim close As Integer = entry.LastIndexOf("}"c)
                If open <= 0 OrElse close < open Then Continue For
                ApplyStyle(pStyles.Add(entry.Substring(0, open).Trim()), entry.Substring(open + 1, close - open - 1))
            Next
            Dim empty As CellStyle = pStyles.Find("EmptyArea")
            If empty IsNot Nothing AndAlso empty.pBack.HasValue Then BackgroundColor = empty.pBack.Value
            Repaint()
        End Set
    End Property
#End Region

#Region "Rows, columns, cells"
    Public Shadows ReadOnly Property Rows() As RowCollection
        Get
            Return pRowColl
        End Get
    End Property

    Public ReadOnly Property Cols() As ColumnCollection
        Get
            Return pColColl
        End Get
    End Property

    Public ReadOnly Property Styles() As CellStyleCollection
        Get
            Return pStyles
        End Get
    End Property

    Public ReadOnly Property Tree() As GridTree
        Get
            Return pTree
        End Get
    End Property

    ''' <summary>
    ''' A cell's value; Nothing when never set. Writing past the last column adds columns; a data
    ''' cell of a bound grid is its DataRow's field.
    ''' </summary>
    Default Public Shadows Property Item(ByVal row As Integer, ByVal col As Integer) As Object
        Get
            Return pRows(row).GetValue(col)
        End Get
        Set(ByVal value As Object)
            If col >= pCols.Count Then SetColCount(col + 1)
            pRows(row).SetValue(col, value)
        End Set
    End Property

    Friend Function ColIndex(ByVal name As String) As Integer
        Dim i As Integer = pCols.FindIndex(Function(c) String.Equals(c.pName, name, StringComparison.OrdinalIgnoreCase))
        If i < 0 Then Throw New ArgumentException("No column named " & name)
        Return i
    End Function

    Friend Sub SetRowCount(ByVal n As Integer)
        While pRows.Count < n
            pRows.Add(New GridRow(Me))
        End While
        If pRows.Count > n Then pRows.RemoveRange(n, pRows.Count - n)
        SyncRows()
        ClampCursor()
    End Sub

    Friend Sub SetColCount(ByVal n As Integer)
        While pCols.Count < n
            pCols.Add(New Column(Me))
        End While
        If pCols.Count > n Then pCols.RemoveRange(n, pCols.Count - n)
        ApplyColumns()
    End Sub

    Private Sub Renumber()
        For i As Integer = 0 To pRows.Count - 1
            pRows(i).pIndex = i
        Next
        For i As Integer = 0 To pCols.Count - 1
            pCols(i).pIndex = i
        Next
    End Sub

    Friend Sub Repaint()
        If pRedraw Then Invalidate()
    End Sub
#End Region

#Region "The view: one view row per scrollable row, the fixed rows in the header band"
    Private ReadOnly Property FixedRows() As Integer
        Get
            Return Math.Min(pRowColl.pFixed, pRows.Count)
        End Get
    End Property

    Friend Function RowHeight(ByVal r As GridRow) As Integer
        Dim h As Integer = If(r.pHeight >= 0, r.pHeight, pRowColl.pDefaultSize)
        If pRowColl.pMinSize > 0 Then h = Math.Max(h, pRowColl.pMinSize)
        If pRowColl.pMaxSize > 0 Then h = Math.Min(h, pRowColl.pMaxSize)
        Return Math.Max(h, 2)
    End Function

    Friend Function ColWidth(ByVal c As Column) As Integer
        Return Math.Max(If(c.pWidth >= 0, c.pWidth, pColColl.pDefaultSize), 2)
    End Function

    Friend Sub SyncRows()
        Renumber()
        Dim n As Integer = If(MyBase.Columns.Count = 0, 0, pRows.Count - FixedRows)
        pSyncing += 1
        Try
            If MyBase.RowCount <> n Then MyBase.RowCount = n
            For i As Integer = 0 To n - 1
                ApplyViewRow(pRows(i + FixedRows), i)
            Next
            ApplyHeader()
        Finally
            pSyncing -= 1
        End Try
        Repaint()
    End Sub

    Friend Sub ApplyRow(ByVal r As GridRow)
        pSyncing += 1
        Try
            If r.pIndex < FixedRows Then
                ApplyHeader()
            ElseIf r.pIndex - FixedRows < MyBase.RowCount Then
                ApplyViewRow(r, r.pIndex - FixedRows)
            End If
        Finally
            pSyncing -= 1
        End Try
        Repaint()
    End Sub

    Private Sub ApplyViewRow(ByVal r As GridRow, ByVal i As Integer)
        Dim vr As DataGridViewRow = MyBase.Rows(i)
        Dim h As Integer = RowHeight(r)
        If vr.MinimumHeight > h Then vr.MinimumHeight = 2
        If vr.Height <> h Then vr.Height = h
        Dim vis As Boolean = r.pVisible AndAlso Not r.pTreeHidden
        If vr.Visible <> vis Then vr.Visible = vis
    End Sub

    Private Function HeaderHeight() As Integer
        Dim h As Integer = 0
        For i As Integer = 0 To FixedRows - 1
            If pRows(i).pVisible Then h += RowHeight(pRows(i))
        Next
        Return h
    End Function

    Private Sub ApplyHeader()
        Dim h As Integer = HeaderHeight()
        If h > 0 Then
            If Not ColumnHeadersVisible Then ColumnHeadersVisible = True
            If ColumnHeadersHeight <> Math.Max(h, 4) Then ColumnHeadersHeight = Math.Max(h, 4)
        ElseIf ColumnHeadersVisible Then
            ColumnHeadersVisible = False
        End If
    End Sub

    ''' <summary>One view column per grid column, with the grid column's width and visibility.</summary>
    Friend Sub ApplyColumns()
        Renumber()
        Dim vc As DataGridViewColumnCollection = MyBase.Columns
        Dim hadNone As Boolean = vc.Count = 0
        pSyncing += 1
        Try
            While vc.Count < pCols.Count
                Dim c As New DataGridViewTextBoxColumn
                c.SortMode = DataGridViewColumnSortMode.NotSortable
                c.MinimumWidth = 2
                vc.Add(c)
            End While
            While vc.Count > pCols.Count
                vc.RemoveAt(vc.Count - 1)
            End While
            For i As Integer = 0 To pCols.Count - 1
                If vc(i).Visible <> pCols(i).pVisible Then vc(i).Visible = pCols(i).pVisible
                If vc(i).Width <> ColWidth(pCols(i)) Then vc(i).Width = ColWidth(pCols(i))
            Next
            FitLastCol()
        Finally
            pSyncing -= 1
        End Try
        If hadNone OrElse pCols.Count = 0 OrElse MyBase.RowCount <> pRows.Count - FixedRows Then SyncRows() Else Repaint()
    End Sub

    Private ReadOnly Property BorderWidth() As Integer
        Get
            Return CInt(pBorderStyle)
        End Get
    End Property

    Private Sub FitLastCol()
        If Not pExtendLastCol Then Return
        Dim vc As DataGridViewColumnCollection = MyBase.Columns
        Dim last As Integer = -1
        Dim sum As Integer = 0
        For i As Integer = 0 To vc.Count - 1
            If vc(i).Visible Then
                If last >= 0 Then sum += ColWidth(pCols(last))
                last = i
            End If
        Next
        If last < 0 Then Return
        Dim avail As Integer = ClientSize.Width - 2 * BorderWidth - If(VerticalScrollBar.Visible, VerticalScrollBar.Width, 0)
        Dim w As Integer = Math.Max(ColWidth(pCols(last)), avail - sum)
        pSyncing += 1
        If vc(last).Width <> w Then vc(last).Width = w
        pSyncing -= 1
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        FitLastCol()
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
        MyBase.OnColumnWidthChanged(e)
        ' a width the user dragged
        If pSyncing = 0 AndAlso e.Column.Index < pCols.Count Then pCols(e.Column.Index).pWidth = e.Column.Width
    End Sub

    ''' <summary>The area below the rows keeps the EmptyArea style's colour: a Transparent BackColor
    ''' (raised again when the parent's colour changes) would leave the rows of a longer former list
    ''' standing there.</summary>
    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        Dim empty As CellStyle = pStyles.Find("EmptyArea")
        BackgroundColor = If(empty IsNot Nothing AndAlso empty.pBack.HasValue, empty.pBack.Value, BackColor)
    End Sub

    ''' <summary>The top of the header band (inside the border).</summary>
    Private ReadOnly Property HeaderTop() As Integer
        Get
            Return BorderWidth
        End Get
    End Property

    Friend Function RowBottom(ByVal r As Integer) As Integer
        Dim y As Integer = HeaderTop
        If r < FixedRows Then
            For i As Integer = 0 To r
                If pRows(i).pVisible Then y += RowHeight(pRows(i))
            Next
            Return y
        End If
        Dim rect As Rectangle = GetRowDisplayRectangle(r - FixedRows, False)
        If rect.Height > 0 Then Return rect.Bottom
        y += HeaderHeight() - VerticalScrollingOffset
        For i As Integer = FixedRows To r
            If MyBase.Rows(i - FixedRows).Visible Then y += RowHeight(pRows(i))
        Next
        Return y
    End Function

    Friend Function ColLeft(ByVal c As Integer) As Integer
        Dim rect As Rectangle = GetColumnDisplayRectangle(c, False)
        If rect.Width > 0 Then Return rect.Left
        Dim x As Integer = BorderWidth - HorizontalScrollingOffset
        For i As Integer = 0 To c - 1
            If MyBase.Columns(i).Visible Then x += MyBase.Columns(i).Width
        Next
        Return x
    End Function

    ''' <summary>The grid cell (X = column, Y = row) at a client point, or (-1, -1).</summary>
    Friend Function HitCell(ByVal x As Integer, ByVal y As Integer) As Point
        Dim ht As HitTestInfo = HitTest(x, y)
        If ht.Type = DataGridViewHitTestType.Cell Then Return New Point(ht.ColumnIndex, ht.RowIndex + FixedRows)
        If ht.Type = DataGridViewHitTestType.ColumnHeader Then
            Dim top As Integer = HeaderTop
            For i As Integer = 0 To FixedRows - 1
                If pRows(i).pVisible Then
                    top += RowHeight(pRows(i))
                    If y < top Then Return New Point(ht.ColumnIndex, i)
                End If
            Next
        End If
        Return New Point(-1, -1)
    End Function

    ''' <summary>The row under the mouse, or -1.</summary>
    Public ReadOnly Property MouseRow() As Integer
        Get
            Return If(pMouseIn, HitCell(pMousePos.X, pMousePos.Y).Y, -1)
        End Get
    End Property

    Public ReadOnly Property MouseCol() As Integer
        Get
            Return If(pMouseIn, HitCell(pMousePos.X, pMousePos.Y).X, -1)
        End Get
    End Property
#End Region

#Region "Binding"
    ''' <summary>
    ''' A DataTable or DataView. Columns come from its fields (a column that already has a field's
    ''' name keeps its settings); each of its rows is a data row after the fixed rows, and the
    ''' grid follows the rows added, changed and removed. Setting it again refreshes.
    ''' </summary>
    Public Shadows Property DataSource() As Object
        Get
            Return pSource
        End Get
        Set(ByVal value As Object)
            If pView IsNot Nothing Then RemoveHandler pView.ListChanged, AddressOf View_ListChanged
            pSource = value
            pView = Nothing
            If TypeOf value Is DataView Then
                pView = CType(value, DataView)
            ElseIf TypeOf value Is DataTable Then
                pView = CType(value, DataTable).DefaultView
            ElseIf TypeOf value Is IListSource Then
                pView = TryCast(CType(value, IListSource).GetList(), DataView)
            End If
            pSortCol = -1
            BindColumns()
            RebuildRows()
            If pView IsNot Nothing Then AddHandler pView.ListChanged, AddressOf View_ListChanged
            ' the cursor goes to the first data row
            If pRows.Count > FixedRows Then
                SetSelection(FixedRows, pColColl.pFixed, FixedRows, pColColl.pFixed, True)
            Else
                SetSelection(-1, -1, -1, -1, True)
            End If
        End Set
    End Property

    ''' <summary>A closed form's grid stops following a table that lives on (e.g. a shared code list).</summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso pView IsNot Nothing Then RemoveHandler pView.ListChanged, AddressOf View_ListChanged
        MyBase.Dispose(disposing)
    End Sub

    Private Sub BindColumns()
        If pView Is Nothing Then
            For Each c As Column In pCols
                c.pField = Nothing
            Next
            Return
        End If
        Dim old As List(Of Column) = pCols
        Dim cols As New List(Of Column)
        For i As Integer = 0 To pColColl.pFixed - 1
            cols.Add(If(i < old.Count, old(i), New Column(Me)))
        Next
        For Each dc As DataColumn In pView.Table.Columns
            Dim name As String = dc.ColumnName
            Dim col As Column = old.Find(Function(c) c.pIndex >= pColColl.pFixed AndAlso String.Equals(c.pName, name, StringComparison.OrdinalIgnoreCase))
            If col Is Nothing Then
                col = New Column(Me)
                col.pName = name
                col.pCaption = dc.Caption
            End If
            col.pField = name
            cols.Add(col)
        Next
        pCols = cols
        ApplyColumns()
    End Sub

    Private Sub RebuildRows()
        Dim rows As List(Of GridRow) = pRows.GetRange(0, FixedRows)
        While rows.Count < pRowColl.pFixed
            rows.Add(New GridRow(Me))
        End While
        If pView IsNot Nothing Then
            For Each drv As DataRowView In pView
                rows.Add(NewDataRow(drv.Row))
            Next
        End If
        pRows = rows
        If pSortCol >= 0 Then SortRows()
        SyncRows()
    End Sub

    Private Function NewDataRow(ByVal dr As DataRow) As GridRow
        Dim r As New GridRow(Me)
        r.pDataRow = dr
        Return r
    End Function

    Private Sub View_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
        Dim plain As Boolean = pSortCol < 0 AndAlso Not pRows.Exists(Function(r) r.pIsNode)
        Dim n As Integer = pRows.Count - FixedRows
        Select Case e.ListChangedType
            Case ListChangedType.ItemChanged
                Repaint()
                Return
            Case ListChangedType.ItemAdded
                If plain AndAlso n + 1 = pView.Count Then
                    pRows.Insert(FixedRows + e.NewIndex, NewDataRow(pView(e.NewIndex).Row))
                    SyncRows()
                Else
                    RebuildRows()
                End If
            Case ListChangedType.ItemDeleted
                If plain AndAlso n - 1 = pView.Count Then
                    pRows.RemoveAt(FixedRows + e.NewIndex)
                    SyncRows()
                Else
                    RebuildRows()
                End If
            Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorDeleted, ListChangedType.PropertyDescriptorChanged
                BindColumns()
                RebuildRows()
            Case Else
                RebuildRows()
                If e.ListChangedType = ListChangedType.Reset AndAlso pView.Count = 0 AndAlso pRow >= FixedRows Then pRefill = True
        End Select
        ClampCursor()
    End Sub
#End Region

#Region "Cursor and selection"
    ''' <summary>The cursor row, or -1.</summary>
    Public ReadOnly Property Row() As Integer
        Get
            EndRefill()
            Return pRow
        End Get
    End Property

    Public ReadOnly Property Col() As Integer
        Get
            Return pCol
        End Get
    End Property

    ''' <summary>The selected row (the end of the selection), or -1 when nothing is selected.</summary>
    Public ReadOnly Property RowSel() As Integer
        Get
            EndRefill()
            Return pRowSel
        End Get
    End Property

    ''' <summary>Moves the cursor; row -1 clears the selection. Raises AfterSelChange on a change.</summary>
    Public Overloads Sub [Select](ByVal row As Integer, ByVal col As Integer)
        If row >= pRows.Count Then row = -1
        If col >= pCols.Count Then col = -1
        SetSelection(row, col, row, col, True)
    End Sub

    Public Overloads Sub [Select](ByVal row As Integer, ByVal col As Integer, ByVal show As Boolean)
        ' The show argument is ignored in this stub. In C1FlexGrid it says whether the selected
        ' cell is scrolled into view.
        [Select](row, col)
    End Sub

    Private Sub SetSelection(ByVal row As Integer, ByVal col As Integer, ByVal rowSel As Integer, ByVal colSel As Integer, ByVal syncView As Boolean)
        pRefill = False
        If syncView Then SyncCurrentCell(row, col)
        If row = pRow AndAlso col = pCol AndAlso rowSel = pRowSel AndAlso colSel = pColSel Then Return
        Dim old As New CellRange(Me, pRow, pCol, pRowSel, pColSel)
        pRow = row
        pCol = col
        pRowSel = rowSel
        pColSel = colSel
        Repaint()
        RaiseEvent AfterSelChange(Me, New RangeEventArgs(old, New CellRange(Me, row, col, rowSel, colSel)))
    End Sub

    ''' <summary>Puts the view's current cell (used for editing and keys) on the cursor.</summary>
    Private Sub SyncCurrentCell(ByVal row As Integer, ByVal col As Integer)
        Dim target As DataGridViewCell = Nothing
        If row >= FixedRows AndAlso row - FixedRows < MyBase.RowCount AndAlso MyBase.Rows(row - FixedRows).Visible Then
            If col < 0 OrElse col >= MyBase.Columns.Count OrElse Not MyBase.Columns(col).Visible Then
                Dim first As DataGridViewColumn = MyBase.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                col = If(first Is Nothing, -1, first.Index)
            End If
            If col >= 0 Then target = MyBase.Rows(row - FixedRows).Cells(col)
        End If
        If CurrentCell Is target Then Return
        pSyncing += 1
        Try
            CurrentCell = target
        Finally
            pSyncing -= 1
        End Try
    End Sub

    ''' <summary>A table cleared and refilled (a reload) keeps the cursor row, with no AfterSelChange for
    ''' the passing empty state; a refill that stops short of it moves the cursor when next read.</summary>
    Private Sub ClampCursor()
        Dim last As Integer = pRows.Count - 1
        If pRefill AndAlso pRow > last Then Return
        Dim r As Integer = If(pRow > last, If(last >= FixedRows, last, -1), pRow)
        Dim rs As Integer = If(pRowSel > last, r, pRowSel)
        SetSelection(r, pCol, rs, pColSel, True)
    End Sub

    Private Sub EndRefill()
        If Not pRefill OrElse pRow < pRows.Count Then Return
        pRefill = False
        ClampCursor()
    End Sub

    ''' <summary>Every move of the view's current cell passes here; the user's moves can be cancelled.</summary>
    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        If pSyncing > 0 OrElse Not pUserMove OrElse rowIndex < 0 OrElse columnIndex < 0 Then
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End If
        Dim r As Integer = rowIndex + FixedRows
        If r <> pRow OrElse columnIndex <> pCol Then
            ' the edit ends (AfterEdit) before the cursor is asked to move
            If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return False
            Dim e As New RangeEventArgs(New CellRange(Me, pRow, pCol, pRowSel, pColSel), New CellRange(Me, r, columnIndex, r, columnIndex))
            RaiseEvent BeforeRowColChange(Me, e)
            If e.Cancel Then Return False
        End If
        If Not MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick) Then Return False
        SetSelection(r, columnIndex, r, columnIndex, False)
        Return True
    End Function

    Friend Function IsSelected(ByVal r As Integer, ByVal c As Integer) As Boolean
        If HighLight = HighLightEnum.Never OrElse (HighLight = HighLightEnum.WithFocus AndAlso Not ContainsFocus) Then Return False
        If r < FixedRows OrElse r >= pRows.Count Then Return False
        Select Case SelectionMode
            Case SelectionModeEnum.ListBox
                Return pRows(r).pSelected
            Case SelectionModeEnum.Cell
                Return pRow >= 0 AndAlso r >= Math.Min(pRow, pRowSel) AndAlso r <= Math.Max(pRow, pRowSel) AndAlso
                    c >= Math.Min(pCol, pColSel) AndAlso c <= Math.Max(pCol, pColSel)
            Case Else
                Return pRow >= 0 AndAlso r >= Math.Min(pRow, pRowSel) AndAlso r <= Math.Max(pRow, pRowSel)
        End Select
    End Function

    ''' <summary>The first row from rowStart whose cell in col equals the value, or -1.</summary>
    Public Function FindRow(ByVal value As Object, ByVal rowStart As Integer, ByVal col As Integer, ByVal wrap As Boolean) As Integer
        Return Find(Function(v) v IsNot Nothing AndAlso v IsNot DBNull.Value AndAlso (v.Equals(value) OrElse CStr(v) = CStr(value)), rowStart, col, wrap)
    End Function

    Public Function FindRow(ByVal text As String, ByVal rowStart As Integer, ByVal col As Integer, ByVal caseSensitive As Boolean, ByVal fullMatch As Boolean) As Integer
        Return FindRow(text, rowStart, col, caseSensitive, fullMatch, False)
    End Function

    ''' <summary>Compares the cell's text: whole or its start, with or without case.</summary>
    Public Function FindRow(ByVal text As String, ByVal rowStart As Integer, ByVal col As Integer, ByVal caseSensitive As Boolean, ByVal fullMatch As Boolean, ByVal wrap As Boolean) As Integer
        Dim cmp As StringComparison = If(caseSensitive, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)
        Return Find(Function(v)
                        If v Is Nothing OrElse v Is DBNull.Value Then Return False
                        Dim s As String = CStr(v)
                        Return If(fullMatch, String.Equals(s, text, cmp), s.StartsWith(text, cmp))
                    End Function, rowStart, col, wrap)
    End Function

    Private Function Find(ByVal match As Func(Of Object, Boolean), ByVal rowStart As Integer, ByVal col As Integer, ByVal wrap As Boolean) As Integer
        If col < 0 OrElse col >= pCols.Count Then Return -1
        Dim start As Integer = Math.Max(rowStart, FixedRows)
        For r As Integer = start To pRows.Count - 1
            If match(pRows(r).GetValue(col)) Then Return r
        Next
        If wrap Then
            For r As Integer = FixedRows To Math.Min(start, pRows.Count) - 1
                If match(pRows(r).GetValue(col)) Then Return r
            Next
        End If
        Return -1
    End Function
#End Region

#Region "Styles, ranges, images"
    Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal style As CellStyle)
        Dim r As GridRow = pRows(row)
        If r.pCellStyles Is Nothing Then r.pCellStyles = New Dictionary(Of Integer, CellStyle)
        r.pCellStyles(col) = style
        Repaint()
    End Sub

    ''' <summary>The style given to the cell itself, or Nothing.</summary>
    Public Function GetCellStyle(ByVal row As Integer, ByVal col As Integer) As CellStyle
        Dim r As GridRow = pRows(row)
        Dim s As CellStyle = Nothing
        If r.pCellStyles IsNot Nothing Then r.pCellStyles.TryGetValue(col, s)
        Return s
    End Function

    ''' <summary>A style of the cell's own (a copy of the one it has), to change how it shows.</summary>
    Public Function GetCellStyleDisplay(ByVal row As Integer, ByVal col As Integer) As CellStyle
        Return GetCellRange(row, col, row, col).StyleDisplay
    End Function

    Public Function GetCellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As CellRange
        If Math.Max(c1, c2) >= pCols.Count Then SetColCount(Math.Max(c1, c2) + 1)
        Return New CellRange(Me, r1, c1, r2, c2)
    End Function

    ''' <summary>An image drawn in the cell beside its text; Nothing removes it.</summary>
    Public Sub SetCellImage(ByVal row As Integer, ByVal col As Integer, ByVal img As Image)
        Dim r As GridRow = pRows(row)
        If r.pImages Is Nothing Then r.pImages = New Dictionary(Of Integer, Image)
        If img Is Nothing Then r.pImages.Remove(col) Else r.pImages(col) = img
        Repaint()
    End Sub

    ''' <summary>
    ''' The settings a cell shows: each one from the first style that sets it, in the order cell,
    ''' row (a node row: its Subtotal style), the column's own settings, the column's style,
    ''' Fixed (fixed cells) or Alternate (every other data row), Normal.
    ''' </summary>
    Friend Function ResolveStyle(ByVal row As Integer, ByVal col As Integer) As CellStyle
        Dim chain As New List(Of CellStyle)
        Dim fixedCell As Boolean = row < FixedRows OrElse col < pColColl.pFixed
        If row >= 0 AndAlso row < pRows.Count Then
            Dim r As GridRow = pRows(row)
            chain.Add(GetCellStyle(row, col))
            chain.Add(r.pStyle)
            If r.pIsNode Then chain.Add(pStyles.Find("Subtotal" & r.pLevel))
        End If
        If col >= 0 AndAlso col < pCols.Count Then
            Dim c As Column = pCols(col)
            If fixedCell Then
                chain.Add(c.pOwnFixed)
                chain.Add(c.pStyleFixed)
            Else
                chain.Add(c.pOwn)
                chain.Add(c.pStyle)
            End If
        End If
        If fixedCell Then
            chain.Add(pStyles.Fixed)
        ElseIf (row - FixedRows) Mod 2 = 1 Then
            chain.Add(pStyles.Find("Alternate"))
        End If
        chain.Add(pStyles.Find("Normal"))
        chain.RemoveAll(Function(s) s Is Nothing)

        Dim res As New CellStyle(Nothing, Nothing)
        res.pBorder = New CellBorder(res)
        For Each s As CellStyle In chain
            If Not res.pBack.HasValue Then res.pBack = s.pBack
            If Not res.pFore.HasValue Then res.pFore = s.pFore
            If res.pFont Is Nothing Then res.pFont = s.pFont
            If Not res.pAlign.HasValue Then res.pAlign = s.pAlign
            If res.pFormat Is Nothing Then res.pFormat = s.pFormat
            If res.pDataType Is Nothing Then res.pDataType = s.pDataType
            If Not res.pWrap.HasValue Then res.pWrap = s.pWrap
            If Not res.pImgAlign.HasValue Then res.pImgAlign = s.pImgAlign
            If Not res.pDisplay.HasValue Then res.pDisplay = s.pDisplay
            If Not res.pMargins.HasValue Then res.pMargins = s.pMargins
            If s.pBorder IsNot Nothing Then
                If Not res.pBorder.pWidth.HasValue Then res.pBorder.pWidth = s.pBorder.pWidth
                If Not res.pBorder.pDirection.HasValue Then res.pBorder.pDirection = s.pBorder.pDirection
                If Not res.pBorder.pColor.HasValue Then res.pBorder.pColor = s.pBorder.pColor
            End If
        Next
        If Not res.pBack.HasValue Then res.pBack = BackColor
        If Not res.pFore.HasValue Then res.pFore = ForeColor
        If res.pFont Is Nothing Then res.pFont = Font
        If Not res.pBorder.pColor.HasValue Then res.pBorder.pColor = Color.LightGray
        Return res
    End Function
#End Region

#Region "Sorting, subtotals, tree"
    Private Sub SortRows()
        Dim c As Integer = pSortCol
        Dim data As List(Of GridRow) = pRows.GetRange(FixedRows, pRows.Count - FixedRows)
        Dim keys As New Dictionary(Of GridRow, Integer)
        For i As Integer = 0 To data.Count - 1
            keys(data(i)) = i
        Next
        data.Sort(Function(a, b)
                      Dim d As Integer = CompareValues(a.GetValue(c), b.GetValue(c))
                      If pSortDesc Then d = -d
                      Return If(d <> 0, d, keys(a).CompareTo(keys(b)))
                  End Function)
        pRows.RemoveRange(FixedRows, data.Count)
        pRows.AddRange(data)
        Renumber()
    End Sub

    Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
        Dim na As Boolean = a Is Nothing OrElse a Is DBNull.Value
        Dim nb As Boolean = b Is Nothing OrElse b Is DBNull.Value
        If na OrElse nb Then Return If(na, 0, 1) - If(nb, 0, 1)
        If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
        If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return CDate(a).CompareTo(CDate(b))
        Return String.Compare(CStr(a), CStr(b), StringComparison.CurrentCultureIgnoreCase)
    End Function

    Private Shared Function IsNumber(ByVal v As Object) As Boolean
        Select Case Type.GetTypeCode(v.GetType())
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return True
        End Select
        Return False
    End Function

    ''' <summary>A click on a caption sorts by that column; again, the other way.</summary>
    Private Sub SortByUser(ByVal col As Integer)
        pSortDesc = pSortCol = col AndAlso Not pSortDesc
        pSortCol = col
        SortRows()
        SyncRows()
        SyncCurrentCell(pRow, pCol)
        RaiseEvent AfterSort(Me, New SortColEventArgs(col))
    End Sub

    ''' <summary>
    ''' Puts a node row (of the given outline level) before each run of data rows with equal
    ''' values in columns groupFrom to groupTo; the node shows caption with {0} = the group value
    ''' in column totalOn. No totals are computed for AggregateEnum.None.
    ''' </summary>
    Public Sub Subtotal(ByVal aggregate As AggregateEnum, ByVal level As Integer, ByVal groupFrom As Integer, ByVal groupTo As Integer, ByVal totalOn As Integer, ByVal caption As String)
        ' The aggregate argument is never read here, so no node row gets a total, even for Sum or
        ' Count. C1FlexGrid computes the group's aggregate of column totalOn into each node row.
        Dim rows As List(Of GridRow) = pRows.GetRange(0, FixedRows)
        Dim last As String = Nothing
        For Each r As GridRow In pRows.GetRange(FixedRows, pRows.Count - FixedRows)
            If Not r.pIsNode Then
                Dim key As New Text.StringBuilder
                For c As Integer = groupFrom To groupTo
                    key.Append(CStr(If(r.GetValue(c), ""))).Append(ChrW(1))
                Next
                If last Is Nothing OrElse key.ToString() <> last Then
                    Dim node As New GridRow(Me)
                    node.pIsNode = True
                    node.pLevel = level
                    node.pValues(totalOn) = String.Format(caption, r.GetValue(groupTo))
                    rows.Add(node)
                    last = key.ToString()
                End If
                r.pLevel = level + 1
            End If
            rows.Add(r)
        Next
        pRows = rows
        UpdateTree()
        ClampCursor()
    End Sub

    ''' <summary>Hides the rows under collapsed nodes.</summary>
    Friend Sub UpdateTree()
        Dim hideLevel As Integer = -1
        For i As Integer = FixedRows To pRows.Count - 1
            Dim r As GridRow = pRows(i)
            If r.pIsNode AndAlso hideLevel >= 0 AndAlso r.pLevel <= hideLevel Then hideLevel = -1
            r.pTreeHidden = hideLevel >= 0
            If r.pIsNode AndAlso hideLevel < 0 AndAlso r.pCollapsed Then hideLevel = r.pLevel
        Next
        SyncRows()
    End Sub
#End Region

#Region "Editing"
    ''' <summary>Moves the cursor to the cell and opens its editor (if BeforeEdit allows).</summary>
    Public Sub StartEditing(ByVal row As Integer, ByVal col As Integer)
        [Select](row, col)
        If CurrentCell IsNot Nothing AndAlso CurrentCell.ColumnIndex = col Then BeginEdit(True)
    End Sub

    Private Function EditType(ByVal row As Integer, ByVal col As Integer) As Type
        Dim r As GridRow = pRows(row)
        If r.pDataRow IsNot Nothing AndAlso pCols(col).pField IsNot Nothing Then Return r.pDataRow.Table.Columns(pCols(col).pField).DataType
        Return ResolveStyle(row, col).pDataType
    End Function

    Friend Shared Function TryConvert(ByVal value As Object, ByVal t As Type, ByRef result As Object) As Boolean
        If value Is Nothing OrElse value Is DBNull.Value OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
            result = DBNull.Value
            Return True
        End If
        If t Is GetType(Object) OrElse t.IsInstanceOfType(value) Then
            result = value
            Return True
        End If
        Try
            result = Convert.ChangeType(value, t, CultureInfo.CurrentCulture)
            Return True
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Return False
        End Try
    End Function

    ''' <summary>Fixed cells, nodes and cells whose grid, column or row forbids it are not edited; then BeforeEdit may cancel.</summary>
    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        Dim r As Integer = e.RowIndex + FixedRows
        Dim c As Integer = e.ColumnIndex
        If Not pAllowEditing OrElse r <> pRow OrElse c < pColColl.pFixed OrElse Not pCols(c).pAllowEditing OrElse
           Not pRows(r).pAllowEditing OrElse pRows(r).pIsNode Then
            e.Cancel = True
            Return
        End If
        Dim a As New RowColEventArgs(r, c)
        RaiseEvent BeforeEdit(Me, a)
        e.Cancel = a.Cancel
        pEditPushed = False
        MyBase.OnCellBeginEdit(e)
    End Sub

    ''' <summary>The view holds each cell's text: it parses an edit with the converter of the value it
    ''' holds, which takes neither "0,92" for an Int32 nor "" for a number; OnCellValuePushed converts.</summary>
    Protected Overrides Sub OnCellValueNeeded(ByVal e As DataGridViewCellValueEventArgs)
        ' (the view may ask while its row count is being brought in line)
        If e.RowIndex + FixedRows < pRows.Count Then e.Value = CellEditText(pRows(e.RowIndex + FixedRows).GetValue(e.ColumnIndex))
        MyBase.OnCellValueNeeded(e)
    End Sub

    Private Shared Function CellEditText(ByVal v As Object) As String
        Return If(v Is Nothing OrElse v Is DBNull.Value, "", CStr(v))
    End Function

    ''' <summary>The editor starts with the plain value; the cell is drawn by OnCellPainting.</summary>
    Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex + FixedRows < pRows.Count Then
            e.Value = CellEditText(pRows(e.RowIndex + FixedRows).GetValue(e.ColumnIndex))
            Dim st As CellStyle = ResolveStyle(e.RowIndex + FixedRows, e.ColumnIndex)
            e.CellStyle.Font = st.pFont
            e.CellStyle.ForeColor = st.pFore.Value
            e.CellStyle.BackColor = st.pBack.Value
            If st.pAlign.HasValue Then e.CellStyle.Alignment = CType(1 << (CInt(st.pAlign.Value) \ 3 + 4 * (CInt(st.pAlign.Value) Mod 3)), DataGridViewContentAlignment)
            e.FormattingApplied = True
        End If
        MyBase.OnCellFormatting(e)
    End Sub

    ''' <summary>Text that does not convert to the cell's type keeps the editor open.</summary>
    Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
        If IsCurrentCellInEditMode Then
            Dim t As Type = EditType(e.RowIndex + FixedRows, e.ColumnIndex)
            If t IsNot Nothing AndAlso Not TryConvert(e.FormattedValue, t, Nothing) Then e.Cancel = True
        End If
        MyBase.OnCellValidating(e)
    End Sub

    ''' <summary>The edited text, converted to the cell's type ("" to DBNull, but to Nothing in a column
    ''' typed by its own DataType, which a bound row stores as DBNull); an edit that leaves the text as
    ''' it was changes nothing (the view pushes every edit it ends).</summary>
    Protected Overrides Sub OnCellValuePushed(ByVal e As DataGridViewCellValueEventArgs)
        Dim r As Integer = e.RowIndex + FixedRows
        If CellEditText(e.Value) <> CellEditText(pRows(r).GetValue(e.ColumnIndex)) Then
            Dim t As Type = EditType(r, e.ColumnIndex)
            Dim v As Object = e.Value
            If t IsNot Nothing AndAlso TryConvert(e.Value, t, v) Then e.Value = v
            If e.Value Is DBNull.Value AndAlso pCols(e.ColumnIndex).pOwn.pDataType IsNot Nothing Then e.Value = Nothing
            Me(r, e.ColumnIndex) = e.Value
            pEditPushed = True
        End If
        MyBase.OnCellValuePushed(e)
    End Sub

    ''' <summary>AfterEdit follows a committed edit, with the new value in the cell.</summary>
    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnCellEndEdit(e)
        If pEditPushed Then
            pEditPushed = False
            RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + FixedRows, e.ColumnIndex))
        End If
    End Sub

    ''' <summary>Sets each row's height to fit the text of columns c1 to c2.</summary>
    Public Overloads Sub AutoSizeRows(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, ByVal extraSpace As Integer, ByVal flags As AutoSizeFlags)
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
            For r As Integer = r1 To Math.Min(r2, pRows.Count - 1)
                Dim h As Integer = pRowColl.pDefaultSize
                For c As Integer = c1 To Math.Min(c2, pCols.Count - 1)
                    If Not pCols(c).pVisible Then Continue For
                    Dim st As CellStyle = ResolveStyle(r, c)
                    Dim txt As String = CellText(r, c, st)
                    If txt <> "" Then
                        Dim w As Integer = If(st.pWrap.GetValueOrDefault(), MyBase.Columns(c).Width - 4, Integer.MaxValue)
                        h = Math.Max(h, CInt(Math.Ceiling(g.MeasureString(txt, st.pFont, w).Height)) + 4 + extraSpace)
                    End If
                Next
                pRows(r).pHeight = h
            Next
        End Using
        SyncRows()
    End Sub

    ''' <summary>Empties every cell the grid holds itself and drops the cells' styles and images.</summary>
    Public Sub Clear()
        For Each r As GridRow In pRows
            r.pValues.Clear()
            r.pCellStyles = Nothing
            r.pImages = Nothing
        Next
        Repaint()
    End Sub
#End Region

#Region "Mouse and keys"
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        pMousePos = e.Location
        pMouseIn = True
        RaiseEvent BeforeMouseDown(Me, New BeforeMouseDownEventArgs(e.Y))
        Dim hit As Point = HitCell(e.X, e.Y)
        If hit.Y >= 0 AndAlso hit.Y < FixedRows Then
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left AndAlso pAllowSorting <> AllowSortingEnum.None AndAlso
               Not pRows.Exists(Function(r) r.pIsNode) AndAlso Cursor Is Cursors.Default Then SortByUser(hit.X)
            Return
        End If
        pUserMove = True
        Try
            MyBase.OnMouseDown(e)
        Finally
            pUserMove = False
        End Try
        If hit.Y >= FixedRows AndAlso e.Button = MouseButtons.Left Then
            Dim r As GridRow = pRows(hit.Y)
            If r.pIsNode AndAlso (hit.X = pTree.Column OrElse pTree.Column < 0) Then
                r.pCollapsed = Not r.pCollapsed
                UpdateTree()
            ElseIf SelectionMode = SelectionModeEnum.ListBox AndAlso hit.Y = pRow Then
                r.Selected = Not r.pSelected
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        pMousePos = e.Location
        pMouseIn = True
        Dim hit As Point = HitCell(e.X, e.Y)
        If hit <> pMouseCell Then
            Dim old As Point = pMouseCell
            pMouseCell = hit
            If old.Y >= 0 Then RaiseEvent MouseLeaveCell(Me, New RowColEventArgs(old.Y, old.X))
            If hit.Y >= 0 Then RaiseEvent MouseEnterCell(Me, New RowColEventArgs(hit.Y, hit.X))
        End If
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        pMouseIn = False
        If pMouseCell.Y >= 0 Then
            Dim old As Point = pMouseCell
            pMouseCell = New Point(-1, -1)
            RaiseEvent MouseLeaveCell(Me, New RowColEventArgs(old.Y, old.X))
        End If
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        Repaint()
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        Repaint()
    End Sub

    ''' <summary>The focus a grid loses while its form is disposed is no user's move: the pickers
    ''' close their form on LostFocus, and Mono reports it again from inside that Close.</summary>
    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        Dim f As Form = FindForm()
        If Disposing OrElse IsDisposed OrElse (f IsNot Nothing AndAlso (f.Disposing OrElse f.IsDisposed)) Then Return
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>A DoubleClick handler may close the grid's form (the pickers do); Mono's view then
    ''' still asks the disposed grid where the mouse was.</summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
        Try
            MyBase.OnDoubleClick(e)
        Catch ex As ObjectDisposedException When IsDisposed
        End Try
    End Sub

    ''' <summary>With KeyActionEnter None, Enter ends an edit and leaves the cursor where it is.</summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter AndAlso KeyActionEnter = KeyActionEnum.None Then
            If IsCurrentCellInEditMode Then EndEdit()
            Return True
        End If
        pUserMove = True
        Try
            Return MyBase.ProcessDialogKey(keyData)
        Finally
            pUserMove = False
        End Try
    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If e.KeyData = Keys.Enter AndAlso KeyActionEnter = KeyActionEnum.None Then Return True
        pUserMove = True
        Try
            Return MyBase.ProcessDataGridViewKey(e)
        Finally
            pUserMove = False
        End Try
    End Function
#End Region

End Class
