' Stand-in for the ComponentOne C1FlexGrid grid control, written from the program's calls: rows,
' columns, their collections and the outline tree. Indices include the fixed rows and columns.

''' <summary>What rows and columns share: a style, visibility, editing and merging flags.</summary>
Public MustInherit Class RowCol
    Friend ReadOnly pGrid As C1FlexGrid
    Friend pStyle As CellStyle
    Friend pVisible As Boolean = True
    Friend pAllowEditing As Boolean = True
    Friend pAllowMerging As Boolean

    Friend Sub New(ByVal grid As C1FlexGrid)
        pGrid = grid
    End Sub

    Public Property Style() As CellStyle
        Get
            Return pStyle
        End Get
        Set(ByVal value As CellStyle)
            pStyle = value
            pGrid.Repaint()
        End Set
    End Property

    Public Property AllowEditing() As Boolean
        Get
            Return pAllowEditing
        End Get
        Set(ByVal value As Boolean)
            pAllowEditing = value
        End Set
    End Property

    Public Property AllowMerging() As Boolean
        Get
            Return pAllowMerging
        End Get
        Set(ByVal value As Boolean)
            pAllowMerging = value
            pGrid.Repaint()
        End Set
    End Property
End Class

''' <summary>
''' A grid row. A data row of a bound grid reads and writes its DataRow; every other cell keeps
''' its value here. Row 0 of a grid with fixed rows holds the column captions.
''' </summary>
Public Class Row
    Inherits RowCol
    Friend pIndex As Integer
    Friend pDataRow As DataRow
    Friend pValues As New Dictionary(Of Integer, Object)
    Friend pCellStyles As Dictionary(Of Integer, CellStyle)
    Friend pImages As Dictionary(Of Integer, Image)
    Friend pHeight As Integer = -1
    Friend pSelected As Boolean
    Friend pIsNode As Boolean
    Friend pLevel As Integer
    Friend pCollapsed As Boolean
    Friend pTreeHidden As Boolean

    Friend Sub New(ByVal grid As C1FlexGrid)
        MyBase.New(grid)
    End Sub

    Friend ReadOnly Property IsCaptionRow() As Boolean
        Get
            Return pIndex = 0 AndAlso pGrid.Rows.Fixed > 0
        End Get
    End Property

    Friend Function GetValue(ByVal col As Integer) As Object
        If col < pGrid.pCols.Count Then
            Dim c As Column = pGrid.pCols(col)
            If IsCaptionRow Then Return c.pCaption
            If pDataRow IsNot Nothing AndAlso c.pField IsNot Nothing Then
                If pDataRow.RowState = DataRowState.Deleted OrElse pDataRow.RowState = DataRowState.Detached Then Return Nothing
                Return pDataRow(c.pField)
            End If
        End If
        Dim v As Object = Nothing
        pValues.TryGetValue(col, v)
        Return v
    End Function

    Friend Sub SetValue(ByVal col As Integer, ByVal value As Object)
        Dim c As Column = pGrid.pCols(col)
        If IsCaptionRow Then
            c.pCaption = If(value Is Nothing, Nothing, CStr(value))
        ElseIf pDataRow IsNot Nothing AndAlso c.pField IsNot Nothing Then
            pDataRow(c.pField) = If(value Is Nothing, DBNull.Value, value)
        Else
            Dim t As Type = pGrid.ResolveStyle(pIndex, col).pDataType
            Dim typed As Object = Nothing
            If t IsNot Nothing AndAlso TypeOf value Is String AndAlso CStr(value) <> "" AndAlso C1FlexGrid.TryConvert(value, t, typed) Then value = typed
            pValues(col) = value
        End If
        pGrid.Repaint()
    End Sub

    Default Public Property Item(ByVal col As Integer) As Object
        Get
            Return GetValue(col)
        End Get
        Set(ByVal value As Object)
            pGrid(pIndex, col) = value
        End Set
    End Property

    ''' <summary>A cell by its column's name (for a bound grid, the field name).</summary>
    Default Public Property Item(ByVal colName As String) As Object
        Get
            Return GetValue(pGrid.ColIndex(colName))
        End Get
        Set(ByVal value As Object)
            pGrid(pIndex, pGrid.ColIndex(colName)) = value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return pVisible
        End Get
        Set(ByVal value As Boolean)
            pVisible = value
            pGrid.ApplyRow(Me)
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return pHeight
        End Get
        Set(ByVal value As Integer)
            pHeight = value
            pGrid.ApplyRow(Me)
        End Set
    End Property

    Public Property HeightDisplay() As Integer
        Get
            Return pGrid.RowHeight(Me)
        End Get
        Set(ByVal value As Integer)
            Height = value
        End Set
    End Property

    ''' <summary>The bottom edge of the row in the grid's client coordinates.</summary>
    Public ReadOnly Property Bottom() As Integer
        Get
            Return pGrid.RowBottom(pIndex)
        End Get
    End Property

    Public ReadOnly Property IsNode() As Boolean
        Get
            Return pIsNode
        End Get
    End Property

    ''' <summary>Selected in a ListBox-mode grid.</summary>
    Public Property Selected() As Boolean
        Get
            Return pSelected
        End Get
        Set(ByVal value As Boolean)
            pSelected = value
            pGrid.Repaint()
        End Set
    End Property

    Public Sub Clear(ByVal flags As ClearFlags)
        If (flags And ClearFlags.Content) <> 0 Then
            For c As Integer = 0 To pGrid.pCols.Count - 1
                If pDataRow IsNot Nothing AndAlso pGrid.pCols(c).pField IsNot Nothing Then
                    pDataRow(pGrid.pCols(c).pField) = DBNull.Value
                End If
            Next
            pValues.Clear()
            pGrid.Repaint()
        End If
    End Sub
End Class

''' <summary>A grid column. A bound column reads the field pField of each data row.</summary>
Public Class Column
    Inherits RowCol
    Friend pIndex As Integer
    Friend pName As String
    Friend pCaption As String
    Friend pField As String
    Friend pWidth As Integer = -1
    Friend pStyleFixed As CellStyle
    ' Settings made on the column itself; they win over the style given to it.
    Friend ReadOnly pOwn As CellStyle
    Friend ReadOnly pOwnFixed As CellStyle
    Friend pImageMap As IDictionary
    Friend pImageAndText As Boolean = True
    Friend pComboList As String = ""

    Friend Sub New(ByVal grid As C1FlexGrid)
        MyBase.New(grid)
        pOwn = New CellStyle(grid, Nothing)
        pOwnFixed = New CellStyle(grid, Nothing)
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return pName
        End Get
    End Property

    ''' <summary>The text of the column in row 0 (when the grid has fixed rows).</summary>
    Public Property Caption() As String
        Get
            Return pCaption
        End Get
        Set(ByVal value As String)
            pCaption = value
            pGrid.Repaint()
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return pVisible
        End Get
        Set(ByVal value As Boolean)
            pVisible = value
            pGrid.ApplyColumns()
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return pWidth
        End Get
        Set(ByVal value As Integer)
            pWidth = value
            pGrid.ApplyColumns()
        End Set
    End Property

    ''' <summary>The left edge of the column in the grid's client coordinates.</summary>
    Public ReadOnly Property Left() As Integer
        Get
            Return pGrid.ColLeft(pIndex)
        End Get
    End Property

    Public Property Format() As String
        Get
            Return pOwn.pFormat
        End Get
        Set(ByVal value As String)
            pOwn.Format = value
        End Set
    End Property

    Public Property TextAlign() As TextAlignEnum
        Get
            Return pOwn.TextAlign
        End Get
        Set(ByVal value As TextAlignEnum)
            pOwn.TextAlign = value
        End Set
    End Property

    Public Property TextAlignFixed() As TextAlignEnum
        Get
            Return pOwnFixed.TextAlign
        End Get
        Set(ByVal value As TextAlignEnum)
            pOwnFixed.TextAlign = value
        End Set
    End Property

    Public Property ImageAlign() As ImageAlignEnum
        Get
            Return pOwn.ImageAlign
        End Get
        Set(ByVal value As ImageAlignEnum)
            pOwn.ImageAlign = value
        End Set
    End Property

    ''' <summary>Cell value to image; the image is shown for a value found in the map.</summary>
    Public Property ImageMap() As IDictionary
        Get
            Return pImageMap
        End Get
        Set(ByVal value As IDictionary)
            pImageMap = value
            pGrid.Repaint()
        End Set
    End Property

    Public Property ImageAndText() As Boolean
        Get
            Return pImageAndText
        End Get
        Set(ByVal value As Boolean)
            pImageAndText = value
            pGrid.Repaint()
        End Set
    End Property

    ''' <summary>"..." shows an ellipsis button in the column's cursor cell; "" shows none.</summary>
    Public Property ComboList() As String
        Get
            Return pComboList
        End Get
        Set(ByVal value As String)
            pComboList = If(value, "")
            pGrid.Repaint()
        End Set
    End Property

    ''' <summary>The column's own display settings for its scrollable cells.</summary>
    Public ReadOnly Property StyleDisplay() As CellStyle
        Get
            Return pOwn
        End Get
    End Property

    ''' <summary>The column's own display settings for its fixed cells.</summary>
    Public ReadOnly Property StyleFixedNew() As CellStyle
        Get
            Return pOwnFixed
        End Get
    End Property
End Class

Public Class RowCollection
    Private ReadOnly pGrid As C1FlexGrid
    Friend pFixed As Integer = 1
    Friend pDefaultSize As Integer = 19
    Friend pMinSize As Integer
    Friend pMaxSize As Integer

    Friend Sub New(ByVal grid As C1FlexGrid)
        pGrid = grid
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Row
        Get
            Return pGrid.pRows(index)
        End Get
    End Property

    ''' <summary>All rows, the fixed ones included. Setting it adds or drops rows at the end.</summary>
    Public Property Count() As Integer
        Get
            Return pGrid.pRows.Count
        End Get
        Set(ByVal value As Integer)
            pGrid.SetRowCount(value)
        End Set
    End Property

    Public Property Fixed() As Integer
        Get
            Return pFixed
        End Get
        Set(ByVal value As Integer)
            pFixed = value
            If pGrid.pRows.Count < value Then pGrid.SetRowCount(value) Else pGrid.SyncRows()
        End Set
    End Property

    ''' <summary>The rows selected in a ListBox-mode grid, top to bottom.</summary>
    Public ReadOnly Property Selected() As List(Of Row)
        Get
            Return pGrid.pRows.FindAll(Function(r) r.pSelected)
        End Get
    End Property

    Public Property DefaultSize() As Integer
        Get
            Return pDefaultSize
        End Get
        Set(ByVal value As Integer)
            pDefaultSize = value
            pGrid.SyncRows()
        End Set
    End Property

    Public Property MinSize() As Integer
        Get
            Return pMinSize
        End Get
        Set(ByVal value As Integer)
            pMinSize = value
            pGrid.SyncRows()
        End Set
    End Property

    Public Property MaxSize() As Integer
        Get
            Return pMaxSize
        End Get
        Set(ByVal value As Integer)
            pMaxSize = value
            pGrid.SyncRows()
        End Set
    End Property
End Class

Public Class ColumnCollection
    Private ReadOnly pGrid As C1FlexGrid
    Friend pFixed As Integer
    Friend pDefaultSize As Integer = 100

    Friend Sub New(ByVal grid As C1FlexGrid)
        pGrid = grid
    End Sub

    ''' <summary>A column; asking for one past the end adds columns up to it.</summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Column
        Get
            If index >= pGrid.pCols.Count Then pGrid.SetColCount(index + 1)
            Return pGrid.pCols(index)
        End Get
    End Property

    ''' <summary>The column of that name (a bound column is named after its field).</summary>
    Default Public ReadOnly Property Item(ByVal name As String) As Column
        Get
            Return pGrid.pCols.Find(Function(c) String.Equals(c.pName, name, StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return pGrid.pCols.Count
        End Get
    End Property
End Class

''' <summary>The outline: node rows made by Subtotal, drawn with +/- in the tree column.</summary>
Public Class GridTree
    Private ReadOnly pGrid As C1FlexGrid
    Private pColumn As Integer = -1

    Friend Sub New(ByVal grid As C1FlexGrid)
        pGrid = grid
    End Sub

    Public Property Column() As Integer
        Get
            Return pColumn
        End Get
        Set(ByVal value As Integer)
            pColumn = value
            pGrid.Repaint()
        End Set
    End Property

    ''' <summary>Collapses the nodes of this level and deeper, and expands the others.</summary>
    Public Sub Show(ByVal level As Integer)
        For Each r As Row In pGrid.pRows
            If r.pIsNode Then r.pCollapsed = r.pLevel >= level
        Next
        pGrid.UpdateTree()
    End Sub
End Class
