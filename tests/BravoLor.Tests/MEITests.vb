' The measured energy certificate through OsnovniMEI and cMEI as the start screen
' opens them; the modal dialogs are filled in while they are shown.
Public Class MEITests

    ''' <summary>Chooses the energy carrier in the picker the dialog's pick button opens.</summary>
    Private Shared Sub IzberiEnergent(ByVal gumb As Control, ByVal energent As MEI.eEnergenti)
        CType(gumb, Syncfusion.Windows.Forms.ButtonAdv).PerformClick()
        ' Single fails the test if the pick button opened no picker or more than one.
        Dim pick = Application.OpenForms.OfType(Of pickEnergent)().Single()
        ' The row is found by the carrier's numeric enum value as text in column 0, and then
        ' selected at column 1.
        pick.Grid.Select(pick.Grid.FindRow(CStr(CInt(energent)), 0, 0, False, True, False), 1)
        Sprozi(pick.Grid, "OnClick")
    End Sub

    ''' <summary>A new certificate "Šola" filled in on the Projekt tab and confirmed.</summary>
    Private Shared Sub NovaIzkaznica(ByVal c As cMEI, ByVal povrsina As String)
        c.btnNov.PerformClick()
        c.txtNaziv.MyText = "Šola"
        c.txtKatastrskaObcina.MyText = "Bežigrad"
        ' The cadastral and purpose ids are set on the record directly, next to their text,
        ' because no picker is used for them.
        c.oMEI("idKatastrskaObcina") = 1
        c.txtNamembnost.MyText = "Stavbe za izobraževanje"
        c.oMEI("idNamembnost") = 4
        c.txtLokacijaX.MyText = "462500"
        c.txtLokacijaY.MyText = "101500"
        c.txtPovrsina.MyText = povrsina
        c.btnPotrdi.PerformClick()
    End Sub

    <Fact>
    Public Sub ACertificateIsStoredShownAfterARestartEditedAndDeleted()
        TestDb.Create()
        Dim id As Integer
        Using f As New OsnovniMEI
            f.Show()
            NovaIzkaznica(f.comMEI, "1200")
            Assert.Equal("Šola", f.comMEI.gridMEI(1, 1))
            ' The id is kept so the same record can be reloaded after the form is closed.
            id = f.comMEI.oMEI.Id
            f.Close()
        End Using
        Using f As New OsnovniMEI
            f.Show()
            Dim c = f.comMEI
            ' Selecting the first data row fills the edit fields from the record the second form
            ' read from the database, so these values come from storage and not from the first
            ' form.
            c.gridMEI.Select(1, 1)
            Assert.Equal("1200", c.txtPovrsina.MyText)
            Assert.Equal("Bežigrad", c.txtKatastrskaObcina.MyText)

            ' While a record is being edited the left panel is disabled, and it stays so until the
            ' edit is confirmed.
            c.btnUredi.PerformClick()
            Assert.False(f.pnlLeft.Enabled)
            c.txtNaziv.MyText = "Vrtec"
            c.btnPotrdi.PerformClick()
            Assert.Equal("Vrtec", c.gridMEI(1, 1))
            ' A fresh MEI loaded by the kept id shows that confirming the edit also saved it.
            Dim shranjena As New MEI(id)
            Assert.Equal("Vrtec", shranjena("Stavba"))

            ' Messages shown while d lives are collected in Sporocila and answered with Yes, so
            ' the delete goes ahead without a real click.
            Using d As New Dialogi(Dialogi.Gumb("Yes"))
                c.btnBrisi.PerformClick()
                Assert.Equal({"Brisali boste izbran projekt. Nadaljujem?"}, d.Sporocila)
            End Using
            ' Only the header row is left, so the list is empty.
            Assert.Equal(1, c.gridMEI.Rows.Count)
            ' After the delete the kept id no longer loads a valid record.
            Assert.False(New MEI(id).Valid)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EnergyCarriersAndCogenerationGiveTheFiguresPerArea()
        TestDb.Create()
        Using f As New OsnovniMEI
            f.Show()
            Dim c = f.comMEI
            NovaIzkaznica(c, "1000")
            c.btnUredi.PerformClick()
            c.tabProjekt.SelectedTab = c.tPageEnergent
            ' 10000, 11000 and 12000 Sm³ of gas: 11000 a year × 9.5 kWh/Sm³, primary factor 1.1, CO2 0.2
            Using dialog As New Dialogi(Sub(d)
                    ' The handler runs while the modal dialog is shown, so the fields are filled
                    ' and confirmed before the add button's click returns.
                    Dim e As frmEnergent = d
                    IzberiEnergent(e.pickEnergent, MEI.eEnergenti.ZemeljskiPlin)
                    e.txtLeto1.MyText = "10000"
                    e.txtLeto2.MyText = "11000"
                    e.txtLeto3.MyText = "12000"
                    e.btnPotrdi.PerformClick()
                End Sub)
                c.btnDodajE.PerformClick()
            End Using
            c.tabProjekt.SelectedTab = c.tPageSoproizvodnja
            ' 5000 kWh of electricity a year into cogeneration: 60 % to heat, 40 % to electricity; 1000 kWh of heat exported
            Using dialog As New Dialogi(Sub(d)
                    Dim e As frmEnergentSO = d
                    IzberiEnergent(e.pickEnergent, MEI.eEnergenti.ElektricnaEnergija)
                    e.txtLeto1.MyText = "5000"
                    e.txtLeto2.MyText = "5000"
                    e.txtLeto3.MyText = "5000"
                    e.txtPretvorjenoT.MyText = "60"
                    e.txtOdvedenaT.MyText = "1000"
                    e.btnPotrdi.PerformClick()
                End Sub)
                c.btnDodajESO.PerformClick()
            End Using
            ' The middle year counts: 11000 × 9.5 gives 104500 kWh, × 1.1 gives 114950 primary
            ' energy, and × 0.2 gives 20900 CO2.
            Assert.Equal(114950.0, CDbl(c.gridEnergenti(2, 14)))
            Assert.Equal(20900.0, CDbl(c.gridEnergenti(2, 15)))
            ' A 60 % share to heat leaves 40 % to electricity, and that is stored on the
            ' cogeneration row.
            Assert.Equal("40", c.oMEI.Energentiso.Rows(0)("PretvorjenoE").ToString())
            Assert.Equal(10000.0, CDbl(c.gridEnergentiSo(2, 17)))
            c.btnPotrdi.PerformClick()

            ' Reloading by id after confirming shows the stored rows, and AnalizaPodatkov derives
            ' the per-area figures from them over 1000 m².
            Dim m As New MEI(c.oMEI.Id)
            m.AnalizaPodatkov()
            ' The per-area figures split as follows: heat is 104.5 from gas plus 2.0 from
            ' cogeneration (3000 kWh of heat minus 1000 exported); electricity is 2000 kWh over
            ' 1000 m²; primary energy is (114950 + 10000) / 1000.
            Assert.Equal(106.5, m.dovedenaToplotaNaPovrsino, 6)
            Assert.Equal(2.0, m.dovedenaElektrikaNaPovrsino, 6)
            Assert.Equal(124.95, m.primarnaEnergijaNaPovrsino, 6)
            Assert.Equal(23.02, m.emisijeNaPovrsino, 6)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ThePrintNeedsAnAreaAndTakesThePhotoAndDates()
        TestDb.Create()
        Using f As New OsnovniMEI
            f.Show()
            Dim c = f.comMEI
            NovaIzkaznica(c, "1200")
            c.btnUredi.PerformClick()
            ' An empty area must stop printing with a message and open no print window.
            c.txtPovrsina.MyText = ""
            Using d As New Dialogi(Dialogi.Gumb("OK"))
                c.btnTiskaj.PerformClick()
                Assert.Equal({"Kondicionirana površina mora biti večja od 0"}, d.Sporocila)
            End Using
            Assert.Empty(Application.OpenForms.OfType(Of frmPrintMEI)())
            c.txtPovrsina.MyText = "1200"

            c.btnTiskaj.PerformClick()
            ' Once the area is restored the print window opens, and Using disposes it at the end
            ' of the block.
            Using p = Application.OpenForms.OfType(Of frmPrintMEI)().Single()
                Assert.Equal("Šola", p.txPrint.TextFields.GetItem(201).Text)
                Assert.Equal("1200", p.txPrint.TextFields.GetItem(701).Text)
                Assert.Equal("nestanovanjska", p.txPrint.TextFields.GetItem(103).Text)

                Dim slika As New Bitmap(300, 180)
                Using dialog As New Dialogi(Sub(d)
                        Dim e As dodEI = d
                        e.txtStIzkaznica.Text = "EI-7"
                        e.dtIzVeljaDo.Value = #1/15/2030#
                        e.imgSlika.Image = slika
                        e.Button1.PerformClick()
                    End Sub)
                    ' ToolBar.OnButtonClick is protected, so it is invoked by reflection with the
                    ' date button, which opens dodEI for the handler above to fill.
                    GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p.tbarPobude, {New ToolBarButtonClickEventArgs(p.btnDatum)})
                End Using
                Assert.Equal("EI-7", p.txPrint.TextFields.GetItem(101).Text)
                ' The date reaches the print as day.month.year, and the next line checks it on the
                ' record too.
                Assert.Equal("15.01.2030", p.txPrint.TextFields.GetItem(102).Text)
                Assert.Equal(#1/15/2030#, c.oMEI("IzVeljaDo"))
                Assert.NotNull(p.txPrint.Images.GetItem("slika"))
            End Using
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WhatIsTypedIntoTheEnergyCarrierDialogsIsReckoned()
        TestDb.Create()
        Using f As New OsnovniMEI
            f.Show()
            Dim c = f.comMEI
            NovaIzkaznica(c, "1000")
            c.btnUredi.PerformClick()
            c.tabProjekt.SelectedTab = c.tPageEnergent
            ' another carrier, 1000 units a year at 10 kWh a unit, primary factor 1
            Using dialog As New Dialogi(Sub(d)
                    Dim e As frmEnergent = d
                    IzberiEnergent(e.pickEnergent, MEI.eEnergenti.drugo)
                    ' A lone minus typed first must not block the number typed after it.
                    e.txtLeto1.MyText = "-"
                    e.txtLeto1.MyText = "1000"
                    e.txtLeto2.MyText = "1000"
                    e.txtLeto3.MyText = "1000"
                    e.txtKurilnost.MyText = "10"
                    e.btnPotrdi.PerformClick()
                End Sub)
                c.btnDodajE.PerformClick()
            End Using
            ' 1000 units × 10 kWh × factor 1 gives 10000.
            Assert.Equal(10000.0, CDbl(c.oMEI.Energenti.Rows(0)("Primarna")))
            c.tabProjekt.SelectedTab = c.tPageSoproizvodnja
            Using dialog As New Dialogi(Sub(d)
                    Dim e As frmEnergentSO = d
                    IzberiEnergent(e.pickEnergent, MEI.eEnergenti.drugo)
                    e.txtLeto1.MyText = "1000"
                    e.txtLeto2.MyText = "1000"
                    e.txtLeto3.MyText = "1000"
                    e.txtKurilnost.MyText = ""
                    e.btnPotrdi.PerformClick()
                End Sub)
                c.btnDodajESO.PerformClick()
            End Using
            ' An empty heating value is stored as 0.
            Assert.Equal(0.0, CDbl(c.oMEI.Energentiso.Rows(0)("Kurilnost")))
            f.Close()
        End Using
    End Sub

End Class
