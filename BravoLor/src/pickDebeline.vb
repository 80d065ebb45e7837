''' <summary>
''' Shows a popup list of thickness strings from DebelineIzbira, one per grid row, highlights the
''' row equal to DebelinaIn, and reports the picked row through RefreshPodatki. DebelineIzbira must
''' be set before the form loads, because Load sizes the form and the grid from it. Clicking a row
''' sets the transfer flag and closes the form. Losing focus closes it without the flag. The Closed
''' handler calls the delegate only when the flag is set, passing the row index and its text.
''' </summary>
Public Class pickDebeline
	Private pDebelinaIn As String
	Private pPrenos As Boolean = False
	Private pDebeline As String()
    Public RefreshPodatki As skupni.RefreshPodatkiDelegate
#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#End Region

#Region " Delovne procedure "
	Public Property DebelinaIn() As String
		Get
			DebelinaIn = pDebelinaIn
		End Get
		Set(ByVal Value As String)
			pDebelinaIn = Value
		End Set
	End Property

	Public Property DebelineIzbira() As String()
		Get
			DebelineIzbira = pDebeline
		End Get
		Set(ByVal Value As String())
			pDebeline = Value
		End Set
	End Property
#End Region

#Region " Dogodki "
	Private Sub pickDebeline_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Each entry gets 19 pixels of height, so five entries give a 95-pixel-high form.
		Me.Height = 19 * pDebeline.Count
		Grid.Rows.Count = pDebeline.Count
		For i As Integer = 0 To pDebeline.Count - 1
			Grid.Item(i, 0) = pDebeline(i)
		Next

		' An empty DebelinaIn leaves nothing highlighted.
		If pDebelinaIn <> "" Then
			Grid.Select(Grid.FindRow(pDebelinaIn, 0, 0, False, True, False), 0)
		End If
		Grid.Focus()
	End Sub

	Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
		Me.Close()
	End Sub


	Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
		If Grid.RowSel >= 0 Then
			pPrenos = True
			Me.Close()
		End If
	End Sub

	Private Sub pickDebeline_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
		If pPrenos Then
            ' The delegate is called without a Nothing check, so a caller must assign it before a
            ' row can be clicked.
            Call RefreshPodatki.Invoke(Grid.RowSel, CStr(Grid.Item(Grid.RowSel, 0)))
		End If
	End Sub
#End Region
End Class
