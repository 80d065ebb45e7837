Imports BravoLor

' The printed reports: each opens from its button with its template
' filled with the house's figures (IzkazStavbeTests.NovProjekt) and saves a PDF and a DOC that hold
' them; the rules of their toolbars and fields.
Public Class IzpisTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>Clicks a panel's button and gives the print form it opened.</summary>
    Private Shared Function Odpri(Of T As Form)(ByVal panel As UserControl, ByVal gumb As Button) As T
        Dim okno As New Form()
        okno.Controls.Add(panel)
        okno.Show()
        gumb.PerformClick()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>A toolbar button's click as the toolbar raises it.</summary>
    Private Shared Sub Klik(ByVal vrstica As ToolBar, ByVal gumb As ToolBarButton)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(vrstica, {New ToolBarButtonClickEventArgs(gumb)})
    End Sub

    ''' <summary>The report saved as PDF and as DOC, and the text of each read back (Mono's RichTextBox reads
    ''' the DOC's text, not its pictures).</summary>
    Private Shared Function Besedili(ByVal tx As TXTextControl.TextControl) As String()
        Dim pdf = Path.GetFullPath("izpis.pdf"), doc = Path.GetFullPath("izpis.doc")
        tx.Save(pdf, TXTextControl.StreamType.AdobePDF)
        tx.Save(doc, TXTextControl.StreamType.MSWord)
        Using r As New RichTextBox()
            r.Rtf = Text.RegularExpressions.Regex.Replace(File.ReadAllText(doc), "\{\\pict[^}]*\}", "")
            Return {Poppler("pdftotext", """" & pdf & """ -"), r.Text}
        End Using
    End Function

    Private Shared Function Poppler(ByVal program As String, ByVal argumenti As String) As String
        Dim p = Process.Start(New ProcessStartInfo(program, argumenti) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        Dim izhod = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return izhod
    End Function

    Private Shared Sub VsebujeVse(ByVal besedila As String(), ByVal ParamArray vrednosti As String())
        For Each b In besedila
            For Each v In vrednosti
                Assert.Contains(v, b)
            Next
        Next
    End Sub

    <Fact>
    Public Sub StatementPanelPrintsItsFigures()
        IzkazStavbeTests.NovProjekt(20)
        Dim izkaz As New IzkazStavbe()
        Dim panel As New cIzkazStavbe()
        Dim f = Odpri(Of frmPrintIzkazStavbe)(panel, panel.btnIzkaz)
        Assert.Equal(String.Format("{0:#0} kWh/a", izkaz.Qp), panel.lblQp.LabelText)
        VsebujeVse(Besedili(f.txPrint), "Hiša", Format(izkaz.Ht, "#0.000"), Format(izkaz.HtMax, "#0.000"), Format(izkaz.Qp, "#0"), Format(izkaz.CO2, "#0"), "Konstrukcija 3", "Okno J")
        ' the place-and-date dialog of the toolbar takes the print date the panel set
        Dim kraj As New frmKrajPrint With {.Datum = skupni.izbraniProjekt("IzpisDatum")}
        Assert.Equal(Now.ToString("dd.MM.yyyy"), kraj.Datum)
    End Sub

    ''' <summary>"Natisni" prints to the default printer, cups-pdf (README), which writes the PDF into its folder for the user.</summary>
    <Fact>
    Public Sub StatementPrintsToThePrinter()
        IzkazStavbeTests.NovProjekt(20)
        Dim izkaz As New IzkazStavbe()
        Dim panel As New cIzkazStavbe()
        Dim f = Odpri(Of frmPrintIzkazStavbe)(panel, panel.btnIzkaz)
        Dim mapa = Path.Combine("/var/spool/cups-pdf", Environment.UserName)
        Dim prej = If(Directory.Exists(mapa), Directory.GetFiles(mapa, "*.pdf"), {})
        Klik(f.tbarPobude, f.btn_print)
        Dim besedilo = ""
        For i = 1 To 120
            Dim nove = If(Directory.Exists(mapa), Directory.GetFiles(mapa, "*.pdf").Except(prej).ToArray(), {})
            If nove.Length > 0 Then besedilo = Poppler("pdftotext", """" & nove(0) & """ -")
            If besedilo.Contains(Format(izkaz.Qp, "#0")) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        VsebujeVse({besedilo}, "Hiša", Format(izkaz.Ht, "#0.000"), Format(izkaz.Qp, "#0"), Format(izkaz.CO2, "#0"))
    End Sub

    ''' <summary>The statement keeps the QNH rows of the building's use and empties the others.</summary>
    <Theory>
    <InlineData(1, 309, 313)>
    <InlineData(3, 313, 309)>
    Public Sub StatementKeepsTheNeedRowsOfItsUse(ByVal namembnost As Integer, ByVal ostane As Integer, ByVal odpade As Integer)
        IzkazStavbeTests.NovProjekt(20, namembnost)
        Dim f As New frmPrintIzkazStavbe(New IzkazStavbe())
        f.Show()
        For id = ostane To ostane + 3
            Assert.NotNull(f.txPrint.TextFields.GetItem(id))
        Next
        For id = odpade To odpade + 3
            Assert.Null(f.txPrint.TextFields.GetItem(id))
        Next
    End Sub

    ''' <summary>The certificate with its scales and pie (the chart's image in table 900);
    ''' a click on a recommended measure (fields 3000-3999) toggles it, other fields stay.</summary>
    <Fact>
    Public Sub CertificatePrintsItsFiguresAndPieAndTogglesItsMeasures()
        IzkazStavbeTests.NovProjekt(20)
        Dim izkaz As New IzkazStavbe()
        Dim panel As New cIzkazStavbe()
        Dim f = Odpri(Of frmPrintIzkaznica)(panel, panel.btnIzkaznica)
        Dim pita = f.ChartControl1.Size
        VsebujeVse(Besedili(f.txPrint), "Hiša", Format(izkaz.Qp, "#0"), Format(izkaz.CO2, "#0"), Format(izkaz.DovedenaEnergija, "#0"))

        Dim slike = Poppler("pdfimages", "-list izpis.pdf").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(2).Select(Function(v) v.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)).ToList()
        Assert.Equal(4, slike.Count)
        Dim i = slike.FindIndex(Function(s) s(3) = CStr(pita.Width) AndAlso s(4) = CStr(pita.Height))
        Poppler("pdfimages", "-png -f " & slike(i)(0) & " -l " & slike(i)(0) & " izpis.pdf slika")
        Dim sivine As New Dictionary(Of Integer, Integer)
        Using b As New Bitmap(Directory.GetFiles(".", "slika-*.png").OrderBy(Function(x) x).Last())
            For x = 0 To b.Width - 1 Step 2
                For y = 0 To b.Height - 1 Step 2
                    Dim c = b.GetPixel(x, y).ToArgb()
                    sivine(c) = If(sivine.ContainsKey(c), sivine(c), 0) + 1
                Next
            Next
            ' the background and a grey for each of the two large slices (gas, oil)
            Assert.True(sivine.Values.Where(Function(n) n > b.Width * b.Height / 400).Count() >= 3)
        End Using

        Dim klik = Sub(id As Integer)
                       Dim dogodek = CType(GetType(TXTextControl.TextControl).GetField("TextFieldClickedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.txPrint), EventHandler(Of TXTextControl.TextFieldEventArgs))
                       dogodek(f.txPrint, New TXTextControl.TextFieldEventArgs(f.txPrint.TextFields.GetItem(id)))
                   End Sub
        Dim ukrep = f.txPrint.TextFields.GetItem(3001)
        Assert.Equal("*", ukrep.Text)
        klik(3001)
        Assert.Equal("P", ukrep.Text)
        klik(3001)
        Assert.Equal("*", ukrep.Text)
        Dim stavba = f.txPrint.TextFields.GetItem(102)
        Dim pred = stavba.Text
        klik(102)
        Assert.Equal(pred, stavba.Text)
    End Sub

    <Fact>
    Public Sub ElaboratOpensFilledWithTheZonesAndConstructions()
        IzkazStavbeTests.NovProjekt(20)
        Dim izkaz As New IzkazStavbe()
        Dim panel As New cIzkazStavbe()
        Dim f = Odpri(Of frmPrintElaborat)(panel, panel.btnElaborat)
        VsebujeVse(Besedili(f.txPrint), "Hiša", Format(izkaz.Qp, "#0"), Format(izkaz.Qnh, "#0"), "Konstrukcija 1", "Tla", Format(0.3, "0.000"))
        ' a row for the zone, one for each construction, under the headings
        Assert.Equal(2, f.txPrint.Tables.GetItem(106).Rows.Count)
        Assert.Equal(4, f.txPrint.Tables.GetItem(107).Rows.Count)
    End Sub

    ''' <summary>The zone's and the building's analyses print from their panels; Edit opens the zone report's fields.</summary>
    <Fact>
    Public Sub ZoneAndBuildingAnalysesPrintAndEditOpensTheZoneReport()
        Dim p = IzkazStavbeTests.NovProjekt(20)
        Dim cone As New cone(p)
        cone.PridobiSamoOgrevane()
        skupni.izbranaCona = New Cona(p, CInt(cone.Rows(0)(0)))
        Dim cona As New cAnalizaCona()
        cona.NapolniAnalizo()
        Dim f = Odpri(Of frmPrintCona)(cona, cona.btnIzpis)
        VsebujeVse(Besedili(f.txPrint), String.Format("{0:#0 kWh/a}", cona.tAnalizaCona.RabaEnergije), String.Format("{0:#0 W}", cona.tAnalizaConaP.MocHlajenja))
        Assert.Equal(TXTextControl.EditMode.ReadAndSelect, f.txPrint.EditMode)
        Klik(f.tbarPobude, f.btnEdit)
        Assert.Equal(TXTextControl.EditMode.Edit, f.txPrint.EditMode)
        Assert.True(f.txPrint.TextFields.GetItem(10).Editable)

        Dim stavba As New cAnalizaStavba()
        stavba.NapolniAnalizo()
        Dim s = Odpri(Of frmPrintStavba)(stavba, stavba.btnIzpis)
        Dim analiza As New AnalizaStavba(p)
        analiza.NastaviPravilnik()
        analiza.pridobi()
        VsebujeVse(Besedili(s.txPrint), analiza.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretje))
        skupni.izbranaCona = Nothing
    End Sub

    ''' <summary>The zone's constructions print with its internal ones, more of them than of the envelope.</summary>
    <Fact>
    Public Sub ConstructionsPrintTheInternalOnes()
        Dim p = IzkazStavbeTests.NovProjekt(20)
        Dim cone As New cone(p)
        cone.PridobiSamoOgrevane()
        skupni.izbranaCona = New Cona(p, CInt(cone.Rows(0)(0)))
        For i = 1 To 3
            Dim k As New Konstrukcija(p, skupni.izbranaCona, True)
            k("Naziv") = "Notranja stena " & i
            k("idTipKonstrukcije") = 5
            k("Povrsina") = 10
            k.Shrani()
        Next
        Dim a As New cAnalizaKonstrukcij()
        a.NapolniAnalizo()
        Dim f = Odpri(Of frmPrintKonst)(a, a.btnTiskaj)
        VsebujeVse(Besedili(f.txPrint), "Konstrukcija 1", "Tla", "Notranja stena 1", "Notranja stena 2", "Notranja stena 3")
        skupni.izbranaCona = Nothing
    End Sub

    ''' <summary>Under the 2002 rules the building's report gives the specific cooling load its own figures.</summary>
    <Fact>
    Public Sub BuildingAnalysisUnder2002PrintsTheCoolingLoad()
        Dim p = IzkazStavbeTests.NovProjekt(20)
        p("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002
        p.Shrani()
        Dim stavba As New cAnalizaStavba()
        stavba.NapolniAnalizo()
        Dim s = Odpri(Of frmPrintStavba)(stavba, stavba.btnIzpis)
        Dim analiza As New AnalizaStavba(p)
        analiza.NastaviPravilnik()
        analiza.pridobi()
        Dim tabela = s.txPrint.Tables.GetItem(103)
        Assert.Equal("Specifična hladilna obremenitev", tabela.Cells.GetItem(5, 1).Text)
        Assert.Equal(analiza.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevVolumen), tabela.Cells.GetItem(5, 2).Text)
        Assert.Equal(analiza.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevDovoljeno), tabela.Cells.GetItem(5, 3).Text)
        Assert.Equal(analiza.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevUstreza), tabela.Cells.GetItem(5, 4).Text)
    End Sub

End Class
