' Zones through cCona as Osnovni hosts it: the list, adding, editing and deleting a
' zone, and the calculators of the intermittent-heating temperature, the internal gains, the air
' change and the pre-heating of the supply air.
Public Class ConaTests

    ''' <summary>A project "Hiša" for stCon zones with a heated house zone "Pritličje" (100 m², 250 m³,
    ''' natural ventilation) and a zone "Klet".</summary>
    Private Shared Function NovProjekt(ByVal stCon As Integer) As Projekt
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p("LokacijaX") = 462500
        p("LokacijaY") = 101500
        ' StCon is the number of zones the project allows.
        p("StCon") = stCon
        p.Shrani()
        ' The project is reopened by its new identity so its zones are tied to the stored record.
        p = New Projekt(skupni.PridobiIdent())
        Dim c As New Cona(p, True)
        c("Cona") = "Pritličje"
        c("BrutoVolumen") = 330
        c("NetoVolumen") = 250
        c("NetoPovrsina") = 100
        c("idPrezracevanje") = 1
        c("KolZraka") = 125
        c("KolZrakaP") = 125
        c.Shrani()
        ' With one zone allowed only "Pritličje" is stored; otherwise "Klet" is added as a second
        ' zone.
        If stCon > 1 Then
            c = New Cona(p, True)
            c("Cona") = "Klet"
            c.Shrani()
        End If
        Return p
    End Function

    ''' <summary>The zone section of project "Hiša", chosen as a user does.</summary>
    Private Shared Function Cone(ByVal f As Osnovni) As cCona
        f.Show()
        Dim cp As cProjekt = f.pnlBody.Controls(0)
        ' C1FlexGrid's FindRow searches column 1 from row 1 for the project name; selecting that
        ' row makes it the current project.
        cp.gridProjekti.Select(cp.gridProjekti.FindRow("Hiša", 1, 1, False), 1)
        ' Clicking the zone label puts the cCona section into the body panel, which is what gets
        ' returned.
        Sprozi(f.lblCona, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Return f.pnlBody.Controls(0)
    End Function

    ''' <summary>Picks the row with this text in column stolpec of a picker's grid, as a click does.</summary>
    Private Shared Sub Izberi(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal besedilo As String, ByVal stolpec As Integer)
        ' The search starts at row 0, so a picker grid's fixed rows are looked at too; the click
        ' then takes the selected row as the choice.
        grid.Select(grid.FindRow(besedilo, 0, stolpec, False), 1)
        Sprozi(grid, "OnClick")
    End Sub

    Private Shared Function Shranjena(ByVal c As cCona) As Cona
        ' The zone is read back from the database by the edited record's id, so assertions check
        ' what was stored, not what the form shows.
        Return New Cona(skupni.izbraniProjekt, c.j.Id)
    End Function

    <Fact>
    Public Sub TheZonesOfTheProjectAreListedAndChoosingOneSelectsIt()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            ' Row 1 is the first zone: name in column 1, net volume in column 2.
            Assert.Equal("Pritličje", c.gridCone(1, 1))
            Assert.Equal(250.0, CDbl(c.gridCone(1, 2)))
            ' the list starts with no zone chosen
            Assert.Null(skupni.izbranaCona)
            ' The constructions section stays disabled until a zone is chosen.
            Assert.False(f.lblKonstrukcije.Enabled)
            c.gridCone.Select(2, 1)
            Assert.Equal("Klet", skupni.izbranaCona("Cona"))
            Assert.Equal("Cona: Klet", f.lblNaslovCona.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AZoneIsAddedEditedAndDeleted()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            c.btnNov.PerformClick()
            ' With two zones already stored the proposed name is "Cona 3".
            Assert.Equal("Cona 3", c.txtNaziv.MyText)
            c.pickNamembnost.PerformClick()
            Izberi(Application.OpenForms.OfType(Of pickNamembnost)().Single().Grid, "111", 1)
            c.txtBrutoProstor.MyText = "300"
            c.txtNetoProstor.MyText = "240"
            c.txtNetoPovrsina.MyText = "80"
            c.txtStEtaz.MyText = "1"
            For Each t In {c.txtVisina, c.txtSirina, c.txtDolzina}
                t.MyText = "10"
            Next
            c.pickPrezracevanje.PerformClick()
            Izberi(Application.OpenForms.OfType(Of pickNacinPrezracevanja)().Single().Grid, "Naravno prezračevanje", 1)
            ' natural ventilation starts at half the net volume an hour, in summer as in winter
            Assert.Equal("120", c.txtKolicinaZraka.MyText)
            Assert.Equal("120", c.txtKolicinaZrakaP.MyText)

            c.txtNaziv.MyText = ""
            Using d As New Dialogi(Dialogi.Gumb("OK"))
                c.btnPotrdi.PerformClick()
                ' An empty name stops the save with a single message, the name box's own error
                ' text, answered with OK.
                Assert.Equal({c.txtNaziv.ErrorMessage}, d.Sporocila)
            End Using
            c.txtNaziv.MyText = "Mansarda"
            c.btnPotrdi.PerformClick()
            Dim nova = Shranjena(c)
            Assert.Equal("Mansarda", nova("Cona"))
            Assert.Equal("111", nova("SifraN"))
            Assert.Equal(80.0, CDbl(nova("NetoPovrsina")))
            Assert.Equal(120.0, CDbl(nova("KolZrakaP")))
            ' VcP is stored equal to the summer airflow KolZrakaP.
            Assert.Equal(120.0, CDbl(nova("VcP")))
            Assert.Equal("Mansarda", c.gridCone(3, 1))

            c.btnUredi.PerformClick()
            c.txtNaziv.MyText = "Podstrešje"
            c.btnPotrdi.PerformClick()
            Assert.Equal("Podstrešje", Shranjena(c)("Cona"))
            Assert.Equal("Podstrešje", c.gridCone(3, 1))

            ' The id is taken before deleting, as the record is no longer valid afterwards.
            Dim id = c.j.Id
            Using d As New Dialogi(Dialogi.Gumb("Yes"))
                c.btnBrisi.PerformClick()
            End Using
            Assert.False(New Cona(skupni.izbraniProjekt, id).Valid)
            ' Three grid rows are the header row and the two zones left.
            Assert.Equal(3, c.gridCone.Rows.Count)
            Assert.Null(skupni.izbranaCona)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NoMoreZonesThanTheProjectAllows()
        NovProjekt(1)
        Using f As New Osnovni
            Dim c = Cone(f)
            Using d As New Dialogi(Dialogi.Gumb("OK"))
                c.btnNov.PerformClick()
                Assert.Equal({"Vnešeno je že 1 con, kot je določeno na projektu"}, d.Sporocila)
            End Using
            ' The limit blocks the new entry, so the form never switches to editing and the
            ' confirm button stays hidden.
            Assert.False(c.btnPotrdi.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IntermittentHeatingTakesTheTimeWeightedTemperature()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            c.gridCone.Select(1, 1)
            c.btnUredi.PerformClick()
            ' Choosing heated shows the temperature calculator.
            c.rbOgrevanaDa.Checked = True
            Assert.True(c.calcTemp.Visible)
            Using d As New Dialogi(Sub(o)
                                       Dim k = CType(o, CalcPomoc)
                                       k.txtDanUr.MyText = "16"
                                       k.txtDanTemp.MyText = "22"
                                       Sprozi(k.txtDanTemp, "OnLeave")
                                       k.txtNocTemp.MyText = "19"
                                       Sprozi(k.txtNocTemp, "OnLeave")
                                       k.bntOK.PerformClick()
                                   End Sub)
                c.calcTemp.PerformClick()
            End Using
            ' 16 h at 22 °C and the other 8 h at 19 °C give (352 + 152) / 24 = 21 °C.
            Assert.Equal("21", c.txtNotranjaTemp.MyText)
            c.btnPotrdi.PerformClick()
            Dim z = Shranjena(c)
            ' Using the calculator marks the zone as intermittently heated and stores its day
            ' hours and day temperature with the result.
            Assert.True(CBool(z("Prekinitve")))
            Assert.Equal(21.0, CDbl(z("NotranjaTemp")))
            Assert.Equal(16, CInt(z("UrDanTemp")))
            Assert.Equal(22.0, CDbl(z("DanTemp")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub InternalGainsOfWinterAndSummer()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            c.gridCone.Select(1, 1)
            c.btnUredi.PerformClick()
            ' 12 h of 6 W/m² and 12 h of 1 W/m²
            Using d As New Dialogi(Sub(o)
                                       Dim k = CType(o, CalcPomoc)
                                       k.txtDanTemp.MyText = "6"
                                       Sprozi(k.txtDanTemp, "OnLeave")
                                       k.txtNocTemp.MyText = "1"
                                       Sprozi(k.txtNocTemp, "OnLeave")
                                       k.bntOK.PerformClick()
                                   End Sub)
                c.calcViri.PerformClick()
            End Using
            ' summer: by day 2 W/m² of lighting, 500 W of appliances and two people (115 W each)
            ' over 100 m², by night the 4 W/m² the zone had
            Using d As New Dialogi(Sub(o)
                                       Dim k = CType(o, CalcViriP)
                                       k.txtRazsvetljava.MyText = "2"
                                       k.txtMocNaprav.MyText = "500"
                                       k.txtStLjudi.MyText = "2"
                                       k.bntOK.PerformClick()
                                   End Sub)
                c.calcViriP.PerformClick()
            End Using
            c.btnPotrdi.PerformClick()
            Dim z = Shranjena(c)
            ' With 12 h on each side the winter gains are (12 × 6 + 12 × 1) / 24 = 3.5 W/m².
            Assert.Equal(3.5, CDbl(z("NotranjiViri")), 6)
            ' The day value is 2 W/m² lighting + 500 W / 100 m² + 2 × 115 W / 100 m² = 9.3 W/m².
            Assert.Equal((12 * 9.3 + 12 * 4) / 24, CDbl(z("NotranjiViriP")), 3)
            Assert.Equal(500.0, CDbl(z("MocNaprave")))

            ' the summer gains need the floor area
            c.btnUredi.PerformClick()
            c.txtNetoPovrsina.MyText = ""
            Using d As New Dialogi(Dialogi.Gumb("OK"))
                c.calcViriP.PerformClick()
                ' With no floor area the summer calculator is replaced by a message showing the
                ' floor-area box's error text.
                Assert.Equal({c.txtNetoPovrsina.ErrorMessage}, d.Sporocila)
            End Using
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheSummerAirChangeIsTheTimeWeightedRateAndGivesTheAirflow()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            c.gridCone.Select(1, 1)
            c.btnUredi.PerformClick()
            ' 16 h of 1 h⁻¹; by night no airing, raised to natural ventilation's 0.2 h⁻¹
            Using d As New Dialogi(Sub(o)
                                       Dim k = CType(o, CalcPrezrac)
                                       k.txtDanUr.MyText = "16"
                                       k.txtDanTemp.MyText = "1"
                                       k.txtNocTemp.MyText = "0"
                                       Sprozi(k.txtNocTemp, "OnLeave")
                                       k.bntOK.PerformClick()
                                   End Sub)
                c.pickIzmenjavaP.PerformClick()
            End Using
            c.btnPotrdi.PerformClick()
            Dim z = Shranjena(c)
            Dim n = (16 * 1 + 8 * 0.2) / 24
            ' (16 × 1 + 8 × 0.2) / 24 ≈ 0.733 h⁻¹, giving about 183.3 m³/h for the 250 m³ net
            ' volume.
            Assert.Equal(n, CDbl(z("IzmZrakaP")), 6)
            Assert.Equal(n * 250, CDbl(z("KolZrakaP")), 6)
            Assert.Equal(n * 250, CDbl(z("VcP")), 6)
            ' Only the summer airflow changes; the winter one keeps its 125 m³/h.
            Assert.Equal(125.0, CDbl(z("KolZraka")))

            ' the air change needs the net volume: with the box emptied, a message instead of the
            ' calculator (confirmed, it would take the empty box as a number)
            c.btnUredi.PerformClick()
            c.txtNetoProstor.MyText = ""
            Dim potrdi As Action(Of Form) = Sub(o)
                                                ' One handler serves both dialogs: it confirms the
                                                ' calculator if one opens and otherwise answers the
                                                ' message with OK.
                                                If TypeOf o Is CalcPrezrac Then CType(o, CalcPrezrac).bntOK.PerformClick() Else Dialogi.Gumb("OK")(o)
                                            End Sub
            Using d As New Dialogi(potrdi, potrdi)
                c.pickIzmenjava.PerformClick()
                c.pickIzmenjavaP.PerformClick()
                ' Both the winter and the summer air-change pickers give the net-volume box's
                ' error instead of opening.
                Assert.Equal({c.txtNetoProstor.ErrorMessage, c.txtNetoProstor.ErrorMessage}, d.Sporocila)
            End Using
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PreheatingStoresItsShareAndMonthlyRise()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            c.gridCone.Select(1, 1)
            c.btnUredi.PerformClick()
            c.pickPrezracevanje.PerformClick()
            Izberi(Application.OpenForms.OfType(Of pickNacinPrezracevanja)().Single().Grid, "Mehansko prezračevanje z vračanjem toplote", 1)
            ' With heat-recovery ventilation chosen, the preheating option and its picker become
            ' available.
            c.rbpd.Checked = True
            Assert.True(c.pickPred.Visible)
            Using d As New Dialogi(Sub(o)
                                       Dim p = CType(o, frmPredgrevanje)
                                       ' A share of 150 % is refused with a message, answered by
                                       ' the second handler, and the form stays open for the
                                       ' corrected values.
                                       p.txtPOgProcent.MyText = "150"
                                       p.btnPotrdi.PerformClick()
                                       p.txtPOgProcent.MyText = "60"
                                       p.txtPHlProcent.MyText = "40"
                                       ' Row 1 of the month grid is January; its rise of 5 K is
                                       ' what MesecnaTemperaturaPredgrevanja(1) returns once
                                       ' stored.
                                       p.gridMesec(1, 1) = 5
                                       p.btnPotrdi.PerformClick()
                                   End Sub, Dialogi.Gumb("OK"))
                c.pickPred.PerformClick()
                Assert.Equal({"Odstotek deleža zraka s predgrevanjem mora biti med 0 in 100%"}, d.Sporocila)
            End Using
            c.btnPotrdi.PerformClick()
            Dim z = Shranjena(c)
            Assert.True(z.PredOgrevanje)
            ' The percentages are stored as fractions, 60 % as 0.6 and 40 % as 0.4.
            Assert.Equal(0.6, z.DelezZaOgrevanje, 6)
            Assert.Equal(0.4, z.DelezZaHlajenje, 6)
            Assert.Equal(5.0, z.MesecnaTemperaturaPredgrevanja(1))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnUnheatedZoneIsStoredWithItsOwnUse()
        NovProjekt(100)
        Using f As New Osnovni
            Dim c = Cone(f)
            c.btnNov.PerformClick()
            c.pickNamembnost.PerformClick()
            Izberi(Application.OpenForms.OfType(Of pickNamembnost)().Single().Grid, "000", 1)
            c.txtNetoProstor.MyText = "100"
            c.pickTesnost.PerformClick()
            Dim g = Application.OpenForms.OfType(Of pickTesnost)().Single().Grid
            ' Rows.Fixed is the first data row, so the first airtightness entry is taken.
            g.Select(g.Rows.Fixed, 1)
            Sprozi(g, "OnClick")
            c.pickCona.PerformClick()
            ' The unheated zone is linked to the heated zone "Pritličje".
            Izberi(Application.OpenForms.OfType(Of pickCone)().Single().Grid, "Pritličje", 1)
            c.btnPotrdi.PerformClick()
            Dim nova = Shranjena(c)
            ' The chosen use is stored both as its code in SifraN and as an id in idNamembnost.
            Assert.Equal("000", nova("SifraN"))
            Assert.Equal(5, CInt(nova("idNamembnost")))
            f.Close()
        End Using
    End Sub

End Class
