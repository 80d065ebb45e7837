' The grid (issue 25) in the jobs that stopped on it: the heating component list, whose bound table
' is cleared and refilled under its cursor; a picker's list scrolled with the mouse.
Public Class SeznamiMrezeTests

    ' A second generator beside the first, then one renamed and one deleted: each step reloads the
    ' table the list is bound to, and the list keeps its row and the chosen generator.
    <Fact>
    Public Sub HeatingComponentListAddsEditsAndDeletesGenerators()
        Dim idCona As Integer
        Dim p = SistemOgrevanjaTests.Projekt(idCona)
        Dim s = SistemOgrevanjaTests.Sistem(p, idCona, SistemOgrevanjaTests.Kotel(0.9))
        s("StGen") = 2
        s.Shrani()
        Using f As New Osnovni, d As New Dialogi(Dialogi.Gumb("Yes"))
            f.Show()
            CType(f.pnlBody.Controls(0), cProjekt).gridProjekti.Select(1, 1)
            GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lblOgrevanje, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Dim c = f.comOgrevanje
            c.gridSistemi.Select(1, 1)
            c.tabSistem.SelectedTab = c.tpGeneratorji
            Dim naziv = Sub(n As String) c.tpGeneratorji.Controls.OfType(Of BravoLor.cGTOnly)().Single().txtNaziv.MyText = n
            c.btnNovPovezani.PerformClick()
            naziv("G2")
            c.btnPotrdiPovezani.PerformClick()
            Assert.Equal({"G1", "G2"}, {c.gridPovezani(1, 1), c.gridPovezani(2, 1)})
            c.gridPovezani.Select(1, 1)
            c.btnUrediPovezani.PerformClick()
            naziv("G1b")
            c.btnPotrdiPovezani.PerformClick()
            Assert.Equal("G1b", c.gridPovezani(1, 1))
            Assert.True(c.tpRazvodni.TabEnabled)
            ' the empty distribution list paints its area over the generators' rows
            c.tabSistem.SelectedTab = c.tpRazvodni
            Assert.Equal(Color.White, c.gridPovezani.BackgroundColor)
            c.tabSistem.SelectedTab = c.tpGeneratorji
            c.gridPovezani.Select(2, 1)
            c.btnBrisiPovezani.PerformClick()
            Assert.Empty(d.Sporocila.Skip(1))
            Assert.Equal(2, c.gridPovezani.Rows.Count)
        End Using
        Dim gt = New BravoLor.SistemOgrevanja(p, s.Id).GT()
        Assert.Equal({"G1b"}, gt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Naziv"))))
    End Sub

    ' A click on the carrier picker's scrollbar leaves the list its focus (the picker closes when the
    ' list loses it), so a carrier below the fold is chosen after scrolling.
    <Fact>
    Public Sub CarrierPickerStaysOpenWhileItsListIsScrolled()
        TestDb.Create()
        Dim odprt As Boolean, energent As String = Nothing
        Using f As New OsnovniMEI
            f.Show()
            f.comMEI.btnNov.PerformClick()
            f.comMEI.tabProjekt.SelectedTab = f.comMEI.tPageEnergent
            Using d As New Dialogi(Sub(o)
                                       Dim e As frmEnergent = o
                                       e.pickEnergent.PerformClick()
                                       Dim g = Application.OpenForms.OfType(Of pickEnergent)().Single().Grid
                                       Application.DoEvents()
                                       Dim sb As ScrollBar = GetType(DataGridView).GetProperty("VerticalScrollBar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(g)
                                       Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       ' left button down and up on the track below the thumb
                                       For Each m In {&H201, &H202}
                                           wndProc.Invoke(sb, {Message.Create(sb.Handle, m, New IntPtr(If(m = &H201, 1, 0)), New IntPtr((sb.Height - 20) << 16 Or 5))})
                                       Next
                                       odprt = Not g.IsDisposed AndAlso g.VerticalScrollingOffset > 0
                                       g.Select(g.FindRow("Električna energija", 1, 1, False, False, False), 1)
                                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
                                       energent = e.txtEnergent.MyText
                                       e.btnPreklici.PerformClick()
                                   End Sub)
                f.comMEI.btnDodajE.PerformClick()
            End Using
            f.Close()
        End Using
        Assert.True(odprt)
        Assert.StartsWith("Električna energija", energent)
    End Sub

End Class
