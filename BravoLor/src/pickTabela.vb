''' <summary>
''' Shows the rows of a named table, optionally filtered by filterCriteria, in a grid as a pick
''' list, and preselects the row whose first column matches OznakaIn. Clicking a row marks a choice
''' and closes the form, while losing grid focus closes it with no choice. On close, only a marked
''' choice is passed to RefreshPodatki as that row's first and second column values.
''' </summary>
Public Class pickTabela
    Dim pOznakaIn As Integer
    Dim pPrenos As Boolean = False
    Public imeTabele As String
    Public filterCriteria As String = ""

    Public RefreshPodatki As skupni.RefreshPodatkiDelegate

    Public Property OznakaIn() As String
        Get
            OznakaIn = pOznakaIn
        End Get
        Set(ByVal Value As String)
            ' Assigning the String to the Integer field converts it, so a non-numeric value throws
            ' here.
            pOznakaIn = Value
        End Set
    End Property
    Private Sub pickVrstaSistemOgrevanje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Grid.DataSource = New Sifrant(imeTabele, filterCriteria)
            Grid.Cols(0).Visible = False
            If pOznakaIn > 0 Then Grid.Select(Grid.FindRow(CStr(pOznakaIn), 0, 0, False, True, False), 0)
            Grid.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickVrstaSistemOgrevanje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos = False Then Exit Sub

        If RefreshPodatki IsNot Nothing Then RefreshPodatki(Grid(Grid.RowSel, 0), Grid(Grid.RowSel, 1))

    End Sub
End Class
