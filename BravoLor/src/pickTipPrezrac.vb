''' <summary>
''' A picker form shows the rows of tTipPrezracevanja with the first two columns hidden. When a row
''' is clicked, it closes and hands that row's column 0 as an Integer and column 2 as a String to
''' the RefreshPodatki delegate. Losing focus closes the form without handing anything back.
''' </summary>
Public Class PickTipPrezrac

    ''' <summary>
    ''' Because the default 0 passes the &gt; -1 test, Load tries to preselect id 0 unless the
    ''' caller sets -1.
    ''' </summary>
    Dim pIdTipPrezracIn As Integer = 0
    Dim pParControl As Control
    Dim pPrenos As Boolean = False
    Public RefreshPodatki As RefreshPodatkiDelegate

    Private Sub pickPrezracevanje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Grid.DataSource = tTipPrezracevanja

        If pIdTipPrezracIn > -1 Then
            Me.Grid.Select(Me.Grid.FindRow(CStr(pIdTipPrezracIn), 0, 0, False, True, False), 0)
        End If

        Me.Grid.Cols(0).Visible = False
        Me.Grid.Cols(1).Visible = False
        Me.Grid.Focus()
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub
    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Me.Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickPrezracevanje_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos AndAlso RefreshPodatki IsNot Nothing Then
            ' With no delegate assigned, a click just closes the form.
            RefreshPodatki.Invoke(CInt(Grid.Item(Grid.RowSel, 0)), CStr(Grid.Item(Grid.RowSel, 2)))
        End If
    End Sub

    Public Property IdTipPrezracIn() As Integer
        Get
            Return pIdTipPrezracIn
        End Get
        Set(ByVal Value As Integer)
            pIdTipPrezracIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property
End Class
