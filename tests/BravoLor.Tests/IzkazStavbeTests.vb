Imports BravoLor

' The building's energy-performance statement: a made-up house in Ljubljana,
' one heated zone of 100 m² with its envelope, a gas boiler for heating and an oil boiler for hot
' water, all saved through the program's own classes in a test database.
Public Class IzkazStavbeTests

    ''' <summary>The house, its zone of use namembnost; its walls hold izolacija cm of EPS.</summary>
    Friend Shared Function NovProjekt(ByVal izolacija As Double, Optional ByVal namembnost As Integer = 1) As Projekt
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p("LokacijaX") = 462650
        p("LokacijaY") = 102480
        p.Shrani()
        p = New Projekt(skupni.PridobiIdent())
        ' The tests create IzkazStavbe with no project argument, so the chosen project is set
        ' here, after the reload, to the object that carries the stored row.
        skupni.izbraniProjekt = p

        ' The zone is saved, then built again from skupni.PridobiIdent() as the project was, so
        ' c.Id is available for the systems below that store it in idCona.
        Dim c As New Cona(p, True)
        c("Cona") = "Hiša"
        c("idNamembnost") = namembnost
        ' The 100 m² reference area is what the first test reads back as Au, and what Kazalniki(5)
        ' divides the primary energy by.
        c("NetoPovrsina") = 100
        c("RefPovrsina") = 100
        c("NetoVolumen") = 250
        c("BrutoVolumen") = 330
        c("idPrezracevanje") = 1
        c("KolZraka") = 125
        c("KolZrakaP") = 125
        c("Vc") = 125
        c("VcP") = 125
        c.Shrani()
        c = New Cona(p, skupni.PridobiIdent())
        ' A south wall and a second construction of type 3, each 100 m², with one EPS layer. The
        ' wall's thickness is the caller's, and 20 cm keeps H't under HtMax while 1 cm in
        ' EnvelopeOverItsLimitGivesNE takes it over.
        DodajKonstrukcijo(p, c, 1, "J", izolacija)
        DodajKonstrukcijo(p, c, 3, "", 20)
        ' The floor is given its U value directly in Ucalc rather than through layers.
        Dim t As New KonstrukcijaTla(p, c, True)
        t("Naziv") = "Tla"
        t("idTipKonstrukcije") = 17
        t("Povrsina") = 100
        t("Ucalc") = 0.3
        t.Shrani()
        Dim o As New Okno(p, c, True)
        o("Naziv") = "Okno J"
        o("idTipOkno") = 1
        o("Povrsina") = 15
        o("Smer") = "J"
        o("TopPrehOkna") = 1.16
        o("EnergPrehOkna") = 0.5
        o("FaktorSencenja") = 1
        o.Shrani()

        ' The heating system, its boiler, its distribution and its radiators are tied to the zone
        ' through idCona, which holds the zone id as text.
        Dim s As New SistemOgrevanja(p, True)
        s("Naziv") = "Ogrevanje"
        s("idCona") = CStr(c.Id)
        s("idVrsta") = 1
        s.Shrani()
        Dim g As New GeneratorToplote(s, True)
        g("naziv") = "Plinski kotel"
        g("idNamestitev") = 1
        g("idVirEnergije") = 1
        g("idVrstaGT") = 6
        g("idVrstaRK") = 2
        ' A 10 kW boiler at 3 kW at part load, with the same efficiency of 0.95 at both loads.
        g("mocGT") = 10
        g("mocGT30") = 3
        g("izk100") = 0.95
        g("izk30") = 0.95
        g.Shrani()
        Dim r As New RazvodniSistem(s, True)
        r("naziv") = "Razvod"
        r("idCona") = CStr(c.Id)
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
        Dim og As New Ogrevalo(s, True)
        og("naziv") = "Radiatorji"
        og("idCona") = CStr(c.Id)
        og("idVrstaOgreval") = 5
        og("idNacinVgradnje") = 2
        og("idRegulacijaTemp") = 3
        og("idSistemTip") = 1
        og("pokritjeEnergije") = 100
        og.Shrani()

        Dim tv As New SistemTV(p, True)
        tv("Naziv") = "Topla voda"
        tv("idCona") = CStr(c.Id)
        ' UskladiTabeloCone lines the system's table up with the zone before setData writes 25.0
        ' into row 0, column 4.
        tv.UskladiTabeloCone(CStr(c.Id))
        tv.setData(0, 4, 25.0)
        tv.Shrani()
        Dim gtv As New GeneratorTV(tv, True)
        gtv("naziv") = "Oljni kotel"
        gtv("prioriteta") = "1"
        gtv("idVirEnergije") = 2
        gtv("idVrstaGTV") = 1
        gtv("idNacinOgrevanja") = 3
        gtv("idNamestitev") = 1
        gtv("mocKotla") = 20
        gtv("izk100") = 0.9
        gtv("mocCrpalke") = 40
        gtv.Shrani()
        ' The reloaded project is returned, so a test can attach further systems to it, as the
        ' photovoltaics test does.
        Return p
    End Function

    ''' <summary>
    ''' Adds one construction of the given type and direction, 100 m², with a single layer of
    ''' material 11 that is eps cm thick.
    ''' </summary>
    Private Shared Sub DodajKonstrukcijo(ByVal p As Projekt, ByVal c As Cona, ByVal tip As Integer, ByVal smer As String, ByVal eps As Double)
        Dim k As New BravoLor.Konstrukcija(p, c, True)
        k("Naziv") = "Konstrukcija " & tip
        k("idTipKonstrukcije") = tip
        k("Povrsina") = 100
        k("Smer") = smer
        k.Shrani()
        ' The layer is built from k.Id, so the construction must be saved before it; the layer is
        ' marked Shranjen before DodajSloj adds it.
        Dim s As New Sloj(k.Id, True)
        s("idMaterial") = 11
        s("idSkupinaMat") = 11
        s("Debelina") = eps
        s("Pozicija") = 1
        s.Status = Sloj.eStatus.Shranjen
        k.DodajSloj(s)
        k.Shrani()
        k.Shrani()
    End Sub

    ''' <summary>
    ''' Reads one factor column, such as FaktorPrimarna or FaktorCO2, from the catalogue row of an
    ''' energy carrier, so the tests can rebuild Qp and CO2 from the delivered energy of each
    ''' carrier.
    ''' </summary>
    Private Shared Function Faktor(ByVal idEnergent As Integer, ByVal ime As String) As Double
        Return CDbl(TipEnergent.Energent(idEnergent)(ime))
    End Function

    <Fact>
    Public Sub FiguresComeFromTheBuildingAndItsSystemsAndFollowTheEnergyCarriers()
        NovProjekt(20)
        Dim izkaz As New IzkazStavbe()
        ' Yearly totals are read by their full caption, so a caption that changes in the program
        ' breaks the lookup.
        Dim letno = Function(ime As String) izkaz.LetnaVrToplotaElektrika(ime)

        Assert.Equal(100.0, izkaz.Au, 6)
        Assert.Equal(izkaz.AnalizaStavbe.ToplotaZaGretje, izkaz.Qnh, 6)
        Assert.True(izkaz.Qnh > 0)
        Assert.Equal(izkaz.Qnh, letno("QNH - potrebna toplota za ogrevanje"), 6)
        ' delivered heat covers the need and the losses; hot water comes from its own system
        Dim qfh = letno("Qf,h - dovedena toplota za ogrevanje"), qfw = letno("Qf,w - dovedena toplota za toplo vodo")
        Assert.True(qfh > izkaz.Qnh)
        Assert.True(qfw > letno("Qw - potrebna toplota za toplo vodo"))
        ' The delivered heat for the building is the sum of heating and hot water, and adding the
        ' auxiliary energy Wf gives DovedenaEnergija.
        Assert.Equal(qfh + qfw, letno("Qf - dovedena toplota za delovanje stavbe"), 6)
        Dim wf = letno("Wf - potrebna energija za delovanje stavbe")
        Assert.True(wf > 0)
        Assert.Equal(qfh + qfw + wf, izkaz.DovedenaEnergija, 6)

        ' gas for heating, oil for hot water, electricity for the rest, each with its own factors
        Dim plin As KazalnikiSistema = izkaz.KazalnikiSistemov("1"), olje As KazalnikiSistema = izkaz.KazalnikiSistemov("4")
        Assert.Equal(qfh, plin.DovedenaEnergija, 6)
        Assert.Equal(qfw, olje.DovedenaEnergija, 6)
        Assert.Equal(wf, izkaz.KazalnikiElektrika.DovedenaEnergija, 6)
        ' Qp is each carrier's delivered energy times its primary factor, summed over the carriers
        ' with ids 1, 4 and 10; CO2 follows the same sum with FaktorCO2.
        Assert.Equal(qfh * Faktor(1, "FaktorPrimarna") + qfw * Faktor(4, "FaktorPrimarna") + wf * Faktor(10, "FaktorPrimarna"), izkaz.Qp, 6)
        Assert.Equal(qfh * Faktor(1, "FaktorCO2") + qfw * Faktor(4, "FaktorCO2") + wf * Faktor(10, "FaktorCO2"), izkaz.CO2, 6)
        ' Row 5 of Kazalniki holds Qp per square metre: Qp over the 100 m² area.
        Assert.Equal(izkaz.Qp / 100, CDbl(izkaz.Kazalniki(5)(2)), 6)

        ' the well insulated envelope keeps H't under its limit
        Assert.True(izkaz.Ht <= izkaz.HtMax)
        Assert.Equal("DA", izkaz.Kazalniki(0)(3))
        Dim xml = izkaz.IzvozEIEnergenti()
        ' The export's carrier table is looked up by its key: row 1 holds the heating's delivered
        ' heat and row 2 the hot water's.
        Assert.Equal(qfh, CDbl(xml.Rows.Find(1)("Vrednost")), 6)
        Assert.Equal(qfw, CDbl(xml.Rows.Find(2)("Vrednost")), 6)
    End Sub

    <Fact>
    Public Sub PhotovoltaicsRaiseTheRenewableShareAndLowerThePrimaryEnergy()
        Dim p = NovProjekt(20)
        ' This statement is computed before the PV system is saved, so it is the baseline without
        ' photovoltaics.
        Dim brez As New IzkazStavbe()
        Dim pv As New SistemOve(p, True)
        pv("Naziv") = "PV"
        pv("Povrsina") = 10
        pv("idTipCelic") = 1
        pv("idNacinVgradnje") = 1
        pv("Smer") = "J"
        pv("Naklon") = 30
        pv("OddajaVOmrezje") = False
        pv.Shrani()
        Dim z As New IzkazStavbe()

        Dim wove = z.LetnaVrToplotaElektrika("Wove - elektrika iz OVE")
        Assert.True(wove > 0)
        Assert.True(CDbl(z.Kazalniki(7)(2)) > CDbl(brez.Kazalniki(7)(2)))
        Dim wf = z.LetnaVrToplotaElektrika("Wf - potrebna energija za delovanje stavbe")
        ' PV electricity offsets at most Wf. With Wf = 1000 and Wove = 300, 700 is still
        ' delivered; with Wove = 1500, the delivered electricity is 0.
        Assert.Equal(wf - Math.Min(wf, wove), z.KazalnikiElektrika.DovedenaEnergija, 6)
        ' Primary energy falls by the offset electricity times electricity's primary factor; the
        ' other carriers are unchanged.
        Assert.Equal(brez.Qp - Math.Min(wf, wove) * Faktor(10, "FaktorPrimarna"), z.Qp, 6)
    End Sub

    <Fact>
    Public Sub RegisterExportWritesTheFiguresAndTheCarriers()
        NovProjekt(20)
        Dim izkaz As New IzkazStavbe()
        Dim datoteka = Path.GetFullPath("rei.xml")
        Dim f As New frmPrintIzkaznica(izkaz)
        ' ExportEI is not public, so it is called through reflection with the full path of the
        ' file to write.
        GetType(frmPrintIzkaznica).GetMethod("ExportEI", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {datoteka})

        Dim x As New Xml.XmlDocument()
        x.Load(datoteka)
        ' Reads a direct child of the root element by name and parses it as an invariant-culture
        ' number.
        Dim v = Function(ime As String) Xml.XmlConvert.ToDouble(x.DocumentElement(ime).InnerText)
        ' The expected values are rounded as the export writes them: QNH and CO2 to one decimal
        ' place, Qp to a whole number.
        Assert.Equal(Math.Round(izkaz.Qnh, 1), v("QNH"))
        Assert.Equal(Math.Round(izkaz.Qp), v("Qp"))
        Assert.Equal(Math.Round(izkaz.CO2, 1), v("CO2"))
        ' Carrier codes appear in this order: gas, then the second boiler's fuel, then
        ' electricity.
        Assert.Equal(New String() {"energy_zp", "energy_elko", "energy_e"}, x.SelectNodes("//energent/sifra").Cast(Of Xml.XmlNode).Select(Function(n) n.InnerText).ToArray())
        Assert.Equal(1, x.SelectNodes("//rei/cone/cona").Count)
        ' the boilers' fuels as the catalogue names them: gas for heating, oil for hot water
        Assert.Equal("Zemeljski plin", x.SelectSingleNode("//energent[sifra='energy_zp']/naziv").InnerText)
        Assert.Equal("Zemeljski plin", izkaz.GeneratorjiToplote(0)("VirEnergije"))
        Assert.StartsWith("Zemeljski plin", x.SelectSingleNode("//os_generator_toplote/energ_gt").InnerText)
        Assert.StartsWith(CStr(izkaz.GeneratorjiTV(0)("VirEnergije")), x.SelectSingleNode("//generator_toplote_tsv/gt_energ").InnerText)
        ' the zone's radiators, once: the year's heat handed to them (need and loss), their auxiliary energy
        Dim og = x.SelectNodes("//cona/os_ogrevala/os_ogrevala_cone")
        Assert.Equal(1, og.Count)
        Dim s As SistemOgrevanja = izkaz.ogrevalniSistemi(0)
        ' The heat handed to the radiators is the heating need before adjustment plus the emission
        ' loss Qh,em,l, rounded to two decimal places.
        Assert.Equal(Math.Round(s.LetnaVrednostQNHOriginal + s.LetnaVr("Qh,em,l"), 2), Xml.XmlConvert.ToDouble(og(0)("q_h_in_em").InnerText))
        Assert.Equal(Math.Round(s.LetnaVr("Wh,em"), 2), Xml.XmlConvert.ToDouble(og(0)("w_h_em").InnerText))
    End Sub

    <Fact>
    Public Sub EnvelopeOverItsLimitGivesNE()
        ' Only 1 cm of EPS on the two constructions, so H't exceeds its limit.
        NovProjekt(1)
        Dim izkaz As New IzkazStavbe()
        Assert.True(izkaz.Ht > izkaz.HtMax)
        Assert.Equal("NE", izkaz.Kazalniki(0)(3))
        Assert.Equal("NE", izkaz.DosegaRaven)
    End Sub

End Class
