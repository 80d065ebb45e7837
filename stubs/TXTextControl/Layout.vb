' Stands in for TX Text Control's page layout, written from the program's calls: lays the document out
' on pages of PageSize with PageMargins (the header at the top of every page, then the main text; table
' rows are not split across pages) as drawing steps in points, which print, preview and the PDF draw.
' Text is measured with the PDF's own font metrics. Fonts: this machine has the DejaVu families, so sans-serif names print in DejaVu Sans, serif names in
' DejaVu Serif; the symbol font Wingdings gets the Unicode sign of the one character the program uses.
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The PageLayout constructor lays out the header once into headerOps, starting at the smaller of
''' the top margin and 28 points, and moves top below it. Each NewPage then copies those operations,
''' so every page starts with the header. Flow places the body's lines and rows and starts a new
''' page only when the next line or row would pass the bottom and the page already holds body
''' content (y &gt; top), so an oversized line or row still gets a page. Lines splits runs into
''' words with their trailing spaces and merges neighbouring words that share one format object;
''' Place turns them into DrawOps, and Draw replays one page's operations on a Graphics.
''' </summary>
Friend Enum DrawKind
    Text
    Fill
    Frame
    Picture
End Enum

Friend Class DrawOp
    Public Kind As DrawKind
    Public X, Y, W, H As Single
    Public Text As String
    Public Format As RunFormat
    Public Picture As Byte()
    Public Color As Integer
End Class

Friend Class PageLayout
    Public ReadOnly Pages As New List(Of List(Of DrawOp))
    Public ReadOnly PageWidth As Single
    Public ReadOnly PageHeight As Single
    Private ReadOnly left, right, bottom As Single
    Private top As Single
    Private y As Single
    Private page As List(Of DrawOp)
    Private headerOps As New List(Of DrawOp)
    Private Const Pad As Single = 2.5F

    Public Sub New(ByVal ctl As TextControl)
        Dim doc As Doc = ctl.CurrentDoc()
        Dim m As PageMargins = ctl.PageMargins
        PageWidth = ctl.PageSize.Width * 0.72F
        PageHeight = ctl.PageSize.Height * 0.72F
        left = m.Left * 0.72F
        right = PageWidth - m.Right * 0.72F
        bottom = PageHeight - m.Bottom * 0.72F
        top = m.Top * 0.72F
        If doc.Header.Blocks.Count > 0 Then
            page = headerOps
            y = Math.Min(top, 28)
            Flow(doc.Header, False)
            top = Math.Max(top, y + 8)
        End If
        NewPage()
        Flow(doc.Body, True)
    End Sub

    Private Sub NewPage()
        page = New List(Of DrawOp)(headerOps)
        Pages.Add(page)
        y = top
    End Sub

    Private Sub Flow(ByVal part As DocPart, ByVal breaks As Boolean)
        Dim width As Single = right - left
        For Each b As Object In part.Blocks
            If TypeOf b Is DocPara Then
                Dim para As DocPara = CType(b, DocPara)
                For Each ln As Line In Lines(para, width)
                    If breaks AndAlso y + ln.H > bottom AndAlso y > top Then NewPage()
                    Place(ln, left, width, para.Align)
                    y += ln.H
                Next
                y += 1.5F
                Continue For
            End If
            Dim t As DocTable = CType(b, DocTable)
            Dim total As Single = t.Widths.Sum()
            For Each row As DocRow In t.Rows
                Dim cols As Integer = row.Cells.Count
                Dim w(cols - 1) As Single
                Dim cells(cols - 1) As List(Of Line)
                Dim h As Single = 0
                For c As Integer = 0 To cols - 1
                    w(c) = width * If(c < t.Widths.Count AndAlso total > 0, t.Widths(c) / total, 1.0F / cols)
                    cells(c) = Lines(row.Cells(c), w(c) - 2 * Pad)
                    h = Math.Max(h, cells(c).Sum(Function(l) l.H))
                Next
                h += 2 * Pad
                If breaks AndAlso y + h > bottom AndAlso y > top Then NewPage()
                If row.BackColor <> 0 Then page.Add(New DrawOp With {.Kind = DrawKind.Fill, .X = left, .Y = y, .W = width, .H = h, .Color = row.BackColor})
                Dim x As Single = left
                For c As Integer = 0 To cols - 1
                    Dim rowTop As Single = y
                    y += Pad
                    For Each ln As Line In cells(c)
                        Place(ln, x + Pad, w(c) - 2 * Pad, row.Cells(c).Align)
                        y += ln.H
                    Next
                    y = rowTop
                    If t.Borders Then page.Add(New DrawOp With {.Kind = DrawKind.Frame, .X = x, .Y = y, .W = w(c), .H = h})
                    x += w(c)
                Next
                y += h
            Next
            y += 4
        Next
    End Sub

    Private Sub Place(ByVal ln As Line, ByVal x As Single, ByVal width As Single, ByVal align As StringAlignment)
        If align = StringAlignment.Center Then x += (width - ln.W) / 2
        If align = StringAlignment.Far Then x += width - ln.W
        For Each p As Piece In ln.Pieces
            Dim op As New DrawOp With {.X = x, .Y = y + ln.H - p.H, .W = p.W, .H = p.H, .Format = p.Format, .Color = p.Format.ForeColor}
            If p.Picture IsNot Nothing Then
                op.Kind = DrawKind.Picture
                op.Picture = p.Picture
            Else
                op.Kind = DrawKind.Text
                op.Text = p.Text
            End If
            page.Add(op)
            x += p.W
        Next
    End Sub

#Region "Lines"
    Private Class Piece
        Public Text As String
        Public Format As RunFormat
        Public Picture As Byte()
        Public W, H As Single
    End Class

    Private Class Line
        Public Pieces As New List(Of Piece)
        Public W, H As Single
    End Class

    ''' <summary>Breaks a paragraph into lines of at most width points (a longer word keeps its own line).</summary>
    Private Shared Function Lines(ByVal para As DocPara, ByVal width As Single) As List(Of Line)
        Dim result As New List(Of Line)
        Dim ln As New Line With {.H = LineHeight(para.MarkFormat)}
        result.Add(ln)
        For Each r As DocRun In para.Runs
            Dim pieces As New List(Of Piece)
            If r.Picture IsNot Nothing Then
                Dim s As SizeF = PictureSize(r, width)
                pieces.Add(New Piece With {.Picture = r.Picture, .Format = r.Format, .W = s.Width, .H = s.Height})
            Else
                For Each m As Match In Regex.Matches(r.Text, "\n|[^ \n]* *")
                    If m.Value = "" Then Continue For
                    Dim text As String = Glyphs(r.Format, m.Value)
                    pieces.Add(New Piece With {.Text = text, .Format = r.Format, .W = If(text = vbLf, 0, PdfOut.Measure(text, r.Format)), .H = LineHeight(r.Format)})
                Next
            End If
            For Each p As Piece In pieces
                If p.Text = vbLf OrElse (ln.Pieces.Count > 0 AndAlso ln.W + p.W > width) Then
                    ln = New Line With {.H = p.H}
                    result.Add(ln)
                    If p.Text = vbLf Then Continue For
                End If
                Dim before As Piece = If(ln.Pieces.Count > 0, ln.Pieces(ln.Pieces.Count - 1), Nothing)
                If before IsNot Nothing AndAlso before.Text IsNot Nothing AndAlso p.Text IsNot Nothing AndAlso before.Format Is p.Format Then
                    before.Text &= p.Text
                    before.W += p.W
                Else
                    ln.Pieces.Add(p)
                End If
                ln.W += p.W
                ln.H = Math.Max(ln.H, p.H)
            Next
        Next
        Return result
    End Function

    ''' <summary>A picture's size in points at 96 pixels an inch, made smaller to fit width.</summary>
    Friend Shared Function PictureSize(ByVal r As DocRun, ByVal width As Single) As SizeF
        Dim s As New SizeF(r.PictureSize.Width * 0.75F, r.PictureSize.Height * 0.75F)
        If s.Width > width AndAlso width > 0 Then s = New SizeF(width, s.Height * width / s.Width)
        Return s
    End Function
#End Region

#Region "Fonts"
    Private Shared ReadOnly typographic As StringFormat = MakeFormat()
    Private Shared ReadOnly fonts As New Dictionary(Of String, Font)

    Private Shared Function MakeFormat() As StringFormat
        Dim f As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
        f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        Return f
    End Function

    ''' <summary>The installed family that prints a font name.</summary>
    Friend Shared Function Face(ByVal fmt As RunFormat) As String
        Dim n As String = fmt.FontName.ToLowerInvariant()
        If n.Contains("mono") OrElse n.Contains("courier") Then Return "DejaVu Sans Mono"
        If n.Contains("times") OrElse n.Contains("serif") AndAlso Not n.Contains("sans") OrElse n.Contains("georgia") Then Return "DejaVu Serif"
        Return "DejaVu Sans"
    End Function

    ''' <summary>Text as the printed face shows it: Wingdings 252 (the check mark) becomes U+2714.</summary>
    Friend Shared Function Glyphs(ByVal fmt As RunFormat, ByVal text As String) As String
        If String.Equals(fmt.FontName, "Wingdings", StringComparison.OrdinalIgnoreCase) Then Return text.Replace(ChrW(252), ChrW(&H2714))
        Return text
    End Function

    Friend Shared Function GdiFont(ByVal fmt As RunFormat) As Font
        Dim key As String = Face(fmt) & "|" & fmt.Size & "|" & fmt.Bold
        Dim f As Font = Nothing
        If Not fonts.TryGetValue(key, f) Then
            f = New Font(Face(fmt), fmt.Size, If(fmt.Bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.World)
            fonts(key) = f
        End If
        Return f
    End Function


    Private Shared Function LineHeight(ByVal fmt As RunFormat) As Single
        Return fmt.Size * 1.2F
    End Function
#End Region

    ''' <summary>Draws one page, in points from its top left corner, shifted by the printer's hard margins (points).
    ''' libgdiplus draws text through the world transform alone, in the surface's own units: a bitmap's pixels,
    ''' the printer's (PostScript) points; Mono hands each printed page the same Graphics.</summary>
    Public Sub Draw(ByVal g As Graphics, ByVal index As Integer, ByVal hardX As Single, ByVal hardY As Single, Optional ByVal printer As Boolean = False)
        g.ResetTransform()
        g.PageUnit = If(printer, GraphicsUnit.Point, GraphicsUnit.Pixel)
        If Not printer Then g.ScaleTransform(g.DpiX / 72, g.DpiY / 72)
        g.TranslateTransform(-hardX, -hardY)
        For Each op As DrawOp In Pages(index)
            Select Case op.Kind
                Case DrawKind.Text
                    Using b As New SolidBrush(Color.FromArgb(op.Color))
                        g.DrawString(op.Text, GdiFont(op.Format), b, op.X, op.Y, typographic)
                    End Using
                Case DrawKind.Fill
                    Using b As New SolidBrush(Color.FromArgb(op.Color))
                        g.FillRectangle(b, op.X, op.Y, op.W, op.H)
                    End Using
                Case DrawKind.Frame
                    Using p As New Pen(Color.Black, 0.5F)
                        g.DrawRectangle(p, op.X, op.Y, op.W, op.H)
                    End Using
                Case DrawKind.Picture
                    Using ms As New MemoryStream(op.Picture), bmp As New Bitmap(ms)
                        g.DrawImage(bmp, New RectangleF(op.X, op.Y, op.W, op.H))
                    End Using
            End Select
        Next
    End Sub
End Class
