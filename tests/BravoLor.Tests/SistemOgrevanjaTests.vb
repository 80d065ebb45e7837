' The heating system: stored and loaded back, and its monthly analysis.
Public Class SistemOgrevanjaTests

    ''' <summary>The template project with one heated zone of 100 m2 losing heat by ventilation.</summary>
    Friend Shared Function Projekt(ByRef idCona As Integer) As BravoLor.Projekt
        Dim mapa = TestDb.Create()
        ' the heat-pump climate classes are read from the current folder, as beside the exe
        Dim p As New BravoLor.Projekt(1)
        BravoLor.skupni.izbraniProjekt = p
        Dim c As New BravoLor.Cona(p, True)
        c("Cona") = "Stanovanje"
        c("NetoPovrsina") = 100
        c("RefPovrsina") = 100
        c("NetoVolumen") = 250
        c("BrutoVolumen") = 300
        c("idNamembnost") = 1
        ' the air the zone editor works out: the zone's only heat loss
        c("Vc") = 125
        c("VcP") = 125
        c.Shrani()
        idCona = BravoLor.skupni.PridobiIdent()
        Return p
    End Function

    ''' <summary>
    ''' Runs the heating wizard from the system control's menu as a user clicks through its modal
    ''' screens (from a timer): the first takes the picture with TabIndex slika, the system screen the
    ''' zone, and each screen goes to korak, which clicks Naprej or Nazaj. A message box would wait
    ''' for a user: it is closed, and its title returned (Nothing if none came up).
    ''' </summary>
    Friend Shared Function Carovnik(idCona As Integer, slika As Integer, korak As Action(Of BravoLor.wizOg2)) As String
        Dim sporocilo As String = Nothing
        Using f As New Form, c As New BravoLor.cSistemOgrevanje
            f.Controls.Add(c)
            f.Show()
            c.PrikaziSisteme()
            Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick,
                Sub()
                    For Each w In Application.OpenForms.OfType(Of BravoLor.wizOg1)().ToList()
                        w.pnlSelectImages.Controls.OfType(Of Button)().Single(Function(b) b.TabIndex = slika).PerformClick()
                        w.btnNaprej.PerformClick()
                    Next
                    For Each w In Application.OpenForms.OfType(Of BravoLor.wizOg2)().ToList()
                        If w.InputType = 0 Then w.cSistem("idCona") = CStr(idCona)
                        korak(w)
                    Next
                    For Each o In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot f AndAlso x.Modal AndAlso Not TypeOf x Is BravoLor.wizOg1 AndAlso Not TypeOf x Is BravoLor.wizOg2).ToList()
                        sporocilo = o.Text
                        o.Close()
                    Next
                End Sub
            t.Start()
            Try
                c.mnuWizard.PerformClick()
            Finally
                t.Stop()
            End Try
        End Using
        Return sporocilo
    End Function

    ''' <summary>A system with one generator (set by nastavi), a distribution and 55/45 radiators.</summary>
    Friend Shared Function Sistem(p As BravoLor.Projekt, idCona As Integer, nastavi As Action(Of BravoLor.GeneratorToplote)) As BravoLor.SistemOgrevanja
        Dim s As New BravoLor.SistemOgrevanja(p, True)
        s("Naziv") = "Ogrevanje"
        s("idCona") = CStr(idCona)
        s("idVrsta") = 1
        s.Shrani()
        Dim g As New BravoLor.GeneratorToplote(s, True)
        g("naziv") = "G1"
        g("idNamestitev") = 1
        nastavi(g)
        g.Shrani()
        Dim r As New BravoLor.RazvodniSistem(s, True)
        r("naziv") = "Razvod"
        r("idCona") = CStr(idCona)
        r("idNacinDelovanja") = 1
        r("idVrstaRS") = 2
        r("idLegaRazvoda") = 1
        r("mocCrpalka") = 40
        r("stCrpalka") = 1
        r("lv") = 20
        r("ls") = 10
        r("lsl") = 30
        r("topPrehHor") = 0.2
        r("topPrehDvig") = 0.3
        r("topPrehPriklj") = 0.3
        r.Shrani()
        Dim o As New BravoLor.Ogrevalo(s, True)
        o("naziv") = "Radiatorji"
        o("idCona") = CStr(idCona)
        o("idVrstaOgreval") = 5
        o("idNacinVgradnje") = 2
        o("idRegulacijaTemp") = 3
        o("idSistemTip") = 1
        o("pokritjeEnergije") = 100
        o.Shrani()
        Return New BravoLor.SistemOgrevanja(p, s.Id)
    End Function

    ''' <summary>A condensing gas boiler of 10 kW with efficiency izk.</summary>
    Friend Shared Function Kotel(izk As Double) As Action(Of BravoLor.GeneratorToplote)
        Return Sub(g)
                   g("idVirEnergije") = 1
                   g("idVrstaGT") = 6
                   g("idVrstaRK") = 2
                   g("mocGT") = 10
                   g("mocGT30") = 3
                   g("izk100") = izk
                   g("izk30") = izk
               End Sub
    End Function

    <Fact>
    Public Sub SystemIsStoredAndLoadedBackWithItsZones()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim s As New BravoLor.SistemOgrevanja(p, True)
        s("Naziv") = "Radiatorji"
        s("idCona") = CStr(idCona)
        s("idVrsta") = 1
        s("toplaVoda") = True
        s("StGen") = 2
        s.UskladiTabeloCone(CStr(idCona))
        s.setData(0, 4, 12.5)
        s.Shrani()

        Dim l As New BravoLor.SistemOgrevanja(p, s.Id)
        Assert.Equal("Radiatorji", l("Naziv"))
        Assert.Equal(2, CInt(l("StGen")))
        Assert.True(l.ToplaVoda)
        Assert.Equal("Radiatorsko ogrevanje", l("Vrsta"))
        Assert.Equal("Stanovanje", l("NazivCone"))
        Assert.Equal(12.5, CDbl(l.SistemCone.Rows(0)("toplota")))

        ' an edited zone value is written on the next save
        l.setData(0, 4, 20.0)
        l.Shrani()
        Assert.Equal(20.0, CDbl(New BravoLor.SistemOgrevanja(p, s.Id).SistemCone.Rows(0)("toplota")))

        l.Brisi()
        Dim sistemi As New BravoLor.SistemiOgrevanja(p)
        sistemi.Pridobi()
        Assert.Equal(0, sistemi.Rows.Count)
    End Sub

    <Fact>
    Public Sub BoilerCoversDemandAndLossesAndDependsOnItsEfficiency()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim dober = Sistem(p, idCona, Kotel(0.95))
        dober.AnalizirajSistem()
        Dim qnh = dober.LetnaVr("QNH,1")
        Dim qfh = dober.LetnaVr("Qf,h")
        Assert.True(qnh > 0)
        ' delivered heat is the demand with emission, distribution and generation losses
        Assert.True(qfh > qnh)
        Assert.True(dober.LetnaVr("Qh,d,l") > 0)
        Assert.True(dober.LetnaVr("Wf,h") > 0)
        Assert.True(dober.primarnaEnergijaLeto > qfh)
        Dim mesecno = Enumerable.Range(1, 12).Sum(Function(m) CDbl(dober.AnalizaSistema.Rows.Find("Qf,h")(m)))
        Assert.Equal(qfh, mesecno, 3)

        Dim slab = Sistem(p, idCona, Kotel(0.8))
        slab.AnalizirajSistem()
        Assert.Equal(qnh, slab.LetnaVr("QNH,1"), 3)
        Assert.True(slab.LetnaVr("Qf,h") > qfh)
        Assert.True(slab.primarnaEnergijaLeto > dober.primarnaEnergijaLeto)
    End Sub

    ' A distribution whose zones are taken off still has losses to count.
    <Fact>
    Public Sub DistributionWithoutZonesCountsItsLosses()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim s = Sistem(p, idCona, Kotel(0.9))
        Dim r As New BravoLor.RazvodniSistem(s, CInt(s.RS().Rows(0)("idRS")))
        r("idCona") = ""
        r.Shrani()
        Dim l As New BravoLor.SistemOgrevanja(p, s.Id)
        l.AnalizirajSistem()
        Assert.True(l.LetnaVr("Qh,d,l") > 0)
        Assert.True(l.primarnaEnergijaLeto > 0)
    End Sub

    ' Lesna biomasa in the generator's own control offers the wood-biomass boiler: picked
    ' and given 20 kW, it is stored with its type and the analysis counts its generation losses.
    <Fact>
    Public Sub WoodBiomassBoilerPickedInTheGeneratorControlIsStoredWithItsLosses()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim s = Sistem(p, idCona, Kotel(0.9))
        Using f As New BravoLor.Osnovni
            Dim c As BravoLor.cSistemOgrevanje = SistemiOveTests.OdpriSekcijo(f, f.lblOgrevanje, "Predloge konstrukcij")
            c.gridSistemi.Select(1, 1)
            c.tabSistem.SelectedTab = c.tpGeneratorji
            c.gridPovezani.Select(1, 1)
            c.btnUrediPovezani.PerformClick()
            Dim g = c.tpGeneratorji.Controls.OfType(Of BravoLor.cGTOnly)().Single()
            ' the source Lesna biomasa (3), then the boiler (7) its type list offers
            SistemiOveTests.Izberi(g.pickVir, "3")
            SistemiOveTests.Izberi(g.pickVrsta, "7")
            Dim k = g.pnlSub.Controls.OfType(Of BravoLor.cGTOnly_1)().Single()
            GridTests.TypeInto(k.gridInput, 1, 2, "20")
            ' the boiler's figures from its tables
            k.cbPrivzete.Checked = True
            c.btnPotrdiPovezani.PerformClick()
        End Using
        Dim l As New BravoLor.SistemOgrevanja(p, s.Id)
        Dim gt As New BravoLor.GeneratorToplote(l, CInt(l.GT().Rows(0)("idGT")))
        Assert.Equal("Kotel na lesno biomaso", gt("VrstaGT"))
        l.AnalizirajSistem()
        Assert.True(l.LetnaVr("Qh,g,l,G1") > 0)
    End Sub

    <Fact>
    Public Sub HeatPumpTakesItsElectricityFromTheCurve()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim s = Sistem(p, idCona, Sub(g)
                                      g("idVirEnergije") = 4
                                      g("idVrstaGT") = 13
                                      g("idVrstaTC") = 2
                                      g("idIzdelavaTC") = 1
                                      g("idDelovanjeTC") = 4
                                      g("tempIzstop") = 35
                                      g("mocTC") = 8
                                      g("mocPrimarni") = 100
                                      g("bivalentnaTocka") = -7
                                      ' the COP and power curve of the chosen kind, as the generator panel takes it
                                      g.PridobiVrednostiTabelaTC()
                                  End Sub)
        s.AnalizirajSistem()
        Dim qhf = s.LetnaVr("Qh,f,G1")
        Dim etc = s.LetnaVr("Etč")
        Assert.True(qhf > s.LetnaVr("QNH,1"))
        ' brine/water: the COP of the curve is well above 1
        Assert.True(etc > 0 AndAlso etc < qhf / 2)
        ' the 100 W drive runs the hours its heat needs at mocTC times the curve's power (11.0 to 15.8)
        Assert.InRange(s.LetnaVr("Wtč") / 0.1, qhf / (8 * 15.8), qhf / (8 * 11.0))
    End Sub

    ' Two collectors (Prioriteta S) beside the boiler: each gets its own rows, and together they
    ' leave the boiler less heat to give than it gives alone.
    <Fact>
    Public Sub TwoSolarCollectorsAreAnalysedAndLowerTheBoilersHeat()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim s = Sistem(p, idCona, Kotel(0.9))
        s.AnalizirajSistem()
        Dim sam = s.LetnaVr("Qh,f,G1")
        For Each ime In {"S1", "S2"}
            Dim g As New BravoLor.GeneratorToplote(s, True)
            g("naziv") = ime
            g("Prioriteta") = "S"
            g("idVirEnergije") = 6
            g("idVrstaGT") = 15
            g("idVrstaSSE") = 1
            g("povrsinaSSE") = 10
            g("Smer") = "J"
            g("Naklon") = 30
            g("idVrstaOgrevanjaSSE") = 3
            g.Shrani()
            ' the collector's tank of 300 l
            Dim h As New BravoLor.HranilnikToplote(s, True)
            h("naziv") = "H" & ime
            h("idGT") = CStr(g.Id)
            h("volAku") = 300
            h.Shrani()
        Next
        Dim l As New BravoLor.SistemOgrevanja(p, s.Id)
        l.AnalizirajSistem()
        Assert.True(l.LetnaVr("Qout,h,sol2") > 0)
        Assert.True(l.LetnaVr("Qh,f,G1") < sam)
    End Sub

    <Fact>
    Public Sub ComponentPagesOpenTheirOwnListsWhileTheTankPageIsHidden()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        ' no tanks (StHra 0): their page is hidden, the pages after it keep their numbers
        Sistem(p, idCona, Kotel(0.9))
        Using f As New Form, c As New BravoLor.cSistemOgrevanje
            f.Controls.Add(c)
            f.Show()
            c.PrikaziSisteme()
            c.gridSistemi.Select(1, 1)
            Assert.False(c.tpHranilniki.TabVisible)
            c.tabSistem.SelectedTab = c.tpRazvodni
            Assert.Equal("Razvodni sistemi", c.gbGrids.Text)
            Assert.Equal("Razvod", CStr(c.gridPovezani(1, 1)))
            c.tabSistem.SelectedTab = c.tpOgrevala
            Assert.Equal("Radiatorji", CStr(c.gridPovezani(1, 1)))
        End Using
    End Sub

    <Fact>
    Public Sub WizardBuildsTheSystemOfTheChosenTypeWithItsKindAndBoilerTables()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim vrsta As String = Nothing, tabela13 As Integer = -1
        ' gas condensing boiler with floor heating
        Dim sporocilo = Carovnik(idCona, 102,
            Sub(w)
                If w.InputType = 0 Then
                    vrsta = CStr(w.cSistem("Vrsta"))
                ElseIf w.InputType = 1 Then
                    tabela13 = CInt(w.cGT("idTabela13"))
                End If
                w.btnNaprej.PerformClick()
            End Sub)
        Assert.Null(sporocilo)
        ' the kind's name and the boiler's efficiency tables are there on the wizard's screens
        Assert.Equal("Ploskovno ogrevanje", vrsta)
        Assert.Equal(3, tabela13)
        Dim sistemi As New BravoLor.SistemiOgrevanja(p)
        sistemi.Pridobi()
        Dim s As New BravoLor.SistemOgrevanja(p, CInt(sistemi.Rows(0)("idSistem")))
        Assert.Equal(102, s.TipVnosa)
        Assert.Equal(1, s.GT().Rows.Count)
        Assert.Equal(1, s.RSVse().Rows.Count)
    End Sub

    ' A zone over 4 m high gets an upper heater: 50 % adds a second one with the other 50 %;
    ' back on the first, 100 % removes the second and the wizard ends.
    <Fact>
    Public Sub WizardDropsTheSecondUpperHeaterWhenTheFirstIsSetBackToFullCoverage()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Dim c0 As New BravoLor.Cona(p, idCona)
        c0("Visina") = 6
        c0.Shrani()
        Dim ogrevala As Integer = 0
        Dim videni As New List(Of Form)
        Dim sporocilo = Carovnik(idCona, 102,
            Sub(w)
                If videni.Contains(w) Then Exit Sub
                videni.Add(w)
                If w.InputType = 4 Then
                    ogrevala += 1
                    Dim o = w.pnlVsebina.Controls.OfType(Of BravoLor.cOgrevalaOnly)().Single()
                    ' the first heater 50, the second: back, the first again 100
                    If ogrevala = 2 Then
                        w.btnNazaj.PerformClick()
                        Exit Sub
                    End If
                    o.txtPokritjeEnergije.MyText = If(ogrevala = 1, "50", "100")
                End If
                w.btnNaprej.PerformClick()
            End Sub)
        Assert.Null(sporocilo)
        Assert.Equal(3, ogrevala)
        Dim sistemi As New BravoLor.SistemiOgrevanja(p)
        sistemi.Pridobi()
        Dim s As New BravoLor.SistemOgrevanja(p, CInt(sistemi.Rows(0)("idSistem")))
        Assert.Equal(1, s.Ogrevala().Rows.Count)
        Dim o1 As New BravoLor.Ogrevalo(s, CInt(s.Ogrevala().Rows(0)(0)))
        Assert.Equal(100.0, CDbl(o1("pokritjeEnergije")))
    End Sub

    ' The system's own panel (the wizard's first screen): a cold-water temperature left empty
    ' is answered with a message and False, so the wizard stays on the step, and nothing is stored.
    <Fact>
    Public Sub SystemPanelRefusesAnEmptyTemperatureWithAMessage()
        Dim idCona As Integer
        Dim p = Projekt(idCona)
        Using f As New Form, c As New BravoLor.cSistemOnly
            c.cSistem = New BravoLor.SistemOgrevanja(p, True)
            c.cSistem("Naziv") = "Sistem ogrevanja"
            c.cSistem("idCona") = CStr(idCona)
            c.cSistem("toplaVoda") = True
            c.EditMode = True
            f.Controls.Add(c)
            f.Show()
            c.txtTempHV.MyText = ""
            Using d As New Dialogi(Dialogi.Gumb("OK"))
                Assert.False(c.shrani())
                Assert.Equal(1, d.Sporocila.Count)
            End Using
        End Using
        Dim sistemi As New BravoLor.SistemiOgrevanja(p)
        sistemi.Pridobi()
        Assert.Equal(0, sistemi.Rows.Count)
    End Sub

End Class
