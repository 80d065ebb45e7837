' Builds a printable building certificate from an MEI object. On load it opens a TX Text Control
' template, fills its text fields by numeric ID, grows and fills the energy-carrier table, and
' inserts GDI+ drawings into template tables 300, 400, 500 and 700. Each drawing is saved as a
' bitmap file under a relative path, then loaded into the document at the caret, which is first
' moved to the start of the target table. The MEI object is the form's shared state: the fill
' routines read it, and the toolbar's data dialog writes dates, the certificate number and a photo
' back into both the document and the object.
Imports TXTextControl
Imports System.Drawing.Printing
Imports System.Globalization

Public Class frmPrintMEI
    ''' <summary>
    ''' Table and zero-based row offset used only by FinalizeTable, which removes row rowIndex + 1
    ''' of this table.
    ''' </summary>
    Dim tRTF As TXTextControl.Table
    Dim rowIndex As Int16 = 0
    Dim pPravilnik As PravilnikEnum = PravilnikEnum.Pravilnik2010
    ''' <summary>
    ''' Set only by the New(MEI) constructor. PolniPoljaNaRTF and the drawing routines read it, and
    ''' toolbar button 8 writes entries back into it.
    ''' </summary>
    Dim pIzkazStavbe As MEI

    ''' <summary>
    ''' All four fonts are Tahoma despite their names. The 9 pt one labels the flow graph, the bold
    ''' 10 pt one writes values on the scales, and the bold 12 pt one draws the class letter and the
    ''' graph's centre text.
    ''' </summary>
    Dim fontArial As Drawing.Font = New Drawing.Font("Tahoma", 10, FontStyle.Regular)
    Dim fontArialSmall As Drawing.Font = New Drawing.Font("Tahoma", 9, FontStyle.Regular)
    Dim fontArialB As Drawing.Font = New Drawing.Font("Tahoma", 10, FontStyle.Bold)
    Dim fontArialRazred As Drawing.Font = New Drawing.Font("Tahoma", 12, FontStyle.Bold)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The template has to be loaded first, because the fields and the tables with IDs 200–700 that
    ''' the fill routines look up come from it. EditMode runs last, so editability is applied to the
    ''' already filled fields.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txPrint.Load(My.Application.Info.DirectoryPath + "\print\EnergetskaIzkaznicaMEI.rs", StreamType.InternalFormat)
        txPrint.Tables.GridLines = False

        PolniPoljaNaRTF()
        EditMode()
    End Sub

    ''' <summary>
    ''' Chaining to New() runs InitializeComponent, so txPrint exists before Load uses it.
    ''' </summary>
    Public Sub New(ByVal pIzkaz As MEI)
        Me.New()
        Me.pIzkazStavbe = pIzkaz

    End Sub

    ''' <summary>
    ''' Walks every text field in the template and sets its text according to its ID. IDs with no
    ''' Case keep their template text. After that it fills the carrier table and inserts the three
    ''' scale images and the flow graph.
    ''' </summary>
    Private Sub PolniPoljaNaRTF()
        Dim iEnum As System.Collections.IEnumerator = Me.txPrint.TextFields.GetEnumerator
        'zaslin izkaz
        Dim tf As TextField
        Dim itemator As TextFieldCollection.TextFieldEnumerator = Me.txPrint.TextFields.GetEnumerator
        While itemator.MoveNext
            tf = itemator.Current
            Select Case tf.ID
                Case 101 'energetska izkaznica(stevilka_poloa, identVeren_Zahte
                    ' Only the number and the validity date are checked for Nothing and become
                    ' empty text; the other keys are assigned as they come.
                    If Me.pIzkazStavbe("StIzkaznica") IsNot Nothing Then _
                    tf.Text = Me.pIzkazStavbe("StIzkaznica") Else tf.Text = ""
                Case 102
                    ' Written as dd.MM.yyyy, which is the exact pattern toolbar button 8 parses
                    ' back with TryParseExact.
                    If Me.pIzkazStavbe("IzVeljaDo") IsNot Nothing Then _
                tf.Text = String.Format("{0:dd.MM.yyyy}", Me.pIzkazStavbe("IzVeljaDo")) Else tf.Text = ""
                Case 103
                    tf.Text = Me.pIzkazStavbe.VrstaStavbe
                Case 201 '--st_stavba
                    tf.Text = Me.pIzkazStavbe("Stavba")
                Case 202 'ime_stavbe
                    tf.Text = Me.pIzkazStavbe("Namembnost")
                Case 203 'Leto
                    tf.Text = CStr(Me.pIzkazStavbe("Leto"))
                Case 204 'ulica, kraj
                    tf.Text = Me.pIzkazStavbe("Ulica")
                Case 205
                    tf.Text = Me.pIzkazStavbe("Kraj")
                Case 206
                    tf.Text = Me.pIzkazStavbe("KatastrskaObcina")
                Case 207 'Parcela
                    tf.Text = Me.pIzkazStavbe("Parcela")
                Case 208 'S-kordinate
                    tf.Text = Me.pIzkazStavbe("LokacijaX")
                Case 209 'W-kordinate
                    tf.Text = Me.pIzkazStavbe("LokacijaY")
                Case 601 'ime in priimek izvajalca energetskega izkaza
                    tf.Text = Me.pIzkazStavbe("IzdEI")
                Case 602 'st. izvajalca energetskega izkaza
                    tf.Text = Me.pIzkazStavbe("IzdOdgStEI")
                Case 603
                    tf.Text = Me.pIzkazStavbe("IzdOdgEI")
                Case 605 ' naziv pooblascene organizacije
                    tf.Text = Me.pIzkazStavbe("IzdeEI")
                Case 606 'st. pooblascene organziacije
                    tf.Text = Me.pIzkazStavbe("IzdeStEI")
                Case 604
                    ' Fields 604 and 607 fall back to today's date rather than staying empty when
                    ' the MEI entry is Nothing.
                    If Me.pIzkazStavbe("PoobIzd") IsNot Nothing Then _
                    tf.Text = String.Format("{0:dd.MM.yyyy}", Me.pIzkazStavbe("PoobIzd")) Else tf.Text = String.Format("{0:dd.MM.yyyy}", Today)
                Case 607
                    If Me.pIzkazStavbe("PoobIzde") IsNot Nothing Then _
                 tf.Text = String.Format("{0:dd.MM.yyyy}", Me.pIzkazStavbe("PoobIzde")) Else tf.Text = String.Format("{0:dd.MM.yyyy}", Today)
                Case 701 'Uporabna površina stavbe
                    ' The #0 format rounds to a whole number, so 123.6 is shown as 124.
                    tf.Text = String.Format("{0:#0}", Me.pIzkazStavbe("Povrsina"))
            End Select
        End While

        Me.PolniTabeloEnergentov()

        ' Per-area values go onto the same linear scale: heat into table 300, electricity into
        ' table 400.
        Me.VstaviSlikoDovedenaEnergija(Me.pIzkazStavbe.dovedenaToplotaNaPovrsino, 300)
        Me.VstaviSlikoDovedenaEnergija(Me.pIzkazStavbe.dovedenaElektrikaNaPovrsino, 400)
        ' Called after both delivered-energy images because it deletes the shared razredT.bmp when
        ' it is done.
        Me.VstaviSlikoEmisije(Me.pIzkazStavbe.emisijeNaPovrsino, Me.pIzkazStavbe.primarnaEnergijaNaPovrsino)

        Me.VstaviGraf()

    End Sub

    ''' <summary>
    ''' Fills template table 600. Row 1 is left alone, as numbering starts at row 2. The rows of
    ''' Energenti come first, then the rows of Energentiso, then a bold "Skupaj" totals row. The
    ''' table is grown first so every data row and the totals row fit.
    ''' </summary>
    Sub PolniTabeloEnergentov()
        Dim aa As Int16
        Dim vrsticNaAplikacijo As Int16
        Dim doDo As Integer
        Dim i As Integer
        Dim povKurilnost As Double
        Dim sumaKurine As Double = 0
        Dim sumaKurilnosti As Double = 0
        Dim sumaEmisij As Double = 0

        Dim Energenti As TXTextControl.Table = Me.txPrint.Tables.GetItem(600)

        ' Rows needed below row 1: one per carrier in both tables plus the totals row.
        Dim NeizpolnjenihVrstic As Integer = Me.pIzkazStavbe.Energenti.Rows.Count + Me.pIzkazStavbe.Energentiso.Rows.Count + 1
        ' Adding 1 counts the untouched row 1, so the result is the number of rows still missing.
        ' Example: 3 + 1 carriers give 5 needed rows; a 3-row template gives 5 − 3 + 1 = 3 new
        ' rows, making 6 rows: row 1, four carriers and the totals.
        vrsticNaAplikacijo = NeizpolnjenihVrstic - Energenti.Rows.Count + 1
        If vrsticNaAplikacijo > 0 Then
            ' Puts the caret in the first cell of the last row so the new rows are added before
            ' it.
            Me.txPrint.Selection.Start = Energenti.Cells.GetItem(Energenti.Rows.Count, 1).Start - 1
            Me.txPrint.Selection.Length = 0
            Energenti.Rows.Add(TableAddPosition.Before, vrsticNaAplikacijo)
        End If

        sumaKurilnosti = 0
        sumaKurine = 0
        sumaEmisij = 0
        Dim itemId As Integer = 2
        For aa = 0 To Me.pIzkazStavbe.Energenti.Rows.Count - 1
            Energenti.Cells.GetItem(itemId, 1).Text = Me.pIzkazStavbe.Energenti.Rows(aa)("Energent")
            Energenti.Cells.GetItem(itemId, 2).Text = Me.pIzkazStavbe.Energenti.Rows(aa)("Enota")

            ' doDo counts the years (Leto1–Leto3) with positive use, so the average ignores empty
            ' years. Example: 1000, 0, 2000 gives doDo = 2 and an average of 1500. When all three
            ' are zero, doDo is forced to 1 to avoid division by zero, and the average is 0.
            doDo = 0
            For i = 1 To 3
                If Me.pIzkazStavbe.Energenti.Rows(aa)("Leto" & CStr(i)) > 0 Then
                    doDo = doDo + 1
                End If
            Next

            If doDo = 0 Then doDo = 1
            povKurilnost = (Me.pIzkazStavbe.Energenti.Rows(aa)("Leto1") + Me.pIzkazStavbe.Energenti.Rows(aa)("Leto2") + Me.pIzkazStavbe.Energenti.Rows(aa)("Leto3")) / doDo
            Energenti.Cells.GetItem(itemId, 3).Text = String.Format("{0:#0}", povKurilnost)
            ' Column 4 is the average use times Kurilnost, e.g. 1500 × 10 = 15000.
            Energenti.Cells.GetItem(itemId, 4).Text = String.Format("{0:#0}", povKurilnost * Me.pIzkazStavbe.Energenti.Rows(aa)("Kurilnost"))
            Energenti.Cells.GetItem(itemId, 5).Text = String.Format("{0:#0}", Me.pIzkazStavbe.Energenti.Rows(aa)("Primarna"))
            Energenti.Cells.GetItem(itemId, 6).Text = String.Format("{0:#0}", Me.pIzkazStavbe.Energenti.Rows(aa)("Emisije"))

            ' The column 4 total sums the averaged products, while the column 5 and 6 totals add
            ' the row values of Primarna and Emisije as stored.
            sumaKurine = sumaKurine + (povKurilnost * Me.pIzkazStavbe.Energenti.Rows(aa)("Kurilnost"))
            sumaKurilnosti = sumaKurilnosti + Me.pIzkazStavbe.Energenti.Rows(aa)("Primarna")
            sumaEmisij = sumaEmisij + Me.pIzkazStavbe.Energenti.Rows(aa)("Emisije")
            itemId += 1
        Next
        ' Same steps as the loop above, for Energentiso; itemId continues from where the first
        ' loop stopped.
        For aa = 0 To Me.pIzkazStavbe.Energentiso.Rows.Count - 1
            Energenti.Cells.GetItem(itemId, 1).Text = Me.pIzkazStavbe.Energentiso.Rows(aa)("Energent")
            Energenti.Cells.GetItem(itemId, 2).Text = Me.pIzkazStavbe.Energentiso.Rows(aa)("Enota")

            doDo = 0
            For i = 1 To 3
                If Me.pIzkazStavbe.Energentiso.Rows(aa)("Leto" & CStr(i)) > 0 Then
                    doDo = doDo + 1
                End If
            Next

            If doDo = 0 Then doDo = 1
            povKurilnost = (Me.pIzkazStavbe.Energentiso.Rows(aa)("Leto1") + Me.pIzkazStavbe.Energentiso.Rows(aa)("Leto2") + Me.pIzkazStavbe.Energentiso.Rows(aa)("Leto3")) / doDo
            Energenti.Cells.GetItem(itemId, 3).Text = String.Format("{0:#0}", povKurilnost)
            Energenti.Cells.GetItem(itemId, 4).Text = String.Format("{0:#0}", povKurilnost * Me.pIzkazStavbe.Energentiso.Rows(aa)("Kurilnost"))
            Energenti.Cells.GetItem(itemId, 5).Text = String.Format("{0:#0}", Me.pIzkazStavbe.Energentiso.Rows(aa)("Primarna"))
            Energenti.Cells.GetItem(itemId, 6).Text = String.Format("{0:#0}", Me.pIzkazStavbe.Energentiso.Rows(aa)("Emisije"))

            sumaKurine = sumaKurine + (povKurilnost * Me.pIzkazStavbe.Energentiso.Rows(aa)("Kurilnost"))
            sumaKurilnosti = sumaKurilnosti + Me.pIzkazStavbe.Energentiso.Rows(aa)("Primarna")
            sumaEmisij = sumaEmisij + Me.pIzkazStavbe.Energentiso.Rows(aa)("Emisije")
            itemId += 1
        Next
        ' itemId now points one past the last carrier row, which is the totals row. Columns 2 and
        ' 3 stay empty there.
        Energenti.Cells.GetItem(itemId, 1).Text = "Skupaj"
        Energenti.Cells.GetItem(itemId, 4).Text = String.Format("{0:#0}", sumaKurine)
        Energenti.Cells.GetItem(itemId, 5).Text = String.Format("{0:#0}", sumaKurilnosti)
        Energenti.Cells.GetItem(itemId, 6).Text = String.Format("{0:#0}", sumaEmisij)

        ' The whole totals row is selected so Bold applies to every cell; the selection is then
        ' collapsed.
        Energenti.Rows.GetItem(itemId).Select()
        Me.txPrint.Selection.Bold = True

        Me.txPrint.Selection.Length = 0


    End Sub

    ''' <summary>
    ''' Piecewise-linear mapping from a per-area value to an x pixel on the class scale image. The
    ''' segments join at 0→58, 15→107, 35→157, 60→215, 105→302, 150→401 and 210→513, so the curve
    ''' has no jumps. Example: 100 lies in the 60–105 segment and gives 29/15 × 40 + 215 ≈ 292.
    ''' </summary>
    Private Function ValueToPoint(ByVal qnValue As Double) As Double

        If qnValue <= 15 Then
            ValueToPoint = 49 / 15 * qnValue + 58
        ElseIf qnValue <= 35 Then
            ValueToPoint = 2.5 * (qnValue - 15) + 107
        ElseIf qnValue <= 60 Then
            ValueToPoint = 2.32 * (qnValue - 35) + 157
        ElseIf qnValue <= 105 Then
            ValueToPoint = 29 / 15 * (qnValue - 60) + 215
        ElseIf qnValue <= 150 Then
            ValueToPoint = 2.2 * (qnValue - 105) + 302
        ElseIf qnValue <= 210 Then
            ValueToPoint = 28 / 15 * (qnValue - 150) + 401
        Else
            ValueToPoint = 22 / 15 * (qnValue - 210) + 513
        End If
    End Function

    ''' <summary>
    ''' Draws a class image 715 × 129 px: the "Razred" label, the class text from
    ''' skupni.EnergijskiRazred and the value, centred over a down pointer at the mapped x, above
    ''' the energijaMEI scale image. It inserts the result at the start of table 300.
    ''' </summary>
    Private Sub VstaviSlikoRazred(ByVal qnhAu As Double)
        Dim maxScale As Integer = 500
        Dim value As Integer = 0
        Dim href As Integer = 0
        Dim location As Integer = 0
        Dim tableHeadline As Integer = 0
        '595 široko aa 500 !!! 
        value = IIf(qnhAu < 0, 0, qnhAu)
        If value > maxScale Then value = maxScale
        href = ValueToPoint(value)
        location = href - 53
        Dim mEnergMapBit As New Drawing.Bitmap(715, 129, Drawing.Imaging.PixelFormat.Format32bppRgb)
        Dim mPtEnergMap As Drawing.Graphics = Drawing.Graphics.FromImage(mEnergMapBit)

        mPtEnergMap.FillRegion(Drawing.Brushes.White, New Drawing.Region)

        'etazni FREE
        Dim hImage As Drawing.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath + "/slike/izkaznica/energijaMEI.png")
        Dim hImagePointPosition As Drawing.Image = My.Resources.point_down
        Dim hImagePointPositionR As Drawing.Image = My.Resources.point_up

        tableHeadline = tableHeadline + 2

        Dim vRazred As String = skupni.EnergijskiRazred(qnhAu)
        ' Widths are measured so the class text can be centred on the pointer, with the "Razred"
        ' label just to its left.
        Dim rWidth As Integer = mPtEnergMap.MeasureString(vRazred, fontArialRazred, 100).Width
        Dim rNalepka As Integer = mPtEnergMap.MeasureString("Razred", fontArialB, 100).Width
        ' Example: href 292, class width 20 and label width 50 put the label at 232, the class at
        ' 282 and the value text at 302.
        location = href - rWidth \ 2 - rNalepka
        mPtEnergMap.DrawString("Razred", fontArialB, Drawing.Brushes.Black, location, tableHeadline)
        location = location + rNalepka
        ' Drawn 2 px higher because the class font is 12 pt against the 10 pt label.
        mPtEnergMap.DrawString(vRazred, fontArialRazred, Drawing.Brushes.Black, location, tableHeadline - 2)
        location = location + rWidth
        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/m²a", qnhAu), fontArialB, Drawing.Brushes.Black, location, tableHeadline)
        ' Vertical layout: text at y 2, pointer at y 18, scale image at y 26.
        tableHeadline = tableHeadline + 16
        mPtEnergMap.DrawImage(hImagePointPosition, href - hImagePointPosition.Width \ 2, tableHeadline)

        tableHeadline = tableHeadline + 8

        mPtEnergMap.DrawImage(hImage, 0, tableHeadline)
        tableHeadline = tableHeadline + 67

        ' razredT.bmp is relative to the current directory and shared with the two other scale
        ' routines. Each one overwrites it just before loading it into the document.
        mEnergMapBit.Save("razredT.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        Dim hTable As TXTextControl.Table = Me.txPrint.Tables.GetItem(300)
        Me.txPrint.Selection.Start = hTable.Cells.GetItem(1, 1).Start - 1
        Dim hTxImage As TXTextControl.Image = New TXTextControl.Image("razredT.bmp", 1)
        Me.txPrint.Images.Add(hTxImage, TXTextControl.HorizontalAlignment.Center, -1, TXTextControl.ImageInsertionMode.AtTextCursor)
    End Sub

    ''' <summary>
    ''' Draws one value on a linear scale: 0–500 spread over 595 px (1.19 px per unit), with the
    ''' value text above a down pointer over the energijaMEI image. It inserts the 715 × 92 bitmap
    ''' at the start of the table given by tabelaId.
    ''' </summary>
    Private Sub VstaviSlikoDovedenaEnergija(ByVal energija As Double, ByVal tabelaId As Integer)
        Dim MaxScale As Integer = 500
        Dim value As Integer = 0
        Dim href As Integer = 0
        Dim location As Integer = 0
        Dim razmerje As Double = 595 / MaxScale
        Dim tableHeadline As Integer = 0

        ' Negative values become 0 and values above 500 stop at 500, but the text still shows the
        ' original energija. Example: 200 gives href = 238.
        value = IIf(energija < 0, 0, energija)
        If value > MaxScale Then value = MaxScale
        href = value * razmerje
        If href < 0 Then href = 0
        location = href - 53
        Dim mEnergMapBit As New Drawing.Bitmap(715, 92, Drawing.Imaging.PixelFormat.Format32bppRgb)
        Dim mPtEnergMap As Drawing.Graphics = Drawing.Graphics.FromImage(mEnergMapBit)

        mPtEnergMap.FillRegion(Drawing.Brushes.White, New Drawing.Region)

        'etazni FREE
        Dim hImage As Drawing.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath + "/slike/izkaznica/energijaMEI.png")
        Dim hImagePointPosition As Drawing.Image = My.Resources.point_down

        ' The text starts at href + 5 (location + 58), and the pointer is centred at href + 58.
        ' Example: 200 puts the text at x 243 and the pointer centre at 296.
        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/m²a", energija), fontArialB, Drawing.Brushes.Black, location + 58, tableHeadline)
        tableHeadline = tableHeadline + 16
        mPtEnergMap.DrawImage(hImagePointPosition, href + 58 - (hImagePointPosition.Width \ 2), tableHeadline)

        tableHeadline = tableHeadline + 8

        mPtEnergMap.DrawImage(hImage, 0, tableHeadline)
        tableHeadline = tableHeadline + 54

        mEnergMapBit.Save("razredT.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        ' The GDI+ objects are released after the file is written; the document then loads its own
        ' copy from the file.
        mPtEnergMap.Dispose()
        mEnergMapBit.Dispose()
        hImage.Dispose()
        Dim hTable As TXTextControl.Table = Me.txPrint.Tables.GetItem(tabelaId)
        Me.txPrint.Selection.Start = hTable.Cells.GetItem(1, 1).Start - 1
        Dim hTxImage As TXTextControl.Image = New TXTextControl.Image("razredT.bmp", 1)
        Me.txPrint.Images.Add(hTxImage, TXTextControl.HorizontalAlignment.Center, -1, TXTextControl.ImageInsertionMode.AtTextCursor)
    End Sub
    ''' <summary>
    ''' Draws two markers on one 715 × 168 bitmap. Primary energy sits above the emisije image on a
    ''' 0–600 scale, and emissions sit below it on a 0–175 scale, each spread over 595 px. The
    ''' result goes into table 500.
    ''' </summary>
    Private Sub VstaviSlikoEmisije(ByVal emisije As Double, ByVal penergija As Double)
        Dim MaxScale As Integer = 600
        Dim value As Integer = 0
        Dim href As Integer = 0
        Dim location As Integer = 0
        Dim razmerje As Double = 595 / MaxScale

        'primarna energija
        Dim tableHeadline As Integer = 0

        '595 široko aa 500 !!! 
        value = IIf(penergija < 0, 0, penergija)
        If value > MaxScale Then value = MaxScale
        href = value * razmerje
        If href < 0 Then href = 0
        location = href - 53
        Dim mEnergMapBit As New Drawing.Bitmap(715, 168, Drawing.Imaging.PixelFormat.Format32bppRgb)
        Dim mPtEnergMap As Drawing.Graphics = Drawing.Graphics.FromImage(mEnergMapBit)

        mPtEnergMap.FillRegion(Drawing.Brushes.White, New Drawing.Region)

        'emisije
        Dim hImage As Drawing.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath + "/slike/izkaznica/emisije.png")
        Dim hImagePointPosition As Drawing.Image = My.Resources.point_down

        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/m²a", penergija), fontArialB, Drawing.Brushes.Black, location + 58, tableHeadline)
        tableHeadline = tableHeadline + 16
        mPtEnergMap.DrawImage(hImagePointPosition, href - (hImagePointPosition.Width \ 2) + 58, tableHeadline)
        tableHeadline = tableHeadline + 8
        mPtEnergMap.DrawImage(hImage, 0, tableHeadline)
        tableHeadline = tableHeadline + 118
        ' The same variables are reused for the emissions scale: 595/175 = 3.4 px per unit, so 50
        ' kg/m²a gives href = 170.
        MaxScale = 175
        razmerje = 595 / MaxScale
        value = IIf(emisije < 0, 0, emisije)
        If value > MaxScale Then value = MaxScale
        href = value * razmerje
        If href < 0 Then href = 0
        ' The emissions text starts 43 px left of the marker centre instead of 53.
        location = href - 43

        Dim hImagePointPositionPosition As Drawing.Image = My.Resources.Point_up1

        ' An up-pointing marker goes under the scale image, and the value text goes below it.
        mPtEnergMap.DrawImage(hImagePointPositionPosition, href - (hImagePointPositionPosition.Width \ 2) + 58, tableHeadline)
        tableHeadline = tableHeadline + 8
        mPtEnergMap.DrawString(String.Format("{0:#0} kg/m²a", emisije), fontArialB, Drawing.Brushes.Black, location + 58, tableHeadline)

        mEnergMapBit.Save("razredT.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        mPtEnergMap.Dispose()
        mEnergMapBit.Dispose()
        hImage.Dispose()
        Dim hTable As TXTextControl.Table = Me.txPrint.Tables.GetItem(500)
        Me.txPrint.Selection.Start = hTable.Cells.GetItem(1, 1).Start - 1
        Dim hTxImage As TXTextControl.Image = New TXTextControl.Image("razredT.bmp", 1)
        Me.txPrint.Images.Add(hTxImage, TXTextControl.HorizontalAlignment.Center, -1, TXTextControl.ImageInsertionMode.AtTextCursor)
        ' Deletes the shared temporary file once the last scale image is in the document.
        Kill("razredT.bmp")
    End Sub

    ''' <summary>
    ''' Draws the energy-flow diagram: the skica_mEI image, the renewable, delivered and exported
    ''' totals at fixed positions, and a four-line "CELOTNA RABA ENERGIJE V STAVBI" block with
    ''' RabaEnergije in the centre. It saves the result as MEIGraf.bmp and inserts it into table
    ''' 700.
    ''' </summary>
    Private Sub VstaviGraf()
        Dim tableHeadline As Integer = 0
        Dim mEnergMapBit As New Drawing.Bitmap(715, 270, Drawing.Imaging.PixelFormat.Format24bppRgb)
        Dim mPtEnergMap As Drawing.Graphics = Drawing.Graphics.FromImage(mEnergMapBit)
        '9. stran obnovljivi viri
        mPtEnergMap.FillRegion(Drawing.Brushes.White, New Drawing.Region)
        Dim hImage As Drawing.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath + "/slike/izkaznica/skica_mEI.png")
        mPtEnergMap.DrawImage(hImage, 0, 10)

        mPtEnergMap.DrawString("Obnovljivi viri energije na stavbi", fontArialSmall, Drawing.Brushes.Black, 10, 50)
        mPtEnergMap.DrawString(String.Format("za delovanje stavbe {0:#0} kWh/a", pIzkazStavbe.sumDovedenaOVENaStavbi), fontArialSmall, Drawing.Brushes.Black, 10, 65)
        mPtEnergMap.DrawString("Obnovljivi viri energije", fontArialSmall, Drawing.Brushes.Black, 10, 110)
        mPtEnergMap.DrawString(String.Format("dovedeno {0:#0} kWh/a", Me.pIzkazStavbe.sumDovednaOVE), fontArialSmall, Drawing.Brushes.Black, 10, 125)
        mPtEnergMap.DrawString("Končna ali dovedena energija", fontArialSmall, Drawing.Brushes.Black, 10, 185)
        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/a", pIzkazStavbe.sumDovedena), fontArialSmall, Drawing.Brushes.Black, 10, 200)
        mPtEnergMap.DrawString("Odvedena toplota iz stavbe", fontArialSmall, Drawing.Brushes.Black, 500, 105)
        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/a", pIzkazStavbe.sumOdvedenaToplota), fontArialSmall, Drawing.Brushes.Black, 500, 120)
        mPtEnergMap.DrawString("Odvedena elektrika iz stavbe", fontArialSmall, Drawing.Brushes.Black, 500, 175)
        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/a", Me.pIzkazStavbe.sumOdvedenaElektrika), fontArialSmall, Drawing.Brushes.Black, 500, 190)
        Dim aaa As SizeF
        aaa = mPtEnergMap.MeasureString("CELOTNA", fontArialRazred)
        ' Each centre line is centred on x = 360 by subtracting half its measured width. Example:
        ' a 60 px wide word starts at x 330.
        mPtEnergMap.DrawString("CELOTNA", fontArialRazred, Drawing.Brushes.Black, 360 - CInt(aaa.Width / 2), 120)
        aaa = mPtEnergMap.MeasureString("RABA", fontArialRazred)
        mPtEnergMap.DrawString("RABA", fontArialRazred, Drawing.Brushes.Black, 360 - CInt(aaa.Width / 2), 138)
        aaa = mPtEnergMap.MeasureString("ENERGIJE V", fontArialRazred)
        mPtEnergMap.DrawString("ENERGIJE V", fontArialRazred, Drawing.Brushes.Black, 360 - CInt(aaa.Width / 2), 156)
        aaa = mPtEnergMap.MeasureString("STAVBI", fontArialRazred)
        mPtEnergMap.DrawString("STAVBI", fontArialRazred, Drawing.Brushes.Black, 360 - CInt(aaa.Width / 2), 174)
        aaa = mPtEnergMap.MeasureString(String.Format("{0:#0} kWh/a", Me.pIzkazStavbe.RabaEnergije), fontArialRazred)
        mPtEnergMap.DrawString(String.Format("{0:#0} kWh/a", Me.pIzkazStavbe.RabaEnergije), fontArialRazred, Drawing.Brushes.Black, 360 - CInt(aaa.Width / 2), 210)
        mEnergMapBit.Save("MEIGraf.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        mPtEnergMap.Dispose()
        mEnergMapBit.Dispose()
        hImage.Dispose()
        Dim hTable As TXTextControl.Table = Me.txPrint.Tables.GetItem(700)
        Me.txPrint.Selection.Start = hTable.Cells.GetItem(1, 1).Start - 1
        Dim hTxImage As TXTextControl.Image = New TXTextControl.Image("MEIGraf.bmp", 1)
        Me.txPrint.Images.Add(hTxImage, TXTextControl.HorizontalAlignment.Center, -1, TXTextControl.ImageInsertionMode.AtTextCursor)
    End Sub

    ''' <summary>
    ''' Switches Edit to ReadAndSelect and leaves other modes unchanged, then marks every field
    ''' below ID 3000 as editable. Fields from 3000 up stay read-only and change only through
    ''' TextFieldClicked.
    ''' </summary>
    Private Sub EditMode()
        If Me.txPrint.EditMode = TXTextControl.EditMode.Edit Then Me.txPrint.EditMode = TXTextControl.EditMode.ReadAndSelect

        Dim tf As TextField
        Dim iEnum As System.Collections.IEnumerator = Me.txPrint.TextFields.GetEnumerator
        While iEnum.MoveNext
            tf = iEnum.Current
            If tf.ID < 3000 Then

                tf.Editable = True
            End If
        End While
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag: 100 saves in the internal format to a fixed path, 1
    ''' previews, 2 prints landscape, 3 exports, 5 searches, 6 reapplies EditMode, and 8 opens the
    ''' data and photo dialog.
    ''' </summary>
    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        Select Case CType(e.Button.Tag, Int32)
            Case 100
                Me.txPrint.Save("c:\temp\zzzz.rs", StreamType.InternalFormat)
            Case 1
                Me.txPrint.PrintPreview("Porocilo izkaza stavbe")
            Case 2
                Dim pdi As New PrintDocument
                pdi.DefaultPageSettings.Landscape = True
                pdi.DocumentName = "Porocilo izkaza stavbe"
                Me.txPrint.Print(pdi)
            Case 3
                Dim dtp As New SaveFileDialog
                dtp.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word 2003 (*.doc)|*.doc|MS Word (*.docx)|*.docx"
                dtp.AddExtension = True
                If dtp.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' FilterIndex is one-based and follows the order of the pairs in Filter: 1
                    ' PDF, 2 Word .doc, 3 .docx.
                    Select Case dtp.FilterIndex
                        Case 1
                            Me.txPrint.Save(dtp.FileName, StreamType.AdobePDF)
                        Case 2
                            Me.txPrint.Save(dtp.FileName, StreamType.MSWord)
                        Case 3
                            Me.txPrint.Save(dtp.FileName, StreamType.WordprocessingML)
                    End Select

                End If
            Case 5 'find
                Me.txPrint.Find()

            Case 6 'edit
                Me.EditMode()

            Case 8 'Slika in manjkajoči podatki
                Dim frmHV As New dodEI
                Dim tf As TextField
                Dim datum As DateTime

                ' The dialog is filled from the document, not from the MEI object, so edits typed
                ' into the fields carry over. The Nothing checks cover templates without that
                ' field.
                tf = Me.txPrint.TextFields.GetItem(101)
                If tf IsNot Nothing Then
                    frmHV.txtStIzkaznica.Text = tf.Text
                End If

                tf = Me.txPrint.TextFields.GetItem(102)
                If tf IsNot Nothing Then
                    If tf.Text <> "" Then
                        ' The text must be in the dd.MM.yyyy form written by PolniPoljaNaRTF.
                        ' These fields are editable, and any other text leaves the picker's own
                        ' value, as empty text does.
                        If DateTime.TryParseExact(tf.Text, "dd.MM.yyyy", CultureInfo.CurrentCulture, DateTimeStyles.None, datum) Then frmHV.dtIzVeljaDo.Value = datum
                    End If
                End If
                tf = Me.txPrint.TextFields.GetItem(604)
                If tf IsNot Nothing Then
                    If tf.Text <> "" Then
                        If DateTime.TryParseExact(tf.Text, "dd.MM.yyyy", CultureInfo.CurrentCulture, DateTimeStyles.None, datum) Then frmHV.dtPoobIzd.Value = datum
                    End If
                End If
                tf = Me.txPrint.TextFields.GetItem(607)
                If tf IsNot Nothing Then
                    If tf.Text <> "" Then
                        If DateTime.TryParseExact(tf.Text, "dd.MM.yyyy", CultureInfo.CurrentCulture, DateTimeStyles.None, datum) Then frmHV.dtPoobIzde.Value = datum
                    End If
                End If

                ' On OK, all four fields and their MEI entries are overwritten. A date whose text
                ' did not parse therefore gets the picker's own value.
                If frmHV.ShowDialog() = DialogResult.OK Then
                    Dim itemator As TextFieldCollection.TextFieldEnumerator = Me.txPrint.TextFields.GetEnumerator
                    While itemator.MoveNext
                        tf = itemator.Current
                        Select Case tf.ID
                            Case 101
                                tf.Text = frmHV.txtStIzkaznica.Text
                                Me.pIzkazStavbe("StIzkaznica") = frmHV.txtStIzkaznica.Text
                            Case 102
                                tf.Text = String.Format("{0:dd.MM.yyyy}", frmHV.dtIzVeljaDo.Value)
                                Me.pIzkazStavbe("IzVeljaDo") = frmHV.dtIzVeljaDo.Value
                            Case 604
                                tf.Text = String.Format("{0:dd.MM.yyyy}", frmHV.dtPoobIzd.Value)
                                Me.pIzkazStavbe("PoobIzd") = frmHV.dtPoobIzd.Value
                            Case 607
                                tf.Text = String.Format("{0:dd.MM.yyyy}", frmHV.dtPoobIzde.Value)
                                Me.pIzkazStavbe("PoobIzde") = frmHV.dtPoobIzde.Value
                        End Select
                    End While
                    ' MODE SLIKA ENERGETSKI IZKAZ
                    If Not frmHV.imgSlika.Image Is Nothing Then
                        'zamenja sliko
                        Dim foto As TXTextControl.Image = Me.txPrint.Images.GetItem("slika")
                        If foto IsNot Nothing Then Me.txPrint.Images.Remove(foto)
                        frmHV.imgSlika.Image.Save("eiSlika.bmp", System.Drawing.Imaging.ImageFormat.Bmp)

                        Dim pTable As TXTextControl.Table = Me.txPrint.Tables.GetItem(200)

                        pTable.Cells.GetItem(1, 1).Text = ""
                        Me.txPrint.Selection.Start = pTable.Cells.GetItem(1, 1).Start - 1
                        Dim pImageEI As TXTextControl.Image = New TXTextControl.Image("eiSlika.bmp", 1)
                        pImageEI.Name = "slika"
                        Me.txPrint.Images.Add(pImageEI, TXTextControl.HorizontalAlignment.Center, -1, TXTextControl.ImageInsertionMode.AtTextCursor)
                    End If
                End If
                ' Runs whether or not the dialog returned OK.
                frmHV.Dispose()
        End Select
    End Sub

    Private Sub FinalizeTable()
        ' if the rowIndex matches the startRowIndex
        ' there are no real data rows in the template
        ' therefore delete the row marked with the
        ' "DocumentStart:" text
        Dim trRemoveRow As TableRow = tRTF.Rows.GetItem(rowIndex + 1)

        ' Rows.Remove with no arguments acts on the selected row, so the row must be selected
        ' first.
        trRemoveRow.Select()
        tRTF.Rows.Remove()
    End Sub


    ''' <summary>
    ''' Turns a variant into display text according to its VarType. Dates become dd.MM.yyyy, Double
    ''' and Decimal values keep up to two decimals (3.14159 → "3.14", 2.0 → "2"), Null becomes
    ''' empty, and strings and other types are returned as they are.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost) As String
        Select Case VarType(vrednost)
            Case VariantType.Date 'datum
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return vrednost
            Case VariantType.Double, VariantType.Decimal 'number
                If IsDBNull(vrednost) Then
                    Return Format(0, "#0")
                Else
                    Return Format(vrednost, "#0.##")
                End If
            Case VariantType.Null 'null
                Return ""
            Case Else
                Return vrednost
        End Select
    End Function

    ''' <summary>
    ''' Fields with IDs 3000–3999 work as click toggles: "*" becomes "P", and any other text,
    ''' including empty, becomes "*".
    ''' </summary>
    Private Sub txPrint_TextFieldClicked(ByVal sender As System.Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txPrint.TextFieldClicked
        If e.TextField.ID >= 3000 AndAlso e.TextField.ID < 4000 Then
            If e.TextField.Text = "*" Then
                e.TextField.Text = "P"
            Else
                e.TextField.Text = "*"
            End If
        End If
    End Sub
End Class
