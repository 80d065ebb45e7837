' The main windows: the session start on load, the sections the navigation puts into
' the body, the title bar and its zone picker, and the measured-certificate window's list.
Public Class OsnovniTests

    ''' <summary>The test database, and the help-video list the program reads from the current folder.</summary>
    Private Shared Sub NovaBaza()
        Dim mapa = TestDb.Create()
    End Sub

    ''' <summary>A project with a heated zone "Pritličje" and then an unheated one "Klet" (use "000").</summary>
    Private Shared Function NovProjekt() As Projekt
        NovaBaza()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p("LokacijaX") = 462500
        p("LokacijaY") = 101500
        p.Shrani()
        p = New Projekt(skupni.PridobiIdent())
        Dim ogrevana As New Cona(p, True)
        ogrevana("Cona") = "Pritličje"
        ogrevana.Shrani()
        Dim klet As New Cona(p, True)
        klet("Cona") = "Klet"
        klet("idNamembnost") = 5
        klet.Shrani()
        Return p
    End Function

    Private Shared Sub Klik(ByVal postavka As cLabel)
        Sprozi(postavka, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub LoadStartsTheSessionAndShowsTheProjects()
        NovaBaza()
        skupni.izbraniProjekt = Nothing
        skupni.izbranaCona = Nothing
        Dim prej = skupni.con
        skupni.idProjektTERMO = 0
        Using f As New Osnovni
            f.Show()
            Assert.NotSame(prej, skupni.con)
            Assert.Equal(CInt(skupni.sTermo), skupni.idProjektTERMO)
            ' the projects, read through the new connection, with the template
            Dim projekti As cProjekt = f.pnlBody.Controls.Cast(Of Control).Single()
            Assert.Equal("Predloge konstrukcij", projekti.gridProjekti(1, 1))
            Assert.True(f.lblProjekt.Selected)
            Assert.False(f.lblCona.Enabled)
            Assert.Equal(skupni.omogociSisteme, f.lblOgrevanje.Visible)
            Assert.Equal(skupni.devMode, f.lblDorvinoPanel.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AProjectChosenInProjektOpensTheSectionsOfItsZone()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            Dim projekti As cProjekt = f.pnlBody.Controls(0)
            projekti.gridProjekti.Select(projekti.gridProjekti.FindRow("Hiša", 1, 1, False), 1)
            Assert.Equal("Projekt: Hiša", f.lblNaslovProjekt.Text)
            Assert.True(f.lblCona.Enabled AndAlso f.lblKonstrukcije.Enabled)

            Klik(f.lblStrehe)
            Assert.Same(f.comKonstrukcije, f.pnlBody.Controls(0))
            Assert.Equal(cKonstrukcija.eVrstaKonstrukcije.Strehe, f.comKonstrukcije.VrstaKonstrukcije)
            Assert.Equal("Cona: Pritličje", f.lblNaslovCona.Text)
            Assert.True(f.btnCona.Visible)
            Assert.True(f.lblStrehe.Selected AndAlso Not f.lblProjekt.Selected)

            ' the zone list starts with no zone chosen, so the zone sections close
            Klik(f.lblCona)
            Assert.IsType(Of cCona)(f.pnlBody.Controls(0))
            Assert.False(f.lblKonstrukcije.Enabled)
            Assert.False(f.btnCona.Visible)

            Klik(f.lblOgrevanje)
            Assert.Same(f.comOgrevanje, f.pnlBody.Controls(0))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheZonePickerSwitchesTheZoneOfTheSectionShown()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            Dim zone As New cone(p)
            zone.Pridobi()
            skupni.izbraniProjekt = p
            skupni.izbranaCona = New Cona(p, CInt(zone.Rows(0)(0)))
            Klik(f.lblOkna)
            Dim okna As cOkno = f.pnlBody.Controls(0)
            Assert.Equal(cKonstrukcija.eVrstaKonstrukcije.OknaInVrata, okna.VrstaKonstrukcije)

            f.btnCona.PerformClick()
            Dim pick = Application.OpenForms.OfType(Of pickCone)().Single()
            pick.Grid.Select(pick.Grid.FindRow(CStr(zone.Rows(1)(0)), 0, 0, False, True), 1)
            Sprozi(pick.Grid, "OnClick", EventArgs.Empty)

            Assert.Equal("Klet", skupni.izbranaCona("Cona"))
            Assert.Equal("Klet", okna.Cona)
            Assert.Equal("Cona: Klet", f.lblNaslovCona.Text)
            ' an unheated zone has windows in its partition wall
            Assert.Equal(cKonstrukcija.eVrstaKonstrukcije.OknaInVrataVpredelnemZidu, okna.VrstaKonstrukcije)
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The envelope registers its title bar when it becomes visible: opened after the bridges, the zone
    ''' picked in it (Klet) shows its envelope at once, and coming from Cone it offers the zone picker. A
    ''' section that comes back from its analysis gets its title bar back.
    ''' </summary>
    <Fact>
    Public Sub TheEnvelopeShownAfterAnotherSectionTakesTheZonePicker()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            Dim zone As New cone(p)
            zone.Pridobi()
            Dim pritlicje As New Cona(p, CInt(zone.Rows(0)(0)))
            skupni.izbraniProjekt = p
            skupni.izbranaCona = pritlicje
            Klik(f.lblToplotniMostovi)
            Klik(f.lblZunanjiOvoj)
            Dim ovoj As cZunanjiOvoj = f.pnlBody.Controls(0)
            f.btnCona.PerformClick()
            Dim pick = Application.OpenForms.OfType(Of pickCone)().Single()
            pick.Grid.Select(pick.Grid.FindRow(CStr(zone.Rows(1)(0)), 0, 0, False, True), 1)
            Sprozi(pick.Grid, "OnClick", EventArgs.Empty)
            Assert.Equal("Cona: Klet", f.lblNaslovCona.Text)
            Assert.Equal("Klet", ovoj.Cona)
            Assert.True(ovoj.pnlPodatki.Visible)

            Klik(f.lblCona)
            skupni.izbranaCona = pritlicje
            Klik(f.lblZunanjiOvoj)
            Assert.True(f.btnCona.Visible)

            ' back from a construction's analysis the title bar is the list's again
            Dim zid As New Konstrukcija(p, pritlicje, True)
            zid("Naziv") = "Zid"
            Dim tip = TipKonstrukcije.PridobiPrviTipKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.Zunanje)
            For Each kljuc As String In {"idTipKonstrukcije", "Opcije", "Rai", "Rae", "Udov"}
                zid(kljuc) = tip(kljuc)
            Next
            zid.Shrani()
            Klik(f.lblKonstrukcije)
            f.comKonstrukcije.gridKonstrukcije.Select(1, 1)
            f.comKonstrukcije.btnAnaliza.PerformClick()
            CType(f.pnlBody.Controls(0), cAnalizaKonstrukcije).btnNazaj.PerformClick()
            Assert.Equal("Cona: Pritličje", f.lblNaslovCona.Text)
            Assert.True(f.btnCona.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnUnheatedPurposeChosenForANewZoneKeepsItsId()
        NovaBaza()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p("StCon") = 100
        p.Shrani()
        Dim id = skupni.PridobiIdent()
        Using f As New Osnovni
            f.Show()
            skupni.izbraniProjekt = New Projekt(id)
            Klik(f.lblCona)
            Dim cone As cCona = f.pnlBody.Controls(0)
            cone.btnNov.PerformClick()
            cone.pickNamembnost.PerformClick()
            Dim pick = Application.OpenForms.OfType(Of pickNamembnost)().Single()
            pick.Grid.Select(pick.Grid.FindRow("5", 0, 0, False, True, False), 2)
            Sprozi(pick.Grid, "OnClick", EventArgs.Empty)
            Assert.Equal("Neogrevana cona", cone.txtNamembnost.MyText)
            Assert.Equal(5, CInt(cone.j("idNamembnost")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheMeasuredCertificateWindowListsTheCertificates()
        TestDb.Create()
        Dim m As New MEI(True)
        m("Stavba") = "Šola"
        m.Shrani()
        Using f As New OsnovniMEI
            f.Show()
            Assert.Same(f, f.comMEI.Parent.Parent)
            Assert.Equal("Šola", f.comMEI.gridMEI(1, 1))
            f.Close()
        End Using
    End Sub

End Class
