' Ground constructions and their print, own materials and groups, the zone's construction
' analysis and its prints, through the controls Osnovni shows.
Public Class KonstrukcijaTlaTests

    ''' <summary>Osnovni on a new project with one zone, chosen, showing the section of the label.</summary>
    Private Shared Function Odpri(ByVal sekcija As String) As Osnovni
        ' Each call starts from TestDb.Create, so tests sharing this helper never see one
        ' another's projects.
        TestDb.Create()
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša" : p("LokacijaX") = 462500 : p("LokacijaY") = 101500
        p.Shrani()
        ' The project is loaded again by the id skupni.PridobiIdent returns, and the zone is
        ' created on that stored project.
        p = New Projekt(skupni.PridobiIdent())
        Dim c As New Cona(p, True)
        c("Cona") = "Pritličje"
        c.Shrani()
        Dim f As New Osnovni
        f.Show()
        Dim projekti As cProjekt = f.pnlBody.Controls(0)
        ' Selecting the project's row in the grid makes it the chosen project that the tests later
        ' read back through skupni.izbraniProjekt.
        projekti.gridProjekti.Select(projekti.gridProjekti.FindRow("Hiša", 1, 1, False), 1)
        ' Find searches child controls too, and indexing (0) throws if no label of that name
        ' exists.
        Dim lbl As Control = f.pnlLeft.Controls.Find(sekcija, True)(0)
        Sprozi(lbl, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Return f
    End Function

    ''' <summary>Chooses the row with that text in a picker, as a click on it does.</summary>
    Private Shared Sub Izberi(ByVal pick As Form, ByVal besedilo As String)
        pick.Show()
        ' Single fails unless the picker holds exactly one grid. FindRow searches column 1 from
        ' row 0.
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = pick.Controls.OfType(Of C1.Win.C1FlexGrid.C1FlexGrid)().Single()
        grid.Select(grid.FindRow(besedilo, 0, 1, False), 1)
        Sprozi(grid, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub DodajSloj(ByVal t As cKonstrukcijaTla, ByVal vrsta As String, ByVal skupina As String, ByVal material As String, ByVal cm As String)
        ' The pickers run in order. Kind comes first, then a group of that kind read back from
        ' t.cInputSloj, then a material of that kind and group, so each picker depends on the one
        ' before.
        Izberi(New pickVrstaMat With {.parControl = t}, vrsta)
        Izberi(New pickSkupinaMat With {.parControl = t, .IdVrstaMat = t.cInputSloj("idVrstaMat")}, skupina)
        Izberi(New pickMat With {.parControl = t, .IdVrstaMat = t.cInputSloj("idVrstaMat"), .IdSkupinaMat = t.cInputSloj("idSkupinaMat")}, material)
        t.txtDebelina.MyText = cm
        ' The thickness is in cm and is set before the add, so the new layer takes it.
        t.btnDodajSloj.PerformClick()
    End Sub

    Private Shared Function Imena(ByVal k As KonstrukcijaTla) As String
        Return String.Join(",", From r As DataRowView In k.Sloji.DefaultView Select CStr(r("Ime")))
    End Function

    <Fact>
    Public Sub AGroundFloorIsEnteredLayerByLayerReorderedSavedAndPrinted()
        Using f As Osnovni = Odpri("lblTla")
            Dim t As cKonstrukcijaTla = f.pnlBody.Controls(0)
            ' The first item of the New button's menu starts a new ground construction.
            t.btnNov.ContextMenu.MenuItems(0).PerformClick()
            t.txtPovrsina.MyText = "100" : t.txtObseg.MyText = "40" : t.txtDebelinaZidu.MyText = "30"
            DodajSloj(t, "Gradbeni materiali", "Beton in malte", "Armirani beton", "20")
            DodajSloj(t, "Toplotne izolacije", "Ekspandirani polistiren (EPS)", "EPS 15", "10")
            ' sd of the new layer in m: 10 cm × µ 40
            Assert.Equal(4.0, CDbl(t.gridSloji(2, 14)), 9)

            ' the insulation moves above the concrete, before and after it is stored
            t.gridSloji.Select(2, 1)
            t.btnUp.PerformClick()
            t.btnPotrdi.PerformClick()
            Dim id As Integer = t.cKonstrukcija.Id
            Dim k As New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, id)
            Assert.Equal("EPS 15,Armirani beton", Imena(k))
            ' The stored Ucalc must equal the U recomputed from the reloaded layers.
            Assert.Equal(k.IzracunajU, CDbl(k("Ucalc")), 9)
            ' Editing the stored construction and moving the same row up again restores the first
            ' order. This shows a reorder of already stored layers is saved too.
            t.btnUredi.PerformClick()
            t.gridSloji.Select(2, 1)
            t.btnUp.PerformClick()
            t.btnPotrdi.PerformClick()
            Assert.Equal("Armirani beton,EPS 15", Imena(New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, id)))
            ' a layer added while editing takes a later edit after its save
            t.btnUredi.PerformClick()
            DodajSloj(t, "Gradbeni materiali", "Beton in malte", "Apnenocementna malta", "2")
            t.btnPotrdi.PerformClick()
            t.btnUredi.PerformClick()
            ' Row 3 is the mortar added while editing, and its thickness changes from 2 to 3,
            ' which the third row of the stored view must show.
            t.gridSloji.Select(3, 1)
            t.txtDebelina.MyText = "3"
            t.btnPopraviSloj.PerformClick()
            t.btnPotrdi.PerformClick()
            Assert.Equal(3.0, CDbl(New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, id).Sloji.DefaultView(2)("Debelina")))

            ' The name field was never set, so the print is expected to carry the name "Tla 1".
            t.btnAnaliza.PerformClick()
            Application.DoEvents()
            Using izpis As frmPrintKonstSingle = Application.OpenForms.OfType(Of frmPrintKonstSingle)().Single()
                Assert.Contains("Tla 1", izpis.txPrint.Text)
                Assert.Contains("EPS 15", izpis.txPrint.Text)
            End Using
        End Using
    End Sub

    ' A deleted layer leaves no layer chosen: a click on where its fix button stood changes nothing.
    <Fact>
    Public Sub ADeletedLayerStaysDeleted()
        Using f As Osnovni = Odpri("lblTla")
            Dim t As cKonstrukcijaTla = f.pnlBody.Controls(0)
            t.btnNov.ContextMenu.MenuItems(0).PerformClick()
            t.txtPovrsina.MyText = "100" : t.txtObseg.MyText = "40" : t.txtDebelinaZidu.MyText = "30"
            DodajSloj(t, "Gradbeni materiali", "Beton in malte", "Armirani beton", "20")
            DodajSloj(t, "Toplotne izolacije", "Ekspandirani polistiren (EPS)", "EPS 15", "10")
            t.btnPotrdi.PerformClick()
            t.btnUredi.PerformClick()
            ' Row 1 is the concrete layer, which is the one deleted.
            t.gridSloji.Select(1, 1)
            t.btnBrisiSloj.PerformClick()
            t.txtDebelina.MyText = "12"
            t.btnPopraviSloj.PerformClick()
            t.btnPotrdi.PerformClick()
            ' Only EPS remains, and the thickness of 12 set after the delete changed no layer.
            Assert.Equal("EPS 15", Imena(New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, t.cKonstrukcija.Id)))
        End Using
    End Sub

    ' A layer added and fixed before its save takes a later fix.
    <Fact>
    Public Sub ALayerFixedBeforeItsSaveTakesALaterFix()
        Using f As Osnovni = Odpri("lblTla")
            Dim t As cKonstrukcijaTla = f.pnlBody.Controls(0)
            t.btnNov.ContextMenu.MenuItems(0).PerformClick()
            t.txtPovrsina.MyText = "100" : t.txtObseg.MyText = "40" : t.txtDebelinaZidu.MyText = "30"
            DodajSloj(t, "Gradbeni materiali", "Beton in malte", "Armirani beton", "20")
            t.btnPotrdi.PerformClick()
            t.btnUredi.PerformClick()
            DodajSloj(t, "Gradbeni materiali", "Beton in malte", "Apnenocementna malta", "2")
            t.txtDebelina.MyText = "3"
            ' The mortar is fixed from 2 to 3 before its first save.
            t.btnPopraviSloj.PerformClick()
            t.btnPotrdi.PerformClick()
            t.btnUredi.PerformClick()
            t.gridSloji.Select(2, 1)
            t.txtDebelina.MyText = "4"
            t.btnPopraviSloj.PerformClick()
            t.btnPotrdi.PerformClick()
            ' The second stored layer shows 4, the later fix, not the 3 set before the save.
            Assert.Equal(4.0, CDbl(New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, t.cKonstrukcija.Id).Sloji.DefaultView(1)("Debelina")))
        End Using
    End Sub

    ' Two ground floors of one name each keep their own layers.
    <Fact>
    Public Sub GroundFloorsOfOneNameKeepTheirOwnLayers()
        Using f As Osnovni = Odpri("lblTla")
            Dim t As cKonstrukcijaTla = f.pnlBody.Controls(0)
            For Each material In {"Armirani beton", "Apnenocementna malta"}
                ' Both constructions are named "Tla" and each gets a different material.
                t.btnNov.ContextMenu.MenuItems(0).PerformClick()
                t.txtNaziv.MyText = "Tla"
                t.txtPovrsina.MyText = "100" : t.txtObseg.MyText = "40" : t.txtDebelinaZidu.MyText = "30"
                DodajSloj(t, "Gradbeni materiali", "Beton in malte", material, "20")
                t.btnPotrdi.PerformClick()
            Next
            ' Grid rows 1 and 2 hold the two construction ids in column 0, and each reloads with
            ' only its own layer.
            Assert.Equal({"Armirani beton", "Apnenocementna malta"}, From r In {1, 2} Select Imena(New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, CInt(t.gridKonstrukcije(r, 0)))))
        End Using
    End Sub

    <Fact>
    Public Sub AnOwnGroupAndAnOwnMaterialAreStoredAndListed()
        TestDb.Create()
        ' The current culture is kept and restored in Finally, so a failed assert leaves later
        ' tests on the thread with their own culture.
        Dim kultura = Threading.Thread.CurrentThread.CurrentCulture
        ' The forms take decimals with a comma, as on the Slovenian systems they were made for.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("sl-SI")
        Try
            ' Id -1 with Mode True opens the form for a new group of the kind idVrstaMatMoji.
            Dim skupina As New frmSkupinaMat With {.idVrstaMat = skupni.idVrstaMatMoji, .Id = -1, .Mode = True}
            skupina.Show()
            skupina.txtNaziv.MyText = "Moje plošče"
            skupina.btnPotrdi.PerformClick()
            Dim skupine As New SkupineMat(skupni.idVrstaMatMoji)
            ' After Pridobi(True) the new group is the last row of the list, and row 0 holds id 0.
            skupine.Pridobi(True)
            ' the picker's first row opens the form for a new group
            Assert.Equal(New Object() {0, "Moje plošče"}, {skupine.Rows(0)(0), skupine.Rows(skupine.Rows.Count - 1)(1)})

            Dim mat As New frmMaterial With {.Id = -1, .idSkupinaMat = skupina.Id, .Mode = True}
            mat.Show()
            mat.txtNaziv.MyText = "Lesna vlakna" : mat.txtRo.MyText = "160" : mat.txtCp.MyText = "2100"
            ' Under sl-SI the text "0,04" is read as 0.04, which the stored lamb must show.
            mat.txtLamb.MyText = "0,04" : mat.txtMi.MyText = "5"
            mat.btnPotrdi.PerformClick()
            Dim materiali As New Materiali(skupina.Id)
            materiali.Pridobi(True)
            Assert.Equal("<Dodaj material>", materiali.Rows(0)(1))
            Assert.Equal(New Object() {"Lesna vlakna", 0.04, 0.07}, {materiali.Rows(1)("Naziv"), materiali.Rows(1)("lamb"), materiali.Rows(1)("dr")})
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kultura
        End Try
    End Sub

    <Fact>
    Public Sub TheZoneAnalysisListsTheEnvelopeAndPrintsIt()
        Using f As Osnovni = Odpri("lblProjekt")
            ' The wall is built as in the constructions tests, but with an existing material
            ' instead of a new one.
            Dim tip As Hashtable = TipKonstrukcije.PridobiPrviTipKonstrukcije(cKonstrukcija.eVrstaKonstrukcije.Zunanje)
            Dim k As New Konstrukcija(skupni.izbraniProjekt, skupni.izbranaCona, True)
            For Each kljuc As String In New String() {"idTipKonstrukcije", "Opcije", "Rai", "Rae", "Udov"}
                k(kljuc) = tip(kljuc)
            Next
            k("Naziv") = "Južna stena" : k("Povrsina") = 40 : k("Smer") = "J"
            Dim mat As New Material(4)
            Dim s As New Sloj(k.Id, True)
            For Each kljuc As String In New String() {"ime", "lamb", "mi", "ro", "cp", "mvl", "mmvl", "dopkon", "kontrolavl", "dr"}
                s(kljuc) = mat(kljuc)
            Next
            ' The layer is 30 cm thick, so r is 0.3 m times the material's µ.
            s("idMaterial") = 4 : s("idSkupinaMat") = 2 : s("Debelina") = 30 : s("r") = 0.3 * mat("mi") : s("qb") = 0
            s.Id = k.Sloji.GetNextId : s("Pozicija") = k.Sloji.Pozicija(0, Nothing) : s.Status = Sloj.eStatus.Shranjen
            k.DodajSloj(s) : k.Sloji.DodajSloj(s)
            k.Shrani()

            ' A click on the analysis label puts cAnalizaKonstrukcij into the body panel.
            Sprozi(f.lblAnalizaKonstrukcij, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Dim a As cAnalizaKonstrukcij = f.pnlBody.Controls(0)
            ' A result above zero means the wall was found below the grid's header row.
            Assert.True(a.gridKonstOvoj.FindRow("Južna stena", 1, 0, False) > 0)
            ' Ht = A·U
            Assert.Equal(40 * CDbl(k("Ucalc")), CDbl(a.tKonstOvoj.Select("Naziv = 'Južna stena'")(0)("Ht")), 6)

            ' Each button opens its own print form. The loop then needs exactly one of each, finds
            ' each form's txPrint by name and disposes the form after checking it.
            a.btnTiskaj.PerformClick()
            a.Button1.PerformClick()
            Application.DoEvents()
            For Each izpis As Form In New Form() {Application.OpenForms.OfType(Of frmPrintKonst)().Single(), Application.OpenForms.OfType(Of frmPrintAnalizaKonst)().Single()}
                Assert.Contains("Južna stena", CType(izpis.Controls.Find("txPrint", True)(0), RichTextBox).Text)
                izpis.Dispose()
            Next
        End Using
    End Sub

    ''' <summary>The analysis joins the increase of U into one cell; the next zone chosen, without one, joins none.</summary>
    <Fact>
    Public Sub TheConstructionAnalysisOfTheNextZoneJoinsNoRowOfTheLast()
        Using f As Osnovni = Odpri("lblProjekt")
            ' Two thermal bridges are added, one with Metoda 1 and one with 0, neither linked to a
            ' catalog entry or a type.
            For Each metoda As Integer In New Integer() {1, 0}
                Dim tm As New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, True)
                tm("Naziv") = "Most " & metoda : tm("Metoda") = metoda : tm("Prehodnost") = 0.05
                tm("idKatalogTM") = DBNull.Value : tm("idTipTM") = DBNull.Value
                tm.Shrani()
            Next
            Dim klet As New Cona(skupni.izbraniProjekt, True)
            klet("Cona") = "Klet"
            klet.Shrani()
            ' The second zone is loaded again by the id PridobiIdent returns, so it carries its
            ' stored id.
            klet = New Cona(skupni.izbraniProjekt, skupni.PridobiIdent())

            Sprozi(f.lblAnalizaKonstrukcij, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Dim a As cAnalizaKonstrukcij = f.pnlBody.Controls(0)
            ' In the first zone's analysis the row of "Most 0" is allowed to merge.
            Assert.True(a.gridKonstOvoj.Rows(a.gridKonstOvoj.FindRow("Most 0", 1, 0, False)).AllowMerging)
            ' the zone picker's choice
            skupni.izbranaCona = klet
            ' Setting Cona refills the analysis for Klet. None of the bridges belong to Klet, so
            ' "Most 0" is not found and no row may keep the merge flag from the previous zone.
            a.Cona = "Klet"
            Assert.Equal(-1, a.gridKonstOvoj.FindRow("Most 0", 1, 0, False))
            Assert.False(Enumerable.Range(0, a.gridKonstOvoj.Rows.Count).Any(Function(r) a.gridKonstOvoj.Rows(r).AllowMerging))
        End Using
    End Sub

End Class
