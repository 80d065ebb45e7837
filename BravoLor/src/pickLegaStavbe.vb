''' <summary>
''' Lets the user pick one row of the shared skupni.tLegaStavbe table and copies it into a cCona
''' parent when the form closes. Load binds the table, preselects the row whose code matches
''' OznakaIn, and hides the code column. A click closes with a pick, while losing focus closes
''' without one, and the Closed handler then transfers the chosen row.
''' </summary>
Public Class pickLegaStavbe
    Inherits System.Windows.Forms.Form
    Private pOznakaIn As String
    Private pParControl As Control
    Private pPrenos As Boolean = False
    '-------------------------------------------
    Public Property OznakaIn() As String
        Get
            Dim Rez As String = pOznakaIn
            Return Rez
        End Get
        Set(ByVal Value As String)
            pOznakaIn = Value
        End Set
    End Property
    '-------------------------------------------
    Public WriteOnly Property parControl() As Windows.Forms.Control
        Set(ByVal Value As Windows.Forms.Control)
            pParControl = Value
        End Set
    End Property
    '-------------------------------------------
    Private Sub pickLegaStavbe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zapolnimo podatke
        Grid.DataSource = skupni.tLegaStavbe
        ' An unset OznakaIn is Nothing, which VB compares as equal to "", so no search runs.
        If pOznakaIn <> "" Then
            Grid.Select(Grid.FindRow(pOznakaIn, 0, 0, False, True, False), 0)
        End If
        ' The column is hidden after the search, which still matches on it, so the user sees only
        ' column 1.
        Grid.Cols.Item(0).Visible = False
        Grid.Focus()
    End Sub
    '-------------------------------------------
    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub
    '-------------------------------------------
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub
    '-------------------------------------------
    Private Sub pickNacinGradnje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos = True Then
            ' Only a parent whose exact type is cCona receives the pick. Any other parent, or
            ' none, gets nothing.
            If pParControl IsNot Nothing AndAlso pParControl.GetType().Name = "cCona" Then
                Dim oCona As cCona = CType(CObj(pParControl), cCona)
                oCona.txtLega.MyText = CStr(Grid(Grid.RowSel, 1))
                ' The text shown in txtLega comes from column 1, while j keeps the hidden column 0
                ' value.
                oCona.j.Item("LegaStavbe") = Grid(Grid.RowSel, 0)   ' kode shranimo
            End If
        End If
    End Sub
End Class
