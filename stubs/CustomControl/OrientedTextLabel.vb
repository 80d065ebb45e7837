' Stands in for the oriented text label control (CustomControl.dll): a Label that draws its text
' turned by RotationAngle degrees about its centre.
Namespace OrientAbleTextControls

    Public Class OrientedTextLabel
        Inherits Label

        ''' <summary>Degrees; with Direction.Clockwise the text turns clockwise (270 reads bottom to top).</summary>
        Public Property RotationAngle As Double
        Public Property TextDirection As Direction
        Public Property TextOrientation As Orientation

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g = e.Graphics
            g.TranslateTransform(Width / 2.0F, Height / 2.0F)
            g.RotateTransform(CSng(RotationAngle))
            Using b As New SolidBrush(ForeColor)
                Using f As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(Text, Font, b, 0, 0, f)
                End Using
            End Using
            g.ResetTransform()
        End Sub

    End Class

    ''' <summary>The way RotationAngle turns; the program uses only Clockwise.</summary>
    Public Enum Direction
        Clockwise = 0
    End Enum

    ''' <summary>How the text is set; the program uses only Rotate.</summary>
    Public Enum Orientation
        Rotate = 0
    End Enum

End Namespace
