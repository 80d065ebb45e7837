' The Syncfusion stand-ins as the program's own forms use them: a tab the code hides is
' off the strip and comes back in its place; the wizard's picture buttons flow in centred rows.
Public Class ZavihkiInRazporedTests

    <Fact>
    Public Sub TheStorageTabShowsOnlyForAHotWaterSystemWithStorage()
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p.Shrani()
        p = New Projekt(skupni.PridobiIdent())
        ' Two hot-water systems are stored, one without storage and one with one store.
        For Each hranilniki In {0, 1}
            Dim s As New SistemTV(p, True)
            s("Naziv") = "Hranilnikov " & hranilniki
            s("StHra") = hranilniki
            s.Shrani()
        Next
        Using f As New Osnovni
            f.Show()
            ' The project is set directly, before the section label is clicked.
            skupni.izbraniProjekt = p
            GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lblToplaVoda, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Dim tv = f.comToplaVoda
            Dim trak As TabControl = tv.tabSistem

            tv.gridSistemi.Select(tv.gridSistemi.FindRow("Hranilnikov 0", 1, 1, False), 1)
            ' Enumerating the pages skips the hidden storage tab.
            Assert.DoesNotContain(tv.tpHranilniki, trak.TabPages.Cast(Of TabPage)())
            Assert.Equal({"tpsistem", "tpGeneratorji", "tpRazvodni"}, trak.TabPages.Cast(Of TabPage)().Select(Function(t) t.Name))
            ' Count still includes the hidden tab, so it gives four while only three are listed.
            Assert.Equal(4, tv.tabSistem.TabPages.Count)

            tv.gridSistemi.Select(tv.gridSistemi.FindRow("Hranilnikov 1", 1, 1, False), 1)
            ' The storage tab comes back in its place, between the generators and distribution
            ' tabs.
            Assert.Equal({"tpsistem", "tpGeneratorji", "tpHranilniki", "tpRazvodni"}, trak.TabPages.Cast(Of TabPage)().Select(Function(t) t.Name))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheHeatingWizardsPictureButtonsFlowInCentredRowsWithoutOverlap()
        TestDb.Create()
        Using w As New wizOg1
            w.Show()
            ' The check runs first at the panel's current width and then at 400.
            For Each sirina In {w.pnlSelectImages.ClientSize.Width, 400}
                ' The form's width changes by the difference, which aims the panel's client width
                ' at sirina.
                w.Width -= w.pnlSelectImages.ClientSize.Width - sirina
                Dim gumbi = w.pnlSelectImages.Controls.Cast(Of Control)().ToList()
                Assert.True(gumbi.Count >= 2)
                For Each a In gumbi
                    Assert.DoesNotContain(gumbi, Function(b) b IsNot a AndAlso b.Bounds.IntersectsWith(a.Bounds))
                Next
                ' Each row of buttons is grouped by its Top. Its left gap and right gap, margins
                ' included, may differ by at most 1 pixel.
                For Each vrsta In gumbi.GroupBy(Function(g) g.Top)
                    Dim levo = vrsta.Min(Function(g) g.Left - g.Margin.Left)
                    Dim desno = w.pnlSelectImages.ClientSize.Width - vrsta.Max(Function(g) g.Right + g.Margin.Right)
                    Assert.InRange(levo - desno, -1, 1)
                Next
            Next
            ' the narrow panel holds one button a row
            Assert.Equal(w.pnlSelectImages.Controls.Count, w.pnlSelectImages.Controls.Cast(Of Control)().Select(Function(g) g.Top).Distinct().Count())
        End Using
    End Sub

End Class
