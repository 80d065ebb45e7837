' Lets the user pick an image file, scales it to fit within a 300 by 180 box while keeping its
' aspect ratio, and shows it in imgSlika. The click handler works out the fitted size and calls
' ResizeImage. The Image overload copies the source into a Bitmap and passes it to the Bitmap
' overload, which draws the source centred on a new 32-bit canvas. The handler disposes the
' previous picture and the loaded original once the new one is in place.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D


Public Class dodEI

#Region "dodaj sliko"
    Private Sub btnIzberiSliko_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzberiSliko.Click
        Dim ofd As New OpenFileDialog
        ofd.Multiselect = False
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim imgOriginal As Image
            Try
                imgOriginal = Image.FromFile(ofd.FileName)
            Catch ex As OutOfMemoryException
                ' Image.FromFile throws this for files that are not valid images, so such a choice
                ' is silently ignored.
                Exit Sub
            End Try
            Dim novaW As Integer
            Dim novaH As Integer
            Dim sirOkv As Double

            sirOkv = 300 / 180
            novaW = 0
            novaH = 0

            ' Example: 600x300 has ratio 2, which is at least 300/180, so the width becomes 300
            ' and the height 150. A 360x360 image has ratio 1, so the height becomes 180 and the
            ' width 180.
            If ((imgOriginal.Width / imgOriginal.Height) >= sirOkv) Then
                'gre za sliko, ki je vecja po sirini
                novaW = 300
                Dim procNova As Double = novaW / imgOriginal.Width
                novaH = CInt(imgOriginal.Height * procNova)

            Else
                'gre za sliko ki je vecja po visini
                novaH = 180
                Dim procNova As Double = novaH / imgOriginal.Height
                novaW = CInt(imgOriginal.Width * procNova)
            End If

            ' Kept so the old image is disposed only after the control stops referencing it.
            Dim staraSlika As Image = imgSlika.Image
            imgSlika.Image = ResizeImage(imgOriginal, novaW, novaH)
            If staraSlika IsNot Nothing Then staraSlika.Dispose()
            imgOriginal.Dispose()
        End If
    End Sub

    Public Shared Function ResizeImage(ByVal SourceImage As Image, ByVal TargetWidth As Integer, ByVal TargetHeight As Integer) As Bitmap
        ' The copy is disposed after the inner call returns; the result is a separate bitmap.
        Using bmWrapped As New Bitmap(SourceImage)
            Return ResizeImage(bmWrapped, TargetWidth, TargetHeight)
        End Using
    End Function

    Public Shared Function ResizeImage(ByVal bmSource As Bitmap, ByVal TargetWidth As Integer, ByVal TargetHeight As Integer) As Bitmap
        ' A new ARGB bitmap starts fully transparent, so any margins left by letterboxing stay
        ' transparent.
        Dim bmTarget As New Bitmap(TargetWidth, TargetHeight, PixelFormat.Format32bppArgb)
        Dim TargetRatio As Double
        Dim SourceRatio As Double = bmSource.Width / bmSource.Height
        Dim rWidth As Integer
        Dim rHeight As Integer
        Dim LeftOffset As Integer = 0
        Dim TopOffset As Integer = 0

        TargetRatio = bmTarget.Width / bmTarget.Height

        rWidth = bmTarget.Width
        rHeight = bmTarget.Height

        If (TargetRatio = SourceRatio) Then
            ' same ratio

        ElseIf (TargetRatio > SourceRatio) Then
            ' source is taller
            rWidth = Convert.ToInt32(Math.Floor(SourceRatio * rHeight))
            ' Example: a 300x150 target with a square source gives rWidth 150 and LeftOffset 75,
            ' centring it horizontally.
            LeftOffset = Convert.ToInt32(Math.Floor((bmTarget.Width - rWidth) / 2))
        Else
            ' source is wider
            rHeight = Convert.ToInt32(Math.Floor((1 / SourceRatio) * rWidth))
            TopOffset = Convert.ToInt32(Math.Floor((bmTarget.Height - rHeight) / 2))
        End If

        ' create a graphics object to start drawing
        Using grTarget As Graphics = Graphics.FromImage(bmTarget)
            With grTarget
                .CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                .PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                .SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                .CompositingMode = Drawing2D.CompositingMode.SourceOver

                .DrawImage(bmSource, LeftOffset, TopOffset, rWidth, rHeight)
            End With
        End Using ' grTarget

        Return bmTarget
    End Function
#End Region

End Class
