' The grid (issue 5) as the program's grid dialogs use it: the operating-hours dialog and the heat
' pump characteristic dialog (their columns come from the ColumnInfo in their .resx).
Public Class GridTests

    ''' <summary>Types text into a cell's editor and ends the edit, as a user would.</summary>
    Private Shared Function TypeInto(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String) As Boolean
        grid.StartEditing(row, col)
        grid.EditingControl.Text = text
        Return grid.EndEdit()
    End Function

    Private Shared Function Months() As Dictionary(Of String, Object)
        Dim cGT As New Dictionary(Of String, Object)
        For m As Integer = 1 To 12
            cGT("del" & m.ToString("00")) = m * 10.0
        Next
        Return cGT
    End Function

    ' The generator's monthly operating shares are shown under the month captions, edited in
    ' the grid and stored on Potrdi under each column's name.
    <Fact>
    Public Sub DelovanjeStoresTheEditedMonth()
        Dim cGT As Dictionary(Of String, Object) = Months()
        Using f As New BravoLor.frmDelovanje
            f.cGT = cGT
            f.Show()
            Assert.Equal("apr", f.gridInput(0, 3))
            Assert.Equal(40.0, f.gridInput(1, 3))
            Assert.True(TypeInto(f.gridInput, 1, 3, "45"))
            f.btnPotrdi.PerformClick()
            Assert.Equal(DialogResult.Yes, f.DialogResult)
            Assert.Equal(45.0, cGT("del04"))
        End Using
    End Sub

    ' A month takes numbers only: text keeps the editor open, and cancelling it leaves the old
    ' value, so Potrdi's CDbl never meets text.
    <Fact>
    Public Sub DelovanjeRefusesTextInAMonth()
        Dim cGT As Dictionary(Of String, Object) = Months()
        Using f As New BravoLor.frmDelovanje
            f.cGT = cGT
            f.Show()
            Assert.False(TypeInto(f.gridInput, 1, 3, "abc"))
            f.gridInput.CancelEdit()
            f.gridInput.EndEdit()
            f.btnPotrdi.PerformClick()
            Assert.Equal(40.0, cGT("del04"))
        End Using
    End Sub

    ' Row 0 holds the temperature captions and the labels go into rows 1 and 2 below them; the
    ' caller's values stay where it wrote them, and the heat pump type picks the columns shown.
    <Fact>
    Public Sub KarakteristikaTCPutsLabelsBelowTheCaptions()
        Using f As New BravoLor.frmKarakteristikaTC
            f.VrstaTC = 2
            f.gridInput(2, 3) = 0.8
            f.Show()
            Assert.Equal(3, f.gridInput.Rows.Count)
            Assert.Equal("Temperatura vira", f.gridInput(0, 0))
            Assert.Equal("COP", f.gridInput(1, 0))
            Assert.Equal("relativna topl. moč", f.gridInput(2, 0))
            Assert.Equal(0.8, f.gridInput(2, 3))
            Assert.True(f.gridInput.Cols(3).Visible)
            Assert.False(f.gridInput.Cols(1).Visible)
        End Using
    End Sub

End Class
