''' <summary>
''' Lists the skupni.Tesnost values in a grid with the first column hidden and lets the user pick
''' one. Clicking a row closes the form. On close, the chosen row is written directly into the
''' parent control when it is a cCona: column 1 goes into its txtTesnost text and column 0 into the
''' Tesnost item of its j.
''' </summary>
Public Class pickTesnost
    Dim pTesnostIn As Double = -1
    Dim pParControl As System.Windows.Forms.Control
    Dim pPrenos As Boolean = False

    Public Property TesnostIn() As Double
        Get
            TesnostIn = pTesnostIn
        End Get
        Set(ByVal Value As Double)
            pTesnostIn = Value
        End Set
    End Property
    Public WriteOnly Property parControl() As Windows.Forms.Control
        Set(ByVal Value As Windows.Forms.Control)
            pParControl = Value
        End Set
    End Property



    Private Sub pickPrevodnost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid.DataSource = skupni.Tesnost
        ' -1 means no incoming value. Any value above it, including 0, is searched for in column 0
        ' and preselected.
        If pTesnostIn > -1 Then Grid.Select(Grid.FindRow(CStr(pTesnostIn), 0, 0, False, True, False), 0)
        Grid.Cols(0).Visible = False
        Grid.Focus()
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

    Private Sub pickNacinGradnje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos = False Then Exit Sub
        If pParControl IsNot Nothing AndAlso pParControl.GetType().Name = "cCona" Then
            CType(pParControl, cCona).txtTesnost.MyText = Grid(Grid.RowSel, 1)
            CType(pParControl, cCona).j.Item("Tesnost") = Grid(Grid.RowSel, 0)
        End If
    End Sub
End Class
