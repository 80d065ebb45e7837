' Stands in for TX Text Control (TXTextControl): the document behind TextControl, written from the
' program's calls. A document is a list of paragraphs and tables (each table cell holds one
' paragraph), in the main text and in the page header separately. Text fields and images are runs
' inside paragraphs. Positions count characters: every paragraph and every table cell ends with one
' mark character, so the main text reads as one string (cells end in a tab, rows and paragraphs in a
' line feed), which is also what the RichTextBox shows.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable()> Friend Class RunFormat
    Public FontName As String = "Arial"
    Public Size As Single = 10
    Public Bold As Boolean
    Public ForeColor As Integer = Color.Black.ToArgb()

    Public Function Copy() As RunFormat
        Return CType(MemberwiseClone(), RunFormat)
    End Function
End Class

''' <summary>A piece of text with one format; a text field (Field) or an image (Picture, one character).</summary>
<Serializable()> Friend Class DocRun
    Public Text As String = ""
    Public Format As RunFormat
    Public Field As Boolean
    Public FieldId As Integer
    Public Editable As Boolean
    Public Picture As Byte()
    Public PictureSize As Size
    Public PictureName As String = ""

    Public Function Plain() As Boolean
        Return Not Field AndAlso Picture Is Nothing
    End Function
End Class

<Serializable()> Friend Class DocPara
    Public Runs As New List(Of DocRun)
    ''' <summary>The format of the closing mark: what text typed into an empty paragraph gets.</summary>
    Public MarkFormat As RunFormat
    Public Align As StringAlignment = StringAlignment.Near

    Public Sub New(ByVal fmt As RunFormat)
        MarkFormat = fmt
    End Sub

    Public ReadOnly Property Length() As Integer
        Get
            Dim n As Integer = 0
            For Each r As DocRun In Runs
                n += r.Text.Length
            Next
            Return n
        End Get
    End Property

    Public ReadOnly Property Text() As String
        Get
            Dim sb As New System.Text.StringBuilder()
            For Each r As DocRun In Runs
                sb.Append(r.Text)
            Next
            Return sb.ToString()
        End Get
    End Property

    ''' <summary>The format text at this offset would get: the first run's, or the mark's.</summary>
    Public Function FirstFormat() As RunFormat
        For Each r As DocRun In Runs
            If r.Picture Is Nothing Then Return r.Format
        Next
        Return MarkFormat
    End Function

    ''' <summary>Makes a run boundary at offset (fields and images stay whole) and returns the index of the run there.</summary>
    Public Function Split(ByVal offset As Integer) As Integer
        Dim p As Integer = 0
        For i As Integer = 0 To Runs.Count - 1
            Dim r As DocRun = Runs(i)
            If offset <= p Then Return i
            If offset < p + r.Text.Length Then
                If Not r.Plain() Then Return i + 1
                Dim rest As New DocRun With {.Text = r.Text.Substring(offset - p), .Format = r.Format.Copy()}
                r.Text = r.Text.Substring(0, offset - p)
                Runs.Insert(i + 1, rest)
                Return i + 1
            End If
            p += r.Text.Length
        Next
        Return Runs.Count
    End Function

    ''' <summary>Inserts plain text at offset, into the plain run that ends or starts there, else as a new run.</summary>
    Public Sub Insert(ByVal offset As Integer, ByVal s As String)
        If s = "" Then Exit Sub
        Dim i As Integer = Split(offset)
        If i > 0 AndAlso Runs(i - 1).Plain() Then
            Runs(i - 1).Text &= s
        ElseIf i < Runs.Count AndAlso Runs(i).Plain() Then
            Runs(i).Text = s & Runs(i).Text
        Else
            Dim fmt As RunFormat = If(i > 0, Runs(i - 1).Format, If(i < Runs.Count, Runs(i).Format, MarkFormat))
            Runs.Insert(i, New DocRun With {.Text = s, .Format = fmt.Copy()})
        End If
    End Sub

    ''' <summary>Deletes length characters from offset; fields keep their run (emptied), plain runs and images go.</summary>
    Public Sub Delete(ByVal offset As Integer, ByVal length As Integer)
        Dim p As Integer = 0
        For Each r As DocRun In Runs
            Dim n As Integer = r.Text.Length
            Dim a As Integer = Math.Max(offset, p), b As Integer = Math.Min(offset + length, p + n)
            If b > a Then r.Text = r.Text.Remove(a - p, b - a)
            p += n
        Next
        Runs.RemoveAll(Function(r) r.Text = "" AndAlso Not r.Field)
    End Sub

    ''' <summary>Replaces the whole text by one plain run in the format the text had.</summary>
    Public Sub SetText(ByVal s As String)
        Dim fmt As RunFormat = FirstFormat().Copy()
        Runs.Clear()
        If s <> "" Then Runs.Add(New DocRun With {.Text = s, .Format = fmt})
        MarkFormat = fmt
    End Sub

    ''' <summary>Applies a format change to the characters from a to b; the mark too when the range covers the whole text.</summary>
    Public Sub ApplyFormat(ByVal a As Integer, ByVal b As Integer, ByVal change As Action(Of RunFormat))
        If a <= 0 AndAlso b >= Length Then
            MarkFormat = MarkFormat.Copy()
            change(MarkFormat)
        End If
        If b <= a Then
            ' An empty selection changes the empty text fields at the caret, whose text comes later.
            Dim p As Integer = 0
            For Each r As DocRun In Runs
                If r.Field AndAlso r.Text = "" AndAlso p = a Then
                    r.Format = r.Format.Copy()
                    change(r.Format)
                End If
                p += r.Text.Length
            Next
            Exit Sub
        End If
        Dim i As Integer = Split(a)
        Dim j As Integer = Split(b)
        ' A field or image that the range starts inside belongs to it as a whole.
        If i > 0 AndAlso RunEnd(i - 1) > a Then i -= 1
        For k As Integer = i To j - 1
            Runs(k).Format = Runs(k).Format.Copy()
            change(Runs(k).Format)
        Next
    End Sub

    Private Function RunEnd(ByVal index As Integer) As Integer
        Dim p As Integer = 0
        For k As Integer = 0 To index
            p += Runs(k).Text.Length
        Next
        Return p
    End Function
End Class

<Serializable()> Friend Class DocRow
    Public Cells As New List(Of DocPara)
    Public BackColor As Integer
End Class

<Serializable()> Friend Class DocTable
    Public Id As Integer
    Public Widths As New List(Of Single)
    Public Rows As New List(Of DocRow)
    Public Borders As Boolean = True
End Class

''' <summary>A paragraph with its position: Start is the position of its first character.</summary>
Friend Class ParaPos
    Public Para As DocPara
    Public Start As Integer
    Public Table As DocTable
    Public Row As Integer = -1
    Public Col As Integer = -1
End Class

''' <summary>The main text or the header: a list of DocPara and DocTable blocks.</summary>
<Serializable()> Friend Class DocPart
    Public Blocks As New List(Of Object)

    Public Iterator Function Paras() As IEnumerable(Of ParaPos)
        Dim p As Integer = 0
        For Each b As Object In Blocks.ToArray()
            If TypeOf b Is DocTable Then
                Dim t As DocTable = CType(b, DocTable)
                For r As Integer = 0 To t.Rows.Count - 1
                    For c As Integer = 0 To t.Rows(r).Cells.Count - 1
                        Dim cell As DocPara = t.Rows(r).Cells(c)
                        Yield New ParaPos With {.Para = cell, .Start = p, .Table = t, .Row = r, .Col = c}
                        p += cell.Length + 1
                    Next
                Next
            Else
                Dim para As DocPara = CType(b, DocPara)
                Yield New ParaPos With {.Para = para, .Start = p}
                p += para.Length + 1
            End If
        Next
    End Function

    Public ReadOnly Property Length() As Integer
        Get
            Dim n As Integer = 0
            For Each pp As ParaPos In Paras()
                n = pp.Start + pp.Para.Length + 1
            Next
            Return n
        End Get
    End Property

    ''' <summary>The paragraph that holds position pos (its text or its mark); the last one past the end.</summary>
    Public Function Find(ByVal pos As Integer) As ParaPos
        Dim last As ParaPos = Nothing
        For Each pp As ParaPos In Paras()
            If pos <= pp.Start + pp.Para.Length Then Return pp
            last = pp
        Next
        Return last
    End Function

    Public Function FindCell(ByVal t As DocTable, ByVal row As Integer, ByVal col As Integer) As ParaPos
        For Each pp As ParaPos In Paras()
            If pp.Table Is t AndAlso pp.Row = row AndAlso pp.Col = col Then Return pp
        Next
        Return Nothing
    End Function

    Public Function Table(ByVal id As Integer) As DocTable
        For Each b As Object In Blocks
            If TypeOf b Is DocTable AndAlso CType(b, DocTable).Id = id Then Return CType(b, DocTable)
        Next
        Return Nothing
    End Function

    ''' <summary>Every run of the part in reading order, with the position of its first character.</summary>
    Public Iterator Function Runs() As IEnumerable(Of KeyValuePair(Of DocRun, Integer))
        For Each pp As ParaPos In Paras()
            Dim p As Integer = pp.Start
            For Each r As DocRun In pp.Para.Runs.ToArray()
                Yield New KeyValuePair(Of DocRun, Integer)(r, p)
                p += r.Text.Length
            Next
        Next
    End Function

    ''' <summary>Position of a run's first character, or -1 when it is no longer in the part.</summary>
    Public Function RunStart(ByVal run As DocRun) As Integer
        For Each kv As KeyValuePair(Of DocRun, Integer) In Runs()
            If kv.Key Is run Then Return kv.Value
        Next
        Return -1
    End Function
End Class

<Serializable()> Friend Class Doc
    Public Body As New DocPart
    Public Header As New DocPart

    Public Function ToBytes() As Byte()
        Using ms As New MemoryStream()
            Call New BinaryFormatter().Serialize(ms, Me)
            Return ms.ToArray()
        End Using
    End Function

    Public Shared Function FromBytes(ByVal data As Byte()) As Doc
        Using ms As New MemoryStream(data)
            Return CType(New BinaryFormatter().Deserialize(ms), Doc)
        End Using
    End Function

    ''' <summary>Reads a document saved by ToBytes, or else a template written in the markup below.</summary>
    Public Shared Function Read(ByVal data As Byte(), ByVal fmt As RunFormat) As Doc
        If data.Length > 0 AndAlso data(0) = 0 Then Return FromBytes(data)
        Return Parse(New StreamReader(New MemoryStream(data), System.Text.Encoding.UTF8).ReadToEnd(), fmt)
    End Function

    ''' <summary>
    ''' The template markup (print\*.rs), one line a paragraph or a table row:
    '''   @header / @body      the following lines go to the page header / the main text
    '''   #id w1 w2 ... [sN]   starts a table with that id (0: none), relative column widths and
    '''                        optionally a font size N; ~ instead of # makes it without borders
    '''   |a|b|c   !a|b|c      a table row, cells split by |; ! makes a bold, shaded heading row
    '''   = text   * text      a bold heading paragraph (larger) / a bold paragraph; &gt; text (also in
    '''                        a cell): centred
    '''   {id} {id:text}       a text field with its id and first text, in any paragraph or cell
    ''' Any other line is a paragraph; a line that is not a row ends the table.
    ''' </summary>
    Public Shared Function Parse(ByVal text As String, ByVal fmt As RunFormat) As Doc
        Dim d As New Doc()
        Dim part As DocPart = d.Body
        Dim table As DocTable = Nothing
        Dim tableFormat As RunFormat = fmt
        For Each line As String In text.Replace(vbCr, "").Split(CChar(vbLf))
            If line = "@header" Then part = d.Header : table = Nothing : Continue For
            If line = "@body" Then part = d.Body : table = Nothing : Continue For
            If line.StartsWith("#") OrElse line.StartsWith("~") Then
                Dim w As String() = line.Substring(1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                table = New DocTable With {.Id = CInt(w(0)), .Borders = line.StartsWith("#")}
                tableFormat = fmt.Copy()
                For k As Integer = 1 To w.Length - 1
                    If w(k).StartsWith("s") Then
                        tableFormat.Size = CSng(Val(w(k).Substring(1)))
                    Else
                        table.Widths.Add(CSng(Val(w(k))))
                    End If
                Next
                part.Blocks.Add(table)
                Continue For
            End If
            If table IsNot Nothing AndAlso (line.StartsWith("|") OrElse line.StartsWith("!")) Then
                Dim row As New DocRow()
                Dim f As RunFormat = tableFormat.Copy()
                If line.StartsWith("!") Then
                    f.Bold = True
                    row.BackColor = Color.Gainsboro.ToArgb()
                End If
                For Each c As String In line.Substring(1).Split("|"c)
                    Dim cell As DocPara = ParseText(If(c.StartsWith("> "), c.Substring(2), c), f)
                    If c.StartsWith("> ") Then cell.Align = StringAlignment.Center
                    row.Cells.Add(cell)
                Next
                While row.Cells.Count < table.Widths.Count
                    row.Cells.Add(New DocPara(f.Copy()))
                End While
                table.Rows.Add(row)
                Continue For
            End If
            table = Nothing
            Dim pf As RunFormat = fmt.Copy()
            Dim align As StringAlignment = StringAlignment.Near
            If line.StartsWith("= ") Then
                pf.Bold = True : pf.Size += 4 : line = line.Substring(2)
            ElseIf line.StartsWith("* ") Then
                pf.Bold = True : line = line.Substring(2)
            ElseIf line.StartsWith("> ") Then
                align = StringAlignment.Center : line = line.Substring(2)
            End If
            Dim para As DocPara = ParseText(line, pf)
            para.Align = align
            part.Blocks.Add(para)
        Next
        ' A main text always has a paragraph to put the caret in.
        If d.Body.Blocks.Count = 0 OrElse TypeOf d.Body.Blocks(d.Body.Blocks.Count - 1) Is DocTable Then d.Body.Blocks.Add(New DocPara(fmt.Copy()))
        Return d
    End Function

    Private Shared Function ParseText(ByVal s As String, ByVal fmt As RunFormat) As DocPara
        Dim para As New DocPara(fmt.Copy())
        Dim i As Integer = 0
        While i < s.Length
            Dim a As Integer = s.IndexOf("{"c, i)
            Dim b As Integer = If(a < 0, -1, s.IndexOf("}"c, a))
            If a < 0 OrElse b < 0 Then a = s.Length
            If a > i Then para.Runs.Add(New DocRun With {.Text = s.Substring(i, a - i), .Format = fmt.Copy()})
            If a = s.Length Then Exit While
            Dim f As String() = s.Substring(a + 1, b - a - 1).Split(New Char() {":"c}, 2)
            para.Runs.Add(New DocRun With {.Field = True, .FieldId = CInt(f(0)), .Text = If(f.Length > 1, f(1), ""), .Format = fmt.Copy()})
            i = b + 1
        End While
        Return para
    End Function
End Class
