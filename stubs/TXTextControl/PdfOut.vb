' Stands in for TX Text Control's PDF export, written from the program's calls: draws the laid-out
' pages with PDFsharp 6.2.4, which embeds the DejaVu fonts found under /usr/share/fonts (Debian package
' fonts-dejavu-core).
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Friend Class PdfOut
    Implements IFontResolver

    Private Shared ReadOnly fonts As New Dictionary(Of String, XFont)
    Private Shared ReadOnly measurer As XGraphics = Setup()

    Private Shared Function Setup() As XGraphics
        GlobalFontSettings.FontResolver = New PdfOut()
        Return XGraphics.CreateMeasureContext(New XSize(1000, 1000), XGraphicsUnit.Point, XPageDirection.Downwards)
    End Function

    ''' <summary>The PDF font of a format (the installed family that prints it).</summary>
    Friend Shared Function Font(ByVal fmt As RunFormat) As XFont
        SyncLock fonts
            Dim key As String = PageLayout.Face(fmt) & "|" & fmt.Size & "|" & fmt.Bold
            If Not fonts.ContainsKey(key) Then fonts(key) = New XFont(PageLayout.Face(fmt), fmt.Size, If(fmt.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
            Return fonts(key)
        End SyncLock
    End Function

    ''' <summary>The width of text in points, from the font file's own metrics.</summary>
    Friend Shared Function Measure(ByVal text As String, ByVal fmt As RunFormat) As Single
        SyncLock fonts
            Return CSng(measurer.MeasureString(text, Font(fmt)).Width)
        End SyncLock
    End Function

    Public Shared Sub Save(ByVal layout As PageLayout, ByVal path As String)
        Using pdf As New PdfDocument()
            For Each ops As List(Of DrawOp) In layout.Pages
                Dim p As PdfPage = pdf.AddPage()
                p.Width = XUnit.FromPoint(layout.PageWidth)
                p.Height = XUnit.FromPoint(layout.PageHeight)
                Using g As XGraphics = XGraphics.FromPdfPage(p)
                    For Each op As DrawOp In ops
                        Select Case op.Kind
                            Case DrawKind.Text
                                g.DrawString(op.Text, Font(op.Format), New XSolidBrush(XColor.FromArgb(op.Color)), op.X, op.Y, XStringFormats.TopLeft)
                            Case DrawKind.Fill
                                g.DrawRectangle(New XSolidBrush(XColor.FromArgb(op.Color)), op.X, op.Y, op.W, op.H)
                            Case DrawKind.Frame
                                g.DrawRectangle(New XPen(XColors.Black, 0.5), op.X, op.Y, op.W, op.H)
                            Case DrawKind.Picture
                                g.DrawImage(XImage.FromStream(New MemoryStream(op.Picture)), op.X, op.Y, op.W, op.H)
                        End Select
                    Next
                End Using
            Next
            pdf.Save(path)
        End Using
    End Sub

    ''' <summary>Each DejaVu family and weight is one file, e.g. DejaVuSans-Bold.ttf.</summary>
    Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        ' The italic argument is ignored, so a request for italic would get the upright file. Font
        ' only ever asks for the bold or regular style.
        Return New FontResolverInfo(familyName.Replace(" ", "") & If(bold, "-Bold", ""))
    End Function

    Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
        For Each f As String In Directory.GetFiles("/usr/share/fonts", faceName & ".ttf", SearchOption.AllDirectories)
            Return File.ReadAllBytes(f)
        Next
        Throw New FileNotFoundException("Font " & faceName & ".ttf is not under /usr/share/fonts (package fonts-dejavu-core).")
    End Function
End Class
