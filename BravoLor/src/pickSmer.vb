''' <summary>
''' Small drop-down form that lists compass directions in a grid and passes the clicked one back to
''' the control or delegate that opened it. The caller sets Smer, IdSmerIn, and parControl or
''' RefreshPodatki before showing the form. Load fills the grid from a fixed list, a click sets the
''' transfer flag and closes, and losing focus closes without a choice. The Closed handler then
''' writes the chosen text.
''' </summary>
Public Class pickSmer
    Inherits System.Windows.Forms.Form

    Private pSmerIn As String
    Private pParControl As System.Windows.Forms.Control
    Private pPrenos As Boolean = False
    ''' <summary>
    ''' This selects which list Load builds; by default all eight directions are listed.
    ''' </summary>
    Private pSmer As eSmer = eSmer.VseSmeri
    Public Enum eSmer
        VseSmeri = 1
        OmejenoZaOVE = 2
    End Enum
    Public RefreshPodatki As skupni.RefreshPodatkiDelegate

#Region "Public properties"
    Public Property IdSmerIn() As String
        Get
            IdSmerIn = pSmerIn
        End Get
        Set(ByVal Value As String)
            pSmerIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As System.Windows.Forms.Control
        Set(ByVal Value As System.Windows.Forms.Control)
            pParControl = Value
        End Set
    End Property

    Public WriteOnly Property Smer() As eSmer
        Set(ByVal value As eSmer)
            pSmer = value
        End Set
    End Property
#End Region

    Private Sub pickSmer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case pSmer
            ' The restricted list has five rows that pair mirror-image directions, such as
            ' "JV,JZ", so the form is made shorter, 97 instead of 154.
            Case eSmer.OmejenoZaOVE
                Me.Height = 97
                Grid(0, 0) = "J"
                Grid(1, 0) = "JV,JZ"
                Grid(2, 0) = "V,Z"
                Grid(3, 0) = "SV,SZ"
                Grid(4, 0) = "S"
            Case Else
                Me.Height = 154
                Grid(0, 0) = "S"
                Grid(1, 0) = "SV"
                Grid(2, 0) = "V"
                Grid(3, 0) = "JV"
                Grid(4, 0) = "J"
                Grid(5, 0) = "JZ"
                Grid(6, 0) = "Z"
                Grid(7, 0) = "SZ"
        End Select

        Me.Width = 82

        If pSmerIn <> "" Then
            ' The incoming text is looked up in column 0 and that row is selected; an empty string
            ' skips the lookup.
            Grid.Select(Grid.FindRow(pSmerIn, 0, 0, False, True, False), 0)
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

    Private Sub pickSmer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos Then
            If pParControl IsNot Nothing Then
                Select Case pParControl.GetType.Name
                    Case "cOkno"
                        Dim cOkno As cOkno = CType(pParControl, cOkno)
                        cOkno.txtSmer.MyText = Grid(Grid.RowSel, 0)
                    Case "cKonstrukcija"
                        Dim cKonstrukcija As cKonstrukcija = CType(pParControl, cKonstrukcija)
                        cKonstrukcija.txtSmer.MyText = Grid(Grid.RowSel, 0)
                    ' Other parent types report the text through RefreshPodatki with 0 as the
                    ' first argument, so the delegate must be set in that case.
                    Case Else
                        RefreshPodatki(0, Grid(Grid.RowSel, 0))
                End Select
            Else
                ' Without a parent control, the delegate is the only way the choice is returned.
                RefreshPodatki(0, Grid(Grid.RowSel, 0))
            End If
        End If
    End Sub

End Class
