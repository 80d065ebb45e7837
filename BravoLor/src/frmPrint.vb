Imports TXTextControl

Public Class frmPrint
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Must be assigned before the form is shown. The Load handler reads it at once to fill every
    ''' table and field, and no method checks it for Nothing.
    ''' </summary>
    Public konstrukcija As Konstrukcija

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The template has to be loaded first, because it provides the header fields and the
        ' tables with IDs 100 to 103. The fill calls below look these up by ID.
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\AnalKonstP.rs", StreamType.RichTextFormat)

        PolniPoljaNaRTF()

        'analiza kondenzacija
        NapolniAnalizaKondenzacija()

        'tabela slojev
        NapolniTabeloSloji()

        'tabela mesecni podatki
        NapolniTabeloMesecniPodatki()
    End Sub



    'NAPOLNI
    Public Sub NapolniAnalizaKondenzacija()
        ' Table 103 holds fixed label rows. Only column 2 of rows 1 to 4 is written, so the
        ' template must give this table at least four rows.
        With txPrint.Tables.GetItem(103)
            .Cells.GetItem(1, 2).Text = konstrukcija.KondenzacijaNaPovrsisniStr
            .Cells.GetItem(2, 2).Text = konstrukcija.KondenzacijaVKonstrukcijiStr
            ' Values are multiplied by 1000 and rounded to whole numbers. For example, 0.0124 is
            ' printed as "12 g/m²".
            .Cells.GetItem(3, 2).Text = Format(konstrukcija.MaxKondenzat * 1000, "#0") + " g/m²"
            .Cells.GetItem(4, 2).Text = Format(konstrukcija.DovoljenKondenzat * 1000, "#0") + " g/m²"
        End With
    End Sub

    ''' <summary>
    ''' Fills table 100 with one row per layer of the default view, plus one extra heading row when
    ''' a panel layer index is found. Row 1 is the table header, and data starts at row 2.
    ''' </summary>
    Public Sub NapolniTabeloSloji()
        Dim tabela As Table = txPrint.Tables.GetItem(100)
        Dim dorvinoI As Integer = -1
        Dim j As Integer
        Dim sloj As String = ""
        Dim NazivSloja As String = ""

        'preveri stevilo vrstic
        With konstrukcija.Sloji.DefaultView
            Dim i2 As Short
            Dim n As Integer = .Count
            ' A negative index means there is no heading row. Otherwise the index marks the layer
            ' that the heading row is placed before, and column 15 of that row selects the heading
            ' text.
            dorvinoI = konstrukcija.Sloji.DorvinoPanelSloj

            If dorvinoI >= 0 Then
                n += 1

                ' Codes 4, 5 and 6 map to heading names. Any other code still produces a heading
                ' row, shaded and counted, but with empty text.
                Select Case CInt(konstrukcija.Sloji.Rows(dorvinoI).Item(15))
                    'QB slojevi
                    Case 4
                        NazivSloja = "Qbiss One"
                    Case 5
                        NazivSloja = "Qbiss Air"
                    Case 6
                        NazivSloja = "Trimoterm"
                    Case Else
                        NazivSloja = ""
                End Select
            End If

            ' Rows.Count - 1 is the number of data rows under the header. Surplus rows are removed
            ' from the bottom up to row n + 2. For example, 6 table rows with n = 3 removes rows 6
            ' and 5, leaving the header plus three rows. Rows 1 and 2 are never removed.
            If n < tabela.Rows.Count - 1 Then
                For i2 = tabela.Rows.Count To n + 2 Step -1
                    If i2 > 2 Then
                        Dim s1 As TableRow = tabela.Rows.GetItem(i2)
                        ' Rows.Remove acts on the rows in the current selection, so the row is
                        ' selected first.
                        s1.[Select]()
                        tabela.Rows.Remove()
                    End If
                Next
            ElseIf n > tabela.Rows.Count - 1 Then
                ' s is the number of needed rows minus the existing data rows. For example, 4
                ' layers, a heading and a 3-row table give 4 - 3 + 1 + 1 = 3 rows to add, making
                ' 6.
                Dim s As Short = .Count - tabela.Rows.Count + 1

                If dorvinoI >= 0 Then
                    s += 1
                End If

                If s > 0 Then
                    ' The caret is placed at the start of the last row's first cell, since a
                    ' cell's Start is one higher than the matching selection position. Rows.Add
                    ' then appends the new rows after that last row.
                    txPrint.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                    txPrint.Selection.Length = 0
                    tabela.Rows.Add(TableAddPosition.After, s)
                End If
            End If

            'izpis slojev
            Dim i As Short
            j = 2
            For i = 0 To .Count - 1
                ' The heading goes in just before layer dorvinoI and moves j down one, so every
                ' later layer ends up one table row below its index plus two.
                If i = dorvinoI Then
                    tabela.Cells.GetItem(j, 1).Text = NazivSloja

                    'zatamni celico
                    tabela.Rows.GetItem(j).CellFormat.BackColor = Color.AliceBlue
                    ' Selecting the cell lets Bold apply to its text. The length is then reset to
                    ' zero so the cell is no longer selected.
                    tabela.Cells.GetItem(j, 1).Select()
                    txPrint.Selection.Bold = True
                    txPrint.Selection.Length = 0

                    j += 1
                End If

                ' Layers with a positive qb value are shaded like the heading row and indented by
                ' two spaces.
                If .Item(i).Item("qb") > 0 Then
                    tabela.Rows.GetItem(j).CellFormat.BackColor = Color.AliceBlue
                    sloj = "  "
                Else
                    sloj = ""
                End If

                tabela.Cells.GetItem(j, 1).Text = sloj + .Item(i).Item("Ime")
                tabela.Cells.GetItem(j, 2).Text = Format(.Item(i).Item("Debelina"), "#0.##")
                tabela.Cells.GetItem(j, 3).Text = Format(.Item(i).Item("lamb"), "#0.###")
                tabela.Cells.GetItem(j, 4).Text = Format(.Item(i).Item("ro"), "#0.##")
                ' Column 5 is the thickness divided by 100 times mi. For example, Debelina 20 and
                ' mi 15 give 3, printed as "3".
                tabela.Cells.GetItem(j, 5).Text = Format((.Item(i).Item("Debelina") / 100) * .Item(i).Item("mi"), "#0.##")

                j += 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Uses the same resize pattern, but against all Sloji rows and with no heading row. It writes
    ''' each layer name and twelve monthly values from MaMesecSloj, keyed by the layer's Pozicija
    ''' and month 1 to 12, into columns 2 to 13. Table 101 is also written by
    ''' NapolniTabeloMesecniPodatki, so whichever runs later decides its contents.
    ''' </summary>
    Public Sub NapolniTabeloKondenzati()
        Dim tabela As Table = txPrint.Tables.GetItem(101)
        'preveri stevilo vrstic
        With konstrukcija.Sloji
            Dim i2 As Short

            'odstrani vrstice
            If .Rows.Count < tabela.Rows.Count - 1 Then
                For i2 = tabela.Rows.Count To .Rows.Count + 2 Step -1
                    If i2 > 2 Then
                        Dim s1 As TableRow = tabela.Rows.GetItem(i2)
                        s1.Select()
                        tabela.Rows.Remove()
                    End If
                Next
            End If

            'dodaj vrstice
            If .Rows.Count > tabela.Rows.Count - 1 Then
                ' s is the number of needed rows minus the existing data rows. With no heading
                ' row, there is no extra increment.
                Dim s As Short = .Rows.Count - tabela.Rows.Count + 1

                If s > 0 Then
                    txPrint.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                    txPrint.Selection.Length = 0
                    tabela.Rows.Add(TableAddPosition.After, s)
                End If
            End If

            'vpis podatkov
            Dim i As Short
            Dim j As Short
            For i = 0 To .Rows.Count - 1
                tabela.Cells.GetItem(i + 2, 1).Text = .Rows(i).Item("Ime")

                For j = 1 To 12
                    tabela.Cells.GetItem(i + 2, j + 1).Text = Format(konstrukcija.MaMesecSloj(.Rows(i).Item("Pozicija"), j), "#0.##")
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills table 101 from tKonstrukcijaAnaliza, placing data row i in table row i + 2 and months
    ''' 1 to 12 in columns 2 to 13.
    ''' </summary>
    Public Sub NapolniTabeloMesecniPodatki()
        Dim tabela As Table = txPrint.Tables.GetItem(101)
        Dim sloj As String

        'preveri stevilo vrstic
        With konstrukcija.tKonstrukcijaAnaliza
            Dim i2 As Short

            'odstrani vrstice
            If .Rows.Count < tabela.Rows.Count - 1 Then
                For i2 = tabela.Rows.Count To .Rows.Count + 2 Step -1
                    If i2 > 2 Then
                        Dim s1 As TableRow = tabela.Rows.GetItem(i2)
                        s1.Select()
                        tabela.Rows.Remove()
                    End If
                Next

            'dodaj vrstice
            ElseIf .Rows.Count > tabela.Rows.Count - 1 Then
                Dim s As Short = .Rows.Count - tabela.Rows.Count + 1

                If s > 0 Then
                    txPrint.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                    txPrint.Selection.Length = 0
                    tabela.Rows.Add(TableAddPosition.After, s)
                End If
            End If

            'vpis podatkov
            Dim i As Short
            Dim j As Short
            For i = 0 To .Rows.Count - 1
                'zamenjaj kg/m2 v g/m2
                If i >= .Rows.Count - 2 Then
                    sloj = CStr(.Rows(i).Item("Ime")).Replace("kg", "g")
                Else
                    sloj = .Rows(i).Item("Ime")
                End If

                tabela.Cells.GetItem(i + 2, 1).Text = sloj

                For j = 1 To 12
                    ' Row index 4 is tested first, so it gets one decimal even when it is one of
                    ' the last two rows. For example, with six rows, index 4 keeps its unscaled
                    ' value but its name still gets the "g" replacement.
                    If i = 4 Then
                        tabela.Cells.GetItem(i + 2, j + 1).Text = Format(.Rows(i).Item(j), "#0.#")
                    ElseIf i >= .Rows.Count - 2 Then
                        ' For example, a value of 0.0034 is scaled to 3.4 and printed as "3".
                        tabela.Cells.GetItem(i + 2, j + 1).Text = Format(.Rows(i).Item(j) * 1000, "#0")
                    Else
                        tabela.Cells.GetItem(i + 2, j + 1).Text = Format(.Rows(i).Item(j), "#0.###")
                    End If
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills table 102 from SlojiAnaliza using the same resize pattern. Name, d and r go through
    ''' PretvoriVNiz, T01 is printed with one decimal, and Pdej01 and Pnas01 are rounded to whole
    ''' numbers.
    ''' </summary>
    Public Sub NapolniTabeloAnaliza()
        Dim tabela As Table = txPrint.Tables.GetItem(102)
        With konstrukcija.SlojiAnaliza
            Dim i2 As Short
            'preveri stevilo vrstic
            If .Rows.Count < tabela.Rows.Count - 1 Then
                For i2 = tabela.Rows.Count To .Rows.Count + 2 Step -1
                    If i2 > 2 Then
                        Dim s1 As TableRow = tabela.Rows.GetItem(i2)
                        s1.Select()
                        tabela.Rows.Remove()
                    End If
                Next
            ElseIf .Rows.Count > tabela.Rows.Count - 1 Then
                Dim s As Short = .Rows.Count - tabela.Rows.Count + 1
                If s > 0 Then
                    txPrint.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                    txPrint.Selection.Length = 0
                    tabela.Rows.Add(TableAddPosition.After, s)
                End If
            End If
            'izpis slojev
            Dim i As Short
            For i = 0 To .Rows.Count - 1
                tabela.Cells.GetItem(i + 2, 1).Text = .Rows(i).Item("Ime")
                tabela.Cells.GetItem(i + 2, 2).Text = PretvoriVNiz(.Rows(i).Item("d"))
                tabela.Cells.GetItem(i + 2, 3).Text = PretvoriVNiz(.Rows(i).Item("r"))
                tabela.Cells.GetItem(i + 2, 4).Text = Format(.Rows(i).Item("T01"), "#0.#")
                tabela.Cells.GetItem(i + 2, 5).Text = Format(.Rows(i).Item("Pdej01"), "#0")
                tabela.Cells.GetItem(i + 2, 6).Text = Format(.Rows(i).Item("Pnas01"), "#0")
            Next
        End With
    End Sub


    ''' <summary>
    ''' Turns a cell value into display text according to its variant type. Dates become
    ''' day.month.year, strings are returned unchanged, and Decimal and Double values get at most
    ''' two decimals (0.1234 gives "0.12"). DBNull, whose variant type is Null, becomes an empty
    ''' string, and anything else uses implicit string conversion.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost As Object) As String
        Select Case VarType(vrednost)
            Case VariantType.Date
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return vrednost

            Case VariantType.Decimal, VariantType.Double
                If IsDBNull(vrednost) Then
                    Return Format(0, "#0")
                Else
                    Return Format(vrednost, "#0.##")
                End If

            Case VariantType.Null
                Return ""
            Case Else
                Return vrednost
        End Select
    End Function

    Private Sub PolniPoljaNaRTF()
        Dim pole As TextField
        ' Header fields are matched by ID: 1, 2 and 4 come from izbraniProjekt and izbranaCona,
        ' while 3 and 5 come from konstrukcija. Fields with other IDs keep their template text.
        For Each pole In txPrint.HeadersAndFooters.GetItem(HeaderFooterType.Header).TextFields
            Select Case (pole.ID)
                Case 1
                    pole.Text = izbraniProjekt.Item("Stavba")
                Case 2
                    pole.Text = izbranaCona.Item("Cona")
                Case 3
                    pole.Text = konstrukcija.Item("Naziv")
                Case 4
                    pole.Text = izbranaCona.Item("NazivN")
                Case 5
                    pole.Text = konstrukcija.Item("TipKonstrukcije")
            End Select
        Next


        ' Body fields 1 and 2 receive Ucalc and Udov with three decimals. IDs of 100 and above are
        ' skipped, and any other ID is left unchanged.
        For Each pole In txPrint.TextFields
            If pole.ID < 100 Then
                Select Case (pole.ID)
                    Case 1
                        pole.Text = Format(konstrukcija.Item("Ucalc"), "#0.000")
                    Case 2
                        pole.Text = Format(konstrukcija.Item("Udov"), "#0.000")
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' tool bar buttons
    ''' </summary>
    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        ' The button's Tag selects the action. Tags other than 1, 2, 3 and 5 do nothing.
        Select Case CInt(e.Button.Tag)
            Case 1
                txPrint.PrintPreview("Porocilo analiza konstrukcije")
            Case 2
                txPrint.Print("Porocilo analiza konstrukcije")
            Case 3
                Dim sfd As New SaveFileDialog
                ' FilterIndex is one-based, so index 1 is the PDF filter and 2 is the Word filter.
                ' AddExtension appends the chosen filter's extension when the typed name has none.
                sfd.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"
                sfd.AddExtension = True

                If sfd.ShowDialog() = DialogResult.OK Then
                    Select Case sfd.FilterIndex
                        Case 1
                            txPrint.Save(sfd.FileName, StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(sfd.FileName, StreamType.MSWord)
                    End Select
                End If
            Case 5
                txPrint.Find()
        End Select
    End Sub

End Class
