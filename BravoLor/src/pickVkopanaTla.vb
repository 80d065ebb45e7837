''' <summary>
''' A picker form lists floors of buried basements for the zone in idCona, with only column 1
''' visible. When a row is clicked, it closes and passes column 2 and the column 1 description to
''' RefreshPodatki. The caller sets idCona, and optionally IdKonstrukcijaIn, before showing the
''' form.
''' </summary>
Public Class pickVkopanaTla
    Public idCona As Integer = 0
    Dim pkonstrukcije As KonstrukcijeTlaPick
    Dim pIdKonstrukcijaIn As Integer = -1
    Dim pParControl As Control
    Dim pPrenos As Boolean = False
    Dim kolona As Int16 = 2
    Public RefreshPodatki As RefreshPodatkiDelegate

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        ' A click has already set pPrenos and started closing, so the focus loss that follows must
        ' not close the form a second time.
        If Not pPrenos Then
            Me.Close()
        End If
    End Sub
    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Me.Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub
    Private Sub pickCone_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos AndAlso RefreshPodatki IsNot Nothing Then
            Dim Opis As String = Grid.Item(Grid.RowSel, 1)
            ' Column 2 is passed as the key; it is the same column Load searches for
            ' IdKonstrukcijaIn.
            RefreshPodatki.Invoke(Grid.Item(Grid.RowSel, 2), Opis)
            ' Clearing the flag keeps a repeated Closed event from invoking the delegate twice.
            pPrenos = False
        End If
    End Sub

    Public Property IdKonstrukcijaIn() As Integer
        Get
            Return pIdKonstrukcijaIn
        End Get
        Set(ByVal Value As Integer)
            pIdKonstrukcijaIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property


    Private Sub pickvkopanaTla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 120
        pkonstrukcije = New KonstrukcijeTlaPick
        pkonstrukcije.PridobiTlaVVkopaniKleti(idCona)
        Me.Grid.DataSource = pkonstrukcije
        Me.Grid.Cols(0).Visible = False
        Me.Grid.Cols(2).Visible = False
        Me.Grid.Cols(3).Visible = False
        kolona = 1
        ' Only positive ids are preselected, so both the default -1 and 0 skip the search.
        If pIdKonstrukcijaIn > 0 Then
            Me.Grid.Select(Me.Grid.FindRow(CStr(pIdKonstrukcijaIn), 0, 2, False, True, False), 1)
        End If
        Me.Grid.Focus()
    End Sub
End Class
