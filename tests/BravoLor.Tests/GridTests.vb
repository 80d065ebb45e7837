' The grid as the program's grid dialogs use it: the operating-hours dialog and the heat
' pump characteristic dialog (their columns come from the ColumnInfo in their .resx); the window
' list's selection, the stored-window picker's project groups and the generator panel's locked
' cells. Binding and refresh of a list: OvojTests, through the window list.
Public Class GridTests

    ''' <summary>Types text into a cell's editor and ends the edit, as a user would.</summary>
    Friend Shared Function TypeInto(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String) As Boolean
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

    ''' <summary>A project with one zone, chosen, and a window of each given name in it.</summary>
    Private Shared Function Okna(ByVal stavba As String, ByVal ParamArray nazivi() As String) As Cona
        Dim p As New Projekt(True)
        p("Stavba") = stavba
        p.Shrani()
        p = New Projekt(skupni.PridobiIdent())
        Dim c As New Cona(p, True)
        c("Cona") = "Pritličje"
        c.Shrani()
        c = New Cona(p, skupni.PridobiIdent())
        skupni.izbraniProjekt = p
        skupni.izbranaCona = c
        For Each naziv As String In nazivi
            Dim o As New Okno(p, c, True)
            o("Naziv") = naziv : o("Povrsina") = 2 : o("idTipOkno") = 1
            o.Shrani()
        Next
        Return c
    End Function

    Private Shared Sub DvojniKlik(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal vrstica As Integer)
        grid.Select(vrstica, 1)
        Sprozi(grid, "OnDoubleClick")
    End Sub

    ' Select raises AfterSelChange: the window list loads the chosen row's window and shows its
    ' buttons; no row hides them.
    <Fact>
    Public Sub SelectingAWindowRowLoadsThatWindow()
        TestDb.Create()
        Okna("Hiša", "Okno A", "Okno B")
        Using f As New Form, okna As New cOkno
            f.Controls.Add(okna)
            f.Show()
            okna.gridOkna.Select(2, 1)
            Assert.Equal("Okno B", okna.txtNaziv.MyText)
            Assert.Equal("Okno B", okna.l("Naziv"))
            Assert.True(okna.btnUredi.Visible)
            okna.gridOkna.Select(-1, 1)
            Assert.False(okna.btnUredi.Visible)
        End Using
    End Sub

    ' Subtotal puts a "Projekt: ..." node row above each project's windows; double-clicking a node
    ' copies nothing and keeps the picker open, a window row closes it.
    <Fact>
    Public Sub StoredWindowPickerGroupsTheWindowsByProject()
        TestDb.Create()
        Okna("Blok", "B1")
        Okna("Hiša", "H1", "H2")
        Using pick As New pickOkna
            pick.Show()
            Dim g = pick.Grid
            Dim vozli = Enumerable.Range(g.Rows.Fixed, g.Rows.Count - g.Rows.Fixed).Where(Function(r) g.Rows(r).IsNode).ToList()
            Assert.Equal({"Projekt: Blok", "Projekt: Hiša"}, vozli.Select(Function(r) CStr(g(r, 1))))
            Assert.Equal("H2", g(vozli(1) + 2, 1))
            DvojniKlik(g, vozli(1))
            Assert.False(pick.IsDisposed)
            DvojniKlik(g, vozli(1) + 1)
            Assert.True(pick.IsDisposed)
        End Using
    End Sub

    ' BeforeEdit cancels: the generator panel edits only its project column, and with the default
    ' values on only the nominal power and the pump power.
    <Fact>
    Public Sub GeneratorPanelLetsOnlyItsOpenCellsBeEdited()
        TestDb.Create()
        Dim p As New Projekt(1)
        skupni.izbraniProjekt = p
        Dim s As New SistemOgrevanja(p, True)
        Dim g As New GeneratorToplote(s, True)
        g("idVrstaGT") = 1
        Using f As New Form, panel As New cGTOnly_1
            panel.Generator = g
            panel.EditMode = True
            f.Controls.Add(panel)
            f.Show()
            panel.cbPrivzete.Checked = False
            panel.gridInput.StartEditing(3, 1)
            Assert.False(panel.gridInput.IsCurrentCellInEditMode)
            panel.gridInput.StartEditing(3, 2)
            Assert.True(panel.gridInput.IsCurrentCellInEditMode)
            panel.gridInput.CancelEdit()
            panel.gridInput.EndEdit()
            panel.cbPrivzete.Checked = True
            panel.gridInput.StartEditing(3, 2)
            Assert.False(panel.gridInput.IsCurrentCellInEditMode)
            Assert.True(TypeInto(panel.gridInput, 9, 2, "30"))
            Assert.Equal(30.0, CDbl(g.getData(9, 2)))
        End Using
    End Sub

End Class
