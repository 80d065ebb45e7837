''' <summary>
''' A Label that switches between an original and an inverse colour pair, both when it is marked
''' Selected and while the mouse is over it, and can show a camera image. Hover saves the current
''' colours into the original pair before inverting them, and leaving restores them. A selected
''' label ignores hover, so its inverse colours stay until Selected is set False.
''' </summary>
Public Class cLabel
    Inherits System.Windows.Forms.Label

    Dim pInverseBackColor As System.Drawing.Color
    ''' <summary>
    ''' These starting colours are overwritten on every MouseEnter of an unselected label, so
    ''' InitBackColor and InitForeColor can return the colours in use at the last hover.
    ''' </summary>
    Dim origBackColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(237, Byte), Integer))
    Dim origForeColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
    Dim pInverseForeColor As System.Drawing.Color
    Dim pSelected As Boolean
    Dim pCameraOn As Boolean = False

    Public Property InitForeColor() As Color
        Get
            Return origForeColor
        End Get
        Set(ByVal Value As Color)
            origForeColor = Value
        End Set
    End Property

    Public Property InitBackColor() As Color
        Get
            Return origBackColor
        End Get
        Set(ByVal Value As Color)
            origBackColor = Value
        End Set
    End Property

    Public Property InverseBackColor() As Color
        Get
            Return pInverseBackColor
        End Get
        Set(ByVal vInverseBackColor As Color)
            pInverseBackColor = vInverseBackColor
        End Set
    End Property

    Public Property InverseForeColor() As Color
        Get
            Return pInverseForeColor
        End Get
        Set(ByVal vInverseForeColor As Color)
            pInverseForeColor = vInverseForeColor
        End Set
    End Property

    Public Property cameraOn() As Boolean
        Get
            Return pCameraOn
        End Get
        Set(ByVal Value As Boolean)
            ' True shows the movies_small resource image and False removes the image.
            pCameraOn = Value
            If pCameraOn Then
                Me.Image = My.Resources.movies_small
            Else
                Me.Image = Nothing
            End If
        End Set
    End Property

    Public Property Selected() As Boolean
        Get
            Return pSelected
        End Get
        Set(ByVal vSelected As Boolean)
            ' False restores the saved original pair, which undoes both selection and any hover
            ' colouring.
            pSelected = vSelected
            If vSelected Then
                Me.BackColor = pInverseBackColor
                Me.ForeColor = pInverseForeColor
            Else
                Me.BackColor = origBackColor
                Me.ForeColor = origForeColor
            End If
        End Set
    End Property

    Private Sub cLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If Not pSelected Then
            ' Current colours are captured first so that MouseLeave can put back exactly what was
            ' shown before.
            origBackColor = Me.BackColor
            Me.BackColor = pInverseBackColor
            origForeColor = Me.ForeColor
            Me.ForeColor = pInverseForeColor
        End If
    End Sub


    Private Sub cLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        If Not pSelected Then
            Me.BackColor = origBackColor
            Me.ForeColor = origForeColor
        End If
    End Sub
End Class
