''' <summary>
''' Shows a building-analysis report in a TX Text Control: it fills a stored template with project
''' and analysis values, then lets the user preview, print, save or search it. On load the template
''' is read and one of two fill routines is chosen by the project's regulation. Each routine builds
''' an AnalizaStavba from the selected project, fills header and body text fields by ID, then fills
''' three template tables. The tables share state: tRTF names the current table and rowIndex the
''' last filled row, both reset before each table; AddData is called once per row, then
''' FinalizeTable once to drop the spare row.
''' </summary>
Public Class frmPrintStavba

    Public parentC As cAnalizaStavba
    ''' <summary>
    ''' Table that AddData and FinalizeTable work on; each fill routine points it at a template
    ''' table before adding rows.
    ''' </summary>
    Private tRTF As TXTextControl.Table
    ''' <summary>
    ''' Last row filled in tRTF; set to 1 (the header row) before each table so the first AddData
    ''' writes row 2.
    ''' </summary>
    Private rowIndex As Int16 = 0

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The template is read from the print subfolder of the application folder and supplies the
        ' text fields and the tables with IDs 101 to 103 that the fill routines look up.
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\IzpisStavba.rs", TXTextControl.StreamType.InternalFormat)

        ' Only the 2002 regulation gets the alternative layout; any other value of the project's
        ' Pravilnik uses the default routine.
        If skupni.izbraniProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then
            PolniPoljaNaRTF2002()
        Else
            PolniPoljaNaRTF()
        End If



    End Sub

    ''' <summary>
    ''' Default fill: reports mean envelope transmittance against its limit, heating and cooling
    ''' loads and energy, and specific yearly heating and cooling needs against their limits.
    ''' </summary>
    Private Sub PolniPoljaNaRTF()
        Dim prn As New AnalizaStavba(skupni.izbraniProjekt)
        prn.NastaviPravilnik()
        prn.pridobi()
        Dim tF As TXTextControl.TextField

        ' Header text fields are a separate collection from the body fields, so field 1 is set
        ' here and not in the loop below.
        For Each tF In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields
            Select Case tF.ID
                Case 1
                    tF.Text = skupni.izbraniProjekt("Stavba")
            End Select
        Next

        For Each tF In txPrint.TextFields
            Select Case tF.ID
                Case 2
                    tF.Text = prn.PovrsinaOrig.ToString & " m²"
                Case 3
                    tF.Text = prn.Volumen.ToString & " m³"
                Case 4
                    ' Unlike the other area, this one is rounded to whole metres: 123.6 prints as
                    ' 124 m².
                    tF.Text = Format(prn.Povrsina, "#0") & " m²"
                Case 5
                    ' Two decimals with the unit kept as literal text, e.g. 0.456 gives 0.46 mˉ¹.
                    tF.Text = String.Format("{0:#0.00 mˉ¹}", prn.fo)
            End Select
        Next

        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(101)
        ' Each row passes label, value, limit and compliance; empty value and limit strings leave
        ' those cells blank.
        AddData("Gradbene konstrukcije ustrezajo zahtevam", "", "", prn.getProperty(AnalizaStavba.ePropertyType.Ustreza))
        AddData("Srednja toplotna prehodnost ovoja stavbe", prn.getProperty(AnalizaStavba.ePropertyType.Um), prn.getProperty(AnalizaStavba.ePropertyType.UmDovoljen), prn.getProperty(AnalizaStavba.ePropertyType.UmUstreza))
        ' Must follow the last AddData of the table, while rowIndex still points at the last
        ' filled row.
        FinalizeTable()

        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(102)
        AddData("Toplotna obremenitev", prn.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitev), prn.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevVolumen), prn.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevPovrsina))
        AddData("Hladilna obremenitev", prn.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitev), prn.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevVolumen), prn.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevPovrsina))
        AddData("Toplota za gretje", prn.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretje), prn.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretjeVolumen), prn.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretjePovrsina))
        AddData("Hladilna toplota", prn.getProperty(AnalizaStavba.ePropertyType.HladilnaToplota), prn.getProperty(AnalizaStavba.ePropertyType.HladilnaToplotaVolumen), prn.getProperty(AnalizaStavba.ePropertyType.HladilnaToplotaPovrsina))
        FinalizeTable()

        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(103)
        AddData("Specifična letna potrebna toplota za ogrevanje", prn.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretje), prn.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeDovoljeno), prn.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeUstreza))
        AddData("Specifični letni potrebni hlad za hlajenje", prn.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenje), prn.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeDovoljeno), prn.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeUstreza))
        FinalizeTable()
    End Sub

    ''' <summary>
    ''' 2002 variant of the same fill: field 4 is printed unrounded, the envelope row uses Ht
    ''' values, the second table reports solar heating instead of cooling, and the third compares
    ''' transmission, ventilation and total losses and cooling load with their limits.
    ''' </summary>
    Private Sub PolniPoljaNaRTF2002()
        Dim prn As New AnalizaStavba(skupni.izbraniProjekt)
        prn.NastaviPravilnik()
        prn.pridobi()
        Dim tF As TXTextControl.TextField

        For Each tF In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields
            Select Case tF.ID
                Case 1
                    tF.Text = skupni.izbraniProjekt("Stavba")
            End Select
        Next

        For Each tF In txPrint.TextFields
            Select Case tF.ID
                Case 2
                    tF.Text = prn.PovrsinaOrig.ToString & " m²"
                Case 3
                    tF.Text = prn.Volumen.ToString & " m³"
                Case 4
                    tF.Text = prn.Povrsina.ToString & " m²"
                Case 5
                    tF.Text = String.Format("{0:#0.00 mˉ¹}", prn.fo)
            End Select
        Next

        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(101)
        AddData("Gradbene konstrukcije ustrezajo zahtevam", "", "", prn.getProperty(AnalizaStavba.ePropertyType.Ustreza))
        AddData("Srednja toplotna prehodnost ovoja stavbe", prn.getProperty(AnalizaStavba.ePropertyType.Ht), prn.getProperty(AnalizaStavba.ePropertyType.HtDovoljen), prn.getProperty(AnalizaStavba.ePropertyType.HtUstreza))
        FinalizeTable()

        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(102)
        AddData("Toplotna obremenitev", prn.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitev), prn.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevVolumen), prn.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevPovrsina))
        AddData("Toplota za gretje", prn.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretje), prn.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretjeVolumen), prn.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretjePovrsina))
        AddData("Toplota solarnega ogrevalnega sistema", prn.getProperty(AnalizaStavba.ePropertyType.ToplotaSOlarnegaOgrevalnegaSistema2002), prn.getProperty(AnalizaStavba.ePropertyType.ToplotaSOlarnegaOgrevalnegaSistema2002Volumen), prn.getProperty(AnalizaStavba.ePropertyType.ToplotaSOlarnegaOgrevalnegaSistema2002Povrsina))
        FinalizeTable()

        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(103)
        AddData("Transmisijske izgube na enoto prostornine (preračunano Ve, bruto)", prn.getProperty(AnalizaStavba.ePropertyType.TransmisijskeIzgube), prn.getProperty(AnalizaStavba.ePropertyType.TransmisijskeIzgubeDovoljeno), prn.getProperty(AnalizaStavba.ePropertyType.TransmisijskeIzgubeUstreza))
        AddData("Ventilacijske izgube na enoto prostornine (preračunano Ve, bruto)", prn.getProperty(AnalizaStavba.ePropertyType.PrezracevalneIzgube), prn.getProperty(AnalizaStavba.ePropertyType.PrezracevalneIzgubeDovoljeno), prn.getProperty(AnalizaStavba.ePropertyType.PrezracevalneIzgubeUstreza))
        AddData("Specifična toplotna obremenitev", prn.getProperty(AnalizaStavba.ePropertyType.SkupneToplotneIzgube), prn.getProperty(AnalizaStavba.ePropertyType.SkupneToplotneIzgubeDovoljeno), prn.getProperty(AnalizaStavba.ePropertyType.SkupneToplotneIzgubeUstreza))
        AddData("Specifična hladilna obremenitev", prn.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevVolumen), prn.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevDovoljeno), prn.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevUstreza))
        FinalizeTable()

    End Sub

    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        ' Buttons are told apart by Tag; tags other than 1, 2, 3 and 5 do nothing.
        Select Case CInt(e.Button.Tag)
            Case 1
                txPrint.PrintPreview("Porocilo analiza stavbe")
            Case 2
                txPrint.Print("Porocilo analiza stavbe")
            Case 3
                Dim dlg As New SaveFileDialog
                dlg.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"
                dlg.AddExtension = True
                If dlg.ShowDialog = DialogResult.OK Then
                    ' FilterIndex is 1-based and follows the order of the filter string, so 1 is
                    ' PDF and 2 is Word.
                    Select Case dlg.FilterIndex
                        Case 1
                            txPrint.Save(dlg.FileName, TXTextControl.StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(dlg.FileName, TXTextControl.StreamType.MSWord)
                    End Select
                End If
            Case 5
                txPrint.Find()
        End Select

    End Sub
    ''' <summary>
    ''' Inserts one row into tRTF and fills four columns of the row at the new rowIndex. The caret
    ''' is placed one position before the start of that row's first cell, so Rows.Add, which works
    ''' at the current selection, inserts relative to it. Starting from rowIndex 1, the first call
    ''' targets row 2 and the second row 3.
    ''' </summary>
    Private Sub AddData(ByVal col1 As String, ByVal col2 As String, ByVal col3 As String, ByVal col4 As String)
        rowIndex = rowIndex + 1
        txPrint.Selection.Start = tRTF.Cells.GetItem(rowIndex, 1).Start - 1
        txPrint.Selection.Length = 0
        tRTF.Rows.Add(TXTextControl.TableAddPosition.After, 1)
        tRTF.Cells.GetItem(rowIndex, 1).Text = col1
        tRTF.Cells.GetItem(rowIndex, 2).Text = col2
        tRTF.Cells.GetItem(rowIndex, 3).Text = col3
        tRTF.Cells.GetItem(rowIndex, 4).Text = col4
    End Sub
    ''' <summary>
    ''' Deletes the row just below the last filled one, the spare row left by the inserts. Example:
    ''' two AddData calls move rowIndex from 1 to 3, so row 4 is removed.
    ''' </summary>
    Private Sub FinalizeTable()
        'še 1 vrstica preveč
        Dim tRTFRow As TXTextControl.TableRow = tRTF.Rows.GetItem(rowIndex + 1)
        ' Rows.Remove acts on the selected rows, so the row must be selected first.
        tRTFRow.Select()
        tRTF.Rows.Remove()
    End Sub

End Class
