' A drop-down style picker for window types, shown beside a cOkno control. Load fills a C1FlexGrid
' from a TipiOkno list and preselects IdTipOknoIn; losing focus closes the picker without a
' choice. A left click closes it with a choice, and a right click opens a delete menu. FormClosed
' then writes the chosen row's values into the parent, or opens frmTipOkno to create a new type
' when the row's id is 0. Set parControl and IdTipOknoIn before showing the form, because Load and
' FormClosed read them.
Imports System.Windows.Forms
Imports System.Drawing
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util

Public Class pickTipiOkno : Inherits Form

    ''' <summary>
    ''' The list the grid is bound to. Its row indexes are used as grid row indexes when values are
    ''' copied back.
    ''' </summary>
    Private pTipiOkno As TipiOkno
    ''' <summary>
    ''' Id to preselect on load; -1 means no preselection.
    ''' </summary>
    Private pIdTipOknoIn As Integer = -1
    Private pParControl As Control
    ''' <summary>
    ''' Set only by a left click. FormClosed copies values into the parent only when this is True,
    ''' so closing through lost focus discards the choice.
    ''' </summary>
    Private pPrenos As Boolean = False
    ''' <summary>
    ''' Column whose value becomes the parent's displayed text.
    ''' </summary>
    Private kolona As Short = 1

    Public showQbisAir As Boolean = False
    ''' <summary>
    ''' Called when the chosen row's id is -1, with that id and an empty string.
    ''' </summary>
    Public RefreshPodatki As skupni.RefreshPodatkiDelegate

    Public Property IdTipOknoIn() As Integer
        Get
            Return pIdTipOknoIn
        End Get
        Set(ByVal Value As Integer)
            pIdTipOknoIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Private Sub pickTipiOkno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pTipiOkno = New TipiOkno
        ' Uses the same arguments as the reload after a delete, so both show the same set of
        ' types.
        pTipiOkno.Pridobi(True, showQbisAir)
        Grid.DataSource = pTipiOkno
        ' Columns 0–4, 6 and 7 are hidden here but are still read in FormClosed.
        Grid.Cols(0).Visible = False
        Grid.Cols(1).Visible = False
        Grid.Cols(2).Visible = False
        Grid.Cols(3).Visible = False
        Grid.Cols(4).Visible = False
        Grid.Cols(6).Visible = False
        Grid.Cols(7).Visible = False
        If pIdTipOknoIn > -1 Then
            ' Searches column 0 from row 0 for an exact match of the incoming id and selects that
            ' row at column 1.
            Grid.[Select](Grid.FindRow(pIdTipOknoIn, 0, 0, False, True, False), 1)
        End If
        Grid.Focus()
    End Sub

    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub

    Private Sub Grid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseClick
        ' A right click only selects the row and offers deletion. It never closes the picker.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Grid.MouseRow < 0 Then Return
            Grid.Select(Grid.MouseRow, Grid.MouseCol)
            Dim IdTipOkno As Integer = Grid.Rows(Grid.RowSel).Item(0)
            Dim koliko As TipiOkno.eMoznostiBrisanja = pTipiOkno.MoznostBrisanja(IdTipOkno)
            ' Any result other than these two shows no menu.
            If koliko = TipiOkno.eMoznostiBrisanja.DovoljenZaBrisanje Then
                BrisiToolStripMenuItem.Enabled = True
                BrisiToolStripMenuItem.ToolTipText = ""
                cmBrisi.Show(Me, e.Location)
            ElseIf koliko = TipiOkno.eMoznostiBrisanja.Uporabljen Then
                BrisiToolStripMenuItem.Enabled = False
                BrisiToolStripMenuItem.ToolTipText = "Brisanje ni možno, ker je tip trenutno v uporabi"
                cmBrisi.Show(Me, e.Location)
            End If
        Else
            If Grid.RowSel >= 0 Then
                ' Closing the form takes focus from the grid. Without removing this handler,
                ' Grid_LostFocus would call Close a second time during the close.
                RemoveHandler Grid.LostFocus, AddressOf Grid_LostFocus
                pPrenos = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub pickTipiOkno_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The parent is matched by its type name, so any other parent type receives nothing.
        If pPrenos AndAlso pParControl IsNot Nothing AndAlso pParControl.GetType.Name = "cOkno" Then
            Dim Most As cOkno = pParControl
            If Grid.Rows(Grid.RowSel).Item(0) = 0 Then
                Dim Okno As New frmTipOkno
                Okno.Id = -1
                Dim Polozaj As Point = Me.Location
                ' Right-aligns the dialog with the picker. For example, a picker at x=100 with
                ' width 400 and a dialog of width 300 gives x=200.
                Polozaj.Offset(Me.Width - Okno.Width, 0)
                Okno.Location = Polozaj
                If Okno.ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                    ' Values are copied only when the dialog returns Yes. The recalculation below
                    ' still runs otherwise.
                    Most.l("idTipOkno") = Okno.Id
                    Most.l("TopPrehZasteklitve") = Okno.Podatki("TopPrehZasteklitve")
                    Most.l("TopPrehOkvirja") = Okno.Podatki("TopPrehOkvirja")
                    Most.l("EnergPrehZasteklitve") = Okno.Podatki("EnergPrehZasteklitve")
                    Most.l("TopPrehVrat") = Okno.Podatki("TopPrehOkna")
                    Most.l("JeOkno") = Okno.Podatki("JeOkno")
                    Most.txtTip.MyText = Okno.Podatki("Naziv")
                End If
            ElseIf Grid.Rows(Grid.RowSel).Item(0) = -1 Then
                RefreshPodatki.Invoke(CInt(Grid(Grid.RowSel, 0)), "")
            Else
                Most.l("idTipOkno") = pTipiOkno.Rows(Grid.RowSel).Item(0)
                Most.l("TopPrehZasteklitve") = pTipiOkno.Rows(Grid.RowSel).Item(2)
                Most.l("TopPrehOkvirja") = pTipiOkno.Rows(Grid.RowSel).Item(3)
                Most.l("EnergPrehZasteklitve") = pTipiOkno.Rows(Grid.RowSel).Item(4)
                Most.l("TopPrehVrat") = pTipiOkno.Rows(Grid.RowSel).Item(7)
                Most.l("JeOkno") = pTipiOkno.Rows(Grid.RowSel).Item(6)
                Most.txtTip.MyText = pTipiOkno.Rows(Grid.RowSel).Item(kolona)
            End If
            ' Runs after every branch, so the parent recomputes even when nothing was copied.
            Most.IzracunajPrehodnosti()
            Most.Focus()
        End If
    End Sub

    Private Sub BrisiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrisiToolStripMenuItem.Click
        Dim IdTipOkno As Integer = Grid.Rows(Grid.RowSel).Item(0)
        Dim [TO] As New TipOkno(IdTipOkno)
        [TO].Brisi()
        ' Reloads the bound list so the deleted type no longer appears.
        pTipiOkno.Pridobi(True, showQbisAir)
    End Sub
End Class
