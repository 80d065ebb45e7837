' The grid in the lists that stopped on it: the heating component list, whose bound table
' is cleared and refilled under its cursor; a picker's list scrolled with the mouse; the lighting
' input grid left with an editor open on an empty cell; the heating system's hot-water figure
' emptied again; a figure typed into the wizard's boiler.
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
            Sprozi(f.lblOgrevanje, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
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

    ' Briši on the emitters tab asks, then deletes the chosen emitter from the list and the database.
    <Fact>
    Public Sub HeatingComponentListDeletesEmitters()
        Dim idCona As Integer
        Dim p = SistemOgrevanjaTests.Projekt(idCona)
        Dim s = SistemOgrevanjaTests.Sistem(p, idCona, SistemOgrevanjaTests.Kotel(0.9))
        Dim o As New BravoLor.Ogrevalo(s, True)
        o("naziv") = "O2"
        o.Shrani()
        Using f As New Osnovni, d As New Dialogi(Dialogi.Gumb("Yes"))
            Dim c As cSistemOgrevanje = SistemiOveTests.OdpriSekcijo(f, f.lblOgrevanje, "Predloge konstrukcij")
            c.gridSistemi.Select(1, 1)
            c.tabSistem.SelectedTab = c.tpOgrevala
            c.gridPovezani.Select(1, 1)
            c.btnBrisiPovezani.PerformClick()
            Assert.Equal({"Brisali boste izbrano ogrevalo. Nadaljujem?"}, d.Sporocila)
            Assert.Equal(2, c.gridPovezani.Rows.Count)
        End Using
        Dim og = New BravoLor.SistemOgrevanja(p, s.Id).Ogrevala()
        Assert.Equal({"O2"}, og.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Naziv"))))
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
                                       Sprozi(g, "OnClick", EventArgs.Empty)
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

    ' A click on the next empty cell opens its editor, and leaving the grid for Potrdi ends that
    ' edit: the untouched cell stays empty and Potrdi asks for it; an emptied cell is empty too.
    <Fact>
    Public Sub LightingSystemIsStoredAfterAnEmptyCellWasOpenedAndLeft()
        Dim p = SistemiOveTests.NovProjekt()
        Using f As New Osnovni, d As New Dialogi(Dialogi.Gumb("OK"), Dialogi.Gumb("OK"))
            Dim r As cRazsvetljava = SistemiOveTests.OdpriSekcijo(f, f.lblRazsvetljava)
            r.btnNov.PerformClick()
            GridTests.TypeInto(r.gridInput, 1, 2, "5")
            r.gridInput.Select(2, 2)
            Sprozi(r.gridInput, "OnClick", EventArgs.Empty)
            Sprozi(r.gridInput, "OnLeave", EventArgs.Empty)
            r.btnPotrdi.PerformClick()
            GridTests.TypeInto(r.gridInput, 2, 2, "2000")
            GridTests.TypeInto(r.gridInput, 2, 2, "")
            r.btnPotrdi.PerformClick()
            Assert.Equal({"Uporaba prostorov podnevi je obvezno polje.", "Uporaba prostorov podnevi je obvezno polje."}, d.Sporocila)
            GridTests.TypeInto(r.gridInput, 2, 2, "2000")
            GridTests.TypeInto(r.gridInput, 3, 2, "200")
            GridTests.TypeInto(r.gridInput, 4, 2, "1")
            GridTests.TypeInto(r.gridInput, 5, 2, "1")
            r.btnPotrdi.PerformClick()
            Dim s As New SistemRazsvet(p, CInt(r.gridSistemi(1, 0)))
            Assert.Equal(5.0, CDbl(s("pSvetilk")))
            Assert.Equal(2000.0, CDbl(s("tDan")))
        End Using
    End Sub

    ' A figure typed into the heating system's hot water and then emptied again: the program stays
    ' open and the figure typed first is stored.
    <Fact>
    Public Sub HeatingHotWaterKeepsItsFigureWhenTheCellIsEmptied()
        Dim idCona As Integer
        Dim p = SistemOgrevanjaTests.Projekt(idCona)
        Dim s = SistemOgrevanjaTests.Sistem(p, idCona, SistemOgrevanjaTests.Kotel(0.9))
        Using f As New Osnovni
            Dim c As BravoLor.cSistemOgrevanje = SistemiOveTests.OdpriSekcijo(f, f.lblOgrevanje, "Predloge konstrukcij")
            c.gridSistemi.Select(1, 1)
            c.btnUredi.PerformClick()
            Dim o = c.tpsistem.Controls.OfType(Of BravoLor.cSistemOnly)().Single()
            o.rbTVDa.Checked = True
            GridTests.TypeInto(o.gridInput, 1, 3, "20")
            GridTests.TypeInto(o.gridInput, 1, 3, "")
            c.btnPotrdi.PerformClick()
        End Using
        Assert.Equal(20.0, CDbl(New BravoLor.SistemOgrevanja(p, s.Id).SistemCone.Rows(0)("toplota")))
    End Sub

    ' The oil boiler's efficiency typed with a decimal comma and Return (its cell held a whole 0) is
    ' taken, and the wizard stores it with the generator.
    <Fact>
    Public Sub WizardBoilerTakesTheEfficiencyTypedWithReturn()
        Dim idCona As Integer
        Dim p = SistemOgrevanjaTests.Projekt(idCona)
        Assert.Null(SistemOgrevanjaTests.Carovnik(idCona, 101,
            Sub(w)
                If w.InputType = 1 Then
                    Dim g As C1.Win.C1FlexGrid.C1FlexGrid = w.Controls.Find("gridInput", True).Single()
                    g.StartEditing(3, 2)
                    g.EditingControl.Text = "0,92"
                    g.EditingControl.PreProcessMessage(Message.Create(g.EditingControl.Handle, &H100, New IntPtr(CInt(Keys.Enter)), IntPtr.Zero))
                End If
                w.btnNaprej.PerformClick()
            End Sub))
        Dim sistemi As New BravoLor.SistemiOgrevanja(p)
        sistemi.Pridobi()
        Dim s As New BravoLor.SistemOgrevanja(p, CInt(sistemi.Rows(0)("idSistem")))
        Dim kotel As New BravoLor.GeneratorToplote(s, CInt(s.GT().Rows(0)("idGT")))
        Assert.Equal(0.92, CDbl(kotel("izk100")))
    End Sub

End Class
