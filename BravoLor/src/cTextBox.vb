' A user control that wraps TextBox1, draws a one-pixel underline along its bottom edge in a
' settable color, and filters typed characters according to the chosen input format. Most
' properties read and write TextBox1 directly, so the inner box holds the text, read-only flag,
' colors, length and alignment rather than separate fields. Every change to the inner text,
' whether typed or assigned through MyText, reaches callers as ValueChanged with this control as
' sender.
Imports System.Drawing

Public Class cTextBox

#Region "Declaration"


#End Region

#Region "Properties"



    ''' <summary>
    ''' Default underline color; change it through LineColor so the control repaints.
    ''' </summary>
    Private pLineColor As Color = Color.FromArgb(193, 206, 213)

    Private pCheckInput As Boolean = False
    Private pErrorMessage As String = ""
    Private pInputFormat As eInputFormat = eInputFormat.Niz
    Private pSelectOnEnter As Boolean = False

#End Region

#Region "Events"
    Public Event ValueChanged(ByVal sender As cTextBox)
#End Region

#Region "Control"
    ''' <summary>
    ''' Draws on row Height - 1, the last visible pixel row, so with Height 20 the line runs along y
    ''' 19 from x 0 to Width. A new pen is created on each paint, and it is disposed right after
    ''' drawing.
    ''' </summary>
    Private Sub UserControl2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim myPen As New Pen(pLineColor, 1)
        e.Graphics.DrawLine(myPen, 0, Me.Height - 1, Me.Width, Me.Height - 1)
        myPen.Dispose()
    End Sub
#End Region


    Public Property LineColor() As Color
        Get
            Return Me.pLineColor
        End Get
        Set(ByVal Value As Color)
            pLineColor = Value
            ' Invalidate forces a repaint so the underline shows the new color at once instead of
            ' waiting for an unrelated paint.
            Me.Invalidate()
        End Set
    End Property


    Public Property MyText() As String
        Get
            Return Me.TextBox1.Text
        End Get
        Set(ByVal Value As String)
            Me.TextBox1.Text = Value
        End Set
    End Property

    Public Property MyReadOnly() As Boolean
        Get
            Return Me.TextBox1.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            Me.TextBox1.ReadOnly = Value
        End Set
    End Property

    Public Property MyBackColor() As Color
        Get
            Return Me.TextBox1.BackColor
        End Get
        Set(ByVal Value As Color)

        End Set
    End Property

    Public Property MyForeColor() As Color
        Get
            Return Me.TextBox1.ForeColor
        End Get
        Set(ByVal Value As Color)
            Me.TextBox1.ForeColor = Value
        End Set
    End Property

    Public Property MaxLength() As Integer
        Get
            Return Me.TextBox1.MaxLength
        End Get
        Set(ByVal Value As Integer)
            Me.TextBox1.MaxLength = Value
        End Set
    End Property

    Public Property TextAlign() As HorizontalAlignment
        Get
            Return Me.TextBox1.TextAlign
        End Get
        Set(ByVal Value As HorizontalAlignment)
            Me.TextBox1.TextAlign = Value
        End Set
    End Property


    Public Property CheckInput() As Boolean
        Get
            Return Me.pCheckInput
        End Get
        Set(ByVal Value As Boolean)
            pCheckInput = Value
        End Set
    End Property

    Public Property ErrorMessage() As String
        Get
            Return Me.pErrorMessage
        End Get
        Set(ByVal Value As String)
            pErrorMessage = Value
        End Set
    End Property

    Public Property InputFormat() As eInputFormat
        Get
            Return Me.pInputFormat
        End Get
        Set(ByVal Value As eInputFormat)
            pInputFormat = Value
        End Set
    End Property

    Public Property SelectOnEnter() As Boolean
        Get
            Return Me.pSelectOnEnter
        End Get
        Set(ByVal Value As Boolean)
            pSelectOnEnter = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting e.Handled drops the typed character before it reaches TextBox1. Niz has no case
    ''' here, so every key passes in that format. In both numeric formats Backspace is always let
    ''' through so the user can still delete.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        Select Case pInputFormat
            Case eInputFormat.SteviloBrezDecimalke
                If e.KeyChar <> ChrW(Keys.Back) Then
                    If Not IsNumeric(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If

            Case eInputFormat.SteviloZDecimalko
                If e.KeyChar <> ChrW(Keys.Back) Then
                    ' Digits, comma and minus pass this first test; any other character is
                    ' dropped.
                    If Not IsNumeric(e.KeyChar) AndAlso (e.KeyChar <> ",") AndAlso (e.KeyChar <> "-") Then
                        e.Handled = True
                    Else
                        ' Only one comma is allowed: typing ',' into "3,5" is refused because
                        ' IndexOf finds the existing comma at index 1.
                        If e.KeyChar = "," AndAlso Me.TextBox1.Text.IndexOf(",") > -1 Then
                            'check: if already has a ',' sign
                            e.Handled = True
                        End If
                        ' A minus is accepted only with the caret at position 0, so with text "12"
                        ' and the caret after the 2 (SelectionStart 2), '-' is dropped.
                        If e.KeyChar = "-" AndAlso Me.TextBox1.SelectionStart > 0 Then
                            'check if ABS sign '-' is at the first position
                            e.Handled = True
                        End If
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Fires for programmatic changes as well as typing, so a handler that sets MyText itself will
    ''' be entered again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        RaiseEvent ValueChanged(Me)
    End Sub

    ''' <summary>
    ''' Values start at 1; a value of 0 matches no case in the KeyPress handler and so applies no
    ''' filtering.
    ''' </summary>
    Public Enum eInputFormat As Integer
        Niz = 1
        SteviloBrezDecimalke = 2
        SteviloZDecimalko = 3
    End Enum

End Class
