' Lists the Obcine rows in a grid and returns the clicked one to a cProjekt parent, or to the
' RefreshPodatki delegate when there is none. Load binds the table with its id column hidden and
' preselects the incoming id, or the top row if there is none. BeforeMouseDown records whether the
' press landed below the grid's first row. Click closes the form with pPrenos set only for such
' presses on a data row; losing focus closes it without a transfer.
Imports C1.Win.C1FlexGrid

Public Class pickObcina

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

#Region "Invoke metode"
  Public RefreshPodatki As skupni.RefreshPodatkiDelegate


#End Region

  Private pObcine As Obcine
  Private pIdKatastrskaObcinaIn As Integer = -1
  Private pParControl As Control
  Private pPrenos As Boolean = False
  Private izhodEnabled As Boolean = True
#Region "Properties"
  Public Property IdKatastrskaObcinaIn() As Integer
    Get
      IdKatastrskaObcinaIn = pIdKatastrskaObcinaIn
    End Get
    Set(Value As Integer)
      pIdKatastrskaObcinaIn = Value
    End Set
  End Property
  Public WriteOnly Property parControl() As Control
    Set(Value As Control)
      pParControl = Value
    End Set
  End Property
#End Region

  Private Sub pickObcina_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    pObcine = New Obcine()
    pObcine.Pridobi()
    obcineGrid.DataSource = pObcine
    obcineGrid.Cols(0).Visible = False

    If pIdKatastrskaObcinaIn > 0 Then
      obcineGrid.Select(obcineGrid.FindRow(pIdKatastrskaObcinaIn.ToString(), 0, 0, False, True, False), 1)
    Else
      obcineGrid.Select(0, 1, True)
    End If

  End Sub

  Private Sub obcineGrid_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles obcineGrid.BeforeMouseDown
    ' Row 0 is the header row; a press on it leaves izhodEnabled False, so a click there does not
    ' close the form.
    izhodEnabled = e.Y > obcineGrid.Rows(0).Bottom
  End Sub

  Private Sub obcineGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles obcineGrid.LostFocus
    Me.Close()
  End Sub

  Private Sub obcineGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles obcineGrid.Click
    If Not izhodEnabled Then Exit Sub

    If obcineGrid.RowSel > 0 Then
      pPrenos = True
      Me.Close()
    End If
  End Sub

  Private Sub pickObcina_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    If pPrenos Then
      ' prenas podatke v parent control  
      If Not pParControl Is Nothing AndAlso pParControl.GetType().Name = "cProjekt" Then
        With CType(pParControl, cProjekt)
          ' Grid row 0 is the header, so grid row n maps to table row n - 1; e.g. RowSel = 3 reads
          ' table row 2.
          .txtKatastrskaObcina.MyText = pObcine.Rows(obcineGrid.RowSel - 1)(1)
          .m("idKatastrskaObcina") = pObcine.Rows(obcineGrid.RowSel - 1)(0)
        End With
      Else
        RefreshPodatki(pObcine.Rows(obcineGrid.RowSel - 1)(0), pObcine.Rows(obcineGrid.RowSel - 1)(1))
      End If
    End If
  End Sub
End Class
