''' <summary>
''' Shows a short fixed list of numbers and hands the picked one back when the form closes. The
''' caller sets Kot, and optionally KotIn and parControl, before showing the form. Load fills the
''' grid for that kind and preselects KotIn. A click closes with a pick, while losing focus closes
''' without one. The Closed handler then fills the matching text box of a cOkno parent, or otherwise
''' calls RefreshPodatki.
''' </summary>
Public Class pickKot
    ''' <summary>
    ''' 100 means nothing is preselected, because Load only searches for values below 100 and every
    ''' list tops out at 90.
    ''' </summary>
    Private pKotIn As Byte = 100
    Private pParControl As Control
    ''' <summary>
    ''' Only a grid click sets this, so Closed can tell a real pick from a close caused by losing
    ''' focus.
    ''' </summary>
    Private pPrenos As Boolean = False
    Private pKot As eKot = eKot.Kot4

    Public RefreshPodatki As skupni.RefreshPodatkiDelegate

    Public Enum eKot
        Kot1 = 1
        Kot2 = 2
        Kot3 = 3
        Kot4 = 4
    End Enum

    Public Property KotIn() As String
        Get
            Dim Rez As String = CStr(pKotIn)
            Return Rez
        End Get
        Set(ByVal Value As String)
            ' CByte throws on text that is not a number in the byte range, so bad input fails here
            ' rather than in Load.
            pKotIn = CByte(Value)
        End Set
    End Property
    '-------------------------------------------
    Public WriteOnly Property parControl() As Windows.Forms.Control
        Set(ByVal Value As Windows.Forms.Control)
            pParControl = Value
        End Set
    End Property

    Public WriteOnly Property Kot() As eKot
        Set(ByVal Value As eKot)
            pKot = Value
        End Set
    End Property
    '-------------------------------------------
    Private Sub pickKot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kot1 gives 0 to 40 in steps of 10, Kot2 and Kot3 give 0 to 60 in steps of 15, and Kot4
        ' gives 0 to 90 in steps of 15 on a taller form.
        Select Case pKot
            Case eKot.Kot1
                Me.Height = 97
                Grid(0, 0) = 0
                Grid(1, 0) = 10
                Grid(2, 0) = 20
                Grid(3, 0) = 30
                Grid(4, 0) = 40
            Case eKot.Kot2, eKot.Kot3
                Me.Height = 97
                Grid(0, 0) = 0
                Grid(1, 0) = 15
                Grid(2, 0) = 30
                Grid(3, 0) = 45
                Grid(4, 0) = 60
            Case eKot.Kot4
                Me.Height = 135
                Grid(0, 0) = 0
                Grid(1, 0) = 15
                Grid(2, 0) = 30
                Grid(3, 0) = 45
                Grid(4, 0) = 60
                Grid(5, 0) = 75
                Grid(6, 0) = 90
        End Select

        Me.Width = 58

        ' For example, a KotIn of "45" selects the row whose column 0 holds 45.
        If pKotIn < 100 Then
            Grid.Select(Grid.FindRow(CStr(pKotIn), 0, 0, False, True, False), 0)
        End If
        Grid.Focus()
    End Sub
    '-------------------------------------------
    Private Sub Grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.LostFocus
        Me.Close()
    End Sub
    '-------------------------------------------
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        If Grid.RowSel >= 0 Then
            pPrenos = True
            Me.Close()
        End If
    End Sub
    '-------------------------------------------
    Private Sub pickKot_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If pPrenos = True Then
            ' This matches the exact runtime type name, so a missing parent or any other type
            ' falls through to the delegate.
            If pParControl IsNot Nothing AndAlso pParControl.GetType().Name = "cOkno" Then
                Dim oOkno As cOkno = CType(CObj(pParControl), cOkno)
                Select Case pKot
                    Case eKot.Kot1
                        oOkno.txtKot1.MyText = CStr(Grid(Grid.RowSel, 0))
                    Case eKot.Kot2
                        oOkno.txtKot2.MyText = CStr(Grid(Grid.RowSel, 0))
                    Case eKot.Kot3
                        oOkno.txtKot3.MyText = CStr(Grid(Grid.RowSel, 0))
                    Case eKot.Kot4
                        oOkno.txtNaklon.MyText = CStr(Grid(Grid.RowSel, 0))
                End Select

            Else
                RefreshPodatki(CInt(Grid(Grid.RowSel, 0)), CStr(Grid(Grid.RowSel, 0)))
            End If
        End If
    End Sub

End Class
