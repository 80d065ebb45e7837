' Shows the zone-use rows in a grid and hands the clicked row back to whoever opened the form.
' Load builds and binds the NamembnostCone table for the display mode in pPrikaz, picks the
' visible name column, and preselects the incoming id. A click sets pPrenos and closes the form;
' losing focus closes it without setting pPrenos. The Closed handler does the transfer: it writes
' into a cCona or cRazsvetljava parent control, or calls the RefreshPodatki delegate when no
' parent was given.
Imports C1.Win.C1FlexGrid

Public Class pickNamembnost

	Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

	End Sub

#Region "Properties"

    ''' <summary>
    ''' Sets the display mode before Load runs, since Load passes pPrikaz to the NamembnostCone
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal prikaz As NamembnostCone.ePrikaz)
        MyBase.New()
        InitializeComponent()
        pPrikaz = prikaz
    End Sub

    Public WriteOnly Property Prikaz() As NamembnostCone.ePrikaz
        Set(ByVal Value As NamembnostCone.ePrikaz)
            pPrikaz = Value
        End Set
    End Property
    Public Property IdNamembnostIn() As Integer
        Get
            IdNamembnostIn = pIdNamembnostIn
        End Get
        Set(ByVal Value As Integer)
            pIdNamembnostIn = Value
        End Set
    End Property
  Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
  End Property
#End Region

    Public RefreshPodatki As skupni.RefreshPodatkiDelegate

    Private pNamembnost As NamembnostCone
    Private pIdNamembnostIn As Integer = -1
    Private pParControl As Control
    Private pPrenos As Boolean = False
    ''' <summary>
    ''' Index of the name column left visible; Closed reads the chosen row's name from this same
    ''' column. Load sets it to 3 or 4.
    ''' </summary>
    Private kolona As Short = 2
    Private pPrikaz As NamembnostCone.ePrikaz

    Private Sub pickNamembnost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pNamembnost = New NamembnostCone(pPrikaz)
        pNamembnost.Pridobi()
        Grid.DataSource = pNamembnost
        Grid.Cols(0).Visible = False
        Grid.Cols(1).Visible = False
        Grid.Cols(2).Width = 40

        If pParControl Is Nothing Then
            Grid.Cols(4).Visible = False
            kolona = 3
        Else
            ' With a parent control and a project whose StCon is above 1, column 4 replaces column
            ' 3; e.g. StCon = 2 gives kolona = 4, StCon = 1 gives 3.
            If skupni.izbraniProjekt.Item("StCon") > 1 Then
                Grid.Cols(3).Visible = False
                kolona = 4
            Else
                Grid.Cols(4).Visible = False
                kolona = 3
            End If
        End If
        Grid.Cols(5).Visible = False
        Grid.Cols(6).Visible = False

        ' -1 means no preselection; otherwise the row whose hidden column 0 text exactly matches
        ' the id is selected.
        If pIdNamembnostIn > -1 Then
            Grid.Select(Grid.FindRow(CStr(pIdNamembnostIn), 0, 0, False, True, False), 1)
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

    Private Sub pickNamembnost_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos Then
            ' prenas podatke v parent control  
            If Not pParControl Is Nothing Then
                If pParControl.GetType().Name = "cCona" Then
                    Dim cc As cCona = CType(pParControl, cCona)
                    cc.j("SifraN") = pNamembnost.Rows(Grid.RowSel)(1)
                    cc.j("NazivN") = pNamembnost.Rows(Grid.RowSel)(3)
                    cc.txtNamembnost.MyText = pNamembnost.Rows(Grid.RowSel)(kolona)
                    ' After the text: its change handler starts an unheated zone from the heated
                    ' defaults (InitOgrevane), which would reset the id.
                    cc.j("idNamembnost") = pNamembnost.Rows(Grid.RowSel)(0)
                    cc.lblRefPovrsina.Text = pNamembnost.Rows(Grid.RowSel)(6)
                ElseIf pParControl.GetType().Name = "cRazsvetljava" Then
                    Dim cRazsvetljava As cRazsvetljava = CType(pParControl, cRazsvetljava)
                    cRazsvetljava.cSistem("idNamembnost") = pNamembnost.Rows(Grid.RowSel)(0)
                    cRazsvetljava.txtNamembnost.MyText = pNamembnost.Rows(Grid.RowSel)(kolona)
                End If
            Else
                ' With no parent control, the id from column 0 and the name from the visible
                ' column go to the caller's delegate.
                RefreshPodatki(pNamembnost.Rows(Grid.RowSel)(0), pNamembnost.Rows(Grid.RowSel)(kolona))
            End If
        End If
    End Sub
End Class
