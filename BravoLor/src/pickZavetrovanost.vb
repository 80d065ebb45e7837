''' <summary>
''' A pick-list form for the shared skupni.tZavetrovanost table: Load preselects the row whose
''' column 0 matches OznakaIn and then hides columns 0 and 2. A row click sets pPrenos and closes
''' the form, while losing focus closes it without a transfer. On close, the chosen row goes only to
''' a cCona parent.
''' </summary>
Public Class pickZavetrovanost
    Private pOznakaIn As String
    Private pParControl As Control

    Private pPrenos As Boolean = False


    Property OznakaIn() As String
        Get
            Return pOznakaIn
        End Get
        Set(ByVal Value As String)
            pOznakaIn = Value
        End Set
    End Property

    WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickLegaStavbe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid.DataSource = skupni.tZavetrovanost
        If pOznakaIn <> "" Then
            ' The search runs on column 0 before that column is hidden, and only when OznakaIn is
            ' not empty.
            Grid.Select(Grid.FindRow(pOznakaIn, 0, 0, False, True, False), 0)
        End If
        Grid.Cols(0).Visible = False
        Grid.Cols(2).Visible = False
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
        If pPrenos Then
            If Not IsNothing(pParControl) Then

                ' Parents of any other type are ignored.
                If pParControl.GetType().Name = "cCona" Then
                    With CType(pParControl, cCona)
                        ' The visible text in column 1 goes to the text box, while the hidden
                        ' column 0 value, the same column OznakaIn is matched against, is stored
                        ' in j.
                        .txtZavetrovanost.MyText = Grid(Grid.RowSel, 1)
                        .j("Zavetrovanost") = Grid(Grid.RowSel, 0)
                    End With
                End If


            End If

        End If
    End Sub
End Class
