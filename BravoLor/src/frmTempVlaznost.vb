''' <summary>
''' Lets the user edit monthly temperature and humidity in the table `MesecniPodatki` of the
''' `Konstrukcija` passed in `pkonstrukcija`, which must be set before the form loads. On load,
''' empty data is seeded with defaults and the grid is bound and formatted.
''' </summary>
Public Class frmTempVlaznost

    Public pkonstrukcija As Konstrukcija

    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        ' Setting DialogResult closes a modally shown form; grid edits are already in the bound
        ' table.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmTempVlatznost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DtTabela As DataTable = pkonstrukcija.MesecniPodatki

        ' Only the first row is checked. A null or zero there seeds rows 0–11, so the table needs
        ' at least 12 rows with Temp and Vlaznost columns.
        If IsDBNull(DtTabela.Rows(0)("Temp")) OrElse DtTabela.Rows(0)("Temp") = 0 Then

            For i As Integer = 0 To 11
                If i >= 5 AndAlso i <= 7 Then
                    DtTabela.Rows(i)("Temp") = 20
                Else
                    DtTabela.Rows(i)("Temp") = 20
                End If

                DtTabela.Rows(i)("Vlaznost") = 65
            Next

        End If

        DtTabela = Nothing

        ' Binds the same table just seeded; clearing DtTabela only dropped the local reference.
        gridMesec.DataSource = pkonstrukcija.MesecniPodatki
        formatGridMesecniPodatki()

    End Sub

    Private Sub formatGridMesecniPodatki()

        gridMesec.Cols(0).Style = gridMesec.Styles.Fixed
        gridMesec.Cols(0).Width = 50
        gridMesec.Cols(1).Width = 110
        gridMesec.Cols(1).Caption = "Temperatura (" & Chr(176) & "C)"
        CType(gridMesec.Cols(1), C1.Win.C1FlexGrid.Column).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        CType(gridMesec.Cols(1), C1.Win.C1FlexGrid.Column).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        gridMesec.Cols(2).Width = 110
        gridMesec.Cols(2).Caption = "Vlažnost (%)"
        CType(gridMesec.Cols(2), C1.Win.C1FlexGrid.Column).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        CType(gridMesec.Cols(2), C1.Win.C1FlexGrid.Column).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        ' Row and column -1 leave no cell selected at start.
        gridMesec.Select(-1, -1)

    End Sub

    Private Sub gridMesec_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridMesec.BeforeRowColChange

        Dim r As C1.Win.C1FlexGrid.CellRange = e.NewRange
        ' Cancels any move into column 0, the fixed column, so it cannot be selected or edited.
        If r.c1 = 0 Then e.Cancel = True
    End Sub

End Class
