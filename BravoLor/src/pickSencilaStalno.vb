' Lets the user choose from three fixed options describing when shading stays lowered and stores
' the matching Okno.SencilaEnum value in a cOkno parent. Load writes the option texts into column
' 0 and preselects the row whose text equals SencilaStalnoIn. A click sets pPrenos and closes the
' form. The Closed handler then maps the selected row index to the enum.
Imports C1.Win.C1FlexGrid

Public Class pickSencilaStalno

    ''' <summary>
    ''' The empty string means nothing is preselected; otherwise the value must match one of the
    ''' option texts exactly.
    ''' </summary>
    Private pSencilaStalnoIn As String = ""
    Private pParControl As Control
    Private pPrenos As Boolean = False

    Public Property SencilaStalnoIn() As String
        Get
            SencilaStalnoIn = pSencilaStalnoIn
        End Get
        Set(ByVal value As String)
            pSencilaStalnoIn = value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal value As Control)
            pParControl = value
        End Set
    End Property


    Private Sub pickKot_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' The row order here fixes the mapping in Closed: row 0 is SpuscenaStalno, row 1 is
        ' SpuscenaPoleti, row 2 is SpuscenaNikoli.
        Grid(0, 0) = "Senčila in zavese stalno"
        Grid(1, 0) = "Poleti"
        Grid(2, 0) = "Nikoli"


        If SencilaStalnoIn <> "" Then
            Grid.Select(Grid.FindRow(SencilaStalnoIn, 0, 0, False, True, False), 0)
        End If
        Grid.Focus()

    End Sub

    Private Sub Grid_LostFocus(sender As Object, e As EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub
    Private Sub Grid_Click(sender As Object, e As EventArgs) Handles Grid.Click

        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If

    End Sub

    Private Sub pickKot_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed

        If pPrenos AndAlso (Not pParControl Is Nothing) Then
            If pParControl.GetType.Name = "cOkno" Then
                Dim c As cOkno = pParControl

                ' Any row index other than 0 or 1 falls through to SpuscenaNikoli.
                If Grid.RowSel = 0 Then
                    c.l("SencilaStalno") = Okno.SencilaEnum.SpuscenaStalno
                ElseIf Grid.RowSel = 1 Then
                    c.l("SencilaStalno") = Okno.SencilaEnum.SpuscenaPoleti
                Else
                    c.l("SencilaStalno") = Okno.SencilaEnum.SpuscenaNikoli
                End If


                ' The parent shows the same label text the grid displayed, so a later
                ' SencilaStalnoIn taken from it can be found again by FindRow.
                c.txtSencilaStalno.MyText = Grid(Grid.RowSel, 0)

            End If
        End If

    End Sub
End Class
