''' <summary>
''' A Windows form that shows a C1FlexGrid for entering two characteristics, labelled down column 0,
''' whose visible columns and form width depend on VrstaTC. The caller sets Mode and VrstaTC before
''' the form loads, because Load reads them once. Load then writes the labels, enables or locks
''' editing by Mode, shows or hides columns by VrstaTC and styles column 0 as row headers. Selection
''' moves into column 0 are cancelled, so the labels cannot be selected or edited.
''' </summary>
Public Class frmKarakteristikaTC
    ''' <summary>
    ''' Defaults to True, so a form opened without setting Mode is editable.
    ''' </summary>
    Dim pMode As Boolean = True
    ''' <summary>
    ''' Defaults to 0, which reaches Case Else: the columns keep their designer visibility and the
    ''' form takes the grid's width.
    ''' </summary>
    Dim pVrstaTC As Integer = 0

    Public Property Mode() As Boolean
        Get
            Return pMode
        End Get
        Set(ByVal vNewValue As Boolean)
            pMode = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Has no getter, and setting it after Load has no effect on the layout.
    ''' </summary>
    Public WriteOnly Property VrstaTC() As Integer
        Set(ByVal vNewValue As Integer)
            pVrstaTC = vNewValue
        End Set
    End Property

    Private Sub frmCasDelovanja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NapolniVnosneObrazceGrid()
        OmogociVnos()
        HideWhenFormulas()
        FormatGridCells()
    End Sub
    Private Sub FormatGridCells()
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Select()
    End Sub
    Private Sub HideWhenFormulas()
        ' Each case shows its own subset of columns 1 to 9 and sizes the form to fit. For example,
        ' 1 shows columns 1, 4, 6, 8 and 9 at width 402, and 3 or 4 show only columns 7 and 8 at
        ' width 252.
        Select Case pVrstaTC
            Case 1
                With gridInput
                    .Cols(1).Visible = True
                    .Cols(2).Visible = False
                    .Cols(3).Visible = False
                    .Cols(4).Visible = True
                    .Cols(5).Visible = False
                    .Cols(6).Visible = True
                    .Cols(7).Visible = False
                    .Cols(8).Visible = True
                    .Cols(9).Visible = True
                End With
                Me.Width = 402
            Case 2
                With gridInput
                    .Cols(1).Visible = False
                    .Cols(2).Visible = True
                    .Cols(3).Visible = True
                    .Cols(4).Visible = False
                    .Cols(5).Visible = True
                    .Cols(6).Visible = False
                    .Cols(7).Visible = False
                    .Cols(8).Visible = False
                    .Cols(9).Visible = False
                End With
                Me.Width = 302

            Case 3, 4
                With gridInput
                    .Cols(1).Visible = False
                    .Cols(2).Visible = False
                    .Cols(3).Visible = False
                    .Cols(4).Visible = False
                    .Cols(5).Visible = False
                    .Cols(6).Visible = False
                    .Cols(7).Visible = True
                    .Cols(8).Visible = True
                    .Cols(9).Visible = False
                End With
                Me.Width = 252

            Case Else
                Me.Width = gridInput.Width
        End Select
    End Sub
    Private Sub OmogociVnos()
        ' Edit mode shows the confirm and cancel buttons; view mode locks the panel and offers
        ' only OK.
        If pMode = True Then
            pnlVnos.Enabled = True
            btnOK.Visible = False
            btnPotrdi.Visible = True
            btnPreklici.Visible = True
        Else
            pnlVnos.Enabled = False
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False
        End If
    End Sub
    Sub NapolniVnosneObrazceGrid()
        Dim loopI As Short

        Dim sOznaka() As String

        ReDim sOznaka(1)

        sOznaka(0) = "COP"
        sOznaka(1) = "relativna topl. moč"

        '1.Loop
        For loopI = 0 To sOznaka.Count - 1
            ' Item takes row then column, so loopI + 1 skips row 0: "COP" lands in row 1 and the
            ' second label in row 2 of column 0.
            gridInput.Item(loopI + 1, 0) = sOznaka(loopI)
        Next loopI
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        'STOP UPDATING VALUES. 
        Dim range As C1.Win.C1FlexGrid.CellRange = e.NewRange
        ' c1 is the left column of the target range, so any move that starts in the label column
        ' is refused.
        If range.c1 = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

    End Sub
End Class
