' Shows a pop-up picker that lists constructions in a tree grid grouped under project headers,
' loading either the standard or the regular set as Standardna chose. The caller must set
' parControl, Standardna and VrstaKonstrukcije before the form loads, since Load reads them to
' build the KonstrukcijePick source. Double-clicking a construction row copies it and passes the
' copy's id to the parent cKonstrukcija. The form closes then, and also whenever the grid loses
' focus.
Imports System.Windows.Forms.Form
Imports C1.Win.C1FlexGrid

Public Class pickKonstrukcije


    Private pKonstrukcijePick As KonstrukcijePick
    Private pParControl As Control
    Private pPrenos As Boolean = False
    Private kolona As Short = 2
    Private pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije
    Private pTermo As Boolean = False
    Private tt As New ToolTip
    ''' <summary>
    ''' Holds the last mouse position over a row, so MouseMove can skip events that report the same
    ''' point and avoid re-showing the tooltip.
    ''' </summary>
    Private currX As Integer
    Private currY As Integer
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


    Public WriteOnly Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Set(ByVal Value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = Value
        End Set
    End Property

    Private Sub pickKonstrukcije_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pKonstrukcijePick = New KonstrukcijePick(Me.pVrstaKonstrukcije)
        If pTermo Then
            pKonstrukcijePick.PridobiTermo()
        Else
            pKonstrukcijePick.Pridobi()

        End If


        Grid.DataSource = pKonstrukcijePick

        Grid.Cols(0).Visible = False
        Grid.Tree.Column = 1

        ' Inserts an untotalled header row, captioned "Projekt: {0}" with the group value, before
        ' each run of equal values in hidden column 0; these node rows become the tree's top
        ' level.
        Grid.Subtotal(AggregateEnum.None, 0, 0, 0, 1, "Projekt: {0}")
        Grid.Tree.Show(0)

        Grid.Cols(2).Visible = False
        Grid.Cols(3).Visible = False

        ' Row -1 leaves no data row selected, so a construction is picked only by an explicit
        ' double-click.
        Grid.Select(-1, 0, True)
        Dim cs As CellStyle = Grid.Styles(CellStyleEnum.Subtotal0)
        cs.BackColor = System.Drawing.Color.Transparent
        cs.ForeColor = System.Drawing.Color.Black
        cs.Font = New System.Drawing.Font(Grid.Font, System.Drawing.FontStyle.Bold)


        ' The grid must hold focus for its LostFocus handler to close the picker when the user
        ' clicks elsewhere.
        Grid.Focus()
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        If Grid.RowSel >= 0 Then
            ' Project header rows are nodes and are ignored, so the form stays open.
            If Not Grid.Rows(Grid.RowSel).IsNode Then
                If pParControl IsNot Nothing AndAlso pParControl.GetType.Name = "cKonstrukcija" Then

                    Dim idKons As Integer = Grid.Rows(Grid.RowSel)("idKonstrukcija")
                    ' For example, a row named Zid yields the copy name "Zid (Kopija)".
                    Dim nazKons As String = Grid.Rows(Grid.RowSel)("Naziv") + " (Kopija)"
                    Dim conCall As cKonstrukcija
                    Dim idKopija As Integer = pKonstrukcijePick.KopijaKonstrukcije(idKons, nazKons)
                    conCall = CType(pParControl, cKonstrukcija)
                    conCall.DodajKopijoKonstrukcije(idKopija)
                End If

                Me.Close()
            End If
        End If
    End Sub

    Private Sub pickNacinGradnje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos Then
            If Not pParControl Is Nothing Then
                Dim con As cKonstrukcija

                Select Case pParControl.GetType.Name
                    Case "cKonstrukcija"
                        con = CType(Me.pParControl, cKonstrukcija)
                End Select
            End If
        End If
    End Sub

    Private Sub Grid_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseMove
        If e.X <> currX OrElse e.Y <> currY Then
            If Grid.MouseRow > 0 Then
                currX = e.X
                currY = e.Y
                Dim i As Int16 = Grid.MouseRow
                ' The Nothing and DBNull tests come first under AndAlso, so the string comparison
                ' never sees an empty cell; the tip sits under the row for 2000 ms.
                If Not (Grid(i, 3) Is Nothing) AndAlso Grid(i, 3) IsNot DBNull.Value AndAlso Grid(i, 3) <> "" Then
                    tt.Show(CStr(Grid(i, 3)), Grid, Grid.Location.X, Grid.Rows(i).Bottom, 2000)
                End If
            End If
        End If
    End Sub
End Class
