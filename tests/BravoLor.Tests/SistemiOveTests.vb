Imports System.Reflection

' Renewables, solar collectors, lighting and the own ventilation system as the main
' window opens them; then the figures that the call sites decide.
Public Class SistemiOveTests

    ''' <summary>A project in Ljubljana with an office zone of 100 m², both saved.</summary>
    Friend Shared Function NovProjekt() As Projekt
        ' TestDb.Create gives a new database and current folder on each call, so every test that
        ' starts with NovProjekt works on its own data.
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Pisarne"
        p("LokacijaX") = 462500
        p("LokacijaY") = 101500
        p.Shrani()
        ' The project is opened again by the identity skupni.PridobiIdent gives after the save, so
        ' the zone is attached to the stored row.
        p = New Projekt(skupni.PridobiIdent())
        Dim c As New Cona(p, True)
        c("Cona") = "Pisarne"
        c("idNamembnost") = 3
        ' These 100 m² are the area that the lighting figures below multiply by.
        c("NetoPovrsina") = 100
        c("NetoVolumen") = 300
        c.Shrani()
        Return p
    End Function

    ''' <summary>The main window with the test project (by its building's name) chosen and the given section opened.</summary>
    Friend Shared Function OdpriSekcijo(ByVal f As Osnovni, ByVal sekcija As cLabel, Optional ByVal stavba As String = "Pisarne") As Control
        f.Show()
        ' After Show, the body panel's first control is the projects list.
        Dim projekti As cProjekt = f.pnlBody.Controls(0)
        ' FindRow searches column 1 from row 1, which skips the header, and ignores case.
        ' Selecting that row makes the project the one the section works on.
        projekti.gridProjekti.Select(projekti.gridProjekti.FindRow(stavba, 1, 1, False), 1)
        ' A label has no PerformClick, so Sprozi raises its protected OnMouseClick.
        Sprozi(sekcija, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        ' The click replaces the projects list with the section's view, which is now the body
        ' panel's first control.
        Return f.pnlBody.Controls(0)
    End Function

    ''' <summary>Clicks the row whose first column holds kljuc in the pick list the button opens.</summary>
    Friend Shared Sub Izberi(ByVal gumb As Button, ByVal kljuc As String)
        gumb.PerformClick()
        ' The pick list is taken as the last open form, so the button click must be what opened
        ' it.
        Dim pick As Form = Application.OpenForms.Cast(Of Form).Last()
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = pick.Controls.OfType(Of C1.Win.C1FlexGrid.C1FlexGrid)().Single()
        ' The search starts at row 0 in column 0 with full match on, so key "2" cannot hit a row
        ' such as "20". The last column is then selected.
        grid.Select(grid.FindRow(kljuc, 0, 0, False, True), grid.Cols.Count - 1)
        Sprozi(grid, "OnClick", EventArgs.Empty)
        ' Choosing a row closes and disposes the pick list, and this assert checks that it did.
        Assert.True(pick.IsDisposed)
    End Sub

    Private Shared Sub Vpisi(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal vrstica As Integer, ByVal vrednost As Double)
        ' Values always go into column 2 of the given row.
        GridTests.TypeInto(grid, vrstica, 2, CStr(vrednost))
    End Sub

    ''' <summary>Runs dejanje, answers the message box it shows with odgovor and gives its text.</summary>
    Private Shared Function Sporocilo(ByVal dejanje As Action, Optional ByVal odgovor As DialogResult = DialogResult.OK) As String
        Dim besedilo As String = Nothing
        ' A Windows Forms timer ticks on the UI thread inside the message box's modal loop, so it
        ' can read and close the box while dejanje is still blocked showing it.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                ' The box is found by its type name because its class cannot be referred to as a
                ' type here.
                Dim okno = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.GetType().Name = "MessageBoxForm")
                If okno Is Nothing Then Return
                ' The timer stops first so that a later tick does not read again.
                t.Stop()
                ' The text is read through the box's private msgbox_text field by reflection.
                besedilo = CStr(okno.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno))
                ' Setting DialogResult ends the modal loop and hands odgovor back to the code that
                ' showed the box.
                okno.DialogResult = odgovor
            End Sub
        t.Start()
        dejanje()
        ' If no box appeared, besedilo stays Nothing and the caller's assert fails.
        t.Stop()
        Return besedilo
    End Function

    <Fact>
    Public Sub PvSystemIsStoredAndItsYieldFollowsTheIrradiation()
        Dim p = NovProjekt()
        Using f As New Osnovni
            Dim ove As cSistemOVE = OdpriSekcijo(f, f.lblOVE)
            ove.btnNov.PerformClick()
            Dim o As cOVEOnly = ove.pnlForm.Controls(0)
            ' Confirming without a name shows the message and leaves the form open to be filled.
            Assert.Equal("Naziv je obvezno vnosno polje", Sporocilo(Sub() ove.btnPotrdi.PerformClick()))
            o.txtNaziv.MyText = "Streha"
            o.txtPovrsina.MyText = "20"
            ' Picks are keyed by their first column, but the system stores the names, as the
            ' asserts below show.
            Izberi(o.pickTipCelic, "2")
            Izberi(o.pickNacinVgradnje, "1")
            Izberi(o.pickSmer, "J")
            Izberi(o.pickNaklon, "30")
            ove.btnPotrdi.PerformClick()
            Assert.Equal("Streha", ove.gridSistemi(1, 1))

            ' The new system's id is read from column 0 of the grid's first data row.
            Dim s As New SistemOve(p, CInt(ove.gridSistemi(1, 0)))
            Assert.Equal("Polikristalne celice", s("TipCelic"))
            Assert.Equal("Dobro prezračevani moduli", s("NacinVgradnje"))
            Assert.Equal("J", s("Smer"))
            Assert.Equal(30, CInt(s("Naklon")))
            ' OddajaVOmrezje comes out true even though the form never set it.
            Assert.True(CBool(s("OddajaVOmrezje")))

            ' zone A at 30° south: Σ irradiation / 1000 × days × 20 m² × Rs 0.13 × Rp 0.8
            ove.btnAnaliza.PerformClick()
            Dim a As cAnalizaSistemOVE = f.pnlBody.Controls(0)
            ' Here 2.08 is 20 × 0.13 × 0.8, so January in column 1 is 1.534 × 31 × 2.08 =
            ' 98.91232.
            Assert.Equal(1534 / 1000 * 31 * 2.08, CDbl(a.gridAnaliza(1, 1)), 6)
            ' Column 13, after the twelve months, holds the year's total.
            Assert.Equal(2863.89376, CDbl(a.gridAnaliza(1, 13)), 6)
            Assert.True(a.lblLegenda.Visible)
            a.btnNazaj.PerformClick()
            ' Going back shows the same section instance, not a new one.
            Assert.Same(ove, f.pnlBody.Controls(0))
        End Using
    End Sub

    <Fact>
    Public Sub SolarGainIsCappedByTheCollectorAndABuildingWithoutOneIsStoredAfterADelete()
        Dim p = NovProjekt()
        Using f As New Osnovni
            Dim sol As cSolarniSistem = OdpriSekcijo(f, f.lblSolarniSistem)
            sol.btnNov.PerformClick()
            ' Vacuum is chosen before the area is typed, so the 8 m² cap applies when the area is
            ' entered.
            sol.rbSSEVakuumski.Checked = True
            Assert.Equal("Št. st. enot je obvezno vnosno polje", Sporocilo(Sub() sol.btnPotrdi.PerformClick()))
            sol.txtStStanovanj.MyText = "3"
            sol.txtPovrsinaSSE.MyText = "10"
            ' vacuum collectors count at most 8 m²: 600 × 3 × 8
            Assert.Equal("8", sol.txtPovrsinaSSE.MyText)
            ' The gain uses the capped 8 m², not the 10 m² that was typed.
            Assert.Equal("14400", sol.txtToplotniDobitki.MyText)
            sol.btnPotrdi.PerformClick()
            ' The solar system is read for the project alone, with no id of its own.
            Dim s As New SolarniSistem(p)
            s.Pridobi()
            Assert.Equal(14400.0, CDbl(s("ToplotniDobitki")))

            ' deleted and added again in the same view as a building without one, that is stored
            Assert.Equal("Brisali boste solarni sistem. Nadaljujem?", Sporocilo(Sub() sol.btnBrisi.PerformClick(), DialogResult.Yes))
            sol.btnNov.PerformClick()
            ' Confirming the empty new entry gives no message this time, unlike the first confirm.
            sol.btnPotrdi.PerformClick()
            ' The same object is loaded again, so it shows what the second confirm stored.
            s.Pridobi()
            Assert.True(s.Valid)
            ' idSSE 3 is the kind that is stored for a building without a solar system.
            Assert.Equal(3, CInt(s("idSSE")))
            Assert.Equal(0.0, CDbl(s("ToplotniDobitki")))
        End Using
    End Sub

    <Fact>
    Public Sub LightingFiguresFollowTheInputsBeforeAndAfterSaving()
        Dim p = NovProjekt()
        Using f As New Osnovni
            Dim r As cRazsvetljava = OdpriSekcijo(f, f.lblRazsvetljava)
            r.btnNov.PerformClick()
            ' A new entry starts with the name of the project's only zone.
            Assert.Equal("Pisarne", r.txtCona.MyText)
            Assert.Equal("Instalirana moč svetilk je obvezno polje.", Sporocilo(Sub() r.btnPotrdi.PerformClick()))

            ' Row 1 holds the installed power, 10 W/m².
            Vpisi(r.gridInput, 1, 10)
            ' the hours picker sets the day and the night hours of the chosen use together
            r.gridInput.Select(2, 3)
            Sprozi(r.gridInput, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Dim pick = Application.OpenForms.OfType(Of pickVrednostiSistemov)().Single()
            ' The use is looked up in column 2 from row 0, ignoring case.
            pick.Grid.Select(pick.Grid.FindRow("Pisarne", 0, 2, False), 2)
            Sprozi(pick.Grid, "OnClick", EventArgs.Empty)
            ' The chosen use fills 2250 day hours in row 2 and 250 night hours in row 3.
            Assert.Equal(2250.0, CDbl(r.gridInput(2, 2)))
            Assert.Equal(250.0, CDbl(r.gridInput(3, 2)))
            ' The factors in rows 4 and 5 both multiply the day hours, and one of them also
            ' multiplies the night hours.
            Vpisi(r.gridInput, 4, 0.9)
            Vpisi(r.gridInput, 5, 0.9)
            Assert.Equal(15.0, CDbl(r.gridInput(1, 5)))
            ' (2250 × 0.9 × 0.9 + 250 × 0.9) h × 100 m² × 10 W/m² = 2047.5 kWh
            Assert.Equal(2048, CInt(r.gridInput(6, 2)))
            Assert.Equal(5119, CInt(r.gridInput(7, 2)))
            Assert.Equal(1085, CInt(r.gridInput(8, 2)))

            r.btnPotrdi.PerformClick()
            Assert.Equal("Pisarne", r.gridSistemi(1, 1))
            Dim s As New SistemRazsvet(p, CInt(r.gridSistemi(1, 0)))
            ' The stored Energija column keeps the rounded 2048, while the Energija property gives
            ' 2047.5.
            Assert.Equal(2048.0, CDbl(s("Energija")))
            Assert.Equal(1, CInt(s("Status")))
            Assert.Equal(2047.5, s.Energija, 6)
        End Using
    End Sub

    <Fact>
    Public Sub OwnVentilationSystemIsStoredAndAnalysed()
        ' The returned project is not needed, because the view works on skupni.izbraniProjekt.
        NovProjekt()
        Using f As New Osnovni
            Dim m As cSistemMoj = OdpriSekcijo(f, f.lblMojSistem)
            m.btnNov.PerformClick()
            Dim v As cPrezracOnly = m.pnlForm.Controls(0)
            v.txtNaziv.MyText = "Odvod"
            SistemHlajenjaPrezracTests.IzberiCono(v.pickCona)
            Izberi(v.pickVrsta, "0")
            ' Row 2's 50 is the fan power that the analysis multiplies by.
            Vpisi(v.gridInput, 1, 300)
            Vpisi(v.gridInput, 2, 50)
            m.btnPotrdi.PerformClick()
            Assert.Equal("Odvod", m.gridSistemi(1, 1))

            m.btnAnaliza.PerformClick()
            Dim a As cAnalizaSistemPrezrac = f.pnlBody.Controls(0)
            ' The zone is read by the system's idCona to get its daily ventilation hours.
            Dim c As New Cona(skupni.izbraniProjekt, CInt(m.cSistem("idCona")))
            ' The row is found by its label in column 0, searching from row 1, and column 1 is
            ' January: 50 × 31 × hours / 1000.
            Assert.Equal(50 * 31 * CDbl(c("UrDanPrezrac")) / 1000, CDbl(a.gridAnaliza(a.gridAnaliza.FindRow("Energija ventilatorjev", 1, 0, False), 1)), 6)
            a.btnNazaj.PerformClick()
            Assert.Same(m, f.pnlBody.Controls(0))
        End Using
    End Sub

    ' Figures that the call sites carry.

    <Fact>
    Public Sub AWindowTypeFromItsDialogIsListedWithItsFigures()
        ' Only the database is needed here, not a project.
        TestDb.Create()
        Dim id As Integer
        Using f As New frmTipOkno
            f.Show()
            f.txtNaziv.MyText = "Troslojno"
            f.txtTopPrehZasteklitve.MyText = CStr(0.6)
            f.txtTopPrehOkvirja.MyText = CStr(1.2)
            f.txtEnergPrehZasteklitve.MyText = CStr(0.5)
            f.btnPotrdi.PerformClick()
            ' DialogResult.Yes marks a saved type, and Id is read before the dialog is disposed.
            Assert.Equal(DialogResult.Yes, f.DialogResult)
            id = f.Id
        End Using
        Dim tipi As New TipiOkno
        tipi.Pridobi()
        Dim r = tipi.Rows.Find(id)
        Assert.Equal({0.6, 1.2, 0.5}, {CDbl(r("TopPrehZasteklitve")), CDbl(r("TopPrehOkvirja")), CDbl(r("EnergPrehZasteklitve"))})
        ' JeOkno is true even though the dialog has no field for it.
        Assert.True(CBool(r("JeOkno")))
        ' an import with the same figures and name finds this type
        Assert.Equal(id, tipi.PridobiPoLastnostih(New TipOkno(id)))
    End Sub

    <Fact>
    Public Sub TheProjectsHourTableIsTheSharedOneShiftedByItsJanuaryTemperature()
        Dim p = NovProjekt()
        ' Ljubljana's January, -0.3 °C, rounds to 0: one degree above the table's reference -1
        Dim t As InfoTCN = p.TCN(True)
        Dim vir = skupni.InfoTCN
        Assert.Equal(vir.Rows.Count, t.Rows.Count)
        Assert.Equal(0.0, CDbl(t.Rows(0)(1)))
        For i As Integer = 0 To vir.Rows.Count - 2
            Assert.Equal(vir.Rows(i)(1), t.Rows(i + 1)(1))
        Next
        ' Once the cached table is cleared, TCN(False) gives the shared values without the shift.
        p.SetTCNNothing()
        Assert.Equal(vir.Rows(5)(1), p.TCN(False).Rows(5)(1))
    End Sub

    <Fact>
    Public Sub HotWaterBoilerLossComesFromItsFuelsTable23Factor()
        Dim p = NovProjekt()
        Dim g As New GeneratorTV(New SistemTV(p, True), True)
        g("idVirEnergije") = 1
        g("idVrstaGTV") = 2
        g("idNacinOgrevanja") = 2
        g("izk100") = 0.9
        ' PridobiVrednostiVirGT sets idTabela23 from the fuel, generator kind and heating mode set
        ' above.
        g.PridobiVrednostiVirGT()
        Dim fhs = skupni.Tabela23.Fhs(CInt(g("idTabela23")))
        Assert.True(fhs > 1)
        ' The loss is (fhs − 0.9) / 0.9 × 300, where 300 is the demand passed in. For example, an
        ' fhs of 1.08 would give 60.
        Assert.Equal((fhs - 0.9) / 0.9 * 300, g.Qwgl(1, 300), 6)
    End Sub

    ' PbuGKomb gets the second generator's idNacinDelovanja (2 solo, 3 combined), as
    ' SistemOgrevanja passes it; in a month without demand the two modes give it all or nothing.
    <Fact>
    Public Sub PriorityAndMultivalentModesShareAMonthWithoutDemandOppositely()
        Dim p = NovProjekt()
        Dim g As New GeneratorToplote(New SistemOgrevanja(p, True), True)
        g("idVrstaGT") = 6
        g("mocGT") = 10
        Dim nacin As Integer = 2
        Assert.Equal(1.0, g.PbuGKomb(6, 0, nacin))
        Assert.Equal(0.0, g.PbuGKomb(6, 500, nacin))
        nacin = 3
        Assert.Equal(0.0, g.PbuGKomb(6, 0, nacin))
    End Sub

End Class
