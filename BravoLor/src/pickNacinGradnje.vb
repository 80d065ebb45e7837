''' <summary>
''' Lets the user pick one row from a grid filled by NacinGradnje.Pridobi and copies it into the
''' parent cCona control. Load binds the grid and preselects the row whose column 0 equals
''' IdNacinGradnjeIn. A click sets the transfer flag and closes the form. The Closed handler copies
''' the row only when that flag is set and parControl was given.
''' </summary>
Public Class pickNacinGradnje
    Private pNacinGradnje As NacinGradnje
    Private pIdNacinGradnjeIn As Integer = -1
    Private pParControl As Control
    Private pPrenos As Boolean = False
    Private kolona As Short = 2
    Public Property IdNacinGradnjeIn() As Integer
        Get
            Return pIdNacinGradnjeIn
        End Get
        Set(ByVal Value As Integer)
            pIdNacinGradnjeIn = Value
        End Set
    End Property
    Public WriteOnly Property parControl() As Control

        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickNacinGradnje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        pNacinGradnje = New NacinGradnje
        pNacinGradnje.Pridobi()
        Grid.DataSource = pNacinGradnje
        Grid.Cols(0).Visible = False
        Grid.Cols(1).Width = 30
        kolona = 2
        ' The default of -1 means there is no current choice, so no row is searched for or
        ' selected.
        If pIdNacinGradnjeIn > -1 Then
            Grid.Select(Grid.FindRow(CStr(pIdNacinGradnjeIn), 0, 0, False, True, False), 1)
        End If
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
        ' Closing through focus loss leaves pPrenos False, so the parent keeps its old values.
        If pPrenos And Not (pParControl Is Nothing) Then
            If pParControl.GetType().Name = "cCona" Then
                Dim pcCona As cCona = DirectCast(pParControl, cCona)
                ' Column 2 supplies the shown text, column 1 the SifraG code and column 0 the id.
                pcCona.txtNacinGradnje.MyText = pNacinGradnje.Rows(Grid.RowSel).Item(kolona)
                pcCona.j("SifraG") = pNacinGradnje.Rows(Grid.RowSel).Item(1)
                pcCona.j("idNacinGradnje") = pNacinGradnje.Rows(Grid.RowSel).Item(0)
            End If

        End If
    End Sub

End Class
