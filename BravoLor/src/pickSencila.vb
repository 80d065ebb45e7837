' Lets the user pick a shading device from a grid bound to a freshly loaded Sencila list and
' writes it into a cOkno parent. The caller sets IdSenciloIn, parControl and Nacin before the form
' loads. A grid click marks the pick and closes the form. Closed then fills either the inner or
' the outer set of cOkno fields, depending on Nacin, and asks cOkno to recompute.
Imports C1.Win.C1FlexGrid

Public Class pickSencila

    ''' <summary>
    ''' Selects which group of cOkno fields the pick is written to:
    ''' idSencilaZunaj/FcZunaj/txtSencilaZunaj or idSencilaZnotraj/FcZnotraj/txtSencilaZnotraj.
    ''' </summary>
    Enum eNacin
        Zunanji = 0
        Notranji = 1
    End Enum

    Private pSencila As Sencila
    Private pIdSenciloIn As Integer = -1
    Private pParControl As Control
    Private pPrenos As Boolean = False
    ''' <summary>
    ''' Column 1 is the only visible data column and supplies the text shown in the parent.
    ''' </summary>
    Private kolona As Short = 1
    ''' <summary>
    ''' Not set by the caller, it stays at its default Zunanji (0), so the outer fields are written.
    ''' </summary>
    Private pNacin As eNacin


    Public Property IdSenciloIn() As Integer
        Get
            IdSenciloIn = pIdSenciloIn
        End Get
        Set(ByVal value As Integer)
            pIdSenciloIn = value
        End Set
    End Property

    Public WriteOnly Property parControl() As Control
        Set(ByVal value As Control)
            pParControl = value
        End Set
    End Property

    Public WriteOnly Property Nacin() As pickSencila.eNacin
        Set(ByVal value As eNacin)
            pNacin = value
        End Set
    End Property

    Private Sub pickSencilo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pSencila = New Sencila
        pSencila.Pridobi()
        Grid.DataSource = pSencila

        Grid.Cols(0).Visible = False
        ' Columns 2 and 3 stay hidden but are still read in Closed as the inner and outer Fc
        ' values.
        Grid.Cols(2).Visible = False
        Grid.Cols(3).Visible = False


        ' Preselects the row whose hidden id in column 0 fully matches the incoming id.
        If pIdSenciloIn > -1 Then
            Grid.Select(Grid.FindRow(CStr(pIdSenciloIn), 0, 0, False, True, False), 1)
        End If
        Grid.Focus()


    End Sub

    Private Sub Grid_LostFocus(sender As Object, e As EventArgs) Handles Grid.LostFocus

        ' Leaving the grid closes the form without transferring, because pPrenos is still False.
        Me.Close()

    End Sub
    Private Sub Grid_Click(sender As Object, e As EventArgs) Handles Grid.Click

        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If

    End Sub


    Private Sub pickSencila_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        If pPrenos AndAlso (Not pParControl Is Nothing) Then

            If pParControl.GetType.Name = "cOkno" Then
                Dim cOkno As cOkno = pParControl

                If Me.pNacin = eNacin.Notranji Then
                    ' Values are read from the data source row at the grid's selected index, not
                    ' from the grid cells.
                    cOkno.l("idSencilaZnotraj") = pSencila.Rows(Grid.RowSel).Item(0)
                    cOkno.l("FcZnotraj") = pSencila.Rows(Grid.RowSel).Item(2)
                    cOkno.txtSencilaZnotraj.MyText = pSencila.Rows(Grid.RowSel).Item(kolona)
                Else
                    cOkno.l("idSencilaZunaj") = pSencila.Rows(Grid.RowSel).Item(0)
                    cOkno.l("FcZunaj") = pSencila.Rows(Grid.RowSel).Item(3)
                    cOkno.txtSencilaZunaj.MyText = pSencila.Rows(Grid.RowSel).Item(kolona)
                End If
                ' Called after both the id and the Fc value are stored, so the recalculation sees
                ' the new shading.
                cOkno.IzracunajFo()
            End If
        End If

    End Sub
End Class
