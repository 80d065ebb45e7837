' The seasonal heat balance of a zone: a made-up house zone in Ljubljana with a south
' wall, a flat roof, a floor on the ground, a south window and a thermal bridge, all made and saved
' through the program's own classes in a test database.
Public Class AnalizaConaTests

    Private Shared Function NovProjekt() As Projekt
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p("LokacijaX") = 462650
        p("LokacijaY") = 102480
        p.Shrani()
        ' The saved project is reopened by the identity skupni.PridobiIdent returns, so the
        ' analyses read it back from the test database; it is also made the selected project for
        ' code that reads skupni.izbraniProjekt.
        p = New Projekt(skupni.PridobiIdent())
        skupni.izbraniProjekt = p
        Return p
    End Function

    ''' <summary>A 100 m² zone; the wall holds izolacija cm of EPS, the window has oknoA m².</summary>
    Private Shared Function NovaCona(ByVal p As Projekt, ByVal izolacija As Double, ByVal oknoA As Double) As Cona
        Dim c As New Cona(p, True)
        ' The name carries both arguments, e.g. "Cona 10 10", so the two zones one project gets in
        ' the insulation and glazing tests are told apart.
        c("Cona") = "Cona " & izolacija & " " & oknoA
        c("NetoPovrsina") = 100
        c("NetoVolumen") = 250
        c("BrutoVolumen") = 330
        ' Winter and summer airflow are both 125 m³/h; the ventilation row the January test
        ' expects is 0.34 × 125 W/K times the temperature difference.
        c("idPrezracevanje") = 1
        c("KolZraka") = 125
        c("KolZrakaP") = 125
        c("Vc") = 125
        c("VcP") = 125
        c.Shrani()
        c = New Cona(p, skupni.PridobiIdent())

        ' Wall and roof take Rae 0.04 on top of Rai, so their surface resistances sum to 0.17 and
        ' 0.14, the terms of the Ht sum the January test checks.
        DodajKonstrukcijo(p, c, 1, 0.13, "J", izolacija)
        DodajKonstrukcijo(p, c, 3, 0.1, "", 20)

        Dim t As New KonstrukcijaTla(p, c, True)
        t("Naziv") = "Tla"
        t("idTipKonstrukcije") = 17
        t("Povrsina") = 100
        ' The floor has no layers, so its U is given directly as Ucalc.
        t("Ucalc") = 0.3
        t.Shrani()

        Dim o As New Okno(p, c, True)
        o("Naziv") = "Okno J"
        o("idTipOkno") = 1
        o("Povrsina") = oknoA
        o("Smer") = "J"
        o("TopPrehOkna") = 1.16
        o("EnergPrehOkna") = 0.5
        o("FaktorSencenja") = 1
        o.Shrani()

        Dim tm As New ToplotniMost(p, c, True)
        tm("Naziv") = "Povečanje toplotne prehodnosti ovoja stavbe za 0,05 W/m²K"
        ' A flat 0.05 W/m²K with no catalogue or type entry; the analysis applies it over the
        ' envelope, 100 + 100 + 100 + 10 = 310 m² in the January test.
        tm("Prehodnost") = 0.05
        tm("idKatalogTM") = DBNull.Value
        tm("idTipTM") = DBNull.Value
        tm.Shrani()
        Return c
    End Function

    ''' <summary>A 100 m² construction with one layer of EPS; U follows from its layers on Shrani.</summary>
    Private Shared Sub DodajKonstrukcijo(ByVal p As Projekt, ByVal c As Cona, ByVal tip As Integer, ByVal rai As Double, ByVal smer As String, ByVal eps As Double)
        Dim k As New Konstrukcija(p, c, True)
        k("Naziv") = "Konstrukcija " & tip
        k("idTipKonstrukcije") = tip
        k("Rai") = rai
        k("Rae") = 0.04
        k("Povrsina") = 100
        k("Smer") = smer
        k.Shrani()
        Dim s As New Sloj(k.Id, True)
        s("idMaterial") = 11
        s("idSkupinaMat") = 11
        s("Debelina") = eps
        s("Pozicija") = 1
        s.Status = Sloj.eStatus.Shranjen
        ' The layer is marked as stored before it is added, and the construction is saved after
        ' adding it so its U is worked out from this layer.
        k.DodajSloj(s)
        k.Shrani()
        k.Shrani()
    End Sub

    ''' <summary>The winter analysis, then the summer one with its transfer indices, months swapped.</summary>
    Private Shared Function Analizi(ByVal p As Projekt, ByVal c As Cona) As AnalizaCona()
        Dim z As New AnalizaCona(p, c, skupni.eSezonaTip.Zima, skupni.PravilnikEnum.Pravilnik2010)
        z.Pridobi()
        Dim l As New AnalizaCona(p, c, skupni.eSezonaTip.Poletje, skupni.PravilnikEnum.Pravilnik2010)
        ' The summer analysis reuses the winter's transfer indices instead of working out its own.
        l.IndeksiPrenosaZaHlajenje = z.IndeksiPrenosaZaHlajenje
        l.Pridobi()
        For m As Integer = 0 To 11
            ' The winter value is kept in t because z's month is overwritten before l's, so the
            ' two analyses exchange each month's need.
            Dim t As Double = z(m)
            z.PopraviQn(m, l(m))
            l.PopraviQn(m, t)
        Next
        ' Totals are summed only after the loop, so they cover the values PopraviQn left.
        z.sestejQn()
        l.sestejQn()
        Return New AnalizaCona() {z, l}
    End Function

    <Fact>
    Public Sub JanuaryNeedsTheLossesLessTheUsedGainsAndTheBuildingAddsItsZones()
        Dim p = NovProjekt()
        Dim c = NovaCona(p, 10, 10)
        Dim z = Analizi(p, c)(0)

        ' Ht: wall 100 m² × 1/(0.17 + 0.10/0.04), roof 100 m² × 1/(0.14 + 0.20/0.04), floor 100 m² × 0.3,
        ' window 10 m² × 1.16 and the bridge 0.05 W/m²K over the 310 m² of the envelope
        Assert.Equal(100 / 2.67 + 100 / 5.14 + 30 + 11.6 + 0.05 * 310, z.Ht, 6)
        ' January's transmission loss in kWh: Ht × (20 − mean January temperature) × 24 h × 31
        ' days / 1000; here Ht ≈ 37.45 + 19.46 + 30 + 11.6 + 15.5 ≈ 114.0 W/K.
        Dim januar As Double = z.Ht * (20 - p.MesecnaTemperatura(1)) * 24 * 31 / 1000
        Assert.Equal(januar, CDbl(z.Rows(0)(1)), 6)
        Assert.Equal(0.34 * 125 * (20 - p.MesecnaTemperatura(1)) * 24 * 31 / 1000, CDbl(z.Rows(1)(1)), 6)
        Dim izgube = CDbl(z.Rows(0)(1)) + CDbl(z.Rows(1)(1))
        ' Rows 2 and 3 are the two gains and row 4 their utilisation factor, all read from column
        ' 1, which is January.
        Dim dobitki = CDbl(z.Rows(2)(1)) + CDbl(z.Rows(3)(1))
        Dim eta = CDbl(z.Rows(4)(1))
        Assert.InRange(eta, 0.01, 1.0)
        ' A month's need is the losses less the gains the utilisation factor lets count.
        Assert.Equal(izgube - eta * dobitki, z(0), 6)
        Assert.True(z(0) > 0)
        ' Index 6 is July, which has no heating need.
        Assert.Equal(0.0, z(6))
        Assert.Equal(Enumerable.Range(0, 12).Sum(Function(m) z(m)), z.RabaEnergije, 6)

        Dim stavba As New AnalizaStavba(p)
        stavba.pridobi()
        ' The building has this one zone, so its heating totals equal the zone's.
        Assert.Equal(z.RabaEnergije, stavba.ToplotaZaGretje, 6)
        Assert.Equal(z.MocOgrevanja, stavba.ToplotnaObremenitev, 6)
    End Sub

    <Fact>
    Public Sub ThickerInsulationLowersTheHeatingNeed()
        Dim p = NovProjekt()
        Dim tanka = Analizi(p, NovaCona(p, 5, 10))(0)
        Dim debela = Analizi(p, NovaCona(p, 20, 10))(0)
        Assert.True(debela.splosniU < tanka.splosniU)
        Assert.True(debela.RabaEnergije < tanka.RabaEnergije)
        Assert.True(debela.MocOgrevanja < tanka.MocOgrevanja)
        ' Only the wall's insulation differs between the zones; the window is the same, so the
        ' solar gains match.
        Assert.Equal(tanka.DobitkiSoncnoSevanje, debela.DobitkiSoncnoSevanje, 6)
    End Sub

    <Fact>
    Public Sub SummerNeedsCoolingAndMoreGlassMoreOfIt()
        Dim p = NovProjekt()
        Dim a = Analizi(p, NovaCona(p, 10, 10))
        Dim b = Analizi(p, NovaCona(p, 10, 20))
        Dim julij = a(1)(6)
        Assert.True(julij > 0)
        Assert.Equal(0.0, a(1)(0))
        ' every month counts for one season only
        For m As Integer = 0 To 11
            ' Every month has a need in one season at most, the result of the swap the analyses
            ' make.
            Assert.True(a(0)(m) = 0 OrElse a(1)(m) = 0)
        Next
        Assert.True(a(1).MocHlajenja > 0)
        ' Doubling the south window from 10 to 20 m² raises solar gains, July's cooling need and
        ' the cooling power.
        Assert.True(b(1).DobitkiSoncnoSevanje > a(1).DobitkiSoncnoSevanje)
        Assert.True(b(1)(6) > julij)
        Assert.True(b(1).MocHlajenja > a(1).MocHlajenja)
    End Sub

    <Fact>
    Public Sub PreheatedSupplyAirLosesLessByVentilation()
        Dim p = NovProjekt()
        Dim c = NovaCona(p, 10, 10)
        ' 60 % of the air raised by 5 K in January
        c("PredOgrevanje") = True
        c("POgProcent") = 60
        c.MesecniPodatki.Rows(0)("POg") = 5
        c.Shrani()
        Dim z = Analizi(p, New Cona(p, c.Id))(0)
        ' Preheating narrows January's temperature difference by 0.6 × 5 = 3 K for the whole
        ' airflow.
        Assert.Equal(0.34 * 125 * (20 - p.MesecnaTemperatura(1) - 0.6 * 5) * 24 * 31 / 1000, CDbl(z.Rows(1)(1)), 6)
    End Sub

    ''' <summary>The zone's analysis and the building's, opened and printed as a user does.</summary>
    <Fact>
    Public Sub TheZoneAndBuildingAnalysesShowTheNeedsAndPrintThem()
        Dim p = NovProjekt()
        Dim z = Analizi(p, NovaCona(p, 10, 10))
        ' Raises the label's OnMouseClick through Sprozi as a left click at (5, 5), the way the
        ' menu is opened.
        Dim klik = Sub(l As cLabel) Sprozi(l, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            cp.gridProjekti.Select(cp.gridProjekti.FindRow("Hiša", 1, 1, False), 1)
            klik(f.lblAnalizaCona)
            ' Each click replaces the body panel's first control with the section that was chosen.
            Dim a As cAnalizaCona = f.pnlBody.Controls(0)
            Assert.Equal(z(0).RabaEnergije, a.tAnalizaCona.RabaEnergije, 6)
            Assert.Equal(z(1).RabaEnergije, a.tAnalizaConaP.RabaEnergije, 6)

            ' the report's monthly tables: the analysis's six rows under their own names
            a.btnIzpis.PerformClick()
            Using izpis = Application.OpenForms.OfType(Of frmPrintCona)().Single()
                For s As Integer = 0 To 1
                    ' Table 101 holds the winter analysis and 102 the summer one.
                    Dim t = izpis.txPrint.Tables.GetItem(101 + s)
                    For r As Integer = 0 To 5
                        ' Report rows 2 to 7 repeat the analysis's rows 0 to 5, names in column 1.
                        Assert.Equal(z(s).Rows(r)(0), t.Cells.GetItem(r + 2, 1).Text)
                    Next
                    ' Row 7, column 14 shows the yearly total rounded to whole kWh.
                    Assert.Equal(String.Format("{0:#0}", z(s).RabaEnergije), t.Cells.GetItem(7, 14).Text)
                Next
            End Using

            klik(f.lblAnalizaStavba)
            Dim b As cAnalizaStavba = f.pnlBody.Controls(0)
            b.btnIzpis.PerformClick()
            Using izpis = Application.OpenForms.OfType(Of frmPrintStavba)().Single()
                Dim t = izpis.txPrint.Tables.GetItem(102)
                ' The heating row is searched among rows 2 to 5; Single fails the test if none or
                ' several match.
                Dim r = Enumerable.Range(2, 4).Single(Function(i) t.Cells.GetItem(i, 1).Text = "Toplota za gretje")
                Assert.Equal(String.Format("{0:#0 kWh/a}", z(0).RabaEnergije), t.Cells.GetItem(r, 2).Text)
            End Using
            f.Close()
        End Using
    End Sub

End Class
