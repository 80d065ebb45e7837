' Stand-in for the ComponentOne C1FlexGrid grid control, written from the program's calls: the
' enumerations and event arguments the program names. Only the members it uses; the values are
' the stand-in's own.

Public Enum AllowDraggingEnum
    None = 0
End Enum

Public Enum AllowResizingEnum
    None = 0
End Enum

' The default (sorting on) has no name here.
Public Enum AllowSortingEnum
    None = 0
End Enum

' The default (no merging) has no name here.
Public Enum AllowMergingEnum
    Free = 1
    FixedOnly = 2
End Enum

Public Enum AutoSearchEnum
    FromTop = 1
    FromStart = 2
    FromCursor = 3
End Enum

Public Enum SelectionModeEnum
    Cell = 1
    Row = 3
    RowRange = 4
    ListBox = 7
End Enum

Public Enum FocusRectEnum
    None = 0
End Enum

' The default (always) has no name here.
Public Enum HighLightEnum
    Never = 0
    WithFocus = 2
End Enum

' The default (move down) has no name here.
Public Enum KeyActionEnum
    None = 0
End Enum

Public Enum ShowButtonsEnum
    WhenEditing = 0
    WhenFocused = 1
    Always = 2
    Never = 3
End Enum

' The default (shown) has no name here.
Public Enum ShowSortPositionEnum
    None = 0
    [False] = 0
End Enum

Public Enum DrawModeEnum
    OwnerDraw = 1
End Enum

<Flags()> Public Enum EditFlags
    None = 0
End Enum

' Left/Center/Right by Top/Center/Bottom (names also read from the designers' style strings).
Public Enum TextAlignEnum
    LeftTop = 0
    LeftCenter = 1
    LeftBottom = 2
    CenterTop = 3
    CenterCenter = 4
    CenterBottom = 5
    RightTop = 6
    RightCenter = 7
    RightBottom = 8
End Enum

Public Enum ImageAlignEnum
    LeftCenter = 1
    CenterCenter = 4
    RightCenter = 7
End Enum

Public Enum DisplayEnum
    ImageOnly = 2
End Enum

Public Enum BorderDirEnum
    Both = 0
    Horizontal = 1
    Vertical = 2
End Enum

Public Enum AggregateEnum
    None = 0
End Enum

Public Enum CellStyleEnum
    Subtotal0 = 1
End Enum

Public Enum AutoSizeFlags
    None = 0
End Enum

<Flags()> Public Enum ClearFlags
    Content = 1
End Enum

Namespace Util.BaseControls
    ' Same values as System.Windows.Forms.BorderStyle.
    Public Enum BorderStyleEnum
        None = 0
        FixedSingle = 1
        Fixed3D = 2
    End Enum
End Namespace

''' <summary>A cell: the row and column include the fixed ones. Cancel stops the edit.</summary>
Public Class RowColEventArgs
    Inherits EventArgs
    Private ReadOnly pRow As Integer
    Private ReadOnly pCol As Integer
    Public Cancel As Boolean

    Friend Sub New(ByVal row As Integer, ByVal col As Integer)
        pRow = row
        pCol = col
    End Sub

    Public ReadOnly Property Row() As Integer
        Get
            Return pRow
        End Get
    End Property

    Public ReadOnly Property Col() As Integer
        Get
            Return pCol
        End Get
    End Property
End Class

''' <summary>The selection before and after a change. Cancel keeps the cursor where it is.</summary>
Public Class RangeEventArgs
    Inherits EventArgs
    Private ReadOnly pNew As CellRange
    Public Cancel As Boolean

    Public Sub New(ByVal oldRange As CellRange, ByVal newRange As CellRange)
        pNew = newRange
    End Sub

    Public ReadOnly Property NewRange() As CellRange
        Get
            Return pNew
        End Get
    End Property
End Class

''' <summary>Raised after the user sorted the rows by a column.</summary>
Public Class SortColEventArgs
    Inherits EventArgs
    Friend ReadOnly Col As Integer

    Friend Sub New(ByVal col As Integer)
        Me.Col = col
    End Sub
End Class

Public Class BeforeMouseDownEventArgs
    Inherits EventArgs
    Private ReadOnly pY As Integer

    Friend Sub New(ByVal y As Integer)
        pY = y
    End Sub

    Public ReadOnly Property Y() As Integer
        Get
            Return pY
        End Get
    End Property
End Class
