' Shows a popup list of catalog entries for the type in idTipTM, with one image per entry, and
' selects the entry whose identifier matches IdKatalogTMIn. Activating an entry writes its data
' into the parent set through parControl and closes the form. Losing focus closes it without
' changes. The properties must be set before Load, where the catalog is built. Each item's Tag
' holds its row index, which ties the item, its image in imList and its catalog row together.
Imports System.ComponentModel
Public Class pickKatalogTM
	Private pKatalogTM As KatalogTM
	''' <summary>
	''' At -1, nothing is selected unless a caller sets an identifier that appears in column 0 of a
	''' catalog row.
	''' </summary>
	Private pIdKatalogTMIn As Integer = -1
	Private pParControl As Control
	Private pPrenos As Boolean = False
    Private kolona As Short = 1
    Private pIdTipTM As Integer

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#End Region

#Region " Delovne procedure "
	Public Property IdKatalogTMIn() As Integer
		Get
			Dim i As Integer = pIdKatalogTMIn
			Return i
		End Get
		Set(ByVal Value As Integer)
			pIdKatalogTMIn = Value
		End Set
	End Property

	Public WriteOnly Property parControl() As Control
		Set(ByVal value As Control)
			pParControl = value
		End Set
	End Property

    Public Property idTipTM As Integer
        Get
            Dim id As Integer = pIdTipTM
            Return id
        End Get
        Set(ByVal Value As Integer)
            pIdTipTM = Value
        End Set
    End Property

#End Region

#Region " Dogodki "
    Private Sub pickKatalogTM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TMIndex As Integer = -1
        pKatalogTM = New KatalogTM(pIdTipTM)
        pKatalogTM.Pridobi()

        ' Clearing both lists keeps image index i equal to row index i, which the item creation
        ' and the activation handler rely on.
        imList.Images.Clear()
        listTM.Clear()

        Dim tipText As String

        Dim i As Short
        For i = 0 To pKatalogTM.Rows.Count - 1
            ' The loaded file image is copied into a new Bitmap and disposed by Using, so the
            ' image list does not keep the file open.
            Using slika As Image = Image.FromFile(pKatalogTM.Rows(i).Item("PotSlika"))
                imList.Images.Add(New Bitmap(slika))
            End Using
            ' Thickness-based entries get no caption. Other entries show their linear
            ' transmittance, so a value of 0.05 becomes "ψ=0.05".
            If pKatalogTM.Rows(i).Item("JeDebelina") Then
                tipText = ""
            Else
                tipText = "ψ=" & CStr(pKatalogTM.Rows(i).Item("LinijskaPrehodnost"))
            End If
            Dim lvItem As System.Windows.Forms.ListViewItem = listTM.Items.Add(tipText, i)
            lvItem.ToolTipText = pKatalogTM.Rows(i)("ToolTip")
            lvItem.Tag = i
            ' When several rows match, the last matching row is the one selected.
            If pIdKatalogTMIn = pKatalogTM.Rows(i)(0) Then TMIndex = i
        Next

        If TMIndex >= 0 Then
            listTM.Items(TMIndex).Selected = True
        End If
        listTM.Focus()
    End Sub

    Private Sub listTM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles listTM.LostFocus
        Me.Close()
    End Sub


    Private Sub listTM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listTM.ItemActivate
        If listTM.FocusedItem IsNot Nothing Then
            ' The parent's type is matched by name. Any other parent is left unchanged, and the
            ' picker simply closes.
            If pParControl IsNot Nothing AndAlso pParControl.GetType.Name = "cToplotniMost" Then
                Dim parent As cToplotniMost = CType(pParControl, cToplotniMost)
                Dim i As Integer = CInt(listTM.FocusedItem.Tag)
                parent.cTM.Item("idKatalogTM") = pKatalogTM.Rows(i).Item(0)
                parent.pboxTip.Image = imList.Images(i)
                ' Thickness-based entries pass their thickness and transmittance lists to the
                ' parent and clear its transmittance text. Other entries hide the thickness panel
                ' and show their fixed transmittance.
                If pKatalogTM.Rows(i).Item("JeDebelina") Then
                    parent.SetDebeline(pKatalogTM.Rows(i).Item("Debeline"), pKatalogTM.Rows(i).Item("Prehodnosti"))
                    parent.txtPrehodnost.MyText = ""
                Else
                    parent.pnlDebelina.Visible = False
                    parent.txtPrehodnost.MyText = pKatalogTM.Rows(i).Item("LinijskaPrehodnost")
                End If
            End If
            ' Detached so that the focus the list loses while the form closes does not close it again.
            RemoveHandler listTM.LostFocus, AddressOf listTM_LostFocus
            Me.Close()
        End If
    End Sub
#End Region
End Class
