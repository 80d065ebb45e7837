' Cooling and ventilation systems: made by hand and by the wizard, saved, loaded,
' exported and imported, and analysed month by month on a made-up zone.
Public Class SistemHlajenjaPrezracTests

    ''' <summary>A project in Ljubljana with one heated zone of 100 m², both saved; gives the zone.</summary>
    Private Shared Function NovaCona() As Cona
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Test"
        p("LokacijaX") = 462500
        p("LokacijaY") = 101500
        p.Shrani()
        p = New Projekt(skupni.PridobiIdent())
        ' The UI tests below read skupni.izbraniProjekt, for example to open the system the wizard
        ' made.
        skupni.izbraniProjekt = p
        Dim c As New Cona(p, True)
        c("Cona") = "Pritličje"
        c("NetoPovrsina") = 100
        c("NetoVolumen") = 300
        c("BrutoVolumen") = 400
        c("Visina") = 3
        c.Shrani()
        ' The zone is reloaded by its new Id, so fields not set here, such as UrDanPrezrac, which
        ' the ventilation tests read, come from the stored record.
        c.Id = skupni.PridobiIdent()
        Return New Cona(p, c.Id)
    End Function

    ''' <summary>A water cooling system with a chiller (scroll, R410A, cooling tower, frequency
    ''' control), fan coils and the given flow, for the zone, saved.</summary>
    Private Shared Function NovoHlajenje(ByVal c As Cona, ByVal idPretok As Integer) As SistemHlajenja
        Dim s As New SistemHlajenja(c.Projekt, True)
        s("Naziv") = "Hladilni agregat"
        ' The zone id is stored as text. The export test later finds it rewritten as "99".
        s("idCona") = CStr(c.Id)
        s("idVirEnergije") = 1
        s("idHladilniSistem") = 4
        s("idVrstaNaprave") = 3
        s("idVrstaKomp") = 2
        s("idHladivo") = 3
        s("idHlaKond") = 2
        s("idVrstaRegulacije") = 8
        s("idPretok") = idPretok
        s("idVrstaPrenosnika") = 5
        s("idtpPrim") = 2
        s("idtpSek") = 1
        s("CasDelovanja") = "10"
        s("dodGlusnik") = True
        ' PridobiParametre runs before the design values are written and resolves the chosen ids
        ' into names and reference values.
        s.PridobiParametre()
        ' the design column as cHlaOnly fills it: power, EER, Fcem, pressure drops, hydraulic powers
        Dim vrednosti() As Object = {8, 3.6, 0.04, 35, 80, 200, 150}
        ' Row i of column 2 gets value i-1. Row 1 is the 8 kW power the analysis runs at, row 2
        ' the EER of 3.6, and row 6 the 200 W primary pump.
        For i As Integer = 1 To 7
            s.setData(i, 2, vrednosti(i - 1))
        Next
        s.Shrani()
        Return s
    End Function

    Private Shared Function Vrstica(ByVal t As DataTable, ByVal naziv As String) As DataRow
        ' The first row whose Naziv matches is taken. A name with no row throws and fails the
        ' test.
        Return t.Select("Naziv = '" & naziv & "'")(0)
    End Function

    Private Shared Function Letno(ByVal s As SistemHlajenja, ByVal naziv As String) As Double
        ' Vsota is the year's total of a row in the analysis.
        Return CDbl(Vrstica(s.AnalizaSistema, naziv)("Vsota"))
    End Function

    <Fact>
    Public Sub CoolingSystemIsSavedLoadedAndUpdated()
        Dim c = NovaCona()
        Dim s = NovoHlajenje(c, 2)
        ' A stored system has a positive Id.
        Assert.True(s.Id > 0)

        Dim n As New SistemHlajenja(c.Projekt, s.Id)
        Assert.Equal("Hladilni agregat", CStr(n("Naziv")))
        Assert.Equal("Pritličje", CStr(n("NazivCone")))
        Assert.Equal(3.6, CDbl(n.getData(2, 2)), 6)
        Assert.Equal(150.0, CDbl(n.getData(7, 2)), 6)
        Assert.True(CBool(n("dodGlusnik")))
        ' names and reference values follow the chosen ids
        Assert.Equal("Spiralni kompresor", CStr(n("VrstaKomp")))
        Assert.Equal("Spremenljiv pretok", CStr(n("Pretok")))
        ' The reference EER is the product of factors that follow the chosen ids, rounded to two
        ' decimals.
        Assert.Equal(Math.Round(3.0 * 1.15 * 1.0 * 1.0 * 1.3, 2), CDbl(n("EerInf")), 6)
        Assert.Equal(0.04, CDbl(n("Fcemaux")), 6)
        Assert.Equal("zmerni", CStr(n("tpPrimNaziv")))
        Assert.Equal(80.0, CDbl(n("tpSekInfo")), 6)

        n("Naziv") = "Agregat 2"
        ' Row 2 of the design column is the one read back as the EER field.
        n.setData(2, 2, 4.2)
        n.Shrani()
        Dim m As New SistemHlajenja(c.Projekt, s.Id)
        Assert.Equal("Agregat 2", CStr(m("Naziv")))
        Assert.Equal(4.2, CDbl(m("EER")), 6)
        Dim seznam As New SistemiHlajenja(c.Projekt)
        seznam.Pridobi()
        ' Saving again updates the same record, so there is still one system.
        Assert.Equal(1, seznam.Rows.Count)
    End Sub

    <Fact>
    Public Sub WizardSystemKeepsItsValuesWhenPridobiFillsNamesAndFilter()
        Dim c = NovaCona()
        Dim tipi As New TipiTV With {.Vrsta = TipiTV.eVrsta.Hlajenje}
        tipi.Pridobi()
        Dim s As New SistemHlajenja(c.Projekt, True)
        s("TipVnosa") = tipi.Rows(0)("idTipTV")
        s("idHladilniSistem") = 1
        s("idVrstaNaprave") = 1
        s("idVrstaRegulacije") = 2
        ' PridobiFiltre runs before Pridobi. The test checks that Pridobi then fills names and the
        ' filter without resetting the chosen ids.
        s.PridobiFiltre()
        s.Pridobi()
        Assert.Equal(1, CInt(s("idHladilniSistem")))
        Assert.Equal("Split ali multi-split naprava", CStr(s("VrstaNaprave")))
        ' This is the same base factor as above, without the factors for the other chosen parts.
        Assert.Equal(Math.Round(3.0 * 1.15, 2), CDbl(s("EerInf")), 6)
        Assert.NotEqual("", CStr(s("FilterV1")))
    End Sub

    <Fact>
    Public Sub CoolingAnalysisFollowsTheZoneNeedAndTheDesignValues()
        Dim c = NovaCona()
        Dim s = NovoHlajenje(c, 1)
        s.AnalizirajSistem()
        Dim qc = Vrstica(s.AnalizaSistema, "Qc,nd")
        Dim potreba = CDbl(qc("Vsota"))
        Assert.True(potreba > 0)
        ' Final energy is the zone's need divided by the design EER of 3.6.
        Assert.Equal(potreba / 3.6, Letno(s, "Qf,c"), 6)
        ' rated power: the largest daily need of a month in 10 hours
        Dim najvec As Double = 0
        For m As Integer = 1 To 12
            ' The divisor uses the 10 hours of CasDelovanja per day. A 31-day month needing 620
            ' gives 620 / (31 × 10) = 2.
            najvec = Math.Max(najvec, CDbl(qc(m)) / (skupni.stDniMesec(m - 1) * 10))
        Next
        Assert.Equal(Math.Round(najvec, 1), s.MocHlajenja(), 6)
        ' constant flow: the primary pump draws its 200 W in every hour run (Qc,n = 8 kW × hours)
        Assert.Equal(200 * Letno(s, "Qc,n") / 8 / 1000, Letno(s, "Wc,d,aux,prim"), 6)

        s("EER") = 7.2
        s("idPretok") = 2
        s.AnalizirajSistem()
        ' A changed EER is used at once, without saving first.
        Assert.Equal(potreba / 7.2, Letno(s, "Qf,c"), 6)
        ' variable flow: only the hours the load needs at 8 kW
        qc = Vrstica(s.AnalizaSistema, "Qc,nd")
        Dim qn = Vrstica(s.AnalizaSistema, "Qc,n")
        Dim ure As Double = 0
        For m As Integer = 1 To 12
            ' With variable flow, a month counts the smaller of need and rated output, run at 8
            ' kW. A month needing 40 with 64 rated gives 5 hours.
            ure += Math.Min(CDbl(qc(m)), CDbl(qn(m))) / 8
        Next
        Assert.Equal(200 * ure / 1000, Letno(s, "Wc,d,aux,prim"), 6)

        ' a direct (split) system has no pumps
        s("idHladilniSistem") = 1
        s.AnalizirajSistem()
        Assert.Equal(0.0, Letno(s, "Wc,d,aux,prim"))
        Assert.Equal(0.0, Letno(s, "Wc,d,aux,sek"))
    End Sub

    <Fact>
    Public Sub CoolingSystemIsExportedAndImportedWithTheNewZoneIds()
        Dim c = NovaCona()
        Dim s = NovoHlajenje(c, 1)
        Dim eds As New DataSet
        ' NewExport writes the system into the dataset.
        s.NewExport(eds)
        ' The mirror maps the old zone id to 99, so the import rewrites idCona as a project import
        ' would for new zone ids.
        skupni.coneIdMirror(CStr(c.Id)) = 99
        Dim uvoz As New SistemHlajenja(c.Projekt, True)
        ' NewImport reads the exported system at index 0 into a new record.
        uvoz.NewImport(eds, 0)
        Dim n As New SistemHlajenja(c.Projekt, uvoz.Id)
        Assert.NotEqual(s.Id, uvoz.Id)
        Assert.Equal("99", CStr(n("idCona")))
        Assert.Equal(3.6, CDbl(n("EER")), 6)

        ' Deleting the imported copy leaves the original, so one system remains.
        uvoz.Brisi()
        Dim seznam As New SistemiHlajenja(c.Projekt)
        seznam.Pridobi()
        Assert.Equal(1, seznam.Rows.Count)
    End Sub

    Private Shared Function NovoPrezracevanje(ByVal c As Cona) As SistemPrezrac
        Dim s As New SistemPrezrac(c.Projekt, True)
        s("Naziv") = "Rekuperator"
        s("idCona") = CStr(c.Id)
        s("idTip") = 1
        ' There are two identical units. The analysis multiplies the per-unit power by this count.
        s("EnakihNaprav") = "2"
        s("CeloLeto") = False
        For i As Short = 1 To 4
            ' Rows 1 to 4 are the air volume (read back as Volumen), the supply fan, the exhaust
            ' fan and the devices, in watts after the volume.
            s.setData(i, 2, {500, 100, 150, 20}(i - 1))
        Next
        s.Shrani()
        Return s
    End Function

    <Fact>
    Public Sub VentilationSystemIsSavedLoadedAndUpdated()
        Dim c = NovaCona()
        Dim s = NovoPrezracevanje(c)

        Dim n As New SistemPrezrac(c.Projekt, s.Id)
        Assert.Equal("Rekuperator", CStr(n("Naziv")))
        Assert.Equal("Pritličje", CStr(n("NazivCone")))
        Assert.Equal(2, CInt(n("EnakihNaprav")))
        Assert.Equal(150.0, CDbl(n.getData(3, 2)), 6)
        Assert.False(CBool(n("CeloLeto")))

        n("CeloLeto") = True
        n.setData(1, 2, 800)
        n.Shrani()
        Dim m As New SistemPrezrac(c.Projekt, s.Id)
        Assert.True(CBool(m("CeloLeto")))
        Assert.Equal(800.0, CDbl(m("Volumen")), 6)
        Dim seznam As New SistemiPrezrac(c.Projekt)
        seznam.Pridobi()
        Assert.Equal(1, seznam.Rows.Count)
    End Sub

    <Fact>
    Public Sub VentilationAnalysisCountsTheFansOfTheHoursRun()
        Dim c = NovaCona()
        Dim s = NovoPrezracevanje(c)
        s.AnalizirajSistem()
        Dim ventilatorji = Vrstica(s.AnalizaSistema, "Energija ventilatorjev")
        ' January is in the heating season: 2 units × (100 + 150 W) × 31 days × the zone's hours
        Dim ure = 31 * CDbl(c("UrDanPrezrac"))
        Assert.Equal(2 * 250 * ure / 1000, CDbl(ventilatorji(1)), 6)
        Assert.Equal(2 * 20 * ure / 1000, CDbl(Vrstica(s.AnalizaSistema, "Energija naprav")(1)), 6)
        Assert.Equal(c.Projekt.MesecnaTemperatura(1), CDbl(Vrstica(s.AnalizaSistema, "Zunanja temp.")(1)), 6)
        ' not the whole year: nothing in July
        Assert.Equal(0.0, CDbl(ventilatorji(7)))

        s("CeloLeto") = True
        ' Type 0 is exhaust only, so 2 × 100 W counts instead of 2 × 250 W. With CeloLeto, July is
        ' counted too.
        s("idTip") = 0
        s.AnalizirajSistem()
        ventilatorji = Vrstica(s.AnalizaSistema, "Energija ventilatorjev")
        ' exhaust only: the supply fan no longer counts, but the summer months do
        Assert.Equal(2 * 100 * ure / 1000, CDbl(ventilatorji(1)), 6)
        Assert.True(CDbl(ventilatorji(7)) > 0)
    End Sub

    ' Through the program's windows: the sections as the main window opens them, the pick lists
    ' clicked as a user clicks them.

    ''' <summary>Ticks the first zone in the zone list the button opens and confirms.</summary>
    Friend Shared Sub IzberiCono(ByVal gumb As Button)
        gumb.PerformClick()
        Dim pick = Application.OpenForms.OfType(Of pickConeMulti)().Single()
        ' The first zone in the list is ticked; NovaCona makes just the one.
        pick.clbCone.SetItemChecked(0, True)
        pick.btnPotrdi.PerformClick()
    End Sub

    ''' <summary>Clicks the row with the given id in the pick list the button opens.</summary>
    Private Shared Sub Izberi(ByVal gumb As Button, ByVal id As Integer)
        gumb.PerformClick()
        ' The pick form is taken as the last one opened.
        Dim pick As Form = Application.OpenForms.Cast(Of Form).Last()
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = pick.Controls.OfType(Of C1.Win.C1FlexGrid.C1FlexGrid)().Single()
        ' Searches column 0 for the id with a full match, so 1 does not match 10, and selects the
        ' last column as a click on the row would.
        grid.Select(grid.FindRow(CStr(id), 0, 0, False, True), grid.Cols.Count - 1)
        Sprozi(grid, "OnClick", EventArgs.Empty)
        ' A click on a row chooses it and closes the picker.
        Assert.True(pick.IsDisposed)
    End Sub

    <Fact>
    Public Sub CoolingSystemIsEnteredByHandAndAnalysed()
        NovaCona()
        Using f As New Osnovni
            Dim s As cSistemHla = SistemiOveTests.OdpriSekcijo(f, f.lblHlajenje, "Test")
            s.mnuRocni.PerformClick()
            Dim h As cHlaOnly = s.pnlForm.Controls(0)
            h.txtNaziv.MyText = "Split"
            IzberiCono(h.pickCona)
            Izberi(h.pickHladilniSistem, 1)
            ' a direct system has no compressor: the control type takes its place
            Assert.False(h.pnlVrstaKomp.Visible)
            ' With the compressor panel hidden, the control panel moves up into its place.
            Assert.Equal(h.pnlVrstaKomp.Top, h.pnlVrstaReg.Top)
            Izberi(h.pickVrstaHladilneNaprave, 1)
            Izberi(h.pickVrstaRegulacije, 2)
            Izberi(h.pickVrstaPrenosnika, 1)
            h.cbPrivzete.Checked = True
            ' With default values ticked, the EER is 3.45, the 3.0 × 1.15 reference of the split
            ' system.
            Assert.Equal(3.45, CDbl(h.gridInput(2, 2)), 6)
            s.btnPotrdi.PerformClick()
            Assert.Equal("Split", s.gridSistemi(1, 1))
            Assert.Equal("Pritličje", CStr(s.cSistem("NazivCone")))

            s.btnAnaliza.PerformClick()
            Dim a As cAnalizaSistemHlajenja = f.pnlBody.Controls(0)
            ' Column 13 follows the twelve months and holds the year's total.
            Dim potreba = CDbl(a.gridAnaliza(a.gridAnaliza.FindRow("Qc,nd", 1, 0, False), 13))
            Assert.True(potreba > 0)
            Assert.Equal(potreba / 3.45, CDbl(a.gridAnaliza(a.gridAnaliza.FindRow("Qf,c", 1, 0, False), 13)), 6)
            a.btnNazaj.PerformClick()
            ' Nazaj brings back the same section control rather than a new one.
            Assert.Same(s, f.pnlBody.Controls(0))
        End Using
    End Sub

    <Fact>
    Public Sub CoolingWizardMakesASystemOfTheChosenType()
        NovaCona()
        Using f As New Osnovni
            Dim s As cSistemHla = SistemiOveTests.OdpriSekcijo(f, f.lblHlajenje, "Test")
            ' the wizard's two dialogs are modal: the user's clicks come from a timer
            Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick,
                Sub()
                    For Each w In Application.OpenForms.OfType(Of wizHla1)().ToList()
                        ' The button with TabIndex 302 is the one whose type is stored as TipVnosa
                        ' 302.
                        w.pnlSelectImages.Controls.OfType(Of Button)().Single(Function(b) b.TabIndex = 302).PerformClick()
                        w.btnNaprej.PerformClick()
                    Next
                    For Each w In Application.OpenForms.OfType(Of wizHla2)().ToList()
                        IzberiCono(w.pnlVsebina.Controls.OfType(Of cHlaOnly)().Single().pickCona)
                        w.btnNaprej.PerformClick()
                    Next
                End Sub
            t.Start()
            s.mnuWizard.PerformClick()
            ' The timer stops only after the wizard has returned and both dialogs are closed.
            t.Stop()
            Assert.Equal("Sistem hlajenja", s.gridSistemi(1, 1))
            Dim n As New SistemHlajenja(skupni.izbraniProjekt, CInt(s.gridSistemi(1, 0)))
            Assert.Equal(302, CInt(n("TipVnosa")))
            Assert.Equal("Hladilni agregat za hladilno vodo", CStr(n("VrstaNaprave")))
            Assert.Equal("Pritličje", CStr(n("NazivCone")))
        End Using
    End Sub

    <Fact>
    Public Sub VentilationSystemIsAddedToTheZoneAndAnalysed()
        NovaCona()
        Using f As New Osnovni
            Dim s As cSistemPrezrac = SistemiOveTests.OdpriSekcijo(f, f.lblPrezracevanje, "Test")
            s.btnNov.PerformClick()
            Dim v As cPrezracOnly = s.pnlForm.Controls(0)
            v.txtNaziv.MyText = "Rekuperator"
            IzberiCono(v.pickCona)
            Izberi(v.pickVrsta, 1)
            ' supply and exhaust: the supply fan's row shows
            Assert.True(v.gridInput.Rows(3).Visible)
            For i As Integer = 1 To 4
                ' Each value goes through the cell editor, as typing would, and EndEdit commits
                ' it.
                v.gridInput.StartEditing(i, 2)
                v.gridInput.EditingControl.Text = CStr({500, 100, 150, 20}(i - 1))
                v.gridInput.EndEdit()
            Next
            s.btnPotrdi.PerformClick()
            Assert.Equal("Dovod in odvod", s.gridSistemi(1, 2))

            s.btnAnaliza.PerformClick()
            Dim a As cAnalizaSistemPrezrac = f.pnlBody.Controls(0)
            Dim ventilatorji = a.gridAnaliza.FindRow("Energija ventilatorjev", 1, 0, False)
            ' January, in the heating season: (100 + 150 W) × 31 days × the zone's hours
            Dim c As New Cona(skupni.izbraniProjekt, CInt(s.cSistem("idCona")))
            ' Only the supply and exhaust fans of 100 + 150 W are checked here, over January's 31
            ' days of the zone's hours.
            Assert.Equal(250 * 31 * CDbl(c("UrDanPrezrac")) / 1000, CDbl(a.gridAnaliza(ventilatorji, 1)), 6)
        End Using
    End Sub

End Class
