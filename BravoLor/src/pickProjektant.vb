' Lets the user pick a designer from a grid bound to a freshly loaded Projektanti list and writes
' the choice back into a cProjekt parent control. The caller sets IdProjektantIn and parControl
' before the form loads; Load preselects the matching row, and a click sets pPrenos and closes.
' The Closed handler does the actual transfer, and only when pPrenos is set. A row whose id is 0
' instead opens frmProjektant to create a new entry.
Imports C1.Win.C1FlexGrid

Public Class pickProjektant

    Private pProjektanti As Projektanti
    ''' <summary>
    ''' -1 means no incoming id, so Load skips preselection.
    ''' </summary>
    Private pIdProjektantIn As Integer = -1
    Private pParControl As Control
    ''' <summary>
    ''' Set only by a grid click, so closing by losing focus transfers nothing.
    ''' </summary>
    Private pPrenos As Boolean = False

    Public Property IdProjektantIn() As Integer
        Get
            IdProjektantIn = pIdProjektantIn
        End Get
        Set(ByVal value As Integer)
            pIdProjektantIn = value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal value As Control)
            pParControl = value
        End Set
    End Property


    Private Sub pickProjektant_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pProjektanti = New Projektanti
        pProjektanti.Pridobi(True)
        projektantiGrid.DataSource = pProjektanti

        projektantiGrid.Cols(0).Visible = False

        ' FindRow searches column 0 (the hidden id) for a full, case-insensitive match, starting
        ' at row 0 without wrapping; column 1 is then selected.
        If pIdProjektantIn > -1 Then
            projektantiGrid.Select(projektantiGrid.FindRow(CStr(pIdProjektantIn), 0, 0, False, True, False), 1)
        End If
        projektantiGrid.Focus()

    End Sub

    Private Sub projektantiGrid_LostFocus(sender As Object, e As EventArgs) Handles projektantiGrid.LostFocus

        ' Once a pick is under way, losing focus does not trigger a second Close.
        If Not pPrenos Then
            Me.Close()
        End If

    End Sub
    Private Sub projektantiGrid_Click(sender As Object, e As EventArgs) Handles projektantiGrid.Click

        If projektantiGrid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If

    End Sub

    Private Sub pickProjektant_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        If pPrenos AndAlso (Not pParControl Is Nothing) Then
            If pParControl.GetType.Name = "cProjekt" Then
                Dim pKraj As cProjekt = pParControl

                ' A row whose id column holds 0 opens an empty frmProjektant (Id = -1) in place of
                ' copying the row.
                If projektantiGrid.Rows(projektantiGrid.RowSel).Item(0) = 0 Then
                    Dim f As frmProjektant = New frmProjektant
                    f.Id = -1

                    'Add
                    If f.ShowDialog() = DialogResult.Yes Then
                        ' Only a Yes result copies the new name and id back; any other result
                        ' leaves the parent unchanged.
                        pKraj.txtProjektant.MyText = f.Podatki("ImePriimek")
                        pKraj.m("idProjektant") = f.Id
                    End If
                Else
                    ' Column 2 supplies the visible text and column 0 supplies the id stored in
                    ' the parent's m record.
                    pKraj.txtProjektant.MyText = projektantiGrid.Rows(projektantiGrid.RowSel).Item(2)
                    pKraj.m("idProjektant") = projektantiGrid.Rows(projektantiGrid.RowSel).Item(0)
                End If
            End If
        End If
    End Sub
End Class
