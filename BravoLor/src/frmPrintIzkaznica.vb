' Shows a building's energy certificate. On load it opens an RTF template in the text control,
' fills the template's numbered text fields from the building report and the selected project,
' draws the class, delivered-energy and emission scales and a pie chart into bitmaps, and pastes
' them into numbered template tables. Field filling stores the annual energy parts in t901–t907,
' and the XML export reuses them, so the export relies on the load having run. Toolbar buttons
' print, save, edit certificate data through a dialog or write an XML transfer file, with every
' export method sharing the one writer opened by ExportEI.
Imports BravoLor.pretvorbe
Public Class frmPrintIzkaznica

    ''' <summary>
    ''' Order matters here: the template must be loaded before its fields and tables can be filled,
    ''' and EditMode runs last so the fields just written become editable. The template is looked up
    ''' in the print folder next to the executable.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\EnergetskaIzkaznica.rs", TXTextControl.StreamType.RichTextFormat)
        ' Hides the on-screen grid lines of the template tables that hold the inserted pictures.
        txPrint.Tables.GridLines = False
        PolniPoljaNaRTF()
        EditMode()
    End Sub

#Region "Variables and public properties"
    Private tRTF As TXTextControl.Table
    Private rowIndex As Short = 0
    Private pPravilnik As PravilnikEnum = PravilnikEnum.Pravilnik2010
    ''' <summary>
    ''' Set only by the constructor that takes an IzkazStavbe. The parameterless constructor leaves
    ''' it Nothing, and the load path reads it directly, so the form needs the one-argument
    ''' constructor.
    ''' </summary>
    Private pIzkazStavbe As IzkazStavbe
    ''' <summary>
    ''' Captures the project selected when the instance is created, before any constructor body
    ''' runs. Reassigning izbraniProjekt afterwards does not change this field.
    ''' </summary>
    Private pProjekt As Projekt = izbraniProjekt
    ''' <summary>
    ''' Tahoma fonts used for the drawn scale pictures: regular 10 for the reference value, 7 for
    ''' its caption, bold 10 for values and the word Razred, and bold 12 for the class letter.
    ''' </summary>
    Private fontArial As New Font("Tahoma", 10, FontStyle.Regular)
    Private fontArialSmall As New Font("Tahoma", 7, FontStyle.Regular)
    Private fontArialB As New Font("Tahoma", 10, FontStyle.Bold)
    Private fontArialRazred As New Font("Tahoma", 12, FontStyle.Bold)
#End Region

#Region "Print"

    ''' <summary>
    ''' InitializeComponent creates the designer controls (text control, chart, toolbar), so it has
    ''' to run before anything touches them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chains to New() so the controls exist, then stores the report that every fill, picture and
    ''' export method reads.
    ''' </summary>
    Public Sub New(ByVal pIzkaz As IzkazStavbe)
        Me.New()
        pIzkazStavbe = pIzkaz
    End Sub

    ''' <summary>
    ''' Fills the template in one pass. The annual parts are computed first because both the
    ''' energy-table fields and the later XML export read them. Each text field is then matched by
    ''' its ID, and IDs not listed keep their template text. The four pictures are inserted only
    ''' after all fields are written, into tables looked up by ID.
    ''' </summary>
    Private Sub PolniPoljaNaRTF()
        Dim ti As IzkazTM
        ti = New IzkazTM(pProjekt)
        ti.Pridobi()

        Dim poljaEnum As System.Collections.IEnumerator = txPrint.TextFields.GetEnumerator

        ' Annual values are fetched by their label text and kept in fields, because
        ' ExportProjektData writes them again as Qfh, Qfc, Qfv, Qfw and Qfl.
        t901 = PIzkazStavbe.LetnaVrToplotaElektrika("Qf,h - dovedena toplota za ogrevanje")
        t902 = PIzkazStavbe.LetnaVrToplotaElektrika("Wc,aux - potrebna energija za hlajenje")
        t903 = PIzkazStavbe.LetnaVrToplotaElektrika("Wv,aux - potrebna energija za prezračevanje")
        t905 = PIzkazStavbe.LetnaVrToplotaElektrika("Qf,w - dovedena toplota za toplo vodo")
        t906 = PIzkazStavbe.LetnaVrToplotaElektrika("Wl,aux - potrebna energija za razsvetljavo")
        ' t907 is the part of delivered energy that the five named parts do not cover. For
        ' example, a total of 10000 minus 6000, 200, 300, 1500 and 800 leaves 1200. It is exported
        ' as Qfaux. t904 is not set here and stays at its initial 0, which matches the 0 written
        ' into fields 904 and 912.
        t907 = PIzkazStavbe.DovedenaEnergija - t901 - t902 - t903 - t905 - t906


        Dim TextField As TXTextControl.TextField
        Dim teFieldi As TXTextControl.TextFieldCollection = txPrint.TextFields
        Dim teFieldiEnum As TXTextControl.TextFieldCollection.TextFieldEnumerator = teFieldi.GetEnumerator

        ' Walks every text field of the loaded template once. IDs are grouped by hundreds per
        ' certificate section: 100 header, 200 building data, 300 class, through to 900 for the
        ' energy table.
        While teFieldiEnum.MoveNext
            TextField = teFieldiEnum.Current
            Select Case TextField.ID
                Case 101 'Energetska izkaznica št.
                    ' A missing certificate number gives an empty field instead of going through
                    ' CType. The validity date below follows the same pattern.
                    If skupni.izbraniProjekt.Item("StIzkaznica") IsNot Nothing Then
                        TextField.Text = CType(skupni.izbraniProjekt.Item("StIzkaznica"), String)
                    Else
                        TextField.Text = ""
                    End If
                Case 102 'Izkaznica velja do
                    If skupni.izbraniProjekt.Item("IzVeljaDo") IsNot Nothing Then
                        ' The dd.MM.yyyy text written here is what toolbar tag 8 parses back with
                        ' TryParseExact, so the two formats have to stay identical.
                        TextField.Text = String.Format("{0:dd.MM.yyyy}", skupni.izbraniProjekt.Item("IzVeljaDo"))
                    Else
                        TextField.Text = ""
                    End If
                Case 103 'vrsta stavbe 
                    TextField.Text = PIzkazStavbe.VrstaStavbe
                Case 201 'naziv Stavbe
                    TextField.Text = CType(pProjekt.Item("Stavba"), String)
                Case 202 'namen stavbe
                    TextField.Text = PIzkazStavbe.NamembnostString
                Case 203 'leto izdelave
                    ' Now.Year is an Integer; late binding converts it to its decimal text when it
                    ' is assigned to Text.
                    TextField.Text = Now.Year
                Case 204 'lokacija
                    TextField.Text = CType(pProjekt.Item("Ulica"), String)
                Case 205 'kraj
                    TextField.Text = CType(pProjekt.Item("Kraj"), String)
                Case 206 'Katastrska občina
                    TextField.Text = CType(pProjekt.Item("KatastrskaObcina"), String)
                Case 207 'Katastrska parcela
                    TextField.Text = CType(pProjekt.Item("Parcela"), String)
                Case 208 'X koordinata
                    TextField.Text = CType(pProjekt.Item("LokacijaX"), String)
                Case 209 'Y koordinata
                    TextField.Text = CType(pProjekt.Item("LokacijaY"), String)
                Case 301 'razred energijske učinkovitosti
                    ' The class letter comes from the same EnergijskiRazred call that the class
                    ' picture uses for its caption, so the text and the picture agree.
                    TextField.Text = EnergijskiRazred(PIzkazStavbe.QnhAu)
                Case 302 'letna poraba toplote stavbe
                    ' The #0 format rounds to a whole number with at least one digit. For example,
                    ' 47.6 gives "48 kWh/m²a" and 0.3 gives "0 kWh/m²a".
                    TextField.Text = String.Format("{0:#0} kWh/m²a", PIzkazStavbe.QnhAu)
                Case 303 'toplotna prevodnost ovoja - referencna klima
                    TextField.Text = String.Format("{0:#0} kWh/m²a", PIzkazStavbe.ReferencnaKlimaAu)
                Case 401 'dovedena primarna energija
                    TextField.Text = String.Format("{0:#0} kWh/m²a", PIzkazStavbe.DovedenaEnergijaAu)
                Case 501 'Letne emisije CO2
                    TextField.Text = String.Format("{0:#0} kg/m²a", PIzkazStavbe.CO2Au)
                Case 601 'izdelal energetsko izkaznico
                    TextField.Text = CType(pProjekt.Item("IzdEI"), String)
                Case 602 'izdelal, odgovorni zastopnik
                    TextField.Text = CType(pProjekt.Item("IzdOdgStEI"), String)
                Case 603 'odgovorni strokovnjak
                    TextField.Text = CType(pProjekt.Item("IzdOdgEI"), String)
                Case 605 'izdelovalec energetske izkaznice
                    TextField.Text = CType(pProjekt.Item("IzdeEI"), String)
                Case 606 'izdelovalec, številka
                    TextField.Text = CType(pProjekt.Item("IzdeStEI"), String)
                Case 604 'datum pregleda
                    ' Unlike the certificate number and validity fields, the inspection and issue
                    ' dates fall back to today's date when the project has none, so these two
                    ' fields always get a date.
                    If skupni.izbraniProjekt.Item("PoobIzd") IsNot Nothing Then
                        TextField.Text = String.Format("{0:dd.MM.yyyy}", skupni.izbraniProjekt.Item("PoobIzd"))
                    Else
                        TextField.Text = String.Format("{0:dd.MM.yyyy}", Today)
                    End If
                Case 607 'datum izdelave
                    If skupni.izbraniProjekt.Item("PoobIzde") IsNot Nothing Then
                        TextField.Text = String.Format("{0:dd.MM.yyyy}", skupni.izbraniProjekt.Item("PoobIzde"))
                    Else
                        TextField.Text = String.Format("{0:dd.MM.yyyy}", Today)
                    End If
                Case 701 'površina Au
                    TextField.Text = PIzkazStavbe.Au.ToString("#0")
                Case 702 'Volumen Ve
                    TextField.Text = PIzkazStavbe.Ve.ToString("#0")
                Case 703 'sprejemna površina A
                    TextField.Text = PIzkazStavbe.A.ToString("#0")
                Case 704 'oblikovtnostni faktor
                    ' F0 keeps at most two decimals and drops trailing zeros. For example, 0.5
                    ' prints "0.5" and 0.456 prints "0.46".
                    TextField.Text = PIzkazStavbe.F0.ToString("#0.##")
                Case 801 'primankljaj - uporebni
                    TextField.Text = CType(pProjekt.Item("TPrimankljaj"), String)
                Case 802 'povprecna
                    TextField.Text = CType(pProjekt.Item("TPovprecna"), String)
                Case 803 'projektna
                    TextField.Text = CType(pProjekt.Item("TProjektna"), String)
                Case 804 'drug podatek
                    TextField.Text = ""
                Case 805 'drug kriterij
                    TextField.Text = ""
                Case 901 'tabela
                    TextField.Text = t901.ToString("#0")
                Case 902 'tabela
                    TextField.Text = t902.ToString("#0")
                Case 903 'tabela
                    TextField.Text = t903.ToString("#0")
                Case 904 'tabela
                    ' The Integer 0 becomes the text "0" through late binding.
                    TextField.Text = 0
                Case 905 'tabela
                    TextField.Text = t905.ToString("#0")
                Case 906 'tabela
                    TextField.Text = t906.ToString("#0")
                Case 907 'tabela
                    TextField.Text = t907.ToString("#0")
                Case 908 'tabela
                    TextField.Text = PIzkazStavbe.DovedenaEnergija.ToString("#0")
                Case 909 'tabela
                    ' Per-area values divide the annual totals by Au; for example, 6000 / 150
                    ' gives 40. An Au of 0 makes the Double division yield infinity or NaN, which
                    ' is printed as text rather than raising an error.
                    TextField.Text = (t901 / PIzkazStavbe.Au).ToString("#0")
                Case 910 'tabela
                    TextField.Text = (t902 / PIzkazStavbe.Au).ToString("#0")
                Case 911 'tabela
                    TextField.Text = (t903 / PIzkazStavbe.Au).ToString("#0")
                Case 912 'tabela
                    TextField.Text = 0
                Case 913 'tabela
                    TextField.Text = (t905 / PIzkazStavbe.Au).ToString("#0")
                Case 914 'tabela
                    TextField.Text = (t906 / PIzkazStavbe.Au).ToString("#0")
                Case 915 'tabela
                    TextField.Text = (t907 / PIzkazStavbe.Au).ToString("#0")
                Case 916 'tabela
                    TextField.Text = (PIzkazStavbe.DovedenaEnergija / PIzkazStavbe.Au).ToString("#0")
                Case 917
                    TextField.Text = PIzkazStavbe.Qp.ToString("#0")
                Case 918
                    TextField.Text = PIzkazStavbe.CO2.ToString("#0")
                Case 919
                    ' Renewable share is OVE heat plus renewable electricity capped at the
                    ' building's electricity need. For example, 2000 + Min(1500, 1800) = 3500.
                    ' Renewable electricity above the need is not counted.
                    TextField.Text = (PIzkazStavbe.LetnaVrToplotaElektrika("Qove - toplota iz OVE v Qf") + Math.Min(PIzkazStavbe.LetnaVrToplotaElektrika("Wf - potrebna energija za delovanje stavbe"), PIzkazStavbe.LetnaVrToplotaElektrika("Wove - elektrika iz OVE"))).ToString("#0")

            End Select
        End While

        ' The three scale pictures reuse one temporary file, razredT.bmp. Only VstaviSlikoEmisije
        ' deletes it, so that call has to stay last of the three.
        VstaviSlikoRazred(PIzkazStavbe.QnhAu, PIzkazStavbe.ReferencnaKlimaAu)
        VstaviSlikoDovedenaEnergija(PIzkazStavbe.DovedenaEnergijaAu)
        VstaviSlikoEmisije(PIzkazStavbe.CO2Au, PIzkazStavbe.QpAu)
        VstaviGraf()
    End Sub

    ''' <summary>
    ''' Maps a kWh/m²a value to an x pixel on the class scale using seven linear pieces that meet at
    ''' the breakpoints: 15→107, 35→157, 60→215, 105→302, 150→401, 210→513. For example, 10 gives
    ''' 3.2667·10 + 58 ≈ 90.7, and 80 gives 1.9333·20 + 215 ≈ 253.7. Values above 210 follow the
    ''' last slope. Callers clamp to 300 first, which gives about 645.
    ''' </summary>
    Private Function ValueToPoint(ByVal qnValue As Double) As Double
        If qnValue <= 15 Then
            Return 3.2666666666666666 * qnValue + 58
        ElseIf qnValue <= 35 Then
            Return 2.5 * (qnValue - 15) + 107
        ElseIf qnValue <= 60 Then
            Return 2.32 * (qnValue - 35) + 157
        ElseIf qnValue <= 105 Then
            Return 1.9333333333333333 * (qnValue - 60) + 215
        ElseIf qnValue <= 150 Then
            Return 2.2 * (qnValue - 105) + 302
        ElseIf qnValue <= 210 Then
            Return 1.8666666666666667 * (qnValue - 150) + 401
        Else
            Return 1.4666666666666666 * (qnValue - 210) + 513
        End If
    End Function

    ''' <summary>
    ''' Builds the class picture, with the measured-value marker above the scale image and the
    ''' reference-climate marker below it, each placed through ValueToPoint. The inputs are clamped
    ''' to 0..300 for positioning only; the printed numbers use the unclamped arguments.
    ''' </summary>
    Private Sub VstaviSlikoRazred(ByVal qnhAu As Double, ByVal referencnaKlima As Double)

        Dim max As Integer = 300
        Dim qnh, reference As Integer
        Dim qnhTocka, referenceTocka As Integer
        Dim defX As Integer = 0
        Dim defY As Integer = 0
        Dim defYText As Integer = 0

        ' IIf returns Object, and assigning it to an Integer rounds half to even. For example,
        ' 47.5 becomes 48 and 46.5 becomes 46.
        qnh = IIf(qnhAu < 0, 0, qnhAu)
        reference = IIf(referencnaKlima < 0, 0, referencnaKlima)
        If qnh > max Then qnh = max
        If reference > max Then reference = max

        ' The Double pixel from ValueToPoint is rounded again on assignment; for example, 90.67
        ' becomes 91.
        qnhTocka = ValueToPoint(qnh)
        referenceTocka = ValueToPoint(reference)

        ' defX is replaced when the caption is laid out below. defY stays as computed and becomes
        ' the left edge of the reference value text, 53 pixels left of its marker.
        defX = qnhTocka - 53
        defY = referenceTocka - 53

        ' The picture is 715 by 129 pixels. FillRegion with a new, infinite Region paints the
        ' whole bitmap white before anything else is drawn.
        Dim b As New System.Drawing.Bitmap(715, 129, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
        Dim g As Graphics = Graphics.FromImage(b)
        g.FillRegion(System.Drawing.Brushes.White, New System.Drawing.Region)

        ' The scale image is read from the slike folder next to the executable and disposed after
        ' saving. The marker arrows come from the project resources.
        Dim imgRazred As Image = Image.FromFile(My.Application.Info.DirectoryPath & "/slike/izkaznica/razred.png")
        Dim pointDown = My.Resources.point_down
        Dim pointUp = My.Resources.point_up

        defYText = defYText + 2

        Dim razredStr = EnergijskiRazred(qnhAu)
        Dim szRazred As Integer = g.MeasureString(razredStr, fontArialRazred, 100).Width
        Dim szTextRazred As Integer = g.MeasureString("Razred", fontArialB, 100).Width
        ' Centres the class letter over the marker. With the marker at 200, a letter width of 20
        ' and a word width of 50, "Razred" starts at 140, the letter at 190 (centred on 200) and
        ' the value text at 210. The letter is drawn 2 pixels higher because its font is larger.
        defX = qnhTocka - szRazred \ 2 - szTextRazred
        g.DrawString("Razred", fontArialB, Brushes.Black, defX, defYText)
        defX = defX + szTextRazred
        g.DrawString(razredStr, fontArialRazred, Brushes.Black, defX, defYText - 2)
        defX = defX + szRazred
        g.DrawString(String.Format("{0:#0} kWh/m²a", qnhAu), fontArialB, Brushes.Black, defX, defYText)

        ' Vertical layout in pixels: caption at y 2, down marker at 18, scale image at 26, up
        ' marker at 93, reference value at 101 and the REFERENČNA KLIMA caption at 115.
        defYText = defYText + 16
        ' Integer division by 2 centres the marker picture on its x pixel.
        g.DrawImage(pointDown, qnhTocka - pointDown.Width \ 2, defYText)
        defYText = defYText + 8

        g.DrawImage(imgRazred, 0, defYText)
        defYText = defYText + 67
        g.DrawImage(pointUp, referenceTocka - pointUp.Width \ 2, defYText)
        defYText = defYText + 8
        g.DrawString(String.Format("{0:#0} kWh/m²a", referencnaKlima), fontArial, Brushes.Black, defY, defYText)
        defYText = defYText + 14
        g.DrawString("REFERENČNA KLIMA", fontArialSmall, Brushes.Black, defY, defYText)


        ' Saved to a relative path, so the file lands in the current working directory. The text
        ' control reads it back from there when the image is inserted below.
        b.Save("razredT.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        imgRazred.Dispose()
        g.Dispose()
        b.Dispose()

        ' Table 300 in the template marks where the class picture goes. The selection is set one
        ' position before the start of its first cell, and the image is added there, centred, with
        ' the insertion mode given as the number 3.
        Dim Tablica As TXTextControl.Table = txPrint.Tables.GetItem(300)
        txPrint.Selection.Start = Tablica.Cells.GetItem(1, 1).Start - 1
        Dim newImage As TXTextControl.Image = New TXTextControl.Image("razredT.bmp", 1)
        txPrint.Images.Add(newImage, TXTextControl.HorizontalAlignment.Center, -1, CType(3, TXTextControl.ImageInsertionMode))
    End Sub

    ''' <summary>
    ''' Draws the delivered-energy scale. Values clamped to 0..600 map linearly onto 595 pixels
    ''' (ratio about 0.992) and are shifted 58 pixels right. For example, 120 kWh/m²a gives x 119,
    ''' so the marker is centred at 177 and its text starts at 124.
    ''' </summary>
    Private Sub VstaviSlikoDovedenaEnergija(ByVal energija As Double)

        Dim max As Integer = 600
        Dim vhod, izhod As Integer
        Dim vhodTocka, izhodTocka As Integer
        Dim defX As Integer = 0
        Dim defY As Integer = 0
        Dim defYText As Integer = 0

        Dim ratio As Double = 595 / max

        vhod = IIf(energija < 0, 0, energija)
        izhod = 0

        If vhod > max Then vhod = max

        vhodTocka = vhod * ratio
        If vhodTocka < 0 Then vhodTocka = 0

        defX = vhodTocka - 53

        ' A 715 by 92 bitmap, with the value text at y 0, the marker at 16 and the scale image at
        ' 24.
        Dim b As New System.Drawing.Bitmap(715, 92, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
        Dim g As Graphics = Graphics.FromImage(b)
        g.FillRegion(System.Drawing.Brushes.White, New System.Drawing.Region)

        Dim imgRazred As Image = Image.FromFile(My.Application.Info.DirectoryPath & "/slike/izkaznica/energija.png")
        Dim pointDown = My.Resources.point_down


        g.DrawString(String.Format("{0:#0} kWh/m²a", energija), fontArialB, Brushes.Black, defX + 58, defYText)
        defYText = defYText + 16
        g.DrawImage(pointDown, vhodTocka - pointDown.Width \ 2 + 58, defYText)
        defYText = defYText + 8

        g.DrawImage(imgRazred, 0, defYText)
        defYText = defYText + 54

        ' Overwrites the razredT.bmp left by VstaviSlikoRazred, whose picture is already in the
        ' document by this point.
        b.Save("razredT.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        imgRazred.Dispose()
        g.Dispose()
        b.Dispose()

        ' Table 400 marks the position of the delivered-energy picture.
        Dim Tablica As TXTextControl.Table = txPrint.Tables.GetItem(400)
        txPrint.Selection.Start = Tablica.Cells.GetItem(1, 1).Start - 1
        Dim newImage As TXTextControl.Image = New TXTextControl.Image("razredT.bmp", 1)
        txPrint.Images.Add(newImage, TXTextControl.HorizontalAlignment.Center, -1, CType(3, TXTextControl.ImageInsertionMode))
    End Sub

    ''' <summary>
    ''' Draws two scales on one picture. Primary energy sits above on 0..600 over 595 pixels with a
    ''' down marker, and CO2 emissions sit below on 0..175 over 595 pixels (3.4 pixels per kg/m²a)
    ''' with an up marker. The caller passes CO2Au first and QpAu second.
    ''' </summary>
    Private Sub VstaviSlikoEmisije(ByVal emisije As Double, ByVal penergija As Double)

        Dim max As Integer = 600
        Dim vhod, izhod As Integer
        Dim vhodTocka, izhodTocka As Integer
        Dim defX As Integer = 0
        Dim defY As Integer = 0
        Dim defYText As Integer = 0

        Dim ratio As Double = 595 / max

        vhod = 0
        izhod = IIf(penergija < 0, 0, penergija)

        If izhod > max Then izhod = max

        ' For example, a primary energy of 240 gives 238 pixels, so its label starts at 243 and
        ' the marker is centred at 296.
        izhodTocka = izhod * ratio
        If izhodTocka < 0 Then izhodTocka = 0

        defY = izhodTocka - 53

        ' A 715 by 168 bitmap: primary value at y 0, down marker at 16, scale image at 24, up
        ' marker at 142 and emission value at 150.
        Dim b As New System.Drawing.Bitmap(715, 168, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
        Dim g As Graphics = Graphics.FromImage(b)
        g.FillRegion(System.Drawing.Brushes.White, New System.Drawing.Region)

        Dim imgRazred As Image = Image.FromFile(My.Application.Info.DirectoryPath & "/slike/izkaznica/emisije.png")
        Dim pointDown = My.Resources.point_down


        g.DrawString(String.Format("{0:#0} kWh/m²a", penergija), fontArialB, Brushes.Black, defY + 58, defYText)
        defYText = defYText + 16
        g.DrawImage(pointDown, izhodTocka - pointDown.Width \ 2 + 58, defYText)

        defYText = defYText + 8
        g.DrawImage(imgRazred, 0, defYText)
        defYText = defYText + 118
        Dim pointUp1 As Image = My.Resources.Point_up1

        max = 175

        ratio = 595 / max

        vhod = IIf(emisije < 0, 0, emisije)

        If vhod > max Then vhod = max


        ' For example, 50 kg/m²a gives 170 pixels, so the up marker is centred at 228 and the text
        ' starts at 185.
        vhodTocka = vhod * ratio
        If vhodTocka < 0 Then vhodTocka = 0
        defY = vhodTocka - 43

        g.DrawImage(pointUp1, vhodTocka - pointUp1.Width \ 2 + 58, defYText)
        defYText = defYText + 8
        g.DrawString(String.Format("{0:#0} kg/m²a", emisije), fontArialB, Brushes.Black, defY + 58, defYText)

        b.Save("razredT.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        imgRazred.Dispose()
        g.Dispose()
        b.Dispose()

        Dim Tablica As TXTextControl.Table = txPrint.Tables.GetItem(500)
        txPrint.Selection.Start = Tablica.Cells.GetItem(1, 1).Start - 1
        Dim newImage As TXTextControl.Image = New TXTextControl.Image("razredT.bmp", 1)
        txPrint.Images.Add(newImage, TXTextControl.HorizontalAlignment.Center, -1, CType(3, TXTextControl.ImageInsertionMode))
        ' Deletes the temporary picture shared by the three scale methods; this method is the last
        ' of them to use it.
        Kill("razredT.bmp")
    End Sub

    ''' <summary>
    ''' Builds a pie chart of annual delivered energy. It adds one slice per system energy source,
    ''' one for electricity, and then solar, ambient heat and geothermal slices only when each is
    ''' above 0. Points get X values 1, 2, 3 and so on, and each label is set through Styles(i - 1),
    ''' so i has to advance after every added point.
    ''' </summary>
    Private Sub VstaviGraf()

        ChartControl1.Series.Clear()

        Dim serie1 As Syncfusion.Windows.Forms.Chart.ChartSeries = New Syncfusion.Windows.Forms.Chart.ChartSeries("Energija", Syncfusion.Windows.Forms.Chart.ChartSeriesType.Pie)

        Dim i As Integer = 1

        For Each ekv As DictionaryEntry In pIzkazStavbe.KazalnikiSistemov
            Dim q As KazalnikiSistema = CType(ekv.Value, KazalnikiSistema)
            serie1.Points.Add(i, q.DovedenaEnergija)
            ' Each label reads the source name, a line break, and the value rounded to whole
            ' kWh/a, read back from the point just added.
            serie1.Styles(i - 1).Text = String.Format("{0}{1}{2:#0} kWh/a", q.VirEnergije, ControlChars.CrLf, serie1.Points(i - 1).YValues(0))
            i += 1
        Next

        serie1.Points.Add(i, pIzkazStavbe.KazalnikiElektrika.DovedenaEnergija)
        serie1.Styles(i - 1).Text = String.Format("{0}{1}{2:#0} kWh/a", pIzkazStavbe.KazalnikiElektrika.VirEnergije, ControlChars.CrLf, serie1.Points(i - 1).YValues(0))
        i += 1

        ' The default indexed property of IzkazStavbe returns the amount for an eIzjemeOVE member.
        ' A zero or negative amount adds no slice.
        If pIzkazStavbe(IzkazStavbe.eIzjemeOVE.SoncnoObsevanje) > 0 Then
            serie1.Points.Add(i, pIzkazStavbe(IzkazStavbe.eIzjemeOVE.SoncnoObsevanje))
            serie1.Styles(i - 1).Text = String.Format("{0}{1}{2:#0} kWh/a", "Sončna energija", ControlChars.CrLf, serie1.Points(i - 1).YValues(0))
            i += 1
        End If

        If pIzkazStavbe(IzkazStavbe.eIzjemeOVE.ToplotaOkolja) > 0 Then
            serie1.Points.Add(i, pIzkazStavbe(IzkazStavbe.eIzjemeOVE.ToplotaOkolja))
            serie1.Styles(i - 1).Text = String.Format("{0}{1}{2:#0} kWh/a", "Toplota okolja", ControlChars.CrLf, serie1.Points(i - 1).YValues(0))
            i += 1
        End If

        If pIzkazStavbe(IzkazStavbe.eIzjemeOVE.GeotermalnaEnergija) > 0 Then
            serie1.Points.Add(i, pIzkazStavbe(IzkazStavbe.eIzjemeOVE.GeotermalnaEnergija))
            serie1.Styles(i - 1).Text = String.Format("{0}{1}{2:#0} kWh/a", "Geotermalna energija", ControlChars.CrLf, serie1.Points(i - 1).YValues(0))
            i += 1
        End If

        ChartControl1.Series.Add(serie1)

        With serie1.ConfigItems.PieItem
            .AngleOffset = 10
            .LabelStyle = Syncfusion.Windows.Forms.Chart.ChartAccumulationLabelStyle.Inside
            .PieWithSameRadius = True
        End With
        serie1.Style.DisplayText = True
        serie1.Style.Font.Facename = "Arial"
        serie1.Style.Font.Size = 7
        serie1.ExplodedAll = True
        serie1.ExplosionOffset = 8
        serie1.OptimizePiePointPositions = True
        serie1.Style.Font.FontStyle = FontStyle.Regular

        ChartControl1.Palette = Syncfusion.Windows.Forms.Chart.ChartColorPalette.GrayScale

        ' The chart is passed through temp.bmp in the working directory, which is deleted after
        ' insertion. ChartControl1 is disposed before that, so this method can run only once per
        ' form instance.
        ChartControl1.SaveImage("temp.bmp")
        ChartControl1.Dispose()
        ' Table 900 marks the position of the chart.
        Dim Tablica As TXTextControl.Table = txPrint.Tables.GetItem(900)
        txPrint.Selection.Start = Tablica.Cells.GetItem(1, 1).Start - 1
        Dim newImage As TXTextControl.Image = New TXTextControl.Image("temp.bmp", 1)

        txPrint.Images.Add(newImage, TXTextControl.HorizontalAlignment.Center, -1, CType(3, TXTextControl.ImageInsertionMode))

        Kill("temp.bmp")
    End Sub

    ''' <summary>
    ''' Switches the control from read-only to editing and unlocks every text field with an ID below
    ''' 3000, which covers all the fields filled at load. Fields from 3000 up keep the template's
    ''' setting and are handled by the click toggle. Toolbar tag 6 calls this again.
    ''' </summary>
    Private Sub EditMode()
        If txPrint.EditMode = TXTextControl.EditMode.ReadAndSelect Then
            txPrint.EditMode = TXTextControl.EditMode.Edit
        End If

        Dim TextField As TXTextControl.TextField
        Dim teFieldi As TXTextControl.TextFieldCollection = txPrint.TextFields
        Dim teFieldiEnum As TXTextControl.TextFieldCollection.TextFieldEnumerator = teFieldi.GetEnumerator

        While teFieldiEnum.MoveNext
            TextField = teFieldiEnum.Current
            If TextField.ID < 3000 Then TextField.Editable = True
        End While

    End Sub

    ''' <summary>
    ''' Dispatches on the integer stored in each toolbar button's Tag. Tags not listed do nothing.
    ''' </summary>
    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        Select Case CType(e.Button.Tag, Integer)
            Case 100
                ' Writes the current document as RTF to a fixed path without asking the user.
                txPrint.Save("c:\temp\zzzz.rs", TXTextControl.StreamType.RichTextFormat)
            Case 1
                txPrint.PrintPreview("Porocilo izkaza stavbe")
            Case 2
                Dim PrintDoc As Printing.PrintDocument
                PrintDoc = New Printing.PrintDocument
                ' Printing goes through a PrintDocument so the page can be forced to landscape.
                ' The preview under tag 1 uses the control's own settings.
                PrintDoc.DefaultPageSettings.Landscape = True
                PrintDoc.DocumentName = "Porocilo izkaza stavbe"
                txPrint.Print(PrintDoc)
            Case 3
                Dim objSaveFileDialog As New SaveFileDialog
                objSaveFileDialog.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word 2003 (*.doc)|*.doc|MS Word (*.docx)|*.docx"
                objSaveFileDialog.AddExtension = True
                If objSaveFileDialog.ShowDialog = DialogResult.OK Then
                    ' FilterIndex is 1-based and follows the order of the filter string: 1 PDF, 2
                    ' MS Word .doc, 3 WordprocessingML .docx. Cancelling the dialog saves nothing.
                    Select Case objSaveFileDialog.FilterIndex
                        Case 1
                            txPrint.Save(objSaveFileDialog.FileName, TXTextControl.StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(objSaveFileDialog.FileName, TXTextControl.StreamType.MSWord)
                        Case 3
                            txPrint.Save(objSaveFileDialog.FileName, TXTextControl.StreamType.WordprocessingML)
                    End Select

                End If

            Case 5
                txPrint.Find()
            Case 6
                EditMode()
            Case 8
                ' Pre-fills the dialog from the document's current field text rather than from the
                ' project, shows it, and on OK writes the values both into the fields and into the
                ' project.
                Dim dodajEIForma As New dodEI
                Dim dodajEIFormaEI As TXTextControl.TextField
                ' GetItem returns Nothing when the template has no field with that ID, so each
                ' read is guarded.
                dodajEIFormaEI = txPrint.TextFields.GetItem(101)
                If Not dodajEIFormaEI Is Nothing Then
                    dodajEIForma.txtStIzkaznica.Text = dodajEIFormaEI.Text
                End If
                dodajEIFormaEI = txPrint.TextFields.GetItem(102)
                ' The dd.MM.yyyy form written at load is read back. An empty field, or text edited
                ' into another form, leaves the dialog's default date.
                Dim datum As DateTime
                If Not dodajEIFormaEI Is Nothing AndAlso dodajEIFormaEI.Text <> "" Then
                    If DateTime.TryParseExact(dodajEIFormaEI.Text, "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, datum) Then dodajEIForma.dtIzVeljaDo.Value = datum
                End If
                dodajEIFormaEI = txPrint.TextFields.GetItem(604)
                If Not dodajEIFormaEI Is Nothing AndAlso dodajEIFormaEI.Text <> "" Then
                    If DateTime.TryParseExact(dodajEIFormaEI.Text, "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, datum) Then dodajEIForma.dtPoobIzd.Value = datum
                End If
                dodajEIFormaEI = txPrint.TextFields.GetItem(607)
                If Not dodajEIFormaEI Is Nothing AndAlso dodajEIFormaEI.Text <> "" Then
                    If DateTime.TryParseExact(dodajEIFormaEI.Text, "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, datum) Then dodajEIForma.dtPoobIzde.Value = datum
                End If
                If dodajEIForma.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' prepisemo v dokument
                    Dim TextField As TXTextControl.TextField
                    Dim teFieldi As TXTextControl.TextFieldCollection = txPrint.TextFields
                    Dim teFieldiEnum As TXTextControl.TextFieldCollection.TextFieldEnumerator = teFieldi.GetEnumerator

                    ' The project keeps DateTime values, while the document fields get dd.MM.yyyy
                    ' text, which this same handler parses on its next use.
                    While teFieldiEnum.MoveNext
                        TextField = teFieldiEnum.Current
                        Select Case TextField.ID
                            Case 101 'Energetska izkaznica št.
                                TextField.Text = dodajEIForma.txtStIzkaznica.Text
                                skupni.izbraniProjekt.Item("StIzkaznica") = dodajEIForma.txtStIzkaznica.Text
                            Case 102 'veljavnost veljavnosti
                                TextField.Text = String.Format("{0:dd.MM.yyyy}", dodajEIForma.dtIzVeljaDo.Value)
                                skupni.izbraniProjekt.Item("IzVeljaDo") = dodajEIForma.dtIzVeljaDo.Value
                            Case 604 'datum pregleda
                                TextField.Text = String.Format("{0:dd.MM.yyyy}", dodajEIForma.dtPoobIzd.Value)
                                skupni.izbraniProjekt.Item("PoobIzd") = dodajEIForma.dtPoobIzd.Value
                            Case 607 'datum izdelave
                                TextField.Text = String.Format("{0:dd.MM.yyyy}", dodajEIForma.dtPoobIzde.Value)
                                skupni.izbraniProjekt.Item("PoobIzde") = dodajEIForma.dtPoobIzde.Value
                        End Select
                    End While

                    ' Any earlier picture named "slika" is removed first, so repeated use replaces
                    ' the picture instead of stacking copies. The cell text of table 200 is
                    ' cleared, the picture is written to eiSlika.bmp in the working directory, and
                    ' it is inserted from there under the name "slika" that the next run looks
                    ' for.
                    If dodajEIForma.imgSlika.Image IsNot Nothing Then ' dodaj sliko v dokument
                        Dim slikaIE As TXTextControl.Image
                        slikaIE = txPrint.Images.GetItem("slika")
                        If Not slikaIE Is Nothing Then txPrint.Images.Remove(slikaIE)
                        dodajEIForma.imgSlika.Image.Save("eiSlika.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
                        Dim Tablica As TXTextControl.Table = txPrint.Tables.GetItem(200)
                        Tablica.Cells.GetItem(1, 1).Text = ""
                        txPrint.Selection.Start = Tablica.Cells.GetItem(1, 1).Start - 1
                        Dim newImage As TXTextControl.Image = New TXTextControl.Image("eiSlika.bmp", 1)
                        newImage.Name = "slika"
                        txPrint.Images.Add(newImage, TXTextControl.HorizontalAlignment.Center, -1, CType(3, TXTextControl.ImageInsertionMode))
                    End If
                End If

            Case 9
                Dim ediXMLschema As New SaveFileDialog
                ediXMLschema.Filter = "XML datoteke (*.xml)|*.xml|Vse datoteke (*.*)|*.*"
                ediXMLschema.FilterIndex = 1
                ediXMLschema.RestoreDirectory = True
                ' The suggested file name is the building name with colons removed, because
                ' Windows file names cannot contain a colon. DefaultExt adds .xml when the user
                ' types no extension.
                ediXMLschema.FileName = izbraniProjekt.Item("Stavba")
                ediXMLschema.FileName = ediXMLschema.FileName.Replace(":", "")
                ediXMLschema.DefaultExt = "xml"
                If ediXMLschema.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ExportEI(ediXMLschema.FileName)
                End If
        End Select
    End Sub

#Region "EI - ROV Prenos"

    ''' <summary>
    ''' Shared by every export method. Only ExportEI assigns it, so the other Export methods and
    ''' createNode work only inside an ExportEI call.
    ''' </summary>
    Private writer As System.Xml.XmlTextWriter = Nothing
    ''' <summary>
    ''' Annual delivered-energy parts set by PolniPoljaNaRTF at load and written again into the XML
    ''' by ExportProjektData.
    ''' </summary>
    Private t901 As Double = 0
    Private t902 As Double = 0
    Private t903 As Double = 0
    Private t904 As Double = 0
    Private t905 As Double = 0
    Private t906 As Double = 0
    Private t907 As Double = 0
    ''' <summary>
    ''' Opens a UTF-8 writer and writes the root reiXmlPrenos with project data, energy carriers and
    ''' the rei section, in that order. The Finally block closes the writer even if a step throws,
    ''' which leaves whatever had already been written in the file.
    ''' </summary>
    Private Sub ExportEI(ByVal xmlFileName As String)
        writer = New System.Xml.XmlTextWriter(xmlFileName, System.Text.Encoding.UTF8)
        Try
            ' False writes standalone="no" in the declaration, and elements are indented by two
            ' spaces.
            writer.WriteStartDocument(False)
            writer.Formatting = System.Xml.Formatting.Indented
            writer.Indentation = 2

            writer.WriteStartElement("reiXmlPrenos")

            ExportProjektData() 'Naziv, SM ....

            ExportEnergenti()

            ExportREI()

            writer.WriteEndElement() 'End reiXmlPrenos

            writer.WriteEndDocument()
        Finally
            writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the building totals as flat elements. The third createNode argument is the number of
    ''' decimals; without it, numbers keep one decimal. For example, Ht 12.34567 becomes 12.346 and
    ''' f0 0.4567 becomes 0.46.
    ''' </summary>
    Private Sub ExportProjektData()
        createNode("program", "KI")
        createNode("nazivStavbe", pProjekt.Item("Stavba"))
        createNode("LokacijaX", pProjekt.Item("LokacijaY"))
        createNode("LokacijaY", pProjekt.Item("LokacijaX"))
        createNode("QNH", pIzkazStavbe.Qnh)
        createNode("QNC", pIzkazStavbe.Qnc)
        createNode("RefKlima", pIzkazStavbe.ReferencnaKlima)
        createNode("Qf", pIzkazStavbe.DovedenaEnergija, 0)
        createNode("Qp", pIzkazStavbe.Qp, 0)
        createNode("CO2", pIzkazStavbe.CO2)
        createNode("NetoPovrsina", pIzkazStavbe.Au)
        createNode("BrutoVolumen", pIzkazStavbe.Ve)
        createNode("A", pIzkazStavbe.A)
        createNode("Ht", pIzkazStavbe.Ht, 3)
        createNode("f0", pIzkazStavbe.F0, 2)
        createNode("z", pIzkazStavbe.z, 6)
        ' TPrimankljaj is the same project item that is printed in field 801.
        createNode("TP", pProjekt.Item("TPrimankljaj"), 0)
        createNode("Qfaux", t907, 0)
        createNode("Qfh", t901, 0)
        createNode("Qfc", t902, 0)
        createNode("Qfv", t903, 0)
        createNode("Qfst", t904, 0)
        createNode("Qfw", t905, 0)
        createNode("Qfl", t906, 0)
        createNode("fOVE", pIzkazStavbe.Kazalniki(7).Item(2))
        createNode("NetoVolumen", pIzkazStavbe.VeNeto)
        createNode("Hv", pIzkazStavbe.Hv)
    End Sub

    ''' <summary>
    ''' Writes one energent element for each code in lstEnergenti that has a row in the report's
    ''' table. The codes come out in ascending order because SortedList sorts its integer keys.
    ''' Codes missing from the table are skipped, and table rows whose code is not listed are not
    ''' written.
    ''' </summary>
    Private Sub ExportEnergenti()
        'iscemo energente s sifro 3 - indirektne, energetske izgube v energetskih strojnicah, 9 - električna energija
        Dim tel As System.Data.DataTable = pIzkazStavbe.IzvozEIEnergenti()

        Dim lstEnergenti As New SortedList
        With lstEnergenti
            .Add(1, "energy_zp")        'zemeljski plin - Zp
            .Add(2, "energy_elko")      'kurilno olje EL in LU - Elko 
            .Add(3, "energy_lb")        '1mejni biogoriva - LB
            .Add(4, "energy_p")         'premog - P
            .Add(5, "energy_dt")        'daljinsko ogrevanje - DT
            .Add(7, "energy_unp")       'utekočinjeni naftni plin - UNP
            .Add(9, "energy_e")         'električna energija - E
            .Add(10, "energy_sse")      'sončna energija - SSE
            .Add(12, "energy_to")       'toplota okolja - TO
            .Add(13, "energy_ge")       'geotermalna energija - GE
            .Add(98, "energy_dteu")     'daljinsko ogrevanje –EU – iz naftnih derivatov, indirektne energetske izgube v energetskih strojnicah
            .Add(99, "energy_dtlb")     'daljinsko ogrevanje –LB - iz naftnih derivatov, indirektne energetske izgube v enegetskih strojnicahj
            .Add(100, "energy_se")      'energetske izgube - iz obnovljivih virov
        End With

        writer.WriteStartElement("energenti")
        For Each eDict As DictionaryEntry In lstEnergenti
            ' Rows.Find looks the code up by the DataTable's primary key, so the table returned by
            ' IzvozEIEnergenti needs one; otherwise Find throws.
            Dim rowE As System.Data.DataRow = tel.Rows.Find(eDict.Key)
            If rowE IsNot Nothing Then
                writer.WriteStartElement("energent")
                ' sifra carries the text tag, for example "energy_e" for code 9, rather than the
                ' number.
                createNode("sifra", eDict.Value)
                createNode("naziv", rowE.Item("Naziv"))
                createNode("vrednost", rowE.Item("Vrednost"), 0)
                writer.WriteEndElement()
            End If
        Next
        writer.WriteEndElement() 'energenti
    End Sub

    ''' <summary>
    ''' Writes the rei section as a fixed sequence of lists: zones, heating systems, heating
    ''' distribution, storage, boilers, district heating, heat pumps, an empty HVAC list, hot-water
    ''' distribution, hot-water generators, solar collectors and PV panels. Each wrapper element is
    ''' written even when its list is empty, and every start element has a matching end.
    ''' </summary>
    Private Sub ExportREI()
        writer.WriteStartElement("rei")
        createNode("cone_num", pIzkazStavbe.AnalizaStavbe.SteviloCon, 0)
        createNode("gradnja", VrednostRegister("gradnja", pIzkazStavbe.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.NacinGradnje)))
        createNode("lega_stavbe", VrednostRegister("lega_stavbe", pIzkazStavbe.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.LegaStavbe)))
        createNode("zavetrovanost", VrednostRegister("zavetrovanost", pIzkazStavbe.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.Zavetrovanost)))

        'CONE
        writer.WriteStartElement("cone")
        For Each dictCona As DictionaryEntry In pIzkazStavbe.AnalizaStavbe.coneCollection
            writer.WriteStartElement("cona")
            ExportCona(dictCona.Value)
            writer.WriteEndElement() 'end cona
        Next
        writer.WriteEndElement() 'end list cone

        'OG SISTEMI
        writer.WriteStartElement("ogrevalni_sistemi")
        For Each OgS As SistemOgrevanja In pIzkazStavbe.ogrevalniSistemi
            writer.WriteStartElement("ogrevalni_sistem")
            createNode("ogrevalni_vrsta", VrednostRegister("ogrevalni_vrsta", CStr(OgS.Item("idVrsta"))), 1)
            ExportOGConeDelez(OgS)
            writer.WriteEndElement() 'ogrevalni_sistem
        Next
        writer.WriteEndElement() 'end list ogrevalni_sistemi

        'razvodi sistemov
        writer.WriteStartElement("os_razvodi_ogr_stavbe")
        For Each rs As RazvodniSistem In pIzkazStavbe.razvodOgr
            writer.WriteStartElement("os_razvod_ogr_stavbe")
            ExportOGConeDelez(rs.Sistem)
            createNode("os_rc_tip", VrednostRegister("os_rc_tip", CStr(rs.Item("idVrstaRS"))), 1)
            createNode("os_rc_u", rs.U(), 2)
            ' Pump power is the per-pump power times the pump count; for example, 45 × 2 = 90.
            createNode("os_rc_moc_obt_crpalke", rs.Item("mocCrpalka") * rs.Item("stCrpalka"), 2)
            ' Heat entering distribution is the annual Qf,h minus the system's generator losses
            ' plus its gains; for example, 5000 − 300 + 100 = 4800.
            Dim q_h_in_d As Double = rs.Sistem.LetnaVr("Qf,h") - rs.Sistem.Item("ToplotneIzgubeGT") + rs.Sistem.Item("ToplotniDobitkiGT")
            createNode("q_h_in_d", q_h_in_d, 2)

            createNode("w_h_d_aux", rs.Sistem.LetnaVr("Wh,d,e"), 2)

            writer.WriteEndElement() 'os_razvod_ogr_stavbe

        Next
        writer.WriteEndElement() 'os_razvodi_ogr_stavbe

        'hranilniki
        writer.WriteStartElement("os_hranilniki_toplote")
        For Each hr In pIzkazStavbe.hranilniki
            writer.WriteStartElement("os_hranilnik_toplote")
            ' TypeName separates heating storage from hot-water storage. Anything that is not
            ' HranilnikToplote is treated as HranilnikToploteTV.
            If TypeName(hr) = "HranilnikToplote" Then
                ExportOGConeDelez(hr.Sistem)
                Dim htr As HranilnikToplote = hr
                ' os_ht_vrsta follows the heating mode of the first linked generator. With no
                ' linked generator, the code "1" is written.
                If htr.PovezaniGeneratorji IsNot Nothing AndAlso htr.PovezaniGeneratorji.Count > 0 Then
                    Dim gtr As GeneratorToplote = htr.PovezaniGeneratorji(0)
                    createNode("os_ht_vrsta", VrednostRegister("os_ht_vrsta", CStr(gtr.Item("idNacinOgrevanja"))), 1)
                Else
                    createNode("os_ht_vrsta", "1", 1)
                End If
                createNode("os_ht_namen", VrednostRegister("namenDelovanje", CStr(htr.Item("idNacinDelovanja"))), 1)
                createNode("os_ht_v", htr.Item("volAku"), 2)
                createNode("os_ht_namestitev", VrednostRegister("namestitev", CStr(htr.Item("idNamestitev"))), 1)
                ' The loss key depends on the operating mode and the storage's sequence number.
                ' Modes 0 and 1 use Qh,s,l,H<n>, mode 2 uses Qw,s,l,H<n>, and mode 3 adds both;
                ' for example, storage 2 in mode 3 sums Qh,s,l,H2 and Qw,s,l,H2. Any other mode
                ' writes no os_q_h_s_l element.
                If htr.Item("idNacinDelovanja") = 1 OrElse htr.Item("idNacinDelovanja") = 0 Then
                    createNode("os_q_h_s_l", htr.Sistem.LetnaVr("Qh,s,l,H" & CStr(htr.zaporedna)), 2)
                ElseIf htr.Item("idNacinDelovanja") = 2 Then
                    createNode("os_q_h_s_l", htr.Sistem.LetnaVr("Qw,s,l,H" & CStr(htr.zaporedna)), 2)
                ElseIf htr.Item("idNacinDelovanja") = 3 Then
                    createNode("os_q_h_s_l", htr.Sistem.LetnaVr("Qh,s,l,H" & CStr(htr.zaporedna)) + htr.Sistem.LetnaVr("Qw,s,l,H" & CStr(htr.zaporedna)), 2)
                End If

            Else
                ' Hot-water storage always writes purpose "2" and only the water-side loss.
                ExportTVConeDelez(hr.Sistem)
                Dim tvhr As HranilnikToploteTV = hr
                If tvhr.PovezaniGeneratorji IsNot Nothing AndAlso tvhr.PovezaniGeneratorji.Count > 0 Then
                    Dim gtrtv As GeneratorTV = tvhr.PovezaniGeneratorji(0)
                    createNode("os_ht_vrsta", VrednostRegister("os_ht_vrsta", CStr(gtrtv.Item("idNacinOgrevanja"))), 1)
                Else
                    createNode("os_ht_vrsta", "1", 1)
                End If
                createNode("os_ht_namen", "2", 1)
                createNode("os_ht_v", tvhr.Item("volAku"), 2)
                createNode("os_ht_namestitev", VrednostRegister("namestitev", CStr(tvhr.Item("idNamestitev"))), 1)
                createNode("os_q_h_s_l", tvhr.Sistem.LetnaVr("Qw,s,l,H" & CStr(tvhr.zaporedna)), 2)
            End If
            writer.WriteEndElement() 'os_hranilnik_toplote
        Next
        writer.WriteEndElement() 'os_hranilniki_toplote

        'generatorji
        writer.WriteStartElement("os_generatorji_toplote")
        ExportGeneratorOgrevanjeKotli()
        writer.WriteEndElement() 'end os_generatorji_toplote

        writer.WriteStartElement("daljinska_ogrevanja")
        ExportGeneratorDaljinsko()
        writer.WriteEndElement()

        writer.WriteStartElement("toplotne_crpalke")
        ExportGeneratorTC()
        writer.WriteEndElement()

        writer.WriteStartElement("hvac_sistemi") ' zaenkrat v nic
        writer.WriteEndElement()

        'razvodi tv
        writer.WriteStartElement("razvodi_tsv_stavbe")
        For Each rs In pIzkazStavbe.razvodTV
            writer.WriteStartElement("razvod_tsv_stavbe")
            ' Both branches write the same elements. They differ in the zone-share method and the
            ' auxiliary energy key: Ww,d,aux for heating-system distribution and Wd,aux for
            ' hot-water systems. A true cirkulacija gives "1", otherwise "2".
            If TypeName(rs) = "RazvodniSistem" Then
                Dim rsDe As RazvodniSistem = CType(rs, RazvodniSistem)
                createNode("rc_tsv_vrsta", "1", 1)
                ExportOGConeDelez(rs.Sistem)
                createNode("rc_tsv_cirkulacija", IIf(rs("cirkulacija"), "1", "2"), 1)
                createNode("rc_tsv_moc_obt_crpalke", rs("mocCrpalka") * rs("stCrpalka"), 2)
                createNode("w_w_d_aux", rs.Sistem.LetnaVr("Ww,d,aux"), 2)
                createNode("q_w_d_l", rs.Sistem.LetnaVr("Qw,d,l"), 2)
            Else
                Dim rsDeTV As RazvodniSistemTV = rs
                createNode("rc_tsv_vrsta", "1", 1)
                ExportTVConeDelez(rs.Sistem)
                createNode("rc_tsv_cirkulacija", IIf(rs("cirkulacija"), "1", "2"), 1)
                createNode("rc_tsv_moc_obt_crpalke", rs("mocCrpalka") * rs("stCrpalka"), 2)
                createNode("w_w_d_aux", rs.Sistem.LetnaVr("Wd,aux"), 2)
                createNode("q_w_d_l", rs.Sistem.LetnaVr("Qw,d,l"), 2)
            End If
            writer.WriteEndElement() 'razvod_tsv_stavbe
        Next
        writer.WriteEndElement() 'end od razvodi-tsv_stavbe


        'gen tv
        writer.WriteStartElement("generatorji_toplote_tsv")
        ExportGeneratorTVKotli()
        writer.WriteEndElement() 'end gen_toplote_tsv

        writer.WriteStartElement("sprejemniki_soncne_energ")
        ExportGeneratorSonce()
        writer.WriteEndElement()  'end sprejemniki_soncne_energ

        writer.WriteStartElement("fotovoltaicni_paneli")
        ' pv_moc and pv_q are written as empty elements. pv_na_stavbi is "2" when the panel feeds
        ' the grid and "1" otherwise.
        For Each ove As SistemOve In pIzkazStavbe.oveSistemi
            writer.WriteStartElement("fotovoltaicni_panel")
            createNode("pv_povrsina", ove.Item("Povrsina"), 2)
            createNode("pv_smer", VrednostRegister("konstrukcija_smer", CStr(ove.Item("Smer"))))
            createNode("pv_naklon", ove.Item("Naklon"))
            createNode("pv_moc", "")
            createNode("pv_q", "")
            createNode("pv_na_stavbi", IIf(ove.Item("OddajaVOmrezje"), "2", "1"))
            createNode("pv_vrsta", VrednostRegister("pv_vrsta", CStr(ove.Item("idTipCelic"))))
            createNode("pv_vgradnja", VrednostRegister("pv_vgradnja", CStr(ove.Item("idNacinVgradnje"))))
            writer.WriteEndElement() 'fotovoltaicni_panel
        Next
        writer.WriteEndElement() 'end fotovoltaicni_paneli

        writer.WriteEndElement() 'end rei
    End Sub

    ''' <summary>
    ''' Exports each heating generator whose energy source id is 1, 2, 3 or 7, or whose type id is
    ''' 18. The filters of the generator exports are independent, so one generator can appear in
    ''' more than one list; for example, type 18 with source 5 is written here and again as district
    ''' heating.
    ''' </summary>
    Private Sub ExportGeneratorOgrevanjeKotli()
        For Each genTo As GeneratorToplote In pIzkazStavbe.GeneratorjiToplote
            If genTo.Item("idVirEnergije") = 1 OrElse genTo.Item("idVirEnergije") = 2 OrElse genTo.Item("idVirEnergije") = 3 OrElse genTo.Item("idVirEnergije") = 7 OrElse genTo.Item("idVrstaGT") = 18 Then
                writer.WriteStartElement("os_generator_toplote")
                createNode("vrsta_gt", VrednostRegister("vrsta_gt", CStr(genTo.Item("idVrstaGT"))), 1)
                ExportOGConeDelez(genTo.Sistem)
                createNode("namen_gt", VrednostRegister("namenDelovanje", CStr(genTo.Item("idNacinDelovanja"))), 1)
                createNode("energ_gt", VrednostRegister("virEnergije", CStr(genTo.Item("idVirEnergije"))), 1)
                createNode("gt_moc", genTo.Item("mocGT"), 2)
                createNode("reg_gt", VrednostRegister("reg_gt", CStr(genTo.Item("idVrstaRK"))), 1)
                createNode("os_gt_namestitev", VrednostRegister("namestitev", CStr(genTo.Item("idNamestitev"))), 1)
                createNode("q_h_in_g", genTo.VnesenaEnergijaOgrevanje, 2)
                createNode("q_h_out_g", genTo.OddajaToploteOgrevanje, 2)
                createNode("w_h_g_aux", genTo.PomoznaEnergijaOgrevanje, 2)
                createNode("q_w_in_g", genTo.VnesenaEnergijaTV, 2)
                createNode("q_w_out_g", genTo.OddajaToploteTV, 2)
                createNode("w_w_g_aux", genTo.PomoznaEnergijaTV, 2)
                writer.WriteEndElement()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Applies the same filter as ExportGeneratorOgrevanjeKotli to hot-water generators, with the
    ''' type id read from idVrstaGTV and the kind fixed to "1".
    ''' </summary>
    Private Sub ExportGeneratorTVKotli()
        For Each genTo As GeneratorTV In pIzkazStavbe.GeneratorjiTV
            If genTo.Item("idVirEnergije") = 1 OrElse genTo.Item("idVirEnergije") = 2 OrElse genTo.Item("idVirEnergije") = 3 OrElse genTo.Item("idVirEnergije") = 7 OrElse genTo.Item("idVrstaGTV") = 18 Then
                writer.WriteStartElement("generator_toplote_tsv")
                createNode("gt_tsv_vrsta", "1", 1)
                ExportTVConeDelez(genTo.Sistem)
                createNode("gt_energ", VrednostRegister("virEnergije", CStr(genTo.Item("idVirEnergije"))), 1)
                createNode("gt_tsv_moc", genTo.Item("mocKotla"), 2)
                createNode("q_w_in_g", genTo.VnesenaEnergija, 2)
                createNode("q_w_out_g", genTo.OddajaToplote, 2)
                createNode("w_w_g_aux", genTo.PomoznaEnergija, 2)
                writer.WriteEndElement()
            End If
        Next
    End Sub
    ''' <summary>
    ''' District heating (source id 5) from both generator lists. Hot-water units get purpose "1"
    ''' and zero heating input and output, so both variants carry the same set of elements.
    ''' </summary>
    Private Sub ExportGeneratorDaljinsko()
        For Each genTo As GeneratorToplote In pIzkazStavbe.GeneratorjiToplote
            If genTo.Item("idVirEnergije") = 5 Then
                writer.WriteStartElement("daljinsko_ogrevanje")
                createNode("do_vrsta", VrednostRegister("do_vrsta", CStr(genTo.Item("idVrstaGT"))), 1)
                createNode("do_namen", VrednostRegister("namenDelovanjeTP", CStr(genTo.Item("idNacinDelovanja"))), 1)
                ExportOGConeDelez(genTo.Sistem)
                createNode("do_tip", VrednostRegister("do_tip", CStr(genTo.Item("idVrstaTP"))), 1)
                createNode("do_moc", genTo.Item("mocTP"), 2)
                createNode("do_reg", VrednostRegister("reg_gt", CStr(genTo.Item("idVrstaRK"))), 1)
                createNode("q_h_in_g", genTo.VnesenaEnergijaOgrevanje, 2)
                createNode("q_h_out_g", genTo.OddajaToploteOgrevanje, 2)
                createNode("q_w_in_g", genTo.VnesenaEnergijaTV, 2)
                createNode("q_w_out_g", genTo.OddajaToploteTV, 2)
                createNode("w_w_g_aux", genTo.PomoznaEnergijaTV, 2)

                writer.WriteEndElement()
            End If
        Next

        For Each genTo As GeneratorTV In pIzkazStavbe.GeneratorjiTV
            If genTo.Item("idVirEnergije") = 5 Then
                writer.WriteStartElement("daljinsko_ogrevanje")
                createNode("do_vrsta", VrednostRegister("do_vrsta", CStr(genTo.Item("idVrstaGTV"))), 1)
                createNode("do_namen", "1", 1)
                ExportTVConeDelez(genTo.Sistem)
                createNode("do_tip", VrednostRegister("do_tip", CStr(genTo.Item("idVrstaTP"))), 1)
                createNode("do_moc", genTo.Item("mocTP"), 2)
                createNode("do_reg", VrednostRegister("reg_gt", CStr(genTo.Item("idVrstaRK"))), 1)
                createNode("q_h_in_g", 0, 2)
                createNode("q_h_out_g", 0, 2)
                createNode("q_w_in_g", genTo.VnesenaEnergija, 2)
                createNode("q_w_out_g", genTo.OddajaToplote, 2)
                createNode("w_w_g_aux", genTo.PomoznaEnergija, 2)

                writer.WriteEndElement()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Heat pumps are picked by JeToplotnaCrpalka rather than by source id. The hot-water variant
    ''' writes its input and output twice, as tc_e/tc_q and as q_w_in_g/q_w_out_g, plus a zero
    ''' heating output.
    ''' </summary>
    Private Sub ExportGeneratorTC()
        For Each genTo As GeneratorToplote In pIzkazStavbe.GeneratorjiToplote
            If genTo.JeToplotnaCrpalka Then
                writer.WriteStartElement("toplotna_crpalka")
                createNode("tc_cop", genTo.COP_TC, 2)
                ExportOGConeDelez(genTo.Sistem)
                createNode("tc_vrsta", VrednostRegister("tc_vrsta", CStr(genTo.Item("idVrstaTC"))), 1)
                createNode("tc_namen", VrednostRegister("namenDelovanje", CStr(genTo.Item("idNacinDelovanja"))), 1)
                createNode("tc_e", genTo.VnesenaEnergija, 2)
                createNode("tc_q", genTo.OddajaToplote, 2)
                createNode("q_h_out_g", genTo.OddajaToploteOgrevanje, 2)
                createNode("q_w_in_g", genTo.VnesenaEnergijaTV, 2)
                createNode("q_w_out_g", genTo.OddajaToploteTV, 2)
                createNode("w_w_g_aux", genTo.PomoznaEnergijaTV, 2)
                writer.WriteEndElement()
            End If
        Next

        For Each genTo As GeneratorTV In pIzkazStavbe.GeneratorjiTV
            If genTo.JeToplotnaCrpalka Then
                writer.WriteStartElement("toplotna_crpalka")
                createNode("tc_cop", genTo.COP_TC, 2)
                ExportTVConeDelez(genTo.Sistem)
                createNode("tc_vrsta", VrednostRegister("tc_vrsta", CStr(genTo.Item("idVrstaTC"))), 1)
                createNode("tc_namen", "2", 1)
                createNode("tc_e", genTo.VnesenaEnergija, 2)
                createNode("tc_q", genTo.OddajaToplote, 2)
                createNode("q_h_out_g", 0, 2)
                createNode("q_w_in_g", genTo.VnesenaEnergija, 2)
                createNode("q_w_out_g", genTo.OddajaToplote, 2)
                createNode("w_w_g_aux", genTo.PomoznaEnergija, 2)
                writer.WriteEndElement()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Solar collectors are the generators with source id 6. Hot-water ones get purpose "1" and a
    ''' zero heating share.
    ''' </summary>
    Private Sub ExportGeneratorSonce()
        For Each genTo As GeneratorToplote In pIzkazStavbe.GeneratorjiToplote
            If genTo.Item("idVirEnergije") = 6 Then
                writer.WriteStartElement("sprej_soncne_energ")
                createNode("sse_povrsina", genTo.Item("povrsinaSSE"), 2)
                ExportOGConeDelez(genTo.Sistem)
                createNode("sse_smer", VrednostRegister("konstrukcija_smer", CStr(genTo.Item("Smer"))))
                createNode("sse_naklon", genTo.Item("Naklon"), 0)
                createNode("sse_vrsta", VrednostRegister("sse_vrsta", CStr(genTo.Item("idVrstaSSE"))), 1)
                createNode("sse_namen", VrednostRegister("namenDelovanje", CStr(genTo.Item("idNacinDelovanja"))), 1)
                createNode("q_out_sol", genTo.OddajaToplote, 2)
                createNode("q_sol_h", genTo.VnesenaEnergijaOgrevanje, 2)
                createNode("q_sol_w", genTo.VnesenaEnergijaTV, 2)
                writer.WriteEndElement()
            End If
        Next
        For Each genTo As GeneratorTV In pIzkazStavbe.GeneratorjiTV
            If genTo.Item("idVirEnergije") = 6 Then
                writer.WriteStartElement("sprej_soncne_energ")
                createNode("sse_povrsina", genTo.Item("povrsinaSSE"), 2)
                ExportTVConeDelez(genTo.Sistem)
                createNode("sse_smer", VrednostRegister("konstrukcija_smer", CStr(genTo.Item("Smer"))))
                createNode("sse_naklon", genTo.Item("Naklon"), 0)
                createNode("sse_vrsta", VrednostRegister("sse_vrsta", CStr(genTo.Item("idVrstaSSE"))), 1)
                createNode("sse_namen", "1", 1)
                createNode("q_out_sol", genTo.OddajaToplote, 2)
                createNode("q_sol_h", 0, 2)
                createNode("q_sol_w", genTo.VnesenaEnergija, 2)
                writer.WriteEndElement()
            End If
        Next
    End Sub


    ''' <summary>
    ''' Lists the zones a heating system serves, each with its share of the system's original QNH
    ''' rounded to two decimals; for example, 3000 / 12000 = 0.25. Zones whose key is missing from
    ''' the building's zone collection are skipped, and a zero system total writes a share of 0 for
    ''' every zone.
    ''' </summary>
    Private Sub ExportOGConeDelez(ByVal ogs As SistemOgrevanja)

        Dim conaEx As Cona, dictCona As DictionaryEntry

        writer.WriteStartElement("cone")
        For Each dictCona In ogs.coneCollection
            conaEx = CType(pIzkazStavbe.AnalizaStavbe.coneCollection.Item(dictCona.Key), Cona)
            If Not conaEx Is Nothing Then
                writer.WriteStartElement("cona")
                createNode("id", conaEx.Item("zapExport"), 0)
                If ogs.LetnaVrednostQNHOriginal = 0 Then
                    createNode("delez", 0, 2)
                Else
                    createNode("delez", CType(dictCona.Value, genericData).Item("QNH") / ogs.LetnaVrednostQNHOriginal, 2)
                End If
                writer.WriteEndElement()
            End If
        Next
        writer.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Hot-water counterpart that uses each zone's QW over the system's Qw; for example, 800 / 2000
    ''' = 0.4. Unlike the heating version, a zero total writes a share of 1 for every zone.
    ''' </summary>
    Private Sub ExportTVConeDelez(ByVal ogs As SistemTV)
        Dim conaEx As Cona, dictCona As DictionaryEntry

        writer.WriteStartElement("cone")
        For Each dictCona In ogs.coneCollection
            conaEx = CType(pIzkazStavbe.AnalizaStavbe.coneCollection.Item(dictCona.Key), Cona)
            If Not conaEx Is Nothing Then
                writer.WriteStartElement("cona")
                createNode("id", conaEx.Item("zapExport"), 0)
                If ogs.LetnaVr("Qw") = 0 Then
                    createNode("delez", 1, 2)
                Else
                    createNode("delez", CType(dictCona.Value, genericData).Item("QW") / ogs.LetnaVr("Qw"), 2)
                End If
                writer.WriteEndElement()
            End If
        Next
        writer.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes one zone: identifiers and geometry, temperatures, internal gains, air change rates
    ''' and intermittent heating, followed by its constructions, windows and doors, emitters and
    ''' hot-water data.
    ''' </summary>
    Private Sub ExportCona(ByVal conaEx As Cona)
        createNode("cona_id", conaEx.Item("zapExport"))
        createNode("cc_si_cona", conaEx.Item("Sifra2010"))
        createNode("visina_cone", conaEx.Item("Visina"), 2)
        createNode("dolzina_cone", conaEx.Item("Dolzina"), 2)
        createNode("sirina_cone", conaEx.Item("Sirina"), 2)
        createNode("v_e_cona", conaEx.Item("BrutoVolumen"), 2)
        createNode("v_cona", conaEx.Item("NetoVolumen"), 2)
        createNode("a_k_cona", conaEx.Item("NetoPovrsina"), 2)
        createNode("a_cona", conaEx.Item("iePovrsina"), 2)
        createNode("t_int_zima", conaEx.Item("NotranjaTemp"), 2)
        createNode("t_int_poleti", conaEx.Item("NotranjaTempP"), 2)
        createNode("int_poleti", conaEx.Item("NotranjiViriP"), 2)
        createNode("int_pozimi", conaEx.Item("NotranjiViri"), 2)
        createNode("vent", VrednostRegister("vent", conaEx.Item("idPrezracevanje")))
        createNode("n_poleti", conaEx.Item("IzmZrakaP"), 3)
        createNode("n_pozimi", conaEx.Item("IzmZraka"), 3)
        createNode("n_50", conaEx.Item("IzmZraka50"), 3)
        createNode("izk_vrac_top", conaEx.Item("IzkVracTop"))
        createNode("tm_m2", conaEx.Item("ieTM"), 3)
        createNode("q_int", conaEx.Item("ieNotranjiViri"), 3)
        createNode("q_sol", conaEx.Item("ieSoncnoSevanje"), 3)
        If CType(conaEx.Item("Prekinitve"), Boolean) Then
            createNode("h_prek", "1", 1)
        Else
            createNode("h_prek", "2", 1)
        End If

        writer.WriteStartElement("konstrukcije")
        ' Walls, roofs and floors are all written into one konstrukcije list. Tla goes through the
        ' separate floor classes in ExportKonstrukcije.
        ExportKonstrukcije(conaEx, cKonstrukcija.eVrstaKonstrukcije.Zunanje)
        ExportKonstrukcije(conaEx, cKonstrukcija.eVrstaKonstrukcije.Strehe)
        ExportKonstrukcije(conaEx, cKonstrukcija.eVrstaKonstrukcije.Tla)
        writer.WriteEndElement() 'konstrukcije


        ExportOkenVrat(conaEx)

        writer.WriteStartElement("os_ogrevala")
        If Not conaEx.ogrevalaCollection Is Nothing AndAlso conaEx.ogrevalaCollection.Count > 0 Then
            For Each oga As genericData In conaEx.ogrevalaCollection
                writer.WriteStartElement("os_ogrevala_cone")
                createNode("ogrevala_1", VrednostRegister("ogrevala", CStr(oga.Item("idVrstaOgreval"))), 1)
                createNode("ogre_reg_1", VrednostRegister("ogre_reg", CStr(oga.Item("idRegulacijaTemp"))), 1)
                ' The second emitter/control pair repeats the values of the first pair.
                createNode("ogrevala_2", VrednostRegister("ogrevala", CStr(oga.Item("idVrstaOgreval"))), 1)
                createNode("ogre_reg_2", VrednostRegister("ogre_reg", CStr(oga.Item("idRegulacijaTemp"))), 1)
                createNode("q_h_in_em", oga.Item("Qhemin"), 2)
                createNode("w_h_em", oga.Item("Whem"), 2)
                writer.WriteEndElement()
            Next
        End If
        writer.WriteEndElement() 'os_ogrevala

        writer.WriteStartElement("topvoda_splosno")
        ' A missing hot-water demand or recovery value is written as 0.
        createNode("q_w", IIf(conaEx.Item("qw") Is Nothing, 0, conaEx.Item("qw")), 2)
        createNode("q_r_w_h", IIf(conaEx.Item("qrwh") Is Nothing, 0, conaEx.Item("qrwh")), 2)
        writer.WriteEndElement() 'topvoda_splosno

    End Sub

    ''' <summary>
    ''' Loads the constructions of one kind for a zone, then builds each construction from the id in
    ''' the first column of its row. The variables are Object so the floor and non-floor classes can
    ''' share this code through late binding; both must provide Pridobi, Rows, Item and Sloji.
    ''' </summary>
    Private Sub ExportKonstrukcije(ByVal exCona As Cona, ByVal tipKonstrukcije As cKonstrukcija.eVrstaKonstrukcije)
        Dim konstrukcijeExport As Object

        If tipKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.Tla Then
            konstrukcijeExport = New KonstrukcijeTla(pProjekt, exCona, CType(tipKonstrukcije, cKonstrukcijaTla.eVrstaKonstrukcije))
        Else
            konstrukcijeExport = New Konstrukcije(pProjekt, exCona, tipKonstrukcije)
        End If
        konstrukcijeExport.Pridobi()

        Dim konstrukcijaTrajnostniFactorDebelina As Double
        Dim i As Integer
        For j As Integer = 0 To konstrukcijeExport.Rows.Count - 1
            Dim konstrukcija As Object

            writer.WriteStartElement("konstrukcija")
            If tipKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.Tla Then
                konstrukcija = New KonstrukcijaTla(pProjekt, exCona, CInt(konstrukcijeExport.Rows(j)(0)))
            Else
                konstrukcija = New Konstrukcija(pProjekt, exCona, CInt(konstrukcijeExport.Rows(j)(0)))
            End If

            createNode("element_tip", VrednostRegister("element_tip", CStr(konstrukcija.Item("idTipKonstrukcije"))))
            createNode("konstrukcija_ime", konstrukcija.Item("Naziv"))
            ' A DBNull direction becomes an empty string before the register lookup. The result is
            ' converted to Double and rounded to 0 decimals.
            createNode("konstrukcija_smer", CDbl(VrednostRegister("konstrukcija_smer", IIf(IsDBNull(konstrukcija.Item("Smer")), "", konstrukcija.Item("Smer")))), 0)
            createNode("konstrukcija_povrsina", konstrukcija.Item("Povrsina"), 2)
            konstrukcijaTrajnostniFactorDebelina = 0

            ' Total thickness is the sum of each layer's Debelina divided by 100, written with
            ' five decimals; for example, layers of 20, 5 and 1.5 give 0.265.
            For i = 0 To konstrukcija.Sloji.DefaultView.Count - 1
                konstrukcijaTrajnostniFactorDebelina = konstrukcijaTrajnostniFactorDebelina + konstrukcija.Sloji.DefaultView(i).Item("Debelina") / 100
            Next i
            createNode("konstrukcija_debelina", konstrukcijaTrajnostniFactorDebelina, 5)

            createNode("konstrukcija_u", konstrukcija.Item("Ucalc"), 4)
            writer.WriteStartElement("materiali")
            With konstrukcija.Sloji
                For st As Integer = 0 To .DefaultView.Count - 1
                    writer.WriteStartElement("material")
                    ' Layers are numbered from 0 in DefaultView order. material_gostota is ro
                    ' times thickness; for example, ro 1800 and Debelina 20 give 360.
                    createNode("material_sloj", st, 0)
                    createNode("material_ime", .DefaultView(st).Item("Ime"), 1)
                    createNode("material_debelina", .DefaultView(st).Item("Debelina") / 100, 5)
                    createNode("material_gostota", .DefaultView(st).Item("ro") * .DefaultView(st).Item("Debelina") / 100, 6)
                    createNode("material_lambda", .DefaultView(st).Item("lamb"), 5)
                    createNode("material_ro", .DefaultView(st).Item("ro"), 5)
                    writer.WriteEndElement()
                Next
            End With

            writer.WriteEndElement() 'materiali
            writer.WriteEndElement() 'Konstrukcija
        Next
    End Sub

    ''' <summary>
    ''' Reads every opening of the zone once and sorts it into windows or doors by JeOkno. It then
    ''' writes the okna list followed by vrata_list, and an empty list still gets its wrapper
    ''' element.
    ''' </summary>
    Private Sub ExportOkenVrat(ByVal exCona As Cona)
        Dim okna As New Okna(pProjekt, exCona)
        Dim listOken As New ArrayList
        Dim listVrat As New ArrayList
        okna.Pridobi()
        For i As Integer = 0 To okna.Rows.Count - 1
            Dim ok As New Okno(pProjekt, exCona, CInt(okna.Rows.Item(i).Item(0)))
            If CType(ok.Item("JeOkno"), Boolean) Then
                listOken.Add(ok)
            Else
                listVrat.Add(ok)
            End If
        Next

        writer.WriteStartElement("okna")
        For i As Integer = 0 To listOken.Count - 1
            writer.WriteStartElement("okno")
            Dim ok As Okno = CType(listOken(i), Okno)
            createNode("okno_ime", ok.Item("Naziv"))
            createNode("o_smer", CDbl(VrednostRegister("konstrukcija_smer", IIf(IsDBNull(ok.Item("Smer")), "", ok.Item("Smer")))), 0)
            createNode("o_naklon", ok.Item("Naklon"), 0)
            createNode("o_povrsina", ok.Item("Povrsina"), 4)
            createNode("o_ug", ok.Item("TopPrehZasteklitve"), 4)
            createNode("o_uf", ok.Item("TopPrehOkvirja"), 4)
            createNode("o_uw", ok.Item("TopPrehOkna"), 4)
            createNode("o_g", ok.Item("EnergPrehOkna"), 4)
            ' o_lt is a fixed 0.5, written with the default of one decimal.
            createNode("o_lt", 0.5)
            createNode("f_s", ok.Item("FaktorSencenja"), 4)
            createNode("f_c", ok.Fc, 4)
            ' The frame fraction is 1 minus the glazing share; for example, 0.7 gives 0.3.
            createNode("f_f", 1 - ok.Item("DelezZasteklitve"), 3)
            createNode("o_sencila_ext", VrednostRegister("sencila", CStr(ok.Item("idSencilaZunaj"))))
            createNode("o_sencila_int", VrednostRegister("sencila", CStr(ok.Item("idSencilaZnotraj"))))
            writer.WriteEndElement()
        Next
        writer.WriteEndElement() 'end list okna

        writer.WriteStartElement("vrata_list")
        For i As Integer = 0 To listVrat.Count - 1
            writer.WriteStartElement("vrata")
            Dim vr As Okno = CType(listVrat(i), Okno)
            createNode("vrata_ime", vr.Item("Naziv"))
            createNode("v_smer", CDbl(VrednostRegister("konstrukcija_smer", IIf(IsDBNull(vr.Item("Smer")), "", vr.Item("Smer")))), 0)
            createNode("v_naklon", vr.Item("Naklon"), 0)
            createNode("v_povrsina", vr.Item("Povrsina"), 4)
            createNode("v_u", vr.Item("TopPrehVrat"), 4)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement() 'end list vrata
    End Sub

    ''' <summary>
    ''' Writes one element with the value as its text. Double and Decimal values are rounded to
    ''' roundNumber decimals (1 when omitted) with half-to-even rounding, so 0.125 with 2 decimals
    ''' gives 0.12. They are then stored as Decimal so the writer prints plain decimal notation.
    ''' Strings and other types are written unchanged.
    ''' </summary>
    Private Sub createNode(ByVal nodeName As String, ByVal nodeValue As Object, Optional ByVal roundNumber As Integer = 1)

        If TypeOf nodeValue Is Decimal OrElse TypeOf nodeValue Is Double Then
            nodeValue = Math.Round(nodeValue, roundNumber)
            nodeValue = CDec(nodeValue)
        End If
        writer.WriteStartElement(nodeName)
        writer.WriteValue(nodeValue)
        writer.WriteEndElement()
    End Sub

#End Region

    ''' <summary>
    ''' Selects the row after position rowIndex in tRTF and removes it through the selection.
    ''' </summary>
    Private Sub FinalizeTable()
        Dim row As TXTextControl.TableRow = tRTF.Rows.GetItem(rowIndex + 1)
        row.Select()
        tRTF.Rows.Remove()
    End Sub

    ''' <summary>
    ''' Converts a value to display text by its variant type. Dates become dd.MM.yyyy, and numbers
    ''' keep up to two decimals, so 3.456 gives "3.46" and 2.0 gives "2". DBNull becomes an empty
    ''' string, and anything else goes through CType to String.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost As Object) As String
        Select Case VarType(vrednost)
            Case VariantType.Date
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return CType(vrednost, String)
            Case VariantType.Double, VariantType.Decimal
                If IsDBNull(vrednost) Then Return Format(0, "#0")
                Return Format(vrednost, "#0.##")
            Case VariantType.Null
                Return ""
            Case Else
                Return CType(vrednost, String)
        End Select
    End Function

#End Region


    ''' <summary>
    ''' Fields with IDs from 3000 to 3999 act as check marks. A click turns "*" into "P" and any
    ''' other text, including empty, into "*". Other IDs are left to normal editing.
    ''' </summary>
    Private Sub txPrint_TextFieldClicked(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txPrint.TextFieldClicked
        If e.TextField.ID >= 3000 AndAlso e.TextField.ID < 4000 Then
            If e.TextField.Text = "*" Then
                e.TextField.Text = "P"
            Else
                e.TextField.Text = "*"
            End If
        End If
    End Sub


End Class
