' Popup grid for choosing a row of skupni.tPodnebje and returning it to a cProjekt parent. Callers
' set parControl, and optionally idPodnebjeIn, before showing the form. A single click marks a
' transfer and closes, and the Closed handler then writes the chosen id and name back into the
' parent. Closing on lost focus leaves the parent unchanged.
Imports C1.Win.C1FlexGrid

Public Class pickPodnebje

    Private pidPodnebjeIn As Integer = 0
    Private pParControl As Control
    Private pPrenos As Boolean = False

    Public Property idPodnebjeIn() As Integer
        Get
            Return pidPodnebjeIn
        End Get
        Set(ByVal Value As Integer)
            pidPodnebjeIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickFasada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid.DataSource = skupni.tPodnebje

        ' idPodnebjeIn defaults to 0, so the search runs unless it is set below zero; FindRow
        ' matches the whole text of column 0, ignoring case, starting at row 0 without wrapping.
        If pidPodnebjeIn > -1 Then
            Grid.Select(Grid.FindRow(CStr(pidPodnebjeIn), 0, 0, False, True, False), 0)
        End If

        Grid.Cols(0).Visible = False
        Grid.Focus()
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Grid.RowSel >= 0 Then
            ' Only this path sets pPrenos, so the Closed handler transfers nothing when the form
            ' closed through lost focus.
            pPrenos = True
            Me.Close()
        End If
    End Sub

    Private Sub pickPodnebje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos = True AndAlso pParControl IsNot Nothing Then
            If pParControl.GetType.Name = "cProjekt" Then
                Dim oP As cProjekt
                oP = pParControl

                ' Column 0 holds the id stored in the parent's record, and column 1 the text shown
                ' in its field.
                oP.m.Item("idPodnebje") = Grid(Grid.RowSel, 0)
                oP.txtPodnebje.MyText = Grid(Grid.RowSel, 1)

            End If
        End If
    End Sub
End Class
