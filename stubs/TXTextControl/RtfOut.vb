' Stands in for TX Text Control's RTF and DOC export, written from the program's calls: writes the
' document as RTF (paragraphs, tables with shading and borders, the page header, PNG pictures, page
' size and margins). The same writer makes what the RichTextBox shows: there a table cell ends in a tab
' and a row in a paragraph end, a picture shows as one sign, and the header stands above a line.
Imports System.Text

''' <summary>
''' Builds RTF text from the current document in one of two forms. Document writes real RTF: page
''' size and margins, a header group, table rows with cell widths, shading and borders, and embedded
''' PNG pictures. View writes a flat form instead, where cells are separated by tabs, pictures show
''' as one sign and the header sits above a drawn line. Both send the parts through Blocks and Runs,
''' which append to the shared builder and register each font and colour the first time it is used.
''' Finish must therefore run last, since it puts the font and colour tables gathered so far in
''' front of the body and closes the group.
''' </summary>
Friend Class RtfOut
    Private ReadOnly sb As New StringBuilder()
    Private ReadOnly fonts As New List(Of String)
    Private ReadOnly colors As New List(Of Integer)
    Private ReadOnly forView As Boolean
    Private ReadOnly width As Single

    Private Sub New(ByVal ctl As TextControl, ByVal forView As Boolean)
        Me.forView = forView
        width = (ctl.PageSize.Width - ctl.PageMargins.Left - ctl.PageMargins.Right) * 0.72F
    End Sub

    Public Shared Function Document(ByVal ctl As TextControl) As String
        Dim w As New RtfOut(ctl, False)
        Dim d As Doc = ctl.CurrentDoc()
        Dim m As PageMargins = ctl.PageMargins
        w.sb.AppendFormat("\paperw{0}\paperh{1}\margl{2}\margr{3}\margt{4}\margb{5}", Tw(ctl.PageSize.Width), Tw(ctl.PageSize.Height), Tw(m.Left), Tw(m.Right), Tw(m.Top), Tw(m.Bottom))
        If ctl.PageSize.Width > ctl.PageSize.Height Then w.sb.Append("\landscape")
        w.sb.AppendLine()
        If d.Header.Blocks.Count > 0 Then
            w.sb.Append("{\header ")
            w.Blocks(d.Header)
            w.sb.AppendLine("}")
        End If
        w.Blocks(d.Body)
        Return w.Finish()
    End Function

    ''' <summary>The RTF the control shows; headerLength and bodyOffset tell where header and main text lie in its text.</summary>
    Public Shared Function View(ByVal ctl As TextControl, ByRef headerLength As Integer, ByRef bodyOffset As Integer) As String
        Dim w As New RtfOut(ctl, True)
        Dim d As Doc = ctl.CurrentDoc()
        headerLength = 0
        bodyOffset = 0
        If d.Header.Blocks.Count > 0 Then
            w.Blocks(d.Header)
            headerLength = PlainText(d.Header).Length
            Dim line As New String(ChrW(&H2500), 40)
            w.sb.Append("\pard\plain ").Append(Escape(line, False)).AppendLine("\par")
            bodyOffset = headerLength + line.Length + 1
        End If
        w.Blocks(d.Body)
        Return w.Finish()
    End Function

    ''' <summary>The text of a part as positions count it: a tab after each cell but a row's last, a line feed after paragraphs and rows.</summary>
    Public Shared Function PlainText(ByVal part As DocPart) As String
        Dim s As New StringBuilder()
        For Each pp As ParaPos In part.Paras()
            s.Append(pp.Para.Text)
            s.Append(If(pp.Table IsNot Nothing AndAlso pp.Col < pp.Table.Rows(pp.Row).Cells.Count - 1, vbTab, vbLf))
        Next
        Return s.ToString()
    End Function

    Private Function Finish() As String
        Dim head As New StringBuilder("{\rtf1\ansi\ansicpg1250\deff0{\fonttbl")
        For i As Integer = 0 To fonts.Count - 1
            head.AppendFormat("{{\f{0}\fnil{1} {2};}}", i, If(Symbol(fonts(i)), "\fcharset2", ""), fonts(i))
        Next
        head.Append("}{\colortbl;")
        For Each c As Integer In colors
            Dim k As Color = Color.FromArgb(c)
            head.AppendFormat("\red{0}\green{1}\blue{2};", k.R, k.G, k.B)
        Next
        head.AppendLine("}")
        Return head.ToString() & sb.ToString() & "}"
    End Function

    Private Sub Blocks(ByVal part As DocPart)
        For Each b As Object In part.Blocks
            If TypeOf b Is DocPara Then
                Dim para As DocPara = CType(b, DocPara)
                sb.Append("\pard\plain").Append(Align(para)).Append(" ")
                Runs(para, width)
                sb.AppendLine("\par")
                Continue For
            End If
            Dim t As DocTable = CType(b, DocTable)
            Dim total As Single = t.Widths.Sum()
            For Each row As DocRow In t.Rows
                Dim w As New List(Of Single)
                For c As Integer = 0 To row.Cells.Count - 1
                    w.Add(width * If(c < t.Widths.Count AndAlso total > 0, t.Widths(c) / total, 1.0F / row.Cells.Count))
                Next
                Dim x As Single = 0
                If forView Then
                    sb.Append("\pard ")
                    For c As Integer = 0 To row.Cells.Count - 1
                        Runs(row.Cells(c), w(c))
                        sb.Append(If(c < row.Cells.Count - 1, "\tab ", "\par"))
                    Next
                    sb.AppendLine()
                    Continue For
                End If
                sb.Append("\trowd\trgaph57")
                For c As Integer = 0 To row.Cells.Count - 1
                    x += w(c)
                    If row.BackColor <> 0 Then sb.AppendFormat("\clcbpat{0}", ColorIndex(row.BackColor))
                    If t.Borders Then sb.Append("\clbrdrt\brdrs\brdrw10\clbrdrl\brdrs\brdrw10\clbrdrb\brdrs\brdrw10\clbrdrr\brdrs\brdrw10")
                    sb.AppendFormat("\cellx{0}", CInt(x * 20))
                Next
                sb.AppendLine()
                For c As Integer = 0 To row.Cells.Count - 1
                    sb.Append("\pard\plain\intbl").Append(Align(row.Cells(c))).Append(" ")
                    Runs(row.Cells(c), w(c))
                    sb.AppendLine("\cell")
                Next
                sb.AppendLine("\row")
            Next
        Next
    End Sub

    Private Shared Function Align(ByVal para As DocPara) As String
        Return If(para.Align = StringAlignment.Center, "\qc", If(para.Align = StringAlignment.Far, "\qr", ""))
    End Function

    Private Sub Runs(ByVal para As DocPara, ByVal avail As Single)
        For Each r As DocRun In para.Runs
            If r.Picture IsNot Nothing AndAlso forView Then
                sb.Append(Escape(ChrW(&H25A3), False))
            ElseIf r.Picture IsNot Nothing Then
                Dim s As SizeF = PageLayout.PictureSize(r, avail)
                sb.AppendFormat("{{\pict\pngblip\picw{0}\pich{1}\picwgoal{2}\pichgoal{3} ", r.PictureSize.Width, r.PictureSize.Height, CInt(s.Width * 20), CInt(s.Height * 20))
                sb.Append(BitConverter.ToString(r.Picture).Replace("-", "")).Append("}")
            ElseIf r.Text <> "" Then
                Dim f As RunFormat = r.Format
                Dim font As String = If(forView, PageLayout.Face(f), f.FontName)
                Dim text As String = If(forView, PageLayout.Glyphs(f, r.Text), r.Text)
                sb.AppendFormat("\plain\f{0}\fs{1}{2}\cf{3} ", FontIndex(font), CInt(f.Size * 2), If(f.Bold, "\b", ""), ColorIndex(f.ForeColor))
                sb.Append(Escape(text, Symbol(font)))
            End If
        Next
    End Sub

    Private Function FontIndex(ByVal name As String) As Integer
        If Not fonts.Contains(name) Then fonts.Add(name)
        Return fonts.IndexOf(name)
    End Function

    Private Function ColorIndex(ByVal argb As Integer) As Integer
        If Not colors.Contains(argb) Then colors.Add(argb)
        Return colors.IndexOf(argb) + 1
    End Function

    Private Shared Function Symbol(ByVal font As String) As Boolean
        Return String.Equals(font, "Wingdings", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function Escape(ByVal text As String, ByVal symbolFont As Boolean) As String
        Dim s As New StringBuilder()
        For Each c As Char In text
            Select Case c
                Case "\"c, "{"c, "}"c
                    s.Append("\"c).Append(c)
                Case ChrW(10)
                    s.Append("\line ")
                Case ChrW(9)
                    s.Append("\tab ")
                Case Else
                    If AscW(c) < 128 Then
                        s.Append(c)
                    ElseIf symbolFont AndAlso AscW(c) < 256 Then
                        s.Append("\'").Append(AscW(c).ToString("x2"))
                    Else
                        s.Append("\u").Append(CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0))).Append("?")
                    End If
            End Select
        Next
        Return s.ToString()
    End Function

    Private Shared Function Tw(ByVal hundredths As Integer) As Integer
        Return CInt(hundredths * 14.4)
    End Function
End Class
