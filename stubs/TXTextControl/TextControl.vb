' Stands in for TX Text Control's TextControl, written from the program's calls: a RichTextBox that
' shows a document of paragraphs, tables by id and text fields by id (main text and page header), loads
' the report templates (print\*.rs, the markup in Dokument.vb, whichever StreamType is named), prints
' through PrintDocument, previews the same pages and saves PDF (PDFsharp), RTF, DOC (RTF content) and
' DOCX. A byte-array Save gives the stand-in's own form of the document, which Selection.Load inserts
' at the caret.
Imports System.Drawing.Printing
Imports System.IO

Public Class TextControl
    Inherits RichTextBox

    Friend Content As Doc
    Private pSelection As New Selection()
    Private pEditMode As EditMode = EditMode.Edit
    Private pPageMargins As New PageMargins()
    Private pGridLines As Boolean = True
    Private renderPending As Boolean
    Private rendering As Boolean
    ''' <summary>The text shown last, and where the main text starts in it (after the header).</summary>
    Private shown As String
    Private bodyOffset As Integer
    Private headerLength As Integer

    Public Event TextFieldClicked As EventHandler(Of TextFieldEventArgs)

    Public Sub New()
        pSelection.Owner = Me
        PageSize = New Size(827, 1169)
    End Sub

    Public Property Selection() As Selection
        Get
            Return pSelection
        End Get
        Set(ByVal value As Selection)
            pSelection = value
            value.Owner = Me
        End Set
    End Property

    Public ReadOnly Property Tables() As TableCollection
        Get
            Return New TableCollection(Me)
        End Get
    End Property

    Public ReadOnly Property TextFields() As TextFieldCollection
        Get
            Return New TextFieldCollection(Me, False)
        End Get
    End Property

    Public ReadOnly Property HeadersAndFooters() As HeaderFooterCollection
        Get
            Return New HeaderFooterCollection(Me)
        End Get
    End Property

    Public ReadOnly Property Images() As ImageCollection
        Get
            Return New ImageCollection(Me)
        End Get
    End Property

    Public Property EditMode() As EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As EditMode)
            pEditMode = value
            Changed()
        End Set
    End Property

    ''' <summary>
    ''' ViewMode is only stored, and it never changes how the RichTextBox shows the document. In TX
    ''' Text Control, this property switches the control between its display modes, such as page
    ''' view.
    ''' </summary>
    Public Property ViewMode() As ViewMode

    ''' <summary>Page size in hundredths of an inch; wider than high prints landscape.</summary>
    Public Property PageSize() As Size

    Public ReadOnly Property PageMargins() As PageMargins
        Get
            Return pPageMargins
        End Get
    End Property

    Friend Property GridLines() As Boolean
        Get
            Return pGridLines
        End Get
        Set(ByVal value As Boolean)
            pGridLines = value
        End Set
    End Property

    ''' <summary>The format template text gets: the control's font.</summary>
    Friend Function BaseFormat() As RunFormat
        Return New RunFormat With {.FontName = If(Font.OriginalFontName, Font.Name), .Size = Font.SizeInPoints, .Bold = Font.Bold}
    End Function

    Friend Function CurrentDoc() As Doc
        If Content Is Nothing Then Content = Doc.Parse("", BaseFormat())
        Return Content
    End Function

    Public Sub Load(ByVal path As String, ByVal streamType As StreamType)
        Content = Doc.Read(File.ReadAllBytes(path), BaseFormat())
        pSelection.Start = 0
        pSelection.Length = 0
        Changed()
    End Sub

    Public Overloads Sub Save(ByVal path As String, ByVal streamType As StreamType)
        Select Case streamType
            Case StreamType.AdobePDF
                PdfOut.Save(New PageLayout(Me), path)
            Case StreamType.WordprocessingML
                DocxOut.Save(Me, path)
            Case StreamType.InternalFormat
                File.WriteAllBytes(path, CurrentDoc().ToBytes())
            ' Every StreamType not matched above is written as ASCII RTF, including ones such as
            ' plain text or HTML. TX Text Control writes the format that is named.
            Case Else
                File.WriteAllText(path, RtfOut.Document(Me), System.Text.Encoding.ASCII)
        End Select
    End Sub

    Public Overloads Sub Save(ByRef data As Byte(), ByVal streamType As BinaryStreamType)
        data = CurrentDoc().ToBytes()
    End Sub

    ''' <summary>Shows the printed pages in a window of their own (Mono's PrintPreviewDialog wants an installed printer).</summary>
    Public Sub PrintPreview(ByVal title As String)
        Dim layout As New PageLayout(Me)
        Using dlg As New Form With {.Text = title, .Size = New Size(900, 700), .WindowState = FormWindowState.Maximized, .ShowInTaskbar = False}
            Dim pages As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.DimGray}
            For i As Integer = 0 To layout.Pages.Count - 1
                Dim bmp As New Bitmap(CInt(layout.PageWidth * 4 / 3), CInt(layout.PageHeight * 4 / 3))
                bmp.SetResolution(96, 96)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    layout.Draw(g, i, 0, 0)
                End Using
                pages.Controls.Add(New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(20)})
            Next
            dlg.Controls.Add(pages)
            dlg.ShowDialog(FindForm())
            For Each p As PictureBox In pages.Controls
                p.Image.Dispose()
            Next
        End Using
    End Sub

    Public Sub Print(ByVal docName As String)
        Using dlg As New PrintDialog()
            dlg.Document = MakePrintDocument(New PrintDocument(), docName)
            If dlg.ShowDialog(FindForm()) = DialogResult.OK Then dlg.Document.Print()
        End Using
    End Sub

    Public Sub Print(ByVal document As PrintDocument)
        MakePrintDocument(document, Nothing).Print()
    End Sub

    ''' <summary>Hooks the pages to a print document; a new one gets the page size and orientation of PageSize.</summary>
    Private Function MakePrintDocument(ByVal document As PrintDocument, ByVal name As String) As PrintDocument
        Dim layout As PageLayout = Nothing
        Dim page As Integer = 0
        If name IsNot Nothing Then
            document.DocumentName = name
            document.DefaultPageSettings.Landscape = PageSize.Width > PageSize.Height
            document.DefaultPageSettings.PaperSize = New PaperSize("Stran", Math.Min(PageSize.Width, PageSize.Height), Math.Max(PageSize.Width, PageSize.Height))
            document.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        End If
        AddHandler document.BeginPrint, Sub(s, e)
                                            layout = New PageLayout(Me)
                                            page = 0
                                        End Sub
        AddHandler document.PrintPage, Sub(s, e)
                                           layout.Draw(e.Graphics, page, e.PageSettings.HardMarginX * 0.72F, e.PageSettings.HardMarginY * 0.72F, True)
                                           page += 1
                                           e.HasMorePages = page < layout.Pages.Count
                                       End Sub
        Return document
    End Function

    ''' <summary>The search dialog: finds the typed text from the caret on.</summary>
    Public Overloads Sub Find()
        ' A small modeless form stands in for the control's built-in Find dialog. It searches
        ' forward from the end of the selection, wraps once to the start, and offers no case or
        ' direction options.
        Dim dlg As New Form With {.Text = "Iskanje", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .ClientSize = New Size(330, 40), .StartPosition = FormStartPosition.CenterParent}
        Dim box As New TextBox With {.Location = New Point(8, 10), .Width = 200}
        Dim btn As New Button With {.Text = "Najdi naslednje", .Location = New Point(214, 8), .Width = 108}
        AddHandler btn.Click, Sub()
                                  Dim i As Integer = MyBase.Find(box.Text, Math.Min(SelectionStart + SelectionLength, TextLength), RichTextBoxFinds.None)
                                  If i < 0 Then i = MyBase.Find(box.Text, 0, RichTextBoxFinds.None)
                                  If i >= 0 Then ScrollToCaret() Else MessageBox.Show(dlg, "Besedila ni v dokumentu.", "Iskanje")
                              End Sub
        dlg.Controls.Add(box)
        dlg.Controls.Add(btn)
        dlg.AcceptButton = btn
        dlg.Show(FindForm())
    End Sub

#Region "Document changes"
    Friend Function Part(ByVal header As Boolean) As DocPart
        Return If(header, CurrentDoc().Header, CurrentDoc().Body)
    End Function

    ''' <summary>Applies a format change to the selected characters of the main text.</summary>
    Friend Sub ApplyFormat(ByVal change As Action(Of RunFormat))
        Dim s As Integer = pSelection.Start, en As Integer = pSelection.Start + pSelection.Length
        For Each pp As ParaPos In Part(False).Paras()
            If en >= pp.Start AndAlso s <= pp.Start + pp.Para.Length Then pp.Para.ApplyFormat(s - pp.Start, en - pp.Start, change)
        Next
        Changed()
    End Sub

    ''' <summary>Replaces the selection (within one paragraph) by text and puts the caret after it.</summary>
    Friend Sub ReplaceSelection(ByVal text As String)
        text = Normal(text)
        Dim pp As ParaPos = Part(False).Find(pSelection.Start)
        Dim offset As Integer = Math.Min(pSelection.Start - pp.Start, pp.Para.Length)
        pp.Para.Delete(offset, Math.Min(pSelection.Length, pp.Para.Length - offset))
        pp.Para.Insert(offset, text)
        pSelection.Start = pp.Start + offset + text.Length
        pSelection.Length = 0
        Changed()
    End Sub

    ''' <summary>
    ''' Inserts another document's main text at the caret: the paragraph there is split, the blocks go
    ''' between, and the inserted document's last paragraph joins the rest; the caret ends after it.
    ''' </summary>
    Friend Sub InsertDoc(ByVal other As Doc)
        Dim body As DocPart = Part(False)
        Dim pp As ParaPos = body.Find(pSelection.Start)
        Dim blocks As New List(Of Object)(other.Body.Blocks)
        Dim rest As DocPara
        Dim index As Integer
        If pp.Table IsNot Nothing Then
            index = body.Blocks.IndexOf(pp.Table) + 1
            If index = body.Blocks.Count OrElse TypeOf body.Blocks(index) Is DocTable Then body.Blocks.Insert(index, New DocPara(pp.Para.MarkFormat.Copy()))
            rest = CType(body.Blocks(index), DocPara)
        Else
            rest = pp.Para
            index = body.Blocks.IndexOf(rest)
            Dim offset As Integer = pSelection.Start - pp.Start
            If offset > 0 Then
                Dim first As New DocPara(rest.MarkFormat.Copy()) With {.Align = rest.Align}
                Dim k As Integer = rest.Split(offset)
                first.Runs.AddRange(rest.Runs.GetRange(0, k))
                rest.Runs.RemoveRange(0, k)
                body.Blocks.Insert(index, first)
                index += 1
            End If
        End If
        Dim joined As Integer = 0
        If blocks.Count > 0 AndAlso TypeOf blocks(blocks.Count - 1) Is DocPara Then
            Dim last As DocPara = CType(blocks(blocks.Count - 1), DocPara)
            blocks.RemoveAt(blocks.Count - 1)
            rest.Runs.InsertRange(0, last.Runs)
            joined = last.Length
        End If
        body.Blocks.InsertRange(index, blocks)
        For Each q As ParaPos In body.Paras()
            If q.Para Is rest Then pSelection.Start = q.Start + joined
        Next
        pSelection.Length = 0
        Changed()
    End Sub

    Friend Shared Function Normal(ByVal text As String) As String
        Return If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
    End Function
#End Region

#Region "The view"
    ''' <summary>Shows the document again once the current batch of changes is done.</summary>
    Friend Sub Changed()
        If IsHandleCreated AndAlso Not renderPending Then
            renderPending = True
            BeginInvoke(New MethodInvoker(AddressOf Render))
        End If
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        Render()
    End Sub

    Private Sub Render()
        renderPending = False
        If Content Is Nothing OrElse IsDisposed Then Exit Sub
        Dim caret As Integer = SelectionStart
        rendering = True
        Rtf = RtfOut.View(Me, headerLength, bodyOffset)
        shown = Text
        Me.Select(Math.Min(caret, TextLength), 0)
        MyBase.ReadOnly = pEditMode <> EditMode.Edit AndAlso Not AnyEditable()
        rendering = False
    End Sub

    Private Function AnyEditable() As Boolean
        For Each header As Boolean In {True, False}
            For Each kv As KeyValuePair(Of DocRun, Integer) In Part(header).Runs()
                If kv.Key.Field AndAlso kv.Key.Editable Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>Maps a position of the view to the header or the main text; False on the line between them.</summary>
    Private Function Locate(ByVal viewPos As Integer, ByRef header As Boolean, ByRef pos As Integer) As Boolean
        header = viewPos < headerLength
        pos = If(header, viewPos, viewPos - bodyOffset)
        Return header OrElse pos >= 0
    End Function

    ''' <summary>
    ''' Typing: a change inside one paragraph is taken into the document when the mode is Edit or it
    ''' lies inside a text field marked Editable; any other change is undone.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        If rendering OrElse shown Is Nothing Then Exit Sub
        Dim now As String = Text
        Dim p As Integer = 0
        While p < now.Length AndAlso p < shown.Length AndAlso now(p) = shown(p)
            p += 1
        End While
        Dim tail As Integer = 0
        While tail < now.Length - p AndAlso tail < shown.Length - p AndAlso now(now.Length - 1 - tail) = shown(shown.Length - 1 - tail)
            tail += 1
        End While
        Dim removed As Integer = shown.Length - tail - p
        Dim added As String = now.Substring(p, now.Length - tail - p)
        Dim header As Boolean, pos As Integer
        Dim ok As Boolean = False
        If Locate(p, header, pos) Then
            Dim pp As ParaPos = Part(header).Find(pos)
            Dim offset As Integer = If(pp Is Nothing, 0, pos - pp.Start)
            If pp IsNot Nothing AndAlso offset + removed <= pp.Para.Length Then
                Dim q As Integer = 0
                For Each r As DocRun In pp.Para.Runs
                    If r.Field AndAlso q <= offset AndAlso offset + removed <= q + r.Text.Length AndAlso (r.Editable OrElse pEditMode = EditMode.Edit) Then
                        r.Text = r.Text.Remove(offset - q, removed).Insert(offset - q, added)
                        ok = True
                        Exit For
                    End If
                    q += r.Text.Length
                Next
                If Not ok AndAlso pEditMode = EditMode.Edit Then
                    pp.Para.Delete(offset, removed)
                    pp.Para.Insert(offset, added)
                    ok = True
                End If
            End If
        End If
        If ok Then shown = now Else Changed()
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim header As Boolean, pos As Integer
        If Content Is Nothing OrElse Not Locate(GetCharIndexFromPosition(e.Location), header, pos) Then Exit Sub
        Dim hit As DocRun = Nothing
        For Each kv As KeyValuePair(Of DocRun, Integer) In Part(header).Runs()
            If kv.Key.Field AndAlso kv.Value <= pos AndAlso (pos < kv.Value + kv.Key.Text.Length OrElse pos = kv.Value) Then hit = kv.Key : Exit For
        Next
        If hit IsNot Nothing Then RaiseEvent TextFieldClicked(Me, New TextFieldEventArgs(New TextField(Me, Part(header), hit)))
    End Sub
#End Region
End Class

''' <summary>Page margins in hundredths of an inch.</summary>
Public Class PageMargins
    Public Property Left() As Integer = 100
    Public Property Right() As Integer = 100
    Public Property Top() As Integer = 100
    Public Property Bottom() As Integer = 100
End Class
