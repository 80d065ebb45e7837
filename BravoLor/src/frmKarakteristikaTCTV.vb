' A settings form with two C1FlexGrid input grids, gridInput and gridInputTV, that share the same
' row labels and layout. On Load it writes the labels, enables or locks input by Mode, picks the
' visible columns and form width by VrstaTC, then styles column 0 as a row header. Both properties
' are read only during Load, so they must be set before the form is shown. The label column is
' kept out of the cursor on both grids by cancelling moves into it.
Option Explicit On

Imports C1.Win.C1FlexGrid

Public Class frmKarakteristikaTCTV

    ''' <summary>
    ''' Defaults to True, so the form opens editable unless the caller sets Mode to False.
    ''' </summary>
    Private pMode As Boolean = True
    ''' <summary>
    ''' Defaults to 0, which falls into Case Else in HideWhenFormulas and leaves every column as
    ''' designed.
    ''' </summary>
    Private pVrstaTC As Integer = 0


    Public Property Mode() As Boolean
        Get
            Return pMode
        End Get
        Set(ByVal Value As Boolean)
            pMode = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this after Load has no effect, because only HideWhenFormulas reads pVrstaTC.
    ''' </summary>
    Public WriteOnly Property VrstaTC() As Integer
        Set(ByVal Value As Integer)
            pVrstaTC = Value
        End Set
    End Property
  

#Region "Form Load"

    ''' <summary>
    ''' Labels are written first and header styling is applied last. Because each grid's Select
    ''' takes focus in turn, gridInputTV ends up focused.
    ''' </summary>
    Private Sub frmCasDelovanja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NapolniVnosneObrazceGrid()
        OmogociVnos()
        HideWhenFormulas()
        FormatGridCells()
    End Sub
    Private Sub FormatGridCells()
        ' Uses the style named "sRowHeader" from the grid's Styles collection on the column that
        ' holds the labels.
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Select()

        gridInputTV.Cols(0).Style = gridInputTV.Styles("sRowHeader")
        gridInputTV.Select()

    End Sub
  
    Private Sub HideWhenFormulas()
        ' Each case sets the same columns on both grids and sizes the form to fit them. For
        ' example, VrstaTC 2 shows columns 2, 3 and 5 with a width of 302.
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
                With gridInputTV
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
                Width = 402
            Case 2
                With gridInputTV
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
                Width = 302
            ' Types 3 and 4 share one layout that shows only columns 7 and 8.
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
                With gridInputTV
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
                Width = 252
            ' The second assignment replaces the first, so the form width ends equal to
            ' gridInputTV's width.
            Case Else
                Width = gridInput.Width
                Width = gridInputTV.Width
        End Select
    End Sub

    Private Sub OmogociVnos()
        ' Editable mode offers btnPotrdi and btnPreklici, while read-only mode offers only btnOK.
        ' The two button sets are never visible together.
        If pMode = True Then
            pnlVnos.Enabled = True
            pnlVnosTV.Enabled = True
            btnOK.Visible = False
            btnPotrdi.Visible = True
            btnPreklici.Visible = True
        Else
            pnlVnos.Enabled = False
            pnlVnosTV.Enabled = False
            btnOK.Visible = True
            btnPotrdi.Visible = False
            btnPreklici.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Row 0 is skipped for the column header, so the two labels land in rows 1 and 2 of column 0
    ''' on both grids. Calling this again rewrites the same cells.
    ''' </summary>
    Public Sub NapolniVnosneObrazceGrid()
        Dim VrsticeLabela() As String
        Dim x As Short

        VrsticeLabela = New String() {"COP", "relativna topl. moč"}
        For x = 0 To VrsticeLabela.Count - 1
            gridInput(x + 1, 0) = VrsticeLabela(x)
            gridInputTV(x + 1, 0) = VrsticeLabela(x)
        Next
    End Sub

    ''' <summary>
    ''' Any move whose new range starts in column 0 is cancelled, so the cursor can't land on a
    ''' label; moves to other columns go ahead.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        With e.NewRange
            If .c1 = 0 Then
                e.Cancel = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Applies the same column-0 rule to gridInputTV.
    ''' </summary>
    Private Sub gridInputTV_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInputTV.BeforeRowColChange
        With e.NewRange
            If .c1 = 0 Then
                e.Cancel = True
            End If
        End With
    End Sub

#End Region

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click

    End Sub
End Class
