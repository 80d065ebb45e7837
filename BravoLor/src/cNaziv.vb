' A user control that shows a label and can draw a one-pixel line along its bottom edge. The
' label's text, image, font, fore color and alignments are exposed as properties that read and
' write the inner lbl label directly. Clicks on the label are raised again as MyClick. The line's
' color and its on/off switch are kept in fields, and their setters force a repaint so the Paint
' handler redraws the line.
Option Explicit On
Option Strict On

Imports System.ComponentModel

''' <summary>
''' DefaultProperty makes LabelText the property selected first when the control is picked in the
''' designer's property grid.
''' </summary>
<DefaultProperty("LabelText")> _
Public Class cNaziv
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"
    ' Default values
    Private pLineColor As Color = Color.FromArgb(234, 131, 0)
    ''' <summary>
    ''' This starts as True to match DefaultValue(True) on DrawLine, so the designer treats True as
    ''' the unchanged value.
    ''' </summary>
    Private pDrawLine As Boolean = True
  
    ' Event
    Public Event MyClick(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "Form Events"
    Private Sub cNaziv_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Me.pDrawLine Then
            Dim p As New Pen(Me.pLineColor, 1)
            ' Height - 1 is the bottom visible pixel row, so a control 20 pixels high draws the
            ' line on row 19.
            e.Graphics.DrawLine(p, 0, Me.Height - 1, Me.Width, Me.Height - 1)
            ' A new pen is made on every paint, so it is disposed here each time.
            p.Dispose()
        End If
    End Sub
    Private Sub lbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl.Click
        ' The sender becomes the control rather than the inner label; the original event args are
        ' passed through.
        RaiseEvent MyClick(Me, e)
    End Sub
#End Region

#Region "Properties"
    <Category("Lastne"), Description("Pridobi in nastavi sliko labele.")> _
    Public Property LabelImage() As Image
        Get
            ' None of the label properties store a value of their own, so whatever the designer
            ' sets is kept on lbl.
            Return Me.lbl.Image
        End Get
        Set(ByVal Value As Image)
            Me.lbl.Image = Value
        End Set
    End Property

    <Category("Lastne"), Description("Pridobi in nastavi text.")> _
    Public Property LabelText() As String
        Get
            Return Me.lbl.Text
        End Get
        Set(ByVal Value As String)
            Me.lbl.Text = Value
        End Set
    End Property

    <Category("Lastne"), Description("Pridobi in nastavi font.")> _
    Public Property LabelFont() As Font
        Get
            Return Me.lbl.Font
        End Get
        Set(ByVal Value As Font)
            Me.lbl.Font = Value
        End Set
    End Property

    <Category("Lastne"), Description("Pridobi in nastavi forecolor.")> _
    Public Property LabelForeColor() As Color
        Get
            Return Me.lbl.ForeColor
        End Get
        Set(ByVal Value As Color)
            Me.lbl.ForeColor = Value
        End Set
    End Property

    <Category("Lastne"), Description("Pridobi in nastavi poravnavo texta.")> _
    Public Property LabelTextAlignment() As ContentAlignment
        Get
            Return Me.lbl.TextAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            Me.lbl.TextAlign = Value
        End Set
    End Property

    <Category("Lastne"), Description("Pridobi in nastavi poravnavo slike.")> _
    Public Property LabelImageAlignment() As ContentAlignment
        Get
            Return Me.lbl.ImageAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            Me.lbl.ImageAlign = Value
        End Set
    End Property

    <Category("Lastne"), Description("Pridobi in nastavi barvo crte.")> _
    Public Property LabelLineColor() As Color
        Get
            Return Me.pLineColor
        End Get
        Set(ByVal Value As Color)
            Me.pLineColor = Value
            ' The color is only read during Paint, so without Invalidate the old line would stay
            ' until some other repaint.
            Me.Invalidate()
        End Set
    End Property

    <Category("Lastne"), Description("Izriši črto"), DefaultValue(True)> _
    Public Property DrawLine() As Boolean
        Get
            Return Me.pDrawLine
        End Get
        Set(ByVal Value As Boolean)
            Me.pDrawLine = Value
            ' Invalidate redraws at once, so the line appears or disappears as soon as this flag
            ' changes.
            Me.Invalidate()
        End Set
    End Property

#End Region

End Class
