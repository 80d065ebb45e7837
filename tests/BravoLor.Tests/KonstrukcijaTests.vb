' Constructions: U-value of the layers, the condensation analysis, layer order and copy,
' through Konstrukcija as cKonstrukcija drives it.
Public Class KonstrukcijaTests

    ''' <summary>
    ''' These four fields are shared by every test in the class. They hold the project with the
    ''' climate the constructor sets, a zone of it, the row of the first exterior construction type
    ''' and the id of the first material group. xUnit builds a new instance for each test, so each
    ''' test gets them afresh.
    ''' </summary>
    Private ReadOnly pProjekt As Projekt
    Private ReadOnly pCona As Cona
    Private ReadOnly pTip As Hashtable
    Private ReadOnly pSkupina As Integer

    Public Sub New()
        ' This runs before any Projekt is built, so every object the test makes works on what
        ' TestDb.Create sets up.
        TestDb.Create()
        ' A continental year outside; inside the zone's 20 °C and 65 %.
        pProjekt = New Projekt(True)
        ' There are twelve monthly values, index 0 to 11, written into rows 0 to 11 of
        ' MesecniPodatki, so row 0 takes -1 °C and 85 %. The condensation verdicts asserted below
        ' depend on these cold, humid winters and drier summers.
        Dim te() As Double = {-1, 1, 5, 10, 15, 18, 20, 19, 15, 10, 4, 0}
        Dim fe() As Double = {85, 80, 75, 70, 70, 70, 70, 72, 78, 83, 86, 87}
        For m As Integer = 0 To 11
            pProjekt.MesecniPodatki.Rows(m)("Temp") = te(m)
            pProjekt.MesecniPodatki.Rows(m)("Vlaznost") = fe(m)
        Next
        pCona = New Cona(pProjekt, True)
        ' Zid copies this type's keys into each wall. The first test reads Rai, Rae and Udov from
        ' it to build the expected U.
        pTip = TipKonstrukcije.PridobiPrviTipKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.Zunanje)
        Dim skupine As New SkupineMat(1)
        skupine.Pridobi()
        ' The id is taken from the first group row, and every material Zid creates is stored in
        ' this group.
        pSkupina = skupine.Rows(0)("idSkupinaMat")
    End Sub

    ''' <summary>
    ''' Saves a wall of new materials, layers {name, cm, λ, µ, capillary} from the inside out, as
    ''' Dodaj and Potrdi do, and loads it again.
    ''' </summary>
    Private Function Zid(ByVal ParamArray sloji()() As Object) As Konstrukcija
        ' Each wall takes its type, its surface resistances and its limit Udov from pTip, so its U
        ' is checked against that type's limit.
        Dim k As New Konstrukcija(pProjekt, pCona, True)
        k("Naziv") = "Zid"
        For Each kljuc As String In New String() {"idTipKonstrukcije", "Opcije", "Rai", "Rae", "Udov"}
            k(kljuc) = pTip(kljuc)
        Next
        For Each d As Object() In sloji
            ' Every layer gets its own new material. ro and cp are fixed at 1000 because neither
            ' enters the U or the diffusion figures these tests compare.
            Dim mat As New Material(True, pSkupina)
            mat("ime") = d(0) : mat("lamb") = d(2) : mat("mi") = d(3) : mat("dopkon") = d(4)
            mat("ro") = 1000 : mat("cp") = 1000
            mat.Shrani()
            Dim s As New Sloj(k.Id, True)
            ' The layer keeps its own copy of the material's values rather than only the
            ' material's id.
            For Each kljuc As String In New String() {"ime", "lamb", "mi", "ro", "cp", "mvl", "mmvl", "dopkon", "kontrolavl", "dr"}
                s(kljuc) = mat(kljuc)
            Next
            s("idMaterial") = mat.Id : s("idSkupinaMat") = pSkupina : s("Debelina") = d(1)
            ' r is thickness in metres times µ. For example, EPS at 10 cm with µ 40 gives 0.10 ×
            ' 40 = 4.
            s("r") = d(1) / 100 * d(3) : s("qb") = 0
            ' The id and position are set before the layer is added to both the construction and
            ' its Sloji table. Imena later shows the layers in the order they are given.
            s.Id = k.Sloji.GetNextId
            s("Pozicija") = k.Sloji.Pozicija(0)
            s.Status = Sloj.eStatus.Shranjen
            k.DodajSloj(s)
            k.Sloji.DodajSloj(s)
        Next
        ' The wall is saved, then loaded again by its id, so the tests check what was stored
        ' rather than the object in memory.
        k.Shrani()
        Return New Konstrukcija(pProjekt, pCona, k.Id)
    End Function

    Private Shared Function Imena(ByVal k As Konstrukcija) As String
        ' Layer names are joined with commas in DefaultView order, and that order is what the
        ' reorder and copy tests compare.
        Return String.Join(",", From r As DataRowView In k.Sloji.DefaultView Select CStr(r("Ime")))
    End Function

    <Fact>
    Public Sub UFromLayersIsStoredAndCheckedAgainstTheLimit()
        Dim k As Konstrukcija = Zid(New Object() {"Opeka", 25, 0.5, 8, True}, New Object() {"EPS", 10, 0.04, 40, False}, New Object() {"Omet", 1, 0.7, 500, False})
        ' R = Rsi + 0.25/0.5 + 0.10/0.04 + 0.01/0.7 + Rse
        Dim u As Double = 1 / (pTip("Rai") + 0.5 + 2.5 + 0.01 / 0.7 + pTip("Rae"))
        Assert.Equal(u, CDbl(k("Ucalc")), 9)
        ' Status 1 means the computed U is within the type's Udov, and 2 means it is over.
        Assert.Equal(If(u <= pTip("Udov"), 1, 2), CInt(k("Status")))
        Assert.Equal("Opeka,EPS,Omet", Imena(k))
    End Sub

    <Theory>
    <InlineData(False, "Ne nastopi", "Ustreza")>
    <InlineData(True, "Nastopi, se izsuši", "Ustreza")>
    <InlineData(Nothing, "Nastopi, se ne izsuši", "Ne ustreza")>
    Public Sub CondensationInsideTheWall(ByVal primer As Boolean?, ByVal kondenzacija As String, ByVal difuzija As String)
        Dim k As Konstrukcija
        If primer Is Nothing Then
            ' Vapour-open insulation in front of concrete: the water does not dry out in summer.
            k = Zid(New Object() {"Omet", 1.5, 0.7, 10, True}, New Object() {"Mineralna volna", 12, 0.04, 1, True}, New Object() {"Beton", 15, 2.0, 100, True})
        ElseIf primer Then
            ' ETICS: a little condensate under the render, below the 0.5 kg/m² of non-capillary layers.
            k = Zid(New Object() {"Opeka", 25, 0.5, 8, True}, New Object() {"EPS", 10, 0.04, 40, False}, New Object() {"Omet", 1, 0.7, 500, False})
        Else
            ' Concrete sits inside, wool in the middle and a vapour-open render outside, and no
            ' condensation is expected here.
            k = Zid(New Object() {"Beton", 15, 2.0, 100, True}, New Object() {"Mineralna volna", 12, 0.04, 1, True}, New Object() {"Omet", 1, 0.7, 10, True})
        End If

        Assert.Equal(kondenzacija, k.KondenzacijaVKonstrukcijiStr)
        Assert.Equal(difuzija, k.UstreznostDifuzije)
        ' The verdict is stored for the envelope analysis.
        Assert.Equal(difuzija, CStr(k("Difuzija")))
        ' Only the False case has no condensate. For Nothing and True the maximum amount must be
        ' above zero.
        Assert.Equal(primer IsNot Nothing AndAlso Not primer, k.MaxKondenzat = 0)
        ' VB treats a Nothing Boolean? as False in an If, so this range check runs only for the
        ' True case.
        If primer Then Assert.InRange(k.MaxKondenzat, 0.01, k.DovoljenKondenzat)
        ' In all three cases the surface itself stays free of condensation.
        Assert.Equal("Ne nastopi", k.KondenzacijaNaPovrsisniStr)
    End Sub

    <Fact>
    Public Sub MovingALayerUpIsSaved()
        Dim k As Konstrukcija = Zid(New Object() {"Opeka", 25, 0.5, 8, True}, New Object() {"EPS", 10, 0.04, 40, False}, New Object() {"Omet", 1, 0.7, 500, False})
        ' Row 1 of the view is EPS, and it is swapped with the id of row 0, Opeka.
        Dim id As Integer = k.Sloji.DefaultView(1)("idSloj")
        k.ZamenjajSloja(New Sloj(k.Id, id), k.Sloji.DefaultView(0)("idSloj"))
        Assert.Equal("EPS,Opeka,Omet", Imena(k))
        k.Shrani()

        ' Reloading shows the swapped order was stored, not just the order of the view in memory.
        Assert.Equal("EPS,Opeka,Omet", Imena(New Konstrukcija(pProjekt, pCona, k.Id)))
    End Sub

    <Fact>
    Public Sub CopyHasTheSameLayersAndU()
        Dim k As Konstrukcija = Zid(New Object() {"Opeka", 25, 0.5, 8, True}, New Object() {"EPS", 10, 0.04, 40, False})
        ' The copy goes through KonstrukcijePick, so the project and zone the wall belongs to are
        ' chosen in skupni before it runs.
        skupni.izbraniProjekt = pProjekt
        skupni.izbranaCona = pCona

        Dim idKopija As Integer = New KonstrukcijePick(cKonstrukcija.eVrstaKonstrukcije.Zunanje).KopijaKonstrukcije(k.Id, "Zid (Kopija)")
        Dim kopija As New Konstrukcija(pProjekt, pCona, idKopija)

        Assert.NotEqual(k.Id, kopija.Id)
        Assert.Equal("Zid (Kopija)", CStr(kopija("Naziv")))
        Assert.Equal(Imena(k), Imena(kopija))
        ' The copy's U is recomputed from its own layers and must match the original's stored
        ' Ucalc.
        Assert.Equal(CDbl(k("Ucalc")), kopija.IzracunajU, 9)
    End Sub

    <Fact>
    Public Sub DryIndoorAirInJanuaryLetsTheWallDryOutAndTheAnalysisPrintsIt()
        Dim k As Konstrukcija = Zid(New Object() {"Opeka", 25, 0.5, 8, True}, New Object() {"EPS", 10, 0.04, 40, False}, New Object() {"Omet", 1, 0.7, 500, False})
        ' the monthly indoor values open at 20 °C and 65 %
        Using frm As New frmTempVlaznost With {.pkonstrukcija = k}
            frm.Show()
            ' Row 1 of the monthly grid holds temperature in column 1 and humidity in column 2.
            Assert.Equal(New Double() {20, 65}, {CDbl(frm.gridMesec(1, 1)), CDbl(frm.gridMesec(1, 2))})
        End Using
        ' dry air in January dries some of December's condensate before February adds more: the
        ' year is counted from December, after the dry summer, and the wall dries out
        k.MesecniPodatki.Rows(0)("Vlaznost") = 25
        k.Shrani()
        ' The wall is reloaded so the monthly condensate is computed from the saved indoor
        ' humidity.
        k = New Konstrukcija(pProjekt, pCona, k.Id)
        ' The amount peaks in December, falls in January but stays above zero, and grows again in
        ' February.
        Assert.True(k.MaMesec(12) > k.MaMesec(1) AndAlso k.MaMesec(1) > 0 AndAlso k.MaMesec(2) > k.MaMesec(1))
        Assert.Equal("Nastopi, se izsuši", k.KondenzacijaVKonstrukcijiStr)

        skupni.izbraniProjekt = pProjekt
        skupni.izbranaCona = pCona
        Using host As New Form
            Dim analiza As New cAnalizaKonstrukcije(k)
            host.Controls.Add(analiza)
            host.Show()
            ' DoEvents lets the print form open, and Single fails unless exactly one frmPrint is
            ' open.
            analiza.btnPrint.PerformClick()
            Application.DoEvents()
            Using izpis As frmPrint = Application.OpenForms.OfType(Of frmPrint)().Single()
                Assert.Contains("Nastopi, se izsuši", izpis.txPrint.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AQbissOnePanelIsItsThicknessWithTheCoreBetweenTheSheets()
        Dim wiz As New wizTPKonstrukcija With {.tip = DorvinoPaneli.eVrstaPanelov.QBISSONE}
        wiz.Show()
        ' The first image button picks the panel, and the thickness field then shows 100.
        CType(wiz.pnlSelectImages.Controls(0), Button).PerformClick()
        Assert.Equal("100", wiz.txtDebelina.MyText)
        wiz.btnNaprej.PerformClick()
        ' The three thicknesses add up to 0.05 + 9.89 + 0.06 = 10, with the core taking what the
        ' two sheets leave.
        Assert.Equal(New Double() {0.05, 9.89, 0.06}, From s In wiz.IzbraniPanel.sloji Select s.debelina)

        ' the adjustment opens on the construction's layers and gives the same core back
        Dim popravek As New wizTPKUpdate With {.selectedType = wiz.IzbraniPanel.id, .tip = DorvinoPaneli.eVrstaPanelov.QBISSONE}
        ' Init must succeed, and then each of the wizard's layers is fed back in before the form
        ' is shown.
        Assert.True(popravek.Init())
        For Each s As DorvinoPanelSloj In wiz.IzbraniPanel.sloji
            popravek.UpdateSloj(s.idSkupinaMat, s.idMaterial, s.debelina)
        Next
        popravek.Show()
        Assert.Equal("100", popravek.txtDebelina.MyText)
        popravek.btnNaprej.PerformClick()
        ' Going forward again gives the same 9.89 core as the first wizard.
        Assert.Equal(9.89, popravek.IzbraniPanel.sloji(1).debelina, 9)
    End Sub

End Class
