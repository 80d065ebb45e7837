' Stands in for Syncfusion's ChartControl (Syncfusion.Chart.Windows): a control that draws its
' pie series (one slice per point, the point's label inside the slice, in the custom palette or
' in grey scale) on screen and into the image file SaveImage writes. Mono's own
' System.Windows.Forms.DataVisualization throws NotImplementedException on adding a chart area
' or series, so the pie is drawn with System.Drawing.
Namespace Windows.Forms.Chart

    Public Class ChartControl
        Inherits Control

        Public ReadOnly Property Series As New ChartSeriesCollection
        Public ReadOnly Property ChartArea As New ChartArea
        Public ReadOnly Property Legend As New ChartLegend
        Public ReadOnly Property Title As New ChartTitle
        Public ReadOnly Property PrimaryXAxis As New ChartAxis
        Public ReadOnly Property PrimaryYAxis As New ChartAxis
        Public Property ChartInterior As Syncfusion.Drawing.BrushInfo
        Public Property CustomPalette As Color()
        Public Property Palette As ChartColorPalette = ChartColorPalette.Custom
        Public Property IsWindowLess As Boolean
        Public Property Localize As Object
        ''' <summary>
        ''' Series3D and Style3D are only stored here, so the pie is always drawn flat. Syncfusion's
        ''' control draws the chart in 3D when Series3D is set.
        ''' </summary>
        Public Property Series3D As Boolean
        Public Property Style3D As Boolean
        Public Property ShadowWidth As Integer
        Public Property ShowScrollBars As Boolean
        Public Property ShowToolbarInImage As Boolean

        ''' <summary>Writes the chart, at the control's size, to a file; the extension picks the format.</summary>
        Public Sub SaveImage(ByVal fileName As String)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g = Graphics.FromImage(bmp)
                    Narisi(g)
                End Using
                Dim format = Imaging.ImageFormat.Bmp
                Select Case IO.Path.GetExtension(fileName).ToLowerInvariant()
                    Case ".png" : format = Imaging.ImageFormat.Png
                    Case ".jpg", ".jpeg" : format = Imaging.ImageFormat.Jpeg
                    Case ".gif" : format = Imaging.ImageFormat.Gif
                End Select
                bmp.Save(fileName, format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Narisi(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>The background, then each pie series over the whole client area.</summary>
        Private Sub Narisi(ByVal g As Graphics)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' An image file has no transparency: a transparent background comes out white.
            g.Clear(Color.White)
            Dim povrsina As New Rectangle(0, 0, Width, Height)
            For Each ozadje In {ChartInterior, ChartArea.BackInterior}
                If ozadje IsNot Nothing Then
                    Using b As New SolidBrush(ozadje.BackColor)
                        g.FillRectangle(b, povrsina)
                    End Using
                End If
            Next
            ' Only pie series are drawn, and nothing is drawn for the title, legend or axes.
            ' Syncfusion's control also draws its title and legend and the other series types.
            For Each s In Series
                If s.Type = ChartSeriesType.Pie Then NarisiPito(g, s, povrsina)
            Next
        End Sub

        Private Sub NarisiPito(ByVal g As Graphics, ByVal s As ChartSeries, ByVal povrsina As Rectangle)
            Dim vsota = 0.0
            For i = 0 To s.Points.Count - 1
                vsota += Math.Max(0, s.Points(i).YValues(0))
            Next
            If vsota <= 0 Then Return
            Dim odmik = If(s.ExplodedAll, s.ExplosionOffset, 0)
            Dim premer = Math.Min(povrsina.Width, povrsina.Height) - 2 * odmik - 4
            If premer <= 0 Then Return
            Dim sredisce As New PointF(povrsina.Left + povrsina.Width / 2.0F, povrsina.Top + povrsina.Height / 2.0F)
            Dim kot As Single = s.ConfigItems.PieItem.AngleOffset
            For i = 0 To s.Points.Count - 1
                Dim y = Math.Max(0, s.Points(i).YValues(0))
                Dim lok = CSng(y / vsota * 360)
                If lok <= 0 Then Continue For
                Dim sredina = (kot + lok / 2) * Math.PI / 180
                Dim dx = CSng(Math.Cos(sredina) * odmik)
                Dim dy = CSng(Math.Sin(sredina) * odmik)
                Dim krog As New RectangleF(sredisce.X - premer / 2.0F + dx, sredisce.Y - premer / 2.0F + dy, premer, premer)
                Dim barva = BarvaTocke(i, s.Points.Count)
                Using b As New SolidBrush(barva)
                    g.FillPie(b, krog.X, krog.Y, krog.Width, krog.Height, kot, lok)
                End Using
                g.DrawPie(Pens.White, krog.X, krog.Y, krog.Width, krog.Height, kot, lok)
                Dim oznaka = s.Styles(i).Text
                If s.Style.DisplayText AndAlso oznaka <> "" Then
                    ' Inside the slice, at 60 % of the radius along its middle.
                    Dim r = premer / 2.0F * 0.6F
                    Dim tocka As New PointF(sredisce.X + dx + CSng(Math.Cos(sredina) * r), sredisce.Y + dy + CSng(Math.Sin(sredina) * r))
                    Using pisava = s.Style.Font.Ustvari()
                        Using b As New SolidBrush(If(barva.GetBrightness() < 0.5, Color.White, Color.Black))
                            Using f As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                                g.DrawString(oznaka, pisava, b, tocka, f)
                            End Using
                        End Using
                    End Using
                End If
                kot += lok
            Next
        End Sub

        ''' <summary>Grey scale from dark to light over the points, or the custom palette in turn.</summary>
        Private Function BarvaTocke(ByVal i As Integer, ByVal n As Integer) As Color
            If Palette = ChartColorPalette.GrayScale OrElse CustomPalette Is Nothing OrElse CustomPalette.Length = 0 Then
                Dim siva = 64 + If(n > 1, i * 160 \ (n - 1), 0)
                Return Color.FromArgb(siva, siva, siva)
            End If
            Return CustomPalette(i Mod CustomPalette.Length)
        End Function

    End Class

    Public Enum ChartColorPalette
        ''' <summary>The control's CustomPalette.</summary>
        Custom = 0
        GrayScale = 1
    End Enum

    Public Class ChartArea
        Public Property BackInterior As Syncfusion.Drawing.BrushInfo
        Public Property CursorLocation As Point
        Public Property CursorReDraw As Boolean
    End Class

    ''' <summary>Held only; the program hides the legend.</summary>
    Public Class ChartLegend
        Public Property Location As Point
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartTitle
        Public Property Name As String
    End Class

    ''' <summary>Held only; a pie has no axes.</summary>
    Public Class ChartAxis
        Public Property Crossing As Double
        Public Property Margin As Boolean
        Public Property TitleColor As Color
    End Class

    Public Class ChartSeriesCollection
        Implements IEnumerable(Of ChartSeries)

        Private ReadOnly serije As New List(Of ChartSeries)

        Public Sub Add(ByVal serija As ChartSeries)
            serije.Add(serija)
        End Sub

        Public Sub Clear()
            serije.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ChartSeries) Implements IEnumerable(Of ChartSeries).GetEnumerator
            Return serije.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return serije.GetEnumerator()
        End Function

    End Class

End Namespace
