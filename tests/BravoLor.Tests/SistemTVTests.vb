Imports BravoLor

' The hot-water system: saved and read back, analysed, and heating taking the heat
' its losses leave in the building.
Public Class SistemTVTests

    ' A system serving one dwelling of 150 m² at 25 kWh/m²a of hot water: 3750 kWh a year.
    Private Shared Function NovSistem(ByRef p As Projekt, ByRef idCona As Integer) As SistemTV
        TestDb.Create()
        p = New Projekt(True)
        p("Stavba") = "Hiša"
        ' a place, as the project editor demands: heating reads its climate
        p("LokacijaX") = 462000
        p("LokacijaY") = 101000
        p.Shrani()
        p = New Projekt(skupni.PridobiIdent())
        Dim c As New Cona(p, True)
        c("Cona") = "Hiša"
        c("idNamembnost") = 1
        c("RefPovrsina") = 150
        c("BrutoVolumen") = 480
        c("Dolzina") = 10
        c("Sirina") = 8
        c("Visina") = 3
        c("stEtaz") = 2
        ' the air the zone editor works out: the zone's heat loss
        c("Vc") = 150
        c("VcP") = 150
        c.Shrani()
        idCona = skupni.PridobiIdent()

        Dim s As New SistemTV(p, True)
        s("Naziv") = "Topla voda"
        s("idCona") = CStr(idCona)
        s.UskladiTabeloCone(CStr(idCona))
        s.setData(0, 4, 25.0)
        s.Shrani()
        Return s
    End Function

    Private Shared Function NovKotel(ByVal s As SistemTV, ByVal prioriteta As String) As GeneratorTV
        Dim g As New GeneratorTV(s, True)
        g("naziv") = "G" & prioriteta
        g("prioriteta") = prioriteta
        g("idVirEnergije") = 1
        g("idVrstaGTV") = 2
        g("idNacinOgrevanja") = 3
        g("idNamestitev") = 1
        g("mocKotla") = 20
        g("izk100") = 0.9
        g("mocCrpalke") = 40
        g.Shrani()
        Return g
    End Function

    Private Shared Sub NovHranilnik(ByVal s As SistemTV, ByVal g As GeneratorTV, ByVal izgube As Double, ByVal namestitev As Integer)
        Dim h As New HranilnikToploteTV(s, True)
        h("naziv") = "H1"
        h("idNamestitev") = namestitev
        h("idGTV") = CStr(g.Id)
        h("volAku") = 200
        h("topIzgubeAku") = izgube
        h.Shrani()
    End Sub

    <Fact>
    Public Sub SavedSystemReadsBackDropsATakenOffZoneAndDeletesWithItsParts()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)

        Dim b As New SistemTV(p, s.Id)
        Assert.Equal("Topla voda", b("Naziv"))
        Assert.Equal("Hiša", b("NazivCone"))
        Assert.Equal(25.0, CDbl(b.SistemTVCone.Rows(0)("toplota")))
        Assert.Equal(365, CInt(b.SistemTVCone.Rows(0)("dni")))
        Assert.Equal(3750.0, b.Qw(), 6)

        b.setData(0, 5, 73)
        b.Shrani()
        Assert.Equal(750.0, New SistemTV(p, s.Id).Qw(), 6)

        b("idCona") = ""
        b.UskladiTabeloCone("")
        b.Shrani()
        Assert.Equal(0, New SistemTV(p, s.Id).SistemTVCone.Rows.Count)

        ' Deleting takes the generators along.
        NovKotel(b, "1")
        b.Brisi()
        Dim sistemi As New SistemiTV(p)
        sistemi.Pridobi()
        Assert.Equal(0, sistemi.Rows.Count)
        Assert.Equal(0, b.GT().Rows.Count)
    End Sub

    <Fact>
    Public Sub InformativeTankVolumeIsTheLargerOfTheDwellingTableAndOneDaysNeed()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        ' 3750 kWh / 365 heated by 45 K is 196 l, more than the 150 l of one dwelling.
        s.InformativniVolumenHranilnika()
        Assert.Equal(196.0, CDbl(s("VolH1")))
        s.setData(0, 4, 10.0)
        s.InformativniVolumenHranilnika()
        Assert.Equal(150.0, CDbl(s("VolH1")))
    End Sub

    <Fact>
    Public Sub AnalysisBalancesNeedLossesDeliveredAndPrimaryEnergy()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        NovHranilnik(s, NovKotel(s, "1"), 1.5, 1)
        Dim rs As New RazvodniSistemTV(s, True)
        rs("naziv") = "R1"
        rs("idCona") = CStr(idCona)
        rs("idLegaRazvoda") = 1
        rs("lv") = 20
        rs("topPrehHor") = 0.2
        rs.Shrani()

        Dim a As New SistemTV(p, s.Id)
        a.AnalizirajSistem()
        Dim v = Function(ime As String) a.LetnaVr(ime)
        Assert.Equal(3750.0, v("Qw"), 6)
        Assert.True(v("Qw,d,l") > 0 AndAlso v("Qw,s,l,H1") > 0 AndAlso v("Qw,g,l,G1") > 0)
        ' The boiler burns the need plus every loss, less the auxiliary heat returned to the water.
        Assert.Equal(v("Qw") + v("Qw,d,l") + v("Qw,s,l,H1") - v("Qrww,d,aux") + v("Qw,g,l,G1") - v("Qrww,g,aux,G1") - v("Qrww,s,aux,G1"), v("Qw,f,G1"), 6)
        Assert.Equal(v("Qw,f,G1"), v("Qf,w"), 6)
        ' Gas counts 1.1, auxiliary electricity 2.5.
        Dim pomozna = v("Ww,d,aux") + v("Ww,s,aux,G1") + v("Ww,g,aux,G1")
        Assert.True(pomozna > 0)
        Assert.Equal(1.1 * v("Qw,f,G1") + 2.5 * pomozna, v("Qp"), 6)

        ' A leakier tank raises the losses and the primary energy.
        Dim qp = v("Qp")
        Dim h As New HranilnikToploteTV(a, CInt(a.HT().Rows(0)("idHTV")))
        h("topIzgubeAku") = 3.0
        h.Shrani()
        a.AnalizirajSistem()
        Assert.True(a.LetnaVr("Qp") > qp)
    End Sub

    ' A distribution saved with no zone still has losses to count in the heating months.
    <Fact>
    Public Sub DistributionWithoutZonesCountsItsLosses()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        NovKotel(s, "1")
        Dim rs As New RazvodniSistemTV(s, True)
        rs("naziv") = "R1"
        rs("idLegaRazvoda") = 1
        rs("lv") = 20
        rs("topPrehHor") = 0.2
        rs.Shrani()

        Dim a As New SistemTV(p, s.Id)
        a.AnalizirajSistem()
        Assert.True(CDbl(a.AnalizaSistema.Rows.Find("Qw,d,l")(1)) > 0)
        Assert.True(a.LetnaVr("Qp") > 0)
    End Sub

    <Fact>
    Public Sub HeatPumpLeavesItsBackupShareToTheSecondGenerator()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        s("TempTV") = 60
        s.Shrani()
        Dim tc As New GeneratorTV(s, True)
        tc("naziv") = "G1"
        tc("prioriteta") = "1"
        tc("idVirEnergije") = 4
        tc("idVrstaGTV") = 15
        tc("idVrstaTC") = 3
        tc("mocTC") = 3
        tc("COP10") = 3
        tc("moc10") = 1
        tc.Shrani()
        NovKotel(s, "2")

        Dim a As New SistemTV(p, s.Id)
        a.AnalizirajSistem()
        ' Control loss (60 - 55) / (60 - 10) = 0.1 and shortfall (4.5 - 3) / 4.5 of one dwelling's
        ' informative 4.5 kW go to the boiler; the heat pump covers 3750 × (1 - 0.1 - 1/3).
        Assert.Equal(2125.0, a.LetnaVr("Qw,f,G1"), 6)
        Assert.Equal(2125.0 / 3, a.LetnaVr("Etč"), 6)
        Assert.True(a.LetnaVr("Qw,f,G2") > 1625.0)
        Assert.Equal(a.LetnaVr("Qw,f,G1") + a.LetnaVr("Qw,f,G2"), a.LetnaVr("Qf,w"), 6)
    End Sub

    <Fact>
    Public Sub ExportedSystemImportsWithItsTankOnTheImportedGenerator()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        NovHranilnik(s, NovKotel(s, "1"), 1.5, 1)
        Dim eds As New DataSet
        p.NewExport(eds)

        Dim n As New Projekt(True)
        n.NewImport(eds)
        Dim sistemi As New SistemiTV(n)
        sistemi.Pridobi()
        Dim u As New SistemTV(n, CInt(sistemi.Rows(0)("idSistem")))
        Assert.NotEqual(s.Id, u.Id)
        Assert.Equal(3750.0, u.Qw(), 6)
        Dim idGen = CInt(u.GT().Rows(0)("idGTV"))
        Dim h As New HranilnikToploteTV(u, CInt(u.HT().Rows(0)("idHTV")))
        Assert.Equal(CStr(idGen), CStr(h("idGTV")))
    End Sub

    <Fact>
    Public Sub HeatingTakesTheHotWaterLossesLeftInTheHeatedSpace()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        ' Tanks at place 2 leave their loss to the building.
        NovHranilnik(s, NovKotel(s, "1"), 1.5, 2)
        s.AnalizirajSistem()
        skupni.izbraniProjekt = p
        Dim ogr As New SistemOgrevanja(p, True)
        ogr("Naziv") = "Ogrevanje"
        ogr("idCona") = CStr(idCona)
        ogr.Shrani()

        ogr.AnalizirajSistem()
        Dim vzeto = ogr.AnalizaSistema.Rows.Find("Qrwh")
        Dim tv = s.AnalizaSistema.Rows.Find("Qrwh")
        Assert.True(CDbl(vzeto(13)) > 0)
        For m As Integer = 1 To 12
            ' A month either has heating and takes the whole of it, or takes none.
            If CDbl(vzeto(m)) <> 0 Then Assert.Equal(CDbl(tv(m)), CDbl(vzeto(m)), 6)
        Next
    End Sub

    ' The tank's volume emptied on the section's own tank tab: Potrdi shows the save's "Napaka" and
    ' the stored 200 l stay; a figure typed afterwards is stored.
    <Fact>
    Public Sub TankTabKeepsTheStoredVolumeWhenItsCellIsEmptied()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        NovHranilnik(s, NovKotel(s, "1"), 1.5, 1)
        Dim volumen = Function() CDbl(New HranilnikToploteTV(s, CInt(s.HT().Rows(0)("idHTV"))).Item("volAku"))
        Using f As New Osnovni, d As New Dialogi(Dialogi.Gumb("OK"))
            Dim c As cSistemTV = SistemiOveTests.OdpriSekcijo(f, f.lblToplaVoda, "Hiša")
            c.gridSistemi.Select(1, 1)
            c.tabSistem.SelectedTab = c.tpHranilniki
            c.gridPovezani.Select(1, 1)
            c.btnUrediPovezani.PerformClick()
            Dim h = c.tpHranilniki.Controls.OfType(Of cHTVOnly)().Single()
            GridTests.TypeInto(h.gridInput, 1, 2, "")
            c.btnPotrdiPovezani.PerformClick()
            Assert.StartsWith("<Azuriraj hranilnik toplote>", Assert.Single(d.Sporocila))
            Assert.Equal(200.0, volumen())
            GridTests.TypeInto(h.gridInput, 1, 2, "250")
            c.btnPotrdiPovezani.PerformClick()
        End Using
        Assert.Equal(250.0, volumen())
    End Sub

    ' Nov on the generator tab of a system already at its one generator says so; the generator still
    ' selected is the one Briši then deletes.
    <Fact>
    Public Sub GeneratorRefusedAtTheLimitLeavesTheSelectedOneToDelete()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        NovKotel(s, "1")
        Using f As New Osnovni, d As New Dialogi(Dialogi.Gumb("OK"), Dialogi.Gumb("Yes"))
            Dim c As cSistemTV = SistemiOveTests.OdpriSekcijo(f, f.lblToplaVoda, "Hiša")
            c.gridSistemi.Select(1, 1)
            c.tabSistem.SelectedTab = c.tpGeneratorji
            c.gridPovezani.Select(1, 1)
            c.btnNovPovezani.PerformClick()
            c.btnBrisiPovezani.PerformClick()
            Assert.Equal({"Vnešeno je že maksimalno število generatorjev!", "Brisali boste izbrani generator toplote. Nadaljujem?"}, d.Sporocila)
        End Using
        Assert.Equal(0, New SistemTV(p, s.Id).GT().Rows.Count)
    End Sub

    <Fact>
    Public Sub WizardBuildsTheSystemOfTheChosenTypeWithGeneratorDistributionAndTank()
        Dim p As Projekt = Nothing, idCona As Integer
        Dim s = NovSistem(p, idCona)
        skupni.izbraniProjekt = p
        Dim sporocilo As String = Nothing
        Using f As New Form, c As New cSistemTV
            f.Controls.Add(c)
            f.Show()
            c.PrikaziSisteme()
            ' the wizard's dialogs are modal: the user's clicks come from a timer
            Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick,
                Sub()
                    For Each w In Application.OpenForms.OfType(Of wizTV1)().ToList()
                        ' the first type (buttons are numbered by place): a gas boiler with a tank
                        w.pnlSelectImages.Controls.OfType(Of Button)().Single(Function(b) b.TabIndex = 0).PerformClick()
                        w.btnNaprej.PerformClick()
                    Next
                    For Each w In Application.OpenForms.OfType(Of wizTV2)().ToList()
                        ' the zone, ticked in the list its button opens
                        For Each sc In w.pnlVsebina.Controls.OfType(Of cTVOnly)()
                            SistemHlajenjaPrezracTests.IzberiCono(sc.pickCona)
                        Next
                        ' the distribution with circulation, at its defaults
                        For Each r In w.pnlVsebina.Controls.OfType(Of cRSTVOnly)()
                            r.rbCirkulacijaDa.Checked = True
                            r.cbPrivzete.Checked = True
                        Next
                        w.btnNaprej.PerformClick()
                    Next
                    ' a message box would wait for a user: note it and close it
                    For Each o In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot f AndAlso x.Modal AndAlso Not TypeOf x Is wizTV1 AndAlso Not TypeOf x Is wizTV2).ToList()
                        sporocilo = o.Text
                        o.Close()
                    Next
                End Sub
            t.Start()
            c.mnuWizard.PerformClick()
            t.Stop()
        End Using
        Assert.Null(sporocilo)
        Dim sistemi As New SistemiTV(p)
        sistemi.Pridobi()
        Dim n As New SistemTV(p, sistemi.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("idSistem"))).Single(Function(id) id <> s.Id))
        Assert.Equal(1, n.TipVnosa)
        Assert.Equal("Hiša", n("NazivCone"))
        Dim g As New GeneratorTV(n, CInt(n.GT().Rows(0)("idGTV")))
        Assert.Equal(2, CInt(g("idVrstaGTV")))
        Assert.Equal(1, n.HT().Rows.Count)
        Assert.Equal(1, n.RS().Rows.Count)
        ' the pump of one dwelling's informative 4.5 kW boiler: 15 × 4.5 W, as by hand
        Dim rs As New RazvodniSistemTV(n, CInt(n.RS().Rows(0)("idRSTV")))
        Assert.Equal(68.0, CDbl(rs("mocCrpalka")))
        n.AnalizirajSistem()
        Assert.True(n.LetnaVr("Ww,d,aux") > 0)
    End Sub

End Class
