' A user control that pairs TextBox1 with three labels whose texts are exposed as MyLabelText
' (Label1), MyLabelEnotaText (Label7) and MyLabelCommentText (Label2). It underlines only part of
' its width, filters typed characters by input format, and raises ValueChanged whenever TextBox1's
' text changes. The text, read-only, color, length and alignment properties read and write
' TextBox1 directly, so they keep no state of their own. Unlike cTextBox, its decimal format
' accepts no minus sign.
Imports System.Drawing

Public Class cTextBoxLabel

#Region "Declaration"


#End Region

#Region "Properties"



    Private pLineColor As Color = Color.FromArgb(193, 206, 213)

    Private pCheckInput As Boolean = False
    Private pErrorMessage As String = ""
    Private pInputFormat As eInputFormat = eInputFormat.Niz
    Private pSelectOnEnter As Boolean = False

#End Region

#Region "Events"
    Public Event ValueChanged(ByVal sender As cTextBoxLabel)
#End Region

#Region "Control"
    ''' <summary>
    ''' The underline starts at TextBox1.Left and stops short of the right edge by the combined
    ''' widths of Label2 and Label7. With Width 300, Label2.Width 40 and Label7.Width 20, it ends at
    ''' x 240 on row Height - 1. Using disposes the pen even if drawing throws.
    ''' </summary>
    Private Sub UserControl2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using myPen As New Pen(pLineColor, 1)

            e.Graphics.DrawLine(myPen, TextBox1.Left, Me.Height - 1, Me.Width - Label2.Width - Label7.Width, Me.Height - 1)
        End Using

    End Sub
#End Region


    Public Property LineColor() As Color
        Get
            Return Me.pLineColor
        End Get
        Set(ByVal Value As Color)
            pLineColor = Value
            ' Invalidate forces a repaint so the underline shows the new color at once.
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
            Me.TextBox1.BackColor = Value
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

    Public Property MyLabelText() As String
        Get
            Return Me.Label1.Text
        End Get
        Set(ByVal Value As String)
            Me.Label1.Text = Value
        End Set
    End Property


    Public Property MyLabelEnotaText() As String
        Get
            Return Me.Label7.Text
        End Get
        Set(ByVal Value As String)
            Me.Label7.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Only Label1.Width changes here; the underline's start is read from TextBox1.Left, not from
    ''' this width.
    ''' </summary>
    Public Property Mylabelwidth() As Integer
        Get
            Return Me.Label1.Width
        End Get
        Set(ByVal Value As Integer)
            Me.Label1.Width = Value
        End Set
    End Property

    Public Property MyLabelCommentText() As String
        Get
            Return Me.Label2.Text
        End Get
        Set(ByVal Value As String)
            Me.Label2.Text = Value
        End Set
    End Property


    ''' <summary>
    ''' Setting e.Handled drops the character before TextBox1 sees it. Niz falls through the Select
    ''' Case with no filtering, and in both numeric formats Backspace always passes.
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
                    ' And evaluates both sides, which changes nothing here because neither test
                    ' has side effects. Only digits and a comma get past this check, so '-' is
                    ' refused in this format.
                    If Not IsNumeric(e.KeyChar) And (e.KeyChar <> ",") Then
                        e.Handled = True
                    ElseIf e.KeyChar = "," And Me.TextBox1.Text.IndexOf(",") > -1 Then
                        e.Handled = True
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Raised for assignments through MyText as well as for typing, so a handler that writes MyText
    ''' runs again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        RaiseEvent ValueChanged(Me)
    End Sub


    ''' <summary>
    ''' Declared apart from cTextBox.eInputFormat, so the two enums are distinct types even though
    ''' their members and values match. Values start at 1.
    ''' </summary>
    Public Enum eInputFormat As Integer
        Niz = 1
        SteviloBrezDecimalke = 2
        SteviloZDecimalko = 3
    End Enum

End Class
