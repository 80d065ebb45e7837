' Windows and doors, the Qbiss Air element, window types, thermal bridges with the catalogue
' and the unheated zone's envelope, through the sections as the main window
' shows them and the pickers they open.
Public Class OvojTests

    Private pProjekt As Projekt
    Private pCona As Cona

    ''' <summary>A project with a location and one zone, heated or unheated ("000"), chosen.</summary>
    Private Sub NovaCona(ByVal neogrevana As Boolean)
        TestDb.Create()
        pProjekt = New Projekt(True)
        pProjekt("Stavba") = "Hiša"
        pProjekt("LokacijaX") = 462500
        pProjekt("LokacijaY") = 101500
        pProjekt.Shrani()
        pProjekt = New Projekt(skupni.PridobiIdent())
        Dim c As New Cona(pProjekt, True)
        c("Cona") = "Pritličje"
        If neogrevana Then c("idNamembnost") = 5
        c.Shrani()
        pCona = New Cona(pProjekt, skupni.PridobiIdent())
        skupni.izbraniProjekt = pProjekt
        skupni.izbranaCona = pCona
    End Sub

    ''' <summary>Chooses the project and zone again (the main window's start clears them) and opens a
    ''' section, as a click on its item does.</summary>
    Private Function Odsek(ByVal f As Osnovni, ByVal postavka As cLabel) As Control
        skupni.izbraniProjekt = pProjekt
        skupni.izbranaCona = pCona
        Sprozi(postavka, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Return f.pnlBody.Controls(0)
    End Function

    ''' <summary>The one picker of that type the section opened.</summary>
    Private Shared Function Izbira(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ' Type, area, orientation, an obstruction and outer blinds give U = f·Ug + (1-f)·Uf and
    ' the sun protection gg·Fs·Fc; the list shows the stored window and follows an edit.
    <Fact>
    Public Sub WindowIsStoredWithItsUAndSunProtectionAndListed()
        NovaCona(False)
        Dim tip As New TipOkno(1)
        Using f As New Osnovni
            f.Show()
            Dim okna As cOkno = Odsek(f, f.lblOkna)
            okna.nmuNova.PerformClick()
            okna.pickTip.PerformClick()
            Dim pt = Izbira(Of pickTipiOkno)()
            pt.Grid.Select(pt.Grid.FindRow(1, 0, 0, False, True, False), 1)
            Sprozi(pt.Grid, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            okna.txtPovrsina.MyText = "2"
            okna.txtSmer.MyText = "J"
            okna.txtKot1.MyText = "30"
            okna.pickSencilaZunaj.PerformClick()
            Dim ps = Izbira(Of pickSencila)()
            ps.Grid.Select(ps.Grid.FindRow("2", 0, 0, False, True, False), 1)
            Sprozi(ps.Grid, "OnClick", EventArgs.Empty)
            okna.btnPotrdi.PerformClick()

            Assert.Equal(2, okna.gridOkna.Rows.Count)
            Assert.Equal("Okno 1", okna.gridOkna(1, 1))
            Dim o As New Okno(pProjekt, pCona, CInt(okna.gridOkna(1, 0)))
            Assert.Equal(0.7 * tip("TopPrehZasteklitve") + 0.3 * tip("TopPrehOkvirja"), CDbl(o("TopPrehOkna")), 6)
            Assert.Equal(0.7 * tip("EnergPrehZasteklitve"), CDbl(o("EnergPrehOkna")), 6)
            Assert.InRange(CDbl(o("FaktorSencenja")), 0.01, 0.99)
            Assert.Equal(tip("EnergPrehZasteklitve") * o("FaktorSencenja") * 0.25, CDbl(o("Zascita")), 2)
            Assert.Equal("0001", CStr((New Cona(pProjekt, pCona.Id))("StanjeKonstrukcij")).Substring(0, 4))

            okna.btnUredi.PerformClick()
            okna.txtPovrsina.MyText = "3"
            okna.txtDelezZasteklitve.MyText = (0.6).ToString()
            okna.btnPotrdi.PerformClick()
            Assert.Equal(3.0, okna.gridOkna(1, 3))
            Assert.Equal(0.6, CDbl((New Okno(pProjekt, pCona, o.Id))("DelezZasteklitve")), 6)
            f.Close()
        End Using
    End Sub

    ' The chosen element gives its window type (by glass, core, frame and transmittance),
    ' the glazing share of its size and, on the window, the element's own U.
    <Fact>
    Public Sub QbissAirElementGivesTheWindowItsTypeShareAndU()
        NovaCona(False)
        Using f As New Osnovni
            f.Show()
            Dim okna As cOkno = Odsek(f, f.lblOkna)
            Using w As New wizTPOkna
                w.Show()
                DirectCast(w.pnlSelectImages.Controls(0), Button).PerformClick()
                w.btnNaprej.PerformClick()
                Assert.Equal(DialogResult.OK, w.DialogResult)
                Dim e As DorvinoOkno = w.IzbranoOkno
                Assert.Equal(Math.Round((e.visina - 2 * DorvinoOkno.letevV) * (e.sirina - 2 * DorvinoOkno.letevH) / ((e.visina + 0.02) * (e.sirina + 0.02)), 3), w.delezZasteklitve)
                Assert.Equal(w.idTipOkna, New TipiOkno().PridobiPoPrioriteti(1 * 1000 + e.idVrstePanela * 100 + 0 * 10 + e.idPropustnost))
                okna.PripravaVnosa()
                okna.DodajQairOkno(w.idTipOkna, w.delezZasteklitve, e)
            End Using
            Assert.False(okna.txtDelezZasteklitve.Enabled)
            okna.txtPovrsina.MyText = "2"
            okna.txtSmer.MyText = "S"
            okna.btnPotrdi.PerformClick()
            Dim o As New Okno(pProjekt, pCona, CInt(okna.gridOkna(1, 0)))
            Assert.Equal(o.tso.ToplotnaPrehodnost(CDbl(o("TopPrehZasteklitve")), CDbl(o("TopPrehOkvirja"))), CDbl(o("TopPrehOkna")), 3)
            Assert.Equal(o.tso.visina, okna.l.tso.visina)
            f.Close()
        End Using
    End Sub

    ' A new type is stored from its dialog; an edit re-saves the windows of that type, and
    ' a type in use can't be deleted.
    <Fact>
    Public Sub WindowTypeIsAddedAndItsEditReachesItsWindows()
        NovaCona(False)
        Dim id As Integer
        Using d As New frmTipOkno
            d.Show()
            d.txtNaziv.MyText = "Moje okno"
            d.txtTopPrehZasteklitve.MyText = "1"
            d.txtTopPrehOkvirja.MyText = "2"
            d.txtEnergPrehZasteklitve.MyText = (0.5).ToString()
            d.btnPotrdi.PerformClick()
            Assert.Equal(DialogResult.Yes, d.DialogResult)
            id = d.Id
        End Using
        Dim o As New Okno(pProjekt, pCona, True)
        o("Naziv") = "Okno" : o("Povrsina") = 2 : o("Smer") = "J" : o("idTipOkno") = id
        o.OsveziTipOkna()
        o("Zascita") = o.Zascita()
        o.Shrani()
        Dim okna As New Okna(pProjekt, pCona)
        okna.Pridobi()
        Dim idOkno As Integer = okna.Rows(0)(0)
        Assert.Equal(0.5, CDbl((New Okno(pProjekt, pCona, idOkno))("Zascita")), 6)
        Assert.Equal(TipiOkno.eMoznostiBrisanja.Uporabljen, New TipiOkno().MoznostBrisanja(id))

        Using d As New frmTipOkno
            d.Id = id
            d.Show()
            d.txtEnergPrehZasteklitve.MyText = (0.2).ToString()
            d.btnPotrdi.PerformClick()
        End Using
        Assert.Equal(0.2, CDbl((New Okno(pProjekt, pCona, idOkno))("Zascita")), 6)
        Call New Okno(pProjekt, pCona, idOkno).Brisi()
        Assert.Equal(TipiOkno.eMoznostiBrisanja.DovoljenZaBrisanje, New TipiOkno().MoznostBrisanja(id))
    End Sub

    ' A thickness-dependent catalogue bridge takes the ψ of the thickness chosen in the
    ' picker; it is stored and the zone's Ht adds length × ψ.
    <Fact>
    Public Sub ThicknessDependentCatalogueBridgeGivesThePsiOfTheChosenThickness()
        NovaCona(False)
        Dim katalog As New KatalogTM(1)
        katalog.Pridobi()
        Dim r As DataRow = katalog.Rows.Cast(Of DataRow)().First(Function(x) CBool(x("JeDebelina")))
        Using f As New Osnovni
            f.Show()
            Dim tm As cToplotniMost = Odsek(f, f.lblToplotniMostovi)
            tm.rbDolocitev.Checked = True
            tm.nmuNova.PerformClick()
            tm.cTM("idTipTM") = 1
            tm.txtTip.MyText = "Stik zunanje stene in medetažne plošče"
            tm.cTM("idKatalogTM") = r("idKatalogTM")
            tm.SetDebeline(r("Debeline"), r("Prehodnosti"))
            tm.pickDebelina.PerformClick()
            Dim pd = Izbira(Of pickDebeline)()
            pd.Grid.Select(2, 0)
            Sprozi(pd.Grid, "OnClick", EventArgs.Empty)
            tm.txtDolzina.MyText = "12"
            tm.btnPotrdi.PerformClick()

            Dim most As New ToplotniMost(pProjekt, pCona, CInt(tm.gridTM(1, 0)))
            Dim psi As Double = CDbl(CStr(r("Prehodnosti")).Split(";"c)(2))
            Assert.Equal("120", most("Debelina"))
            Assert.Equal(psi, CDbl(most("Prehodnost")), 6)
            Dim analiza As New AnalizaCona(pProjekt, pCona, skupni.eSezonaTip.Zima, skupni.PravilnikEnum.Pravilnik2010)
            analiza.Pridobi()
            Assert.Equal(12 * psi, analiza.Ht, 6)
            f.Close()
        End Using
    End Sub

    ' The type rules: a fixed catalogue picture gives its ψ and no thickness, a
    ' thickness-dependent one asks for the thickness; the known types (11, 12) take a typed ψ or χ.
    <Fact>
    Public Sub CataloguePictureOrKnownTypeDecideWhereThePsiComesFrom()
        NovaCona(False)
        Using f As New Osnovni
            f.Show()
            Dim tm As cToplotniMost = Odsek(f, f.lblToplotniMostovi)
            tm.rbDolocitev.Checked = True
            tm.nmuNova.PerformClick()
            tm.cTM("idTipTM") = 1
            tm.txtTip.MyText = "Stik zunanje stene in medetažne plošče"
            Assert.False(tm.txtPrehodnost.Enabled)
            For Each i As Integer In {0, 1}
                tm.pickPicture.PerformClick()
                Dim pk = Izbira(Of pickKatalogTM)()
                pk.listTM.FocusedItem = pk.listTM.Items(i)
                Sprozi(pk.listTM, "OnItemActivate", EventArgs.Empty)
                Application.DoEvents()
                Assert.Empty(Application.OpenForms.OfType(Of pickKatalogTM)())
                Assert.Equal(i = 1, tm.pnlDebelina.Visible)
            Next
            Assert.Equal("", tm.txtPrehodnost.MyText)

            tm.cTM("idTipTM") = 12
            tm.txtTip.MyText = "Točkovni toplotni most z znano prehodnostjo"
            Assert.True(tm.txtPrehodnost.Enabled)
            Assert.Equal("Število", tm.lblDolzina.Text)
            Assert.Equal(2, tm.cTM("Metoda"))
            Assert.True(IsDBNull(tm.cTM("idKatalogTM")))
            f.Close()
        End Using
    End Sub

    ' The unheated zone's envelope is stored, marks the zone's state and gives its b factor
    ' against the zone's windows.
    <Fact>
    Public Sub UnheatedZoneEnvelopeIsStoredAndGivesB()
        NovaCona(True)
        Dim okno As New Okno(pProjekt, pCona, True)
        okno("Naziv") = "Vrata" : okno("Povrsina") = 10 : okno("idTipOkno") = 1 : okno("TopPrehOkna") = 1
        okno.Shrani()
        Using f As New Osnovni
            f.Show()
            Dim ovoj As cZunanjiOvoj = Odsek(f, f.lblZunanjiOvoj)
            ovoj.btnNov.PerformClick()
            ovoj.txtUcalc.MyText = "2"
            ovoj.txtPovrsina.MyText = "45"
            ovoj.btnPotrdi.PerformClick()
            f.Close()
        End Using
        Dim z As New ZunanjiOvoj(pProjekt, pCona)
        Assert.False(z.Nov)
        Assert.Equal(90.0, z("Ucalc") * z("Povrsina"))
        Dim c As New Cona(pProjekt, pCona.Id)
        Assert.Equal("1"c, CStr(c("StanjeKonstrukcij"))(Cona.eStanje.ZunanjiOvoj))
        Assert.Equal(0.9, c.Izracunajb(), 6)
    End Sub

End Class
