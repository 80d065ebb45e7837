''' <summary>
''' A picker popup for thermal bridge types. Load binds a TipiTM list to the grid, hides the id
''' column and preselects IdTipTMIn when it is not -1. Any click on a selected row closes the popup
''' and marks the choice for transfer, while losing focus closes it without one. On Closed, a parent
''' whose type name is cToplotniMost receives the chosen row's id and the text from column kolona
''' (1).
''' </summary>
Public Class pickTipiTM
    Private pTipiTM As TipiTM
    Private pIdTipTMIn As Integer = -1
    Private pParControl As Control
    Private pPrenos As Boolean = False
    Private kolona As Short = 1

    Public Property IdTipTMIn() As Integer
        Get
            Return pIdTipTMIn
        End Get
        Set(ByVal Value As Integer)
            pIdTipTMIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickTipiTM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pTipiTM = New TipiTM
        pTipiTM.Pridobi()
        Grid.DataSource = pTipiTM
        Grid.Cols(0).Visible = False
        If pIdTipTMIn > -1 Then
            Grid.Select(Grid.FindRow(pIdTipTMIn, 0, 0, False, True, False), 1)
        End If
        Grid.Focus()
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickNacinGradnje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos AndAlso pParControl IsNot Nothing AndAlso pParControl.GetType.Name = "cToplotniMost" Then
            Dim Most As cToplotniMost = pParControl
            Most.cTM("idTipTM") = pTipiTM.Rows(Grid.RowSel).Item(0)
            Most.txtTip.MyText = pTipiTM.Rows(Grid.RowSel).Item(kolona)
        End If
    End Sub
End Class
