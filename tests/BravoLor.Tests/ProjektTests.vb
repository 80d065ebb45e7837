' Projects through cProjekt as Osnovni hosts it: the list, a new project with its
' location and climate, edit and cancel, copy, delete, export and import.
Public Class ProjektTests

    ''' <summary>A project "Hiša" in Ljubljana with the zones "Pritličje" and "Klet".</summary>
    Private Shared Function NovProjekt() As Projekt
        ' Every helper and test here starts from TestDb.Create, so the lists hold the built-in
        ' template plus what the test itself stores.
        TestDb.Create()
        ' A Projekt made with True is a new record; nothing is stored until Shrani runs.
        Dim p As New Projekt(True)
        p("Stavba") = "Hiša"
        p("LokacijaX") = 462500
        p("LokacijaY") = 101500
        p("StCon") = 100
        p.Shrani()
        ' The project is opened again by the identity the store just produced, so p carries the Id
        ' that the zones below are saved under.
        p = New Projekt(skupni.PridobiIdent())
        ' The zones are stored in this order, and ImenaCon later expects exactly {"Pritličje",
        ' "Klet"} in it.
        For Each ime In {"Pritličje", "Klet"}
            Dim c As New Cona(p, True)
            c("Cona") = ime
            c.Shrani()
        Next
        Return p
    End Function

    Private Shared Sub Izberi(ByVal cp As cProjekt, ByVal ime As String)
        ' Finds the name in column 1 from row 1 on, because row 0 holds the captions, then selects
        ' that row as a click would; the selection is what changes skupni.izbraniProjekt and the
        ' selected zone.
        cp.gridProjekti.Select(cp.gridProjekti.FindRow(ime, 1, 1, False), 1)
    End Sub

    ''' <summary>The names of the project's zones.</summary>
    Private Shared Function ImenaCon(ByVal id As Integer) As String()
        ' Column 1 of each zone row is its name. A project with no zones gives an empty array,
        ' which the delete test relies on.
        Dim c As New cone(New Projekt(id))
        c.Pridobi()
        Return c.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(1))).ToArray()
    End Function

    <Fact>
    Public Sub SelectingAProjectShowsItAndItsFirstZoneTheTemplateOnlyForViewing()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            ' Osnovni opens with cProjekt as the first control of its body panel.
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            ' the template leaves its text columns empty
            Izberi(cp, "Predloge konstrukcij")
            Assert.Equal("Predloge konstrukcij", cp.txtNaziv.MyText)
            ' The template can be viewed but not edited or deleted, although it can still be
            ' exported.
            Assert.False(cp.btnUredi.Enabled OrElse cp.btnBrisi.Enabled)
            Assert.True(cp.btnIzvozi.Visible)

            Izberi(cp, "Hiša")
            Assert.Equal(p.Id, skupni.izbraniProjekt.Id)
            Assert.Equal("Pritličje", skupni.izbranaCona("Cona"))
            Assert.True(cp.btnUredi.Enabled)
            ' Column 1 of the monthly grid's row 1 is January, shown from the project's climate
            ' for its location.
            Assert.Equal(p.MesecnaTemperatura(1), CDbl(cp.gridMesec(1, 1)))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ANewProjectTakesTheClimateOfItsLocationAndIsStored()
        TestDb.Create()
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            ' Nov clears the form for a new, unsaved project.
            cp.mnuNov.PerformClick()

            ' the town's coordinates from the location dialog
            Using d As New Dialogi(Sub(l) CType(l, frmLokacijaInfo).btnUporabi.PerformClick())
                Sprozi(cp.lblLokacija, "OnClick")
            End Using
            Assert.Equal("462000", cp.txtLokacijaX.MyText)
            Assert.Equal("101000", cp.txtLokacijaY.MyText)
            ' The design temperature is filled in from the location as soon as the coordinates
            ' change, before anything is stored.
            Assert.Equal(-13.0, CDbl(cp.m("TProjektna")))

            cp.pickObcina.PerformClick()
            Dim pick = Application.OpenForms.OfType(Of pickObcina)().Single()
            pick.obcineGrid.Select(pick.obcineGrid.FindRow("Center", 1, 1, False), 1)
            Sprozi(pick.obcineGrid, "OnClick")
            Assert.Equal("Center", cp.txtKatastrskaObcina.MyText)

            ' the checks: a name, and coordinates inside the climate tables
            Using d As New Dialogi(Dialogi.Gumb("OK"), Dialogi.Gumb("OK"))
                ' The first Potrdi has no name; the second has a name but an X of 700000, outside
                ' the climate tables. Both are refused.
                cp.btnPotrdi.PerformClick()
                cp.txtNaziv.MyText = "Nova hiša"
                cp.txtLokacijaX.MyText = "700000"
                Sprozi(cp.txtLokacijaX, "OnLeave")
                cp.btnPotrdi.PerformClick()
                Assert.Equal({cp.txtNaziv.ErrorMessage, "Koordinate kraja niso veljavne!"}, d.Sporocila)
            End Using
            ' A refused Potrdi stores nothing, so the name is not yet in the list.
            Assert.Equal(-1, cp.gridProjekti.FindRow("Nova hiša", 1, 1, False))

            cp.txtLokacijaX.MyText = "462000"
            Sprozi(cp.txtLokacijaX, "OnLeave")
            ' Once the X is valid again and the field has been left, Potrdi stores the project and
            ' puts it in the first data row.
            cp.btnPotrdi.PerformClick()
            Assert.Equal(1, cp.gridProjekti.FindRow("Nova hiša", 1, 1, False))
            Dim p As New Projekt(skupni.izbraniProjekt.Id)
            Assert.Equal("Nova hiša", p("Stavba"))
            Assert.Equal(462000, CInt(p("LokacijaX")))
            Assert.Equal("Center", p("KatastrskaObcina"))
            Assert.Equal(-13.0, CDbl(p("TProjektna")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EditingIsStoredAndCancelBringsTheStoredDataBack()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            Izberi(cp, "Hiša")
            cp.btnUredi.PerformClick()
            ' While a project is edited, the left navigation panel is disabled, so no other
            ' section can be opened.
            Assert.False(f.pnlLeft.Enabled)
            cp.txtUlica.MyText = "Trubarjeva 1"
            cp.rbIzveden.Checked = True
            cp.btnPotrdi.PerformClick()
            Assert.Equal("Trubarjeva 1", New Projekt(p.Id).Item("Ulica"))
            ' The status is stored as the text of the chosen radio button.
            Assert.Equal(cp.rbIzveden.Text, New Projekt(p.Id).Item("Status"))

            cp.btnUredi.PerformClick()
            cp.txtNaziv.MyText = "Vila"
            ' Cancel reloads the form from the stored record, so the typed "Vila" is lost in the
            ' form and in the store.
            cp.btnPreklici.PerformClick()
            Assert.Equal("Hiša", cp.txtNaziv.MyText)
            Assert.Equal("Hiša", New Projekt(p.Id).Item("Stavba"))
            Assert.True(f.pnlLeft.Enabled AndAlso cp.btnUredi.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SortingWithNothingSelectedAndCancellingANewProjectLeaveNoProject()
        TestDb.Create()
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            ' a click on the "Projekt" caption sorts the list
            Sprozi(cp.gridProjekti, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 50, cp.gridProjekti.Rows(0).Bottom \ 2, 0))
            cp.mnuNov.PerformClick()
            cp.btnPreklici.PerformClick()
            Assert.Null(skupni.izbraniProjekt)
            ' With no project, the edit, export and delete buttons are all hidden.
            Assert.False(cp.btnUredi.Visible OrElse cp.btnIzvozi.Visible OrElse cp.btnBrisi.Visible)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ACopyOfTheTopRowTakesTheZonesAlongUnderANewNameAndIsThePanelsProject()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            Izberi(cp, "Hiša")
            ' Hiša is the top row, the case the test name refers to.
            Assert.Equal(1, cp.gridProjekti.RowSel)
            cp.mnuPodvoji.PerformClick()
            ' The copy becomes the selected project, and the panel shows its name.
            Dim kopija = skupni.izbraniProjekt
            Assert.NotEqual(p.Id, kopija.Id)
            Assert.StartsWith("Hiša -Kopija", CStr(kopija("Stavba")))
            Assert.Equal(kopija("Stavba"), cp.txtNaziv.MyText)
            Assert.Equal({"Pritličje", "Klet"}, ImenaCon(kopija.Id))
            ' Copying duplicates the zones; the original keeps its own.
            Assert.Equal({"Pritličje", "Klet"}, ImenaCon(p.Id))

            ' Briši deletes the copy and keeps the original
            Using d As New Dialogi(Dialogi.Gumb("Yes"))
                ' Briši acts on the selected project, which after Podvoji is the copy.
                cp.btnBrisi.PerformClick()
            End Using
            ' Valid is false for an id with no stored project.
            Assert.False(New Projekt(kopija.Id).Valid)
            Assert.True(New Projekt(p.Id).Valid)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DeletingAProjectRemovesItsZonesAndClosesTheirSections()
        Dim p = NovProjekt()
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            Izberi(cp, "Hiša")
            Using d As New Dialogi(Dialogi.Gumb("Yes"))
                cp.btnBrisi.PerformClick()
                ' The single Yes answers this confirmation.
                Assert.Equal({"Brisali boste izbran projekt. Nadaljujem?"}, d.Sporocila)
            End Using
            Assert.Equal(-1, cp.gridProjekti.FindRow("Hiša", 1, 1, False))
            Assert.False(New Projekt(p.Id).Valid)
            Assert.Empty(ImenaCon(p.Id))
            Assert.Null(skupni.izbranaCona)
            ' The zone is cleared and the Konstrukcije section is disabled, since no zone is left
            ' to work on.
            Assert.False(f.lblKonstrukcije.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnExportedProjectImportsBackAsACopyOrOverTheStoredOne()
        Dim p = NovProjekt()
        Dim pot = Path.Combine(Environment.CurrentDirectory, "hisa.xml")
        Using f As New Osnovni
            f.Show()
            Dim cp As cProjekt = f.pnlBody.Controls(0)
            Izberi(cp, "Hiša")
            ' Datoteka answers the save dialog with this path.
            Using d As New Dialogi(Dialogi.Datoteka(pot))
                cp.btnIzvozi.PerformClick()
            End Using

            ' The project is already stored, so the import asks. No imports the file as a new
            ' project named "Hiša -Import…", with its zones.
            Using d As New Dialogi(Dialogi.Datoteka(pot), Dialogi.Gumb("No"))
                cp.mnuUvozi.PerformClick()
                Assert.Equal({"Projekt že obstaja. Prepišem?"}, d.Sporocila)
            End Using
            Dim kopija = skupni.izbraniProjekt
            Assert.StartsWith("Hiša -Import", CStr(kopija("Stavba")))
            Assert.Equal({"Pritličje", "Klet"}, ImenaCon(kopija.Id))

            ' over the stored project: it is replaced and keeps its unid, so it is found again
            Using d As New Dialogi(Dialogi.Datoteka(pot), Dialogi.Gumb("Yes"))
                cp.mnuUvozi.PerformClick()
            End Using
            Dim izvoz As New DataSet
            izvoz.ReadXml(pot)
            ' The file's Projekt row holds the unid, and PridobiIdPoUNID finds the current Id by
            ' it.
            Dim id = Projekt.PridobiIdPoUNID(CType(izvoz.Tables("Projekt")(0)("unid"), Guid))
            Assert.False(New Projekt(p.Id).Valid)
            Assert.Equal("Hiša", New Projekt(id).Item("Stavba"))
            Assert.Equal({"Pritličje", "Klet"}, ImenaCon(id))

            ' an import over it that fails on the file's zones keeps the stored project
            izvoz.Tables("Cona").Columns("idCona").ColumnName = "id"
            izvoz.WriteXml(pot, XmlWriteMode.WriteSchema)
            Using d As New Dialogi(Dialogi.Datoteka(pot), Dialogi.Gumb("Yes"), Dialogi.Gumb("OK"))
                cp.mnuUvozi.PerformClick()
                ' There are two messages: the overwrite question and the report of the failed
                ' import.
                Assert.Equal(2, d.Sporocila.Count)
            End Using
            ' Rows 1 to Count-1 skip the caption row, and column 0 holds the Id. Some row named
            ' "Hiša" must still have both zones.
            Assert.Contains(Enumerable.Range(1, cp.gridProjekti.Rows.Count - 1).Where(Function(r) CStr(cp.gridProjekti(r, 1)) = "Hiša").Select(Function(r) ImenaCon(CInt(cp.gridProjekti(r, 0)))), Function(c) c.SequenceEqual({"Pritličje", "Klet"}))

            Dim drugo = Path.Combine(Environment.CurrentDirectory, "drugo.xml")
            Dim ds As New DataSet("Drugo")
            ds.Tables.Add("Projekt")
            ' This dataset is named "Drugo" and holds an empty Projekt table; it is rejected as a
            ' file for another version.
            ds.WriteXml(drugo, XmlWriteMode.WriteSchema)
            Using d As New Dialogi(Dialogi.Datoteka(drugo), Dialogi.Gumb("OK"))
                cp.mnuUvozi.PerformClick()
                Assert.Equal({"Izbrani XML ni pravilen za to verzijo programa!"}, d.Sporocila)
            End Using
            f.Close()
        End Using
    End Sub

End Class
