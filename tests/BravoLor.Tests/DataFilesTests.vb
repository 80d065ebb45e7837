' The program's resources and the XML tables it reads beside the exe: each table loads
' through the program's own class and gives the values the calculations look up.
Public Class DataFilesTests

    Public Sub New()
        TestDb.Create()
    End Sub

    <Fact>
    Public Sub HotWaterTableGivesVolumeAndPowerByDwellings()
        Dim t As New BravoLor.InfGenTV
        Assert.Equal(0.0, t(0))
        Assert.True(t(1) > 0 AndAlso t.MocKotla(1) > 0 AndAlso t.MocGrelnika(1) > 0)
        Assert.True(t(50) > t(1))
        ' more than 200 dwellings read the last row
        Assert.Equal(t.MocKotla(200), t.MocKotla(350))
    End Sub

    <Fact>
    Public Sub HeaterFactorsTakeTheRowBelowTheRoomHeight()
        Dim t As New BravoLor.nzOGR
        ' the heaters of rooms higher than 4 m; 4.0 m reads the row below 4 m, 4.5 m the 4 m row
        For id As Integer = 7 To 15
            Assert.True(t.Nn(id) > 0)
            Assert.True(t(id, 4.5) > 0 AndAlso t(id, 4.0) > t(id, 4.5))
        Next
    End Sub

    <Fact>
    Public Sub TemperatureClassesHoldTheShareOfEachMonth()
        Dim w As New BravoLor.InfoTCW
        Dim razredi As New BravoLor.InfoTCW1(1)
        Assert.Equal(razredi.Rows.Count, w.Rows.Count)
        For i As Integer = 0 To w.Rows.Count - 1
            Assert.Equal(razredi.ImeRazreda(i), w.ImeRazreda(i))
            Assert.Equal(razredi(i), w(i))
            Assert.Equal(razredi.Tdo(i), w.Tdo(i))
        Next
        For m As Integer = 1 To 12
            Dim vsota As Double = 0
            For i As Integer = 0 To w.Rows.Count - 1
                vsota += w.VrednostZaMesec(i, m)
            Next
            Assert.InRange(vsota, 0.95, 1.0001)
        Next
    End Sub

    <Fact>
    Public Sub HelpVideoLinksAreFoundByLabel()
        Dim v As New BravoLor.videoURL
        Assert.StartsWith("https://", v.GetURL("lblCona"))
        Assert.Equal("", v.GetURL("lblNiTakega"))
    End Sub

    <Fact>
    Public Sub SettingsHoldTheRowsTheLookupsAsk()
        Dim n As New BravoLor.Nastavitve
        n.ReadXml("Nastavitve.xml")
        ' the ventilation of a zone looks up e for its position and exposure
        For Each lega As BravoLor.Nastavitve.LegaStavbeRow In n.LegaStavbe
            For Each zav As BravoLor.Nastavitve.ZavetrovanostRow In n.Zavetrovanost
                Assert.True(n.E.FindByOznakaLegaOznakaZav(lega.Oznaka, zav.Oznaka).Vrednost > 0)
            Next
        Next
        ' a new zone's defaults and the reference building's, the three ventilation kinds, and the
        ' climate a new project shows as "Celinsko"
        Assert.NotNull(n.LegaStavbe.FindByOznaka("B"))
        Assert.True(n.Zavetrovanost.FindByOznaka("1").f > 0)
        For id As Integer = 1 To 3
            Assert.NotNull(n.NacinPrezracevanja.FindByidPrezracevanje(id))
        Next
        n.Podnebje.DefaultView.Sort = "Vrednost"
        Assert.Equal("Celinsko", n.Podnebje.DefaultView(n.Podnebje.DefaultView.Find(2))("Naziv"))
        ' shading factors are found by angle and direction, as skupni sorts them
        n.Fh.DefaultView.Sort = "Kot, Smer"
        Assert.True(n.Fh.DefaultView.Find(New Object() {CByte(20), "J"}) >= 0)
    End Sub

    <Fact>
    Public Sub ProgramResourcesLoad()
        Assert.False(String.IsNullOrEmpty(BravoLor.My.Resources.TP_DORVINO))
        Assert.NotNull(BravoLor.My.Resources.Trimoterm_Logo)
        Assert.NotNull(BravoLor.My.Resources.BravoLor__06_Page_2)
    End Sub

End Class
