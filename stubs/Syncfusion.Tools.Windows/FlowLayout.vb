' Stands in for Syncfusion's FlowLayout (Syncfusion.Tools.Windows): a layout component that
' places the controls of its ContainerControl in rows, left to right in the order of the
' container's Controls, wrapping at the container's width, each row centred. It lays them out
' again whenever the container lays out (a control added, removed or resized, the container
' resized or scrolled).
Namespace Windows.Forms.Tools

    Public Class FlowLayout
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private pContainer As Control
        Private vInicializaciji As Boolean
        Private vRazporejanju As Boolean

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The control whose child controls this component lays out.</summary>
        Public Property ContainerControl As Control
            Get
                Return pContainer
            End Get
            Set(ByVal value As Control)
                If pContainer IsNot Nothing Then RemoveHandler pContainer.Layout, AddressOf Razporedi
                pContainer = value
                If pContainer IsNot Nothing Then
                    AddHandler pContainer.Layout, AddressOf Razporedi
                    If Not vInicializaciji Then pContainer.PerformLayout()
                End If
            End Set
        End Property

        ''' <summary>How each row sits between the margins.</summary>
        Public Property Alignment As FlowAlignment = FlowAlignment.Center
        Public Property TopMargin As Integer
        ''' <summary>Held only: rows run down from TopMargin, and the container scrolls past the last.</summary>
        Public Property BottomMargin As Integer
        Public Property HorzNearMargin As Integer
        Public Property HorzFarMargin As Integer

        ''' <summary>
        ''' Rows of controls, each control with its Margin around it, between the near and far
        ''' margins and from the top margin down.
        ''' </summary>
        Private Sub Razporedi(ByVal sender As Object, ByVal e As LayoutEventArgs)
            If vInicializaciji OrElse vRazporejanju Then Return
            vRazporejanju = True
            pContainer.SuspendLayout()
            Try
                Dim zamik As Point = Point.Empty
                If TypeOf pContainer Is ScrollableControl Then zamik = CType(pContainer, ScrollableControl).AutoScrollPosition
                Dim sirina = pContainer.ClientSize.Width - HorzNearMargin - HorzFarMargin
                Dim y = TopMargin
                Dim vrsta As New List(Of Control)
                Dim sirinaVrste = 0
                Dim visinaVrste = 0
                Dim kontrole = pContainer.Controls.Cast(Of Control)().ToList()
                For i = 0 To kontrole.Count
                    Dim c = If(i < kontrole.Count, kontrole(i), Nothing)
                    Dim w = If(c Is Nothing, 0, c.Width + c.Margin.Horizontal)
                    If c Is Nothing OrElse (vrsta.Count > 0 AndAlso sirinaVrste + w > sirina) Then
                        ' The row is full (or the last one): place it and start the next.
                        Dim x = HorzNearMargin + Math.Max(0, (sirina - sirinaVrste) \ 2)
                        For Each k In vrsta
                            k.Location = New Point(x + k.Margin.Left + zamik.X, y + k.Margin.Top + zamik.Y)
                            x += k.Width + k.Margin.Horizontal
                        Next
                        y += visinaVrste
                        vrsta.Clear()
                        sirinaVrste = 0
                        visinaVrste = 0
                    End If
                    If c IsNot Nothing Then
                        vrsta.Add(c)
                        sirinaVrste += w
                        visinaVrste = Math.Max(visinaVrste, c.Height + c.Margin.Vertical)
                    End If
                Next
            Finally
                pContainer.ResumeLayout(False)
                vRazporejanju = False
            End Try
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            vInicializaciji = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            vInicializaciji = False
            If pContainer IsNot Nothing Then pContainer.PerformLayout()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then ContainerControl = Nothing
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>The only alignment the program asks for: rows centred.</summary>
    Public Enum FlowAlignment
        Center = 0
    End Enum

End Namespace
