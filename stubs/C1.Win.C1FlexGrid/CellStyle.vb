' Stand-in for the ComponentOne C1FlexGrid grid control, written from the program's calls: named
' cell styles, cell ranges and the designers' StyleInfo/ColumnInfo style strings.
Imports System.Globalization

''' <summary>
''' A set of display settings. A setting left unset falls through to the next style in the chain
''' cell, row, column, Alternate/Fixed, Normal (see C1FlexGrid.ResolveStyle).
''' </summary>
Public Class CellStyle
    Friend pOwner As C1FlexGrid
    Friend pName As String
    Friend pBack As Color?
    Friend pFore As Color?
    Friend pFont As Font
    Friend pAlign As TextAlignEnum?
    Friend pFormat As String
    Friend pDataType As Type
    Friend pWrap As Boolean?
    Friend pImgAlign As ImageAlignEnum?
    Friend pDisplay As DisplayEnum?
    Friend pMargins As Padding?
    Friend pBorder As CellBorder

    Friend Sub New(ByVal owner As C1FlexGrid, ByVal name As String)
        pOwner = owner
        pName = name
    End Sub

    Friend Function Clone() As CellStyle
        Dim s As CellStyle = CType(MemberwiseClone(), CellStyle)
        s.pName = Nothing
        If pBorder IsNot Nothing Then s.pBorder = pBorder.Clone(s)
        Return s
    End Function

    Friend Sub Changed()
        If pOwner IsNot Nothing Then pOwner.Repaint()
    End Sub

    ''' <summary>The very string instance the style was added or first asked for with.</summary>
    Public ReadOnly Property Name() As String
        Get
            Return pName
        End Get
    End Property

    Public Property BackColor() As Color
        Get
            Return pBack.GetValueOrDefault()
        End Get
        Set(ByVal value As Color)
            pBack = value
            Changed()
        End Set
    End Property

    Public Property ForeColor() As Color
        Get
            Return pFore.GetValueOrDefault()
        End Get
        Set(ByVal value As Color)
            pFore = value
            Changed()
        End Set
    End Property

    Public Property Font() As Font
        Get
            Return pFont
        End Get
        Set(ByVal value As Font)
            pFont = value
            Changed()
        End Set
    End Property

    Public Property TextAlign() As TextAlignEnum
        Get
            Return pAlign.GetValueOrDefault(TextAlignEnum.LeftCenter)
        End Get
        Set(ByVal value As TextAlignEnum)
            pAlign = value
            Changed()
        End Set
    End Property

    Public Property Format() As String
        Get
            Return pFormat
        End Get
        Set(ByVal value As String)
            pFormat = value
            Changed()
        End Set
    End Property

    Public Property DataType() As Type
        Get
            Return pDataType
        End Get
        Set(ByVal value As Type)
            pDataType = value
            Changed()
        End Set
    End Property

    Public Property WordWrap() As Boolean
        Get
            Return pWrap.GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            pWrap = value
            Changed()
        End Set
    End Property

    Public Property ImageAlign() As ImageAlignEnum
        Get
            Return pImgAlign.GetValueOrDefault(ImageAlignEnum.LeftCenter)
        End Get
        Set(ByVal value As ImageAlignEnum)
            pImgAlign = value
            Changed()
        End Set
    End Property

    Public Property Display() As DisplayEnum
        Get
            Return pDisplay.GetValueOrDefault()
        End Get
        Set(ByVal value As DisplayEnum)
            pDisplay = value
            Changed()
        End Set
    End Property

    Public ReadOnly Property Border() As CellBorder
        Get
            If pBorder Is Nothing Then pBorder = New CellBorder(Me)
            Return pBorder
        End Get
    End Property
End Class

''' <summary>The lines drawn on the right and bottom edge of a cell.</summary>
Public Class CellBorder
    Private pStyle As CellStyle
    Friend pWidth As Integer?
    Friend pDirection As BorderDirEnum?
    Friend pColor As Color?

    Friend Sub New(ByVal style As CellStyle)
        pStyle = style
    End Sub

    Friend Function Clone(ByVal style As CellStyle) As CellBorder
        Dim b As CellBorder = CType(MemberwiseClone(), CellBorder)
        b.pStyle = style
        Return b
    End Function

    Public Property Width() As Integer
        Get
            Return pWidth.GetValueOrDefault(1)
        End Get
        Set(ByVal value As Integer)
            pWidth = value
            pStyle.Changed()
        End Set
    End Property

    Public Property Direction() As BorderDirEnum
        Get
            Return pDirection.GetValueOrDefault(BorderDirEnum.Both)
        End Get
        Set(ByVal value As BorderDirEnum)
            pDirection = value
            pStyle.Changed()
        End Set
    End Property
End Class

''' <summary>The grid's named styles. A name asked for that does not exist yet is created.</summary>
Public Class CellStyleCollection
    Private ReadOnly pGrid As C1FlexGrid
    Private ReadOnly pStyles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal grid As C1FlexGrid)
        pGrid = grid
        ' Only Fixed and Highlight get colours when the collection is built. Normal and every
        ' other built-in name begin with no settings and are filled only on first request, whereas
        ' the library's built-in styles come preset.
        With Item("Fixed")
            .pBack = SystemColors.Control
            .pFore = SystemColors.ControlText
            .Border.pColor = SystemColors.ControlDark
        End With
        With Item("Highlight")
            .pBack = SystemColors.Highlight
            .pFore = SystemColors.HighlightText
        End With
    End Sub

    Default Public ReadOnly Property Item(ByVal name As String) As CellStyle
        Get
            Dim s As CellStyle = Nothing
            ' A name that is not yet in the collection is created and stored here, so a misspelt
            ' or unknown name gives a new empty style. The library's indexer gives null for a
            ' style that does not exist.
            If Not pStyles.TryGetValue(name, s) Then
                s = New CellStyle(pGrid, name)
                pStyles.Add(name, s)
            End If
            Return s
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal style As CellStyleEnum) As CellStyle
        Get
            Return Item(style.ToString())
        End Get
    End Property

    ''' <summary>Adds a style, or gives the one of that name, which then carries this name string.</summary>
    Public Function Add(ByVal name As String) As CellStyle
        Dim s As CellStyle = Item(name)
        s.pName = name
        Return s
    End Function

    Public ReadOnly Property Normal() As CellStyle
        Get
            Return Item("Normal")
        End Get
    End Property

    Public ReadOnly Property Fixed() As CellStyle
        Get
            Return Item("Fixed")
        End Get
    End Property

    Friend Function Find(ByVal name As String) As CellStyle
        Dim s As CellStyle = Nothing
        pStyles.TryGetValue(name, s)
        Return s
    End Function
End Class

''' <summary>A block of cells (r1,c1)-(r2,c2); what is set on it goes to each of its cells.</summary>
Public Class CellRange
    ''' <summary>
    ''' The library's CellRange is a structure, so copying one copies its fields. This stub's
    ''' CellRange is a class, so copies share one object.
    ''' </summary>
    Private ReadOnly pGrid As C1FlexGrid
    Public ReadOnly r1 As Integer
    Public ReadOnly c1 As Integer
    Friend ReadOnly r2 As Integer
    Friend ReadOnly c2 As Integer

    Friend Sub New(ByVal grid As C1FlexGrid, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
        pGrid = grid
        r1 = row1
        c1 = col1
        r2 = row2
        c2 = col2
    End Sub

    Private Iterator Function Cells() As IEnumerable(Of Point)
        For r As Integer = Math.Min(r1, r2) To Math.Max(r1, r2)
            For c As Integer = Math.Min(c1, c2) To Math.Max(c1, c2)
                Yield New Point(c, r)
            Next
        Next
    End Function

    Public Property Style() As CellStyle
        Get
            Return pGrid.GetCellStyle(r1, c1)
        End Get
        Set(ByVal value As CellStyle)
            For Each p As Point In Cells()
                pGrid.SetCellStyle(p.Y, p.X, value)
            Next
        End Set
    End Property

    Public Property Data() As Object
        Get
            Return pGrid(r1, c1)
        End Get
        Set(ByVal value As Object)
            For Each p As Point In Cells()
                pGrid(p.Y, p.X) = value
            Next
        End Set
    End Property

    ''' <summary>A style of the range's own (copied from the first cell's), given to every cell.</summary>
    Public ReadOnly Property StyleDisplay() As CellStyle
        Get
            ' Reading this property gives every cell in the range a fresh copy of the first cell's
            ' style, or an empty style if that cell has none. The library's StyleDisplay only
            ' reports the style used to draw the top-left cell and changes no cells.
            Dim own As CellStyle = pGrid.GetCellStyle(r1, c1)
            Dim s As CellStyle = If(own Is Nothing, New CellStyle(pGrid, Nothing), own.Clone())
            Style = s
            Return s
        End Get
    End Property
End Class

''' <summary>Reads the designers' StyleInfo and ColumnInfo strings (see the shared contract).</summary>
Friend Module InfoStrings

    ''' <summary>Splits "Key:Value;Key:""quoted;value"";" into pairs.</summary>
    Friend Function Pairs(ByVal body As String) As List(Of KeyValuePair(Of String, String))
        Dim res As New List(Of KeyValuePair(Of String, String))
        Dim i As Integer = 0
        While i < body.Length
            Dim colon As Integer = body.IndexOf(":"c, i)
            If colon < 0 Then Exit While
            Dim key As String = body.Substring(i, colon - i).Trim(" "c, ";"c, ChrW(9), ChrW(13), ChrW(10))
            Dim value As String
            Dim j As Integer = colon + 1
            If j < body.Length AndAlso body(j) = """"c Then
                Dim q As Integer = body.IndexOf(""""c, j + 1)
                If q < 0 Then q = body.Length
                value = body.Substring(j + 1, q - j - 1)
                i = q + 1
                If i < body.Length AndAlso body(i) = ";"c Then i += 1
            Else
                Dim sc As Integer = body.IndexOf(";"c, j)
                If sc < 0 Then sc = body.Length
                value = body.Substring(j, sc - j).Trim()
                i = sc + 1
            End If
            res.Add(New KeyValuePair(Of String, String)(key, value))
        End While
        Return res
    End Function

    ''' <summary>Applies a style string ("TextAlign:CenterCenter;ForeColor:Red;") to a style.</summary>
    Friend Sub ApplyStyle(ByVal s As CellStyle, ByVal body As String)
        For Each kv As KeyValuePair(Of String, String) In Pairs(body)
            Dim v As String = kv.Value
            Select Case kv.Key.ToLowerInvariant()
                Case "backcolor" : s.pBack = ParseColor(v)
                Case "forecolor" : s.pFore = ParseColor(v)
                Case "font" : s.pFont = ParseFont(v)
                Case "textalign" : s.pAlign = ParseEnum(Of TextAlignEnum)(v)
                Case "imagealign" : s.pImgAlign = ParseEnum(Of ImageAlignEnum)(v)
                Case "format" : s.pFormat = v
                Case "datatype" : s.pDataType = ParseType(v)
                Case "wordwrap" : s.pWrap = String.Equals(v, "True", StringComparison.OrdinalIgnoreCase)
                Case "margins"
                    Dim m() As Integer = Ints(v)
                    If m.Length = 4 Then s.pMargins = New Padding(m(0), m(1), m(2), m(3))
                Case "border"
                    ' e.g. Flat,1,Control,Both
                    Dim p() As String = v.Split(","c)
                    Dim w As Integer
                    If p.Length > 1 AndAlso Integer.TryParse(p(1).Trim(), w) Then s.Border.pWidth = w
                    If p.Length > 2 Then s.Border.pColor = ParseColor(p(2))
                    If p.Length > 3 Then s.Border.pDirection = ParseEnum(Of BorderDirEnum)(p(3))
            End Select
        Next
    End Sub

    Friend Function ParseEnum(Of T As Structure)(ByVal v As String) As T?
        Dim r As T = Nothing
        If [Enum].TryParse(Of T)(v.Trim(), True, r) Then Return r
        Return Nothing
    End Function

    Friend Function ParseType(ByVal v As String) As Type
        v = v.Trim()
        Dim t As Type = Type.GetType(v, False, True)
        If t Is Nothing Then t = Type.GetType("System." & v, False, True)
        Return t
    End Function

    Private Function Ints(ByVal v As String) As Integer()
        Dim res As New List(Of Integer)
        For Each p As String In v.Split(","c)
            Dim n As Integer
            If Integer.TryParse(p.Trim(), n) Then res.Add(n)
        Next
        Return res.ToArray()
    End Function

    ''' <summary>A colour name (Control, Red), #RRGGBB, or R, G, B (A, R, G, B).</summary>
    Friend Function ParseColor(ByVal v As String) As Color?
        v = v.Trim()
        If v = "" Then Return Nothing
        If v.StartsWith("#") Then
            Return Color.FromArgb(&HFF000000 Or Integer.Parse(v.Substring(1), NumberStyles.HexNumber))
        End If
        Dim n() As Integer = Ints(v)
        If n.Length = 3 Then Return Color.FromArgb(n(0), n(1), n(2))
        If n.Length = 4 Then Return Color.FromArgb(n(0), n(1), n(2), n(3))
        Dim c As Color = Color.FromName(v)
        If c.IsKnownColor OrElse c.A <> 0 Then Return c
        Return Nothing
    End Function

    ''' <summary>e.g. "Microsoft Sans Serif, 8.25pt, style=Bold, Italic".</summary>
    Friend Function ParseFont(ByVal v As String) As Font
        Dim p() As String = v.Split(","c)
        Dim size As Single = 8.25!
        Dim st As FontStyle = FontStyle.Regular
        Dim inStyle As Boolean = False
        For i As Integer = 1 To p.Length - 1
            Dim part As String = p(i).Trim()
            If part.StartsWith("style=", StringComparison.OrdinalIgnoreCase) Then
                inStyle = True
                part = part.Substring(6)
            End If
            If inStyle Then
                Dim fs As FontStyle? = ParseEnum(Of FontStyle)(part)
                If fs.HasValue Then st = st Or fs.Value
            ElseIf part.EndsWith("pt") Then
                Single.TryParse(part.Substring(0, part.Length - 2), NumberStyles.Float, CultureInfo.InvariantCulture, size)
            End If
        Next
        Return New Font(p(0).Trim(), size, st)
    End Function

End Module
