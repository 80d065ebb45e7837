' Drop-down picker that lists the material groups of one material type in a grid and writes the
' clicked group into a construction-layer editor. The caller sets IdVrstaMat, parControl and
' optionally IdSkupinaMatIn before showing the form. Load fills the grid and preselects a row. A
' click marks the choice and closes the form, while losing focus closes it without a choice. The
' Closed handler performs the transfer, and a row whose id is 0 opens frmSkupinaMat to create a
' new group instead.
Imports Syncfusion.Tools.Windows

Public Class pickSkupinaMat
    Inherits System.Windows.Forms.Form


    Private pSkupinaMat As SkupineMat
    ''' <summary>
    ''' A value of -1 means no row is preselected when the form loads.
    ''' </summary>
    Private pIdSkupinaMatIn As Integer = -1
    Private pParControl As System.Windows.Forms.Control
    ''' <summary>
    ''' Only a row click sets this; Closed transfers nothing while it is False, so closing by lost
    ''' focus leaves the parent unchanged.
    ''' </summary>
    Private pPrenos As Boolean = False
    ''' <summary>
    ''' This is the column of the source row whose text is copied into txtMatVSkupini. Load sets it
    ''' to 1, so Closed depends on Load having run first.
    ''' </summary>
    Private kolona As Int16 = 2
    Private pIdVrstaMat As Integer

#Region "Public properties"
    Public Property IdSkupinaMatIn() As Integer
        Get
            IdSkupinaMatIn = pIdSkupinaMatIn
        End Get
        Set(ByVal Value As Integer)
            pIdSkupinaMatIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As System.Windows.Forms.Control
        Set(ByVal Value As System.Windows.Forms.Control)
            pParControl = Value
        End Set
    End Property
#End Region

#Region "Public properties"


    Public WriteOnly Property IdVrstaMat() As Integer
        Set(ByVal Value As Integer)
            pIdVrstaMat = Value
        End Set
    End Property
#End Region

    Private Sub pickVrstaMat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pSkupinaMat = New SkupineMat(pIdVrstaMat)
        ' The flag passed to Pridobi is True only when the requested type equals
        ' skupni.idVrstaMatMoji.
        pSkupinaMat.Pridobi(pIdVrstaMat = skupni.idVrstaMatMoji)

        Grid.DataSource = pSkupinaMat

        ' Columns 0 and 2 are hidden, leaving column 1 as the visible text the user picks from.
        Grid.Cols(0).Visible = False
        Grid.Cols(2).Visible = False

        kolona = 1

        If (pIdSkupinaMatIn > -1) Then
            ' This searches column 0 for the incoming id as text and selects that row, with the
            ' cursor in the visible column 1.
            Grid.Select(Grid.FindRow(CStr(pIdSkupinaMatIn), 0, 0, False, True, False), 1)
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

    Private Sub pickSkupinaMat_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If pPrenos AndAlso pParControl IsNot Nothing Then
            Select Case pParControl.GetType.Name
                Case "cKonstrukcija"
                    Dim cKonstrukcija As cKonstrukcija = CType(pParControl, cKonstrukcija)
                    ' Id 0 in column 0 marks the entry for a new group. A blank frmSkupinaMat with
                    ' Id -1 is shown, and only a Yes result writes its new Id and Naziv back.
                    If Grid.Rows(Grid.RowSel)(0) = 0 Then
                        Dim frmSkupinaMat As New frmSkupinaMat
                        frmSkupinaMat.idVrstaMat = pIdVrstaMat
                        frmSkupinaMat.Id = -1
                        frmSkupinaMat.Location = Me.Location
                        If frmSkupinaMat.ShowDialog = DialogResult.Yes Then
                            cKonstrukcija.cInputSloj.Item("idSkupinaMat") = frmSkupinaMat.Id
                            cKonstrukcija.txtMatVSkupini.MyText = frmSkupinaMat.Podatki("Naziv")
                        End If
                        frmSkupinaMat.Dispose()
                    Else
                        ' The same RowSel index addresses both the grid and the bound source rows,
                        ' so the grid row order must match the source.
                        cKonstrukcija.cInputSloj.Item("idSkupinaMat") = pSkupinaMat.Rows(Grid.RowSel)(0)
                        cKonstrukcija.txtMatVSkupini.MyText = pSkupinaMat.Rows(Grid.RowSel)(kolona)
                    End If
                    cKonstrukcija.Focus()
                    ' These resets run after every transfer, including when the new-group dialog
                    ' was not confirmed. The layer is left with material id -1, zero thickness and
                    ' zero properties, and empty material and thickness texts.
                    cKonstrukcija.cInputSloj.Item("idMaterial") = -1
                    cKonstrukcija.cInputSloj.Item("lamb") = 0
                    cKonstrukcija.cInputSloj.Item("mi") = 0
                    cKonstrukcija.cInputSloj.Item("ro") = 0
                    cKonstrukcija.cInputSloj.Item("cp") = 0
                    cKonstrukcija.cInputSloj.Item("Debelina") = 0
                    cKonstrukcija.txtMaterial.MyText = ""
                    cKonstrukcija.txtDebelina.MyText = ""
                ' This is the same transfer as the cKonstrukcija case, applied to the
                ' ground-construction editor.
                Case "cKonstrukcijaTla"
                    Dim cKonstrukcija As cKonstrukcijaTla = CType(pParControl, cKonstrukcijaTla)
                    If Grid.Rows(Grid.RowSel)(0) = 0 Then
                        Dim frmSkupinaMat As New frmSkupinaMat
                        frmSkupinaMat.idVrstaMat = pIdVrstaMat
                        frmSkupinaMat.Id = -1
                        frmSkupinaMat.Location = Me.Location
                        If frmSkupinaMat.ShowDialog = DialogResult.Yes Then
                            cKonstrukcija.cInputSloj.Item("idSkupinaMat") = frmSkupinaMat.Id
                            cKonstrukcija.txtMatVSkupini.MyText = frmSkupinaMat.Podatki("Naziv")
                        End If
                        frmSkupinaMat.Dispose()
                    Else
                        cKonstrukcija.cInputSloj.Item("idSkupinaMat") = pSkupinaMat.Rows(Grid.RowSel)(0)
                        cKonstrukcija.txtMatVSkupini.MyText = pSkupinaMat.Rows(Grid.RowSel)(kolona)
                    End If
                    cKonstrukcija.Focus()
                    cKonstrukcija.cInputSloj.Item("idMaterial") = -1
                    cKonstrukcija.cInputSloj.Item("lamb") = 0
                    cKonstrukcija.cInputSloj.Item("mi") = 0
                    cKonstrukcija.cInputSloj.Item("ro") = 0
                    cKonstrukcija.cInputSloj.Item("cp") = 0
                    cKonstrukcija.cInputSloj.Item("Debelina") = 0
                    cKonstrukcija.txtMaterial.MyText = ""
                    cKonstrukcija.txtDebelina.MyText = ""
            End Select
        End If

    End Sub

End Class
