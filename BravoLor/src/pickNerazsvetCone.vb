' Lets the user pick a zone for a lighting system from the zones that have no lighting yet, plus
' an extra first row. Load fills the cone table for the current zone id and binds it to the grid.
' A click closes the form with pPrenos set, and losing focus closes it without setting pPrenos. On
' close, the chosen zone is written into the cRazsvetljava parent, and that zone's use is looked
' up and copied in as well.
Imports C1.Win.C1FlexGrid

Public Class pickNerazsvetCone

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

#Region "Properties"
  Public WriteOnly Property parControl() As Control
    Set(ByVal Value As Control)
      pParControl = Value
    End Set
  End Property
  Public WriteOnly Property TrenutnaConaId() As Integer
    Set(ByVal Value As Integer)
      pTrenutnaConaId = Value
    End Set
  End Property
#End Region

#Region "Variables"
  Private pTrenutnaConaId As Integer = -1
  Private pCone As cone
  Private pParControl As cRazsvetljava
  Private pPrenos As Boolean = False
  Private pIdTrenutnaCona As Integer = -1

#End Region

  Private Sub pickNerazsvetCone_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim NewRow As DataRow

    pCone = New cone(skupni.izbraniProjekt)
    pCone.PridobiSamoNerazsvetljene(pTrenutnaConaId)

    ' The added "Vse cone" row sits at index 0 with id 0, so choosing it stores idCona = 0.
    NewRow = pCone.NewRow()
    NewRow(0) = 0
    NewRow(1) = "Vse cone"
    NewRow(2) = 0
    pCone.Rows.InsertAt(NewRow, 0)

    Grid.DataSource = pCone
    Grid.Cols(0).Visible = False
    Grid.Cols(1).Width = 30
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

  Private Sub pickNerazsvet_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    If pPrenos Then
      If Not pParControl Is Nothing Then
        With pParControl
          .cSistem("idCona") = Grid.Rows(Grid.RowSel)(0)
          .txtCona.MyText = Grid.Rows(Grid.RowSel)(1)
          ' The first row found for the chosen zone supplies the use, with column 3 as its name
          ' and column 0 as its id.
          Dim nam As New NamembnostCone(NamembnostCone.ePrikaz.PrikazVRazsvetljavi)
          nam.PridobiZaCono(.cSistem("idCona"))
          .cSistem("Namembnost") = nam.Rows(0)(3)
          .cSistem("idNamembnost") = nam.Rows(0)(0)
          .txtNamembnost.MyText = .cSistem("Namembnost")
        End With
      End If
    End If

  End Sub

End Class
