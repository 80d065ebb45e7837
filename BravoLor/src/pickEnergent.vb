''' <summary>
''' Shows a popup picker of TipEnergent rows for the category in tip, bound to a grid whose
''' identifier column is hidden. The row whose identifier matches OznakaIn is highlighted. A row
''' click closes the form, and on close the row's identifier and label go to RefreshPodatki. Losing
''' focus closes the form without passing anything. If loading fails, the message is shown and the
''' form closes.
''' </summary>
Public Class pickEnergent
    Private pTipEnergent As TipEnergent
    Private pOznakaIn As Integer
	Private pPrenos As Boolean = False
    ''' <summary>
    ''' Defaults to 1 and is passed to TipEnergent.Pridobi during Load, so any other category must
    ''' be set before the form is shown.
    ''' </summary>
    Public tip As Integer = 1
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

    ''' <summary>
    ''' The value is exposed as a string but stored as an integer. The setter uses CInt, so a
    ''' non-numeric string throws, while "12" is read back as "12".
    ''' </summary>
    Public Property OznakaIn() As String
        Get
            Dim s As String = CStr(pOznakaIn)
            Return s
        End Get
        Set(ByVal Value As String)
            pOznakaIn = CInt(Value)
        End Set
    End Property

#End Region

#Region " Dogodki "
    Private Sub pickVrstaSistemOgrevanje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            pTipEnergent = New TipEnergent()
            pTipEnergent.Pridobi(tip)
            Grid.DataSource = pTipEnergent


            Grid.Cols(0).Visible = False    ' oznaka mora ostati, da pickerji vrnejo idJedro pravilno
            ' Zero or a negative identifier skips the preselection.
            If pOznakaIn > 0 Then
                Grid.Select(Grid.FindRow(CStr(pOznakaIn), 0, 0, False, True, False), 0)
            End If
            Grid.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try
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

    Private Sub pickVrstaSistemOgrevanje_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Column 0, the hidden identifier, is passed as an integer and column 1 as the label.
        ' Clearing pPrenos stops a later Closed event from reporting the same choice again.
        If pPrenos AndAlso RefreshPodatki IsNot Nothing Then
            RefreshPodatki.Invoke(CInt(Grid.Item(Grid.RowSel, 0)), CStr(Grid.Item(Grid.RowSel, 1)))
            pPrenos = False
        End If
    End Sub
#End Region
End Class
