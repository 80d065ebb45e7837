' Stands in for TX Text Control's DOCX (WordprocessingML) export, written from the program's calls:
' writes the document, its page header and its PNG pictures as a Word package (a zip of XML parts).
Imports System.IO
Imports System.IO.Compression
Imports System.Security
Imports System.Text

''' <summary>
''' Save builds the header XML first and then the body, both through Blocks, which writes tables
''' (relative column widths scaled to the text width) and calls Para for each paragraph or cell.
''' Para appends every picture to the shared pictures list and numbers its reference by that list's
''' count, so header pictures are numbered before body ones. Save writes one image relationship and
''' one media entry per collected picture only after both parts are built, so that order must stay.
''' Page sizes and margins, taken as hundredths of an inch, become points (×0.72) and twips (×14.4);
''' picture sizes become EMUs at 12700 per point.
''' </summary>
Friend Class DocxOut
    Private ReadOnly pictures As New List(Of Byte())
    Private ReadOnly width As Single

    Private Sub New(ByVal ctl As TextControl)
        width = (ctl.PageSize.Width - ctl.PageMargins.Left - ctl.PageMargins.Right) * 0.72F
    End Sub

    Private Const Ns As String = " xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"" xmlns:wp=""http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"" xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" xmlns:pic=""http://schemas.openxmlformats.org/drawingml/2006/picture"""

    Public Shared Sub Save(ByVal ctl As TextControl, ByVal path As String)
        Dim w As New DocxOut(ctl)
        Dim d As Doc = ctl.CurrentDoc()
        Dim m As PageMargins = ctl.PageMargins
        Dim header As String = "<w:hdr" & Ns & ">" & w.Blocks(d.Header) & "</w:hdr>"
        Dim body As New StringBuilder("<w:document" & Ns & "><w:body>")
        body.Append(w.Blocks(d.Body))
        body.AppendFormat("<w:sectPr><w:headerReference w:type=""default"" r:id=""rIdH""/><w:pgSz w:w=""{0}"" w:h=""{1}""{2}/><w:pgMar w:top=""{3}"" w:right=""{4}"" w:bottom=""{5}"" w:left=""{6}"" w:header=""400"" w:footer=""400"" w:gutter=""0""/></w:sectPr></w:body></w:document>",
                          Tw(ctl.PageSize.Width), Tw(ctl.PageSize.Height), If(ctl.PageSize.Width > ctl.PageSize.Height, " w:orient=""landscape""", ""), Tw(m.Top), Tw(m.Right), Tw(m.Bottom), Tw(m.Left))
        Dim rels As New StringBuilder("<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rIdH"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/header"" Target=""header1.xml""/>")
        For i As Integer = 1 To w.pictures.Count
            rels.AppendFormat("<Relationship Id=""rIdP{0}"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/image"" Target=""media/image{0}.png""/>", i)
        Next
        rels.Append("</Relationships>")
        Using fs As New FileStream(path, FileMode.Create), zip As New ZipArchive(fs, ZipArchiveMode.Create)
            Put(zip, "[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Default Extension=""png"" ContentType=""image/png""/><Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/><Override PartName=""/word/header1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.header+xml""/></Types>")
            Put(zip, "_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""word/document.xml""/></Relationships>")
            Put(zip, "word/document.xml", body.ToString())
            Put(zip, "word/header1.xml", header)
            Put(zip, "word/_rels/document.xml.rels", rels.ToString())
            For i As Integer = 1 To w.pictures.Count
                Using s As Stream = zip.CreateEntry("word/media/image" & i & ".png").Open()
                    s.Write(w.pictures(i - 1), 0, w.pictures(i - 1).Length)
                End Using
            Next
        End Using
    End Sub

    Private Shared Sub Put(ByVal zip As ZipArchive, ByVal name As String, ByVal xml As String)
        Using s As New StreamWriter(zip.CreateEntry(name).Open(), New UTF8Encoding(False))
            s.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>")
            s.Write(xml)
        End Using
    End Sub

    Private Function Blocks(ByVal part As DocPart) As String
        Dim sb As New StringBuilder()
        For Each b As Object In part.Blocks
            If TypeOf b Is DocPara Then
                sb.Append(Para(CType(b, DocPara), width))
                Continue For
            End If
            Dim t As DocTable = CType(b, DocTable)
            Dim total As Single = t.Widths.Sum()
            Dim cols As Integer = If(t.Rows.Count > 0, t.Rows(0).Cells.Count, t.Widths.Count)
            Dim w As New List(Of Single)
            For c As Integer = 0 To cols - 1
                w.Add(width * If(c < t.Widths.Count AndAlso total > 0, t.Widths(c) / total, 1.0F / cols))
            Next
            sb.Append("<w:tbl><w:tblPr><w:tblW w:w=""0"" w:type=""auto""/>")
            If t.Borders Then
                sb.Append("<w:tblBorders>")
                For Each side As String In {"top", "left", "bottom", "right", "insideH", "insideV"}
                    sb.AppendFormat("<w:{0} w:val=""single"" w:sz=""4"" w:space=""0"" w:color=""000000""/>", side)
                Next
                sb.Append("</w:tblBorders>")
            End If
            sb.Append("</w:tblPr><w:tblGrid>")
            For Each x As Single In w
                sb.AppendFormat("<w:gridCol w:w=""{0}""/>", CInt(x * 20))
            Next
            sb.Append("</w:tblGrid>")
            For Each row As DocRow In t.Rows
                sb.Append("<w:tr>")
                For c As Integer = 0 To row.Cells.Count - 1
                    Dim cw As Single = If(c < w.Count, w(c), w(w.Count - 1))
                    sb.AppendFormat("<w:tc><w:tcPr><w:tcW w:w=""{0}"" w:type=""dxa""/>", CInt(cw * 20))
                    If row.BackColor <> 0 Then sb.AppendFormat("<w:shd w:val=""clear"" w:color=""auto"" w:fill=""{0}""/>", Hex6(row.BackColor))
                    sb.Append("</w:tcPr>").Append(Para(row.Cells(c), cw - 6)).Append("</w:tc>")
                Next
                sb.Append("</w:tr>")
            Next
            sb.Append("</w:tbl>")
        Next
        ' A table cell, header or body must end with a paragraph.
        If part.Blocks.Count = 0 OrElse TypeOf part.Blocks(part.Blocks.Count - 1) Is DocTable Then sb.Append("<w:p/>")
        Return sb.ToString()
    End Function

    Private Function Para(ByVal p As DocPara, ByVal avail As Single) As String
        Dim sb As New StringBuilder("<w:p>")
        If p.Align <> StringAlignment.Near Then sb.AppendFormat("<w:pPr><w:jc w:val=""{0}""/></w:pPr>", If(p.Align = StringAlignment.Center, "center", "right"))
        For Each r As DocRun In p.Runs
            If r.Picture IsNot Nothing Then
                pictures.Add(r.Picture)
                Dim n As Integer = pictures.Count
                Dim s As SizeF = PageLayout.PictureSize(r, avail)
                Dim cx As Long = CLng(s.Width * 12700), cy As Long = CLng(s.Height * 12700)
                sb.AppendFormat("<w:r><w:drawing><wp:inline><wp:extent cx=""{0}"" cy=""{1}""/><wp:docPr id=""{2}"" name=""Slika {2}""/><a:graphic><a:graphicData uri=""http://schemas.openxmlformats.org/drawingml/2006/picture""><pic:pic><pic:nvPicPr><pic:cNvPr id=""{2}"" name=""image{2}.png""/><pic:cNvPicPr/></pic:nvPicPr><pic:blipFill><a:blip r:embed=""rIdP{2}""/><a:stretch><a:fillRect/></a:stretch></pic:blipFill><pic:spPr><a:xfrm><a:off x=""0"" y=""0""/><a:ext cx=""{0}"" cy=""{1}""/></a:xfrm><a:prstGeom prst=""rect""><a:avLst/></a:prstGeom></pic:spPr></pic:pic></a:graphicData></a:graphic></wp:inline></w:drawing></w:r>", cx, cy, n)
                Continue For
            End If
            Dim f As RunFormat = r.Format
            Dim props As String = String.Format("<w:rPr><w:rFonts w:ascii=""{0}"" w:hAnsi=""{0}"" w:cs=""{0}""/>{1}<w:color w:val=""{2}""/><w:sz w:val=""{3}""/></w:rPr>", SecurityElement.Escape(f.FontName), If(f.Bold, "<w:b/>", ""), Hex6(f.ForeColor), CInt(f.Size * 2))
            Dim lines As String() = r.Text.Split(CChar(vbLf))
            For i As Integer = 0 To lines.Length - 1
                sb.Append("<w:r>").Append(props)
                If i > 0 Then sb.Append("<w:br/>")
                If String.Equals(f.FontName, "Wingdings", StringComparison.OrdinalIgnoreCase) Then
                    For Each c As Char In lines(i)
                        sb.AppendFormat("<w:sym w:font=""Wingdings"" w:char=""F0{0:X2}""/>", AscW(c) And 255)
                    Next
                Else
                    sb.Append("<w:t xml:space=""preserve"">").Append(SecurityElement.Escape(lines(i))).Append("</w:t>")
                End If
                sb.Append("</w:r>")
            Next
        Next
        Return sb.Append("</w:p>").ToString()
    End Function

    Private Shared Function Hex6(ByVal argb As Integer) As String
        Return (argb And &HFFFFFF).ToString("X6")
    End Function

    Private Shared Function Tw(ByVal hundredths As Integer) As Integer
        Return CInt(hundredths * 14.4)
    End Function
End Class
