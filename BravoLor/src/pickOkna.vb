' Shows a popup grid of rows loaded by OknaPick, grouped under collapsed project nodes, and lets
' the user double-click a row to copy it. The load handler binds and groups the grid. A
' double-click on a leaf row asks OknaPick for a copy and hands the new id to a parent cOkno,
' which must be assigned through parControl before the form is shown. Losing grid focus closes the
' form without acting.
Imports C1.Win.C1FlexGrid
Public Class pickOkna
    Dim pOknaPick As OknaPick
    Dim pParControl As Control
    Dim pPrenos As Boolean = False
    Dim kolona As Int16 = 2
    Dim pTermo As Boolean = False

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Public WriteOnly Property Standardna() As Boolean
        Set(ByVal Value As Boolean)
            pTermo = Value
        End Set
    End Property

    Private Sub pickOkna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pOknaPick = New OknaPick()
        ' Pridobi runs before binding, so the grid is built from the loaded rows.
        pOknaPick.Pridobi()

        Grid.DataSource = pOknaPick

        Grid.Cols(0).Visible = False
        Grid.Tree.Column = 1
        ' Inserts level-0 node rows with no aggregate, captioned "Projekt: " plus the group value;
        ' these are the rows the double-click handler rejects through IsNode.
        Grid.Subtotal(AggregateEnum.None, 0, 0, 0, 1, "Projekt: {0}")
        ' Collapses the tree to its top level, so only project nodes show until expanded.
        Grid.Tree.Show(0)
        Grid.Cols(2).Visible = False
        ' Selecting row -1 leaves no row chosen at start.
        Grid.Select(-1, 0, True)

        Dim cs As CellStyle = Grid.Styles(CellStyleEnum.Subtotal0)
        cs.BackColor = Color.Transparent
        cs.ForeColor = Color.Black
        cs.Font = New Font(Grid.Font, FontStyle.Bold)

        ' The grid must hold focus, because Grid_LostFocus is what closes the form when the user
        ' clicks away.
        Grid.Focus()
    End Sub

    Private tt As New ToolTip
    Private currX As Integer, currY As Integer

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

    ''' <summary>
    ''' Bound to DoubleClick despite its name. With no selection or on a node row, nothing is copied
    ''' and the form stays open; for a leaf row the form closes even when no parent is set.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        If Grid.RowSel >= 0 AndAlso Not Grid.Rows(Grid.RowSel).IsNode Then
            If pParControl IsNot Nothing Then
                ' The parent is matched by type name and then cast; any other parent type gets no
                ' copy.
                Select Case pParControl.GetType.Name
                    Case "cOkno"
                        Dim idOkno As Integer = Grid.Rows(Grid.RowSel).Item("idOkno")
                        Dim Naziv As String = Grid.Rows(Grid.RowSel).Item("Naziv") + " (Kopija)"

                        ' KopijaOkna returns the id of the new copy, so a row named "A" yields a
                        ' copy named "A (Kopija)".
                        Dim idNew As Integer = pOknaPick.KopijaOkna(idOkno, Naziv)

                        Dim cOkno1 As cOkno = pParControl
                        cOkno1.DodajKopijoOkna(idNew)
                End Select

            End If
            Me.Close()
        End If
    End Sub

    Private Sub pickNacinGradnje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos = True AndAlso pParControl IsNot Nothing Then
            Select Case pParControl.GetType.Name
                Case "cOkno"
                    Dim cOkno1 As cOkno
                    cOkno1 = pParControl
            End Select
        End If
    End Sub

End Class
