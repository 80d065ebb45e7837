''' <summary>
''' Shows the shared skupni.tNacinPrezracevanja table in a grid with column 0 hidden and preselects
''' the row matching idPrezracevanjeIn. A click closes the form, and the Closed handler then copies
''' the chosen row into the parent cCona, but only when parControl was set. Focus loss closes the
''' form without copying anything.
''' </summary>
Public Class pickNacinPrezracevanja
    Private pidPrezracevanjeIn As Integer = 0
    Private pParControl As Control
    Private pPrenos As Boolean = False
    Public Property idPrezracevanjeIn() As Integer
        Get
            Return pidPrezracevanjeIn
        End Get
        Set(ByVal Value As Integer)
            pidPrezracevanjeIn = Value
        End Set
    End Property
    Public WriteOnly Property parControl() As Control

        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickNacinPrezracevanja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Grid.DataSource = skupni.tNacinPrezracevanja

        ' With the default of 0 this still searches, so a row whose id is 0 would be preselected.
        ' Only a negative id skips the search.
        If pidPrezracevanjeIn > -1 Then
            Grid.Select(Grid.FindRow(CStr(pidPrezracevanjeIn), 0, 0, False, True, False), 0)
        End If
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
        If pPrenos And Not (pParControl Is Nothing) Then
            If pParControl.GetType().Name = "cCona" Then
                Dim pcCona As cCona = DirectCast(pParControl, cCona)
                ' Values are read from the grid cells at RowSel: column 0 holds the id and column
                ' 1 the text.
                pcCona.j("idPrezracevanje") = Me.Grid.Item(Me.Grid.RowSel, 0)
                pcCona.txtPrezracevanje.MyText = Me.Grid.Item(Me.Grid.RowSel, 1)
            End If

        End If
    End Sub

End Class
