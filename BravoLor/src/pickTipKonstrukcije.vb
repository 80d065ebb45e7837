''' <summary>
''' A picker form lists construction types of one kind in a grid and, when the user clicks a row,
''' copies that row's values into the control that opened it. The caller sets VrstaKonstrukcije,
''' IdTipKonstrukcijeIn and parControl before showing the form. Load fills and prepares the grid,
''' and a click marks the pick and closes the form. Losing focus closes the form without marking a
''' pick. The Closed handler then writes the chosen row into the parent, and the parent's runtime
''' type name decides which fields are written.
''' </summary>
Public Class pickTipKonstrukcije

    Dim pTipKonstrukcije As TipKonstrukcije
    Dim pIdTipKonstrukcijeIn As Integer = -1
    Dim pParControl As Control
    Dim pPrenos As Boolean = False
    ''' <summary>
    ''' This is the column whose value goes into the parent's txtTip; Load sets it to 1, which is
    ''' the column left visible.
    ''' </summary>
    Dim kolona As Int16 = 2

    Private pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije

    Private Sub pickNacinGradnje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pTipKonstrukcije = New TipKonstrukcije
        ' The list depends on pVrstaKonstrukcije, so VrstaKonstrukcije must be set before the form
        ' loads.
        pTipKonstrukcije.Pridobi(pVrstaKonstrukcije)
        Me.Grid.DataSource = pTipKonstrukcije
        Me.Grid.Cols(0).Visible = False
        For i As Int16 = 2 To 6
            Me.Grid.Cols(i).Visible = False
        Next
        kolona = 1
        ' -1 means no preselection. FindRow looks for the id's text in column 0, and the found row
        ' is selected in visible column 1.
        If pIdTipKonstrukcijeIn > -1 Then
            Me.Grid.Select(Me.Grid.FindRow(CStr(pIdTipKonstrukcijeIn), 0, 0, False, True, False), 1)
        End If
        Me.Grid.Focus()
    End Sub

    ''' <summary>
    ''' Closing here leaves pPrenos False, so the Closed handler writes nothing back.
    ''' </summary>
    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub
    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Me.Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub
    Private Sub pickNacinGradnje_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Values go back only when a row was clicked and a parent was given.
        If pPrenos AndAlso pParControl IsNot Nothing Then


            'le ob aktivnosti razdelka Konstrukcija je podprta iskanje tipa za vse vrste konstrukcije
            'če je aktivna vrsta konstrukcije zid ali strop
            If pParControl.GetType.Name = "cKonstrukcija" Then
                Dim myKonstruk As cKonstrukcija
                myKonstruk = pParControl
                ' Grid.RowSel is used directly as the row index into pTipKonstrukcije. Columns 0
                ' and 2 to 5 are copied here; column 6 is not.
                myKonstruk.k.Item("idTipKonstrukcije") = pTipKonstrukcije.Rows(Grid.RowSel).Item(0)
                myKonstruk.k.Item("Opcije") = pTipKonstrukcije.Rows(Grid.RowSel).Item(2)

                myKonstruk.k.Item("Rai") = pTipKonstrukcije.Rows(Grid.RowSel).Item(3)
                myKonstruk.k.Item("Rae") = pTipKonstrukcije.Rows(Grid.RowSel).Item(4)
                myKonstruk.k.Item("Udov") = pTipKonstrukcije.Rows(Grid.RowSel).Item(5)

                myKonstruk.txtTip.MyText = pTipKonstrukcije.Rows(Grid.RowSel).Item(kolona)
            ElseIf pParControl.GetType.Name = "cKonstrukcijaTla" Then
                'če je vrsta konstrukcije tla
                Dim myKonstrukcijaTla As cKonstrukcijaTla
                myKonstrukcijaTla = pParControl
                ' This branch copies columns 0, 3 to 6, and the display column; column 2 is not
                ' copied.
                myKonstrukcijaTla.cKonstrukcija("idTipKonstrukcije") = pTipKonstrukcije.Rows(Grid.RowSel).Item(0)
                myKonstrukcijaTla.cKonstrukcija("Rai") = pTipKonstrukcije.Rows(Grid.RowSel).Item(3)
                myKonstrukcijaTla.cKonstrukcija("Rae") = pTipKonstrukcije.Rows(Grid.RowSel).Item(4)
                myKonstrukcijaTla.cKonstrukcija("Udov") = pTipKonstrukcije.Rows(Grid.RowSel).Item(5)
                myKonstrukcijaTla.cKonstrukcija("PotSlika") = pTipKonstrukcije.Rows(Grid.RowSel).Item(6)
                myKonstrukcijaTla.txtTip.MyText = pTipKonstrukcije.Rows(Grid.RowSel).Item(kolona)
            End If
        End If
    End Sub

    Public Property IdTipKonstrukcijeIn() As Integer
        Get
            Return pIdTipKonstrukcijeIn
        End Get
        Set(ByVal Value As Integer)
            pIdTipKonstrukcijeIn = Value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal Value As Control)
            pParControl = Value
        End Set
    End Property

    Public WriteOnly Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Set(ByVal value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = value
        End Set
    End Property
End Class
