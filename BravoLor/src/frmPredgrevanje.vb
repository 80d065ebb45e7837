''' <summary>
''' Lets the user view a zone's monthly data and edit two percentages stored on the Cona passed in
''' through pcona, which the caller must set before the form loads. On load, the grid is bound to
''' the monthly data and the text boxes are filled from the zone's values. Confirming validates both
''' values and writes them back.
''' </summary>
Public Class frmPredgrevanje
    Public pcona As Cona

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        ' Both values must lie from 0 to 100 inclusive, so 101 or -1 is rejected. The first
        ' failing value shows a message and nothing is written, which leaves the dialog open.
        If CInt(txtPOgProcent.MyText) > 100 Or CInt(txtPOgProcent.MyText) < 0 Then
            MsgBox("Odstotek deleža zraka s predgrevanjem mora biti med 0 in 100%", MsgBoxStyle.Information)
        ElseIf CInt(txtPHlProcent.MyText) > 100 Or CInt(txtPHlProcent.MyText) < 0 Then
            MsgBox("Odstotek deleža zraka s predhlajenjem mora biti med 0 in 100%", MsgBoxStyle.Information)
        Else
            pcona("POgProcent") = CInt(txtPOgProcent.MyText)
            pcona("PHlProcent") = CInt(txtPHlProcent.MyText)
            ' Setting DialogResult closes the modal form and tells the caller the zone was
            ' updated.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub


    Private Sub frmPredgrevanje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        gridMesec.DataSource = pcona.MesecniPodatki
        formatGridMesecniPodatki()

        ' A DBNull stored value shows 100 instead.
        If IsDBNull(pcona("POgProcent")) Then
            txtPOgProcent.MyText = "100"
        Else
            txtPOgProcent.MyText = pcona("POgProcent")
        End If

        If IsDBNull(pcona("PHlProcent")) Then
            txtPHlProcent.MyText = "100"
        Else
            txtPHlProcent.MyText = pcona("PHlProcent")
        End If

    End Sub

    Private Sub formatGridMesecniPodatki()
        gridMesec.Cols(0).Style = gridMesec.Styles.Fixed
        gridMesec.Cols(0).Width = 50

        gridMesec.Cols(1).Width = 110
        gridMesec.Cols(1).Caption = "Predgrevanju (" & Chr(176) & "C)"
        gridMesec.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        gridMesec.Cols(1).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        gridMesec.Cols(2).Width = 110
        gridMesec.Cols(2).Caption = "Predhlajenju (" & Chr(176) & "C)"
        gridMesec.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        gridMesec.Cols(2).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        ' Select(-1, -1) clears the selection, so no cell starts highlighted.
        gridMesec.Select(-1, -1)
    End Sub

    Private Sub gridMesec_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridMesec.BeforeRowColChange
        Dim nRange As C1.Win.C1FlexGrid.CellRange = e.NewRange

        ' Cancelling any move whose target range starts in column 0 keeps the cursor off the fixed
        ' column.
        If nRange.c1 = 0 Then
            e.Cancel = True
        End If
    End Sub
End Class
