' Fills a print template with a building energy-performance report and lets the user preview,
' print, save, search and edit it. On load, the form reads an RTF template from the application's
' print folder and walks its numbered text fields. Each field ID is mapped to a project value or a
' formatted value from the IzkazStavbe object. While walking the fields, the form also resizes and
' fills the tables for external constructions, windows and renewable-energy exceptions, and blanks
' the table cells that do not apply to the building's use type. Toolbar buttons then act on the
' filled document, and one of them rewrites the print place and date in both the project and the
' open document.
Imports TXTextControl

Public Class frmPrintIzkazStavbe
    Public parentC As cAnalizaCona
    Dim tRTF As TXTextControl.Table
    Dim rowIndex As Short = 0

    Dim pPravilnik As PravilnikEnum = PravilnikEnum.Pravilnik2010
    Dim pIzkazStavbe As IzkazStavbe
    ''' <summary>
    ''' Captured when the form is constructed, so all pProjekt lookups read the project that was
    ''' selected at that moment.
    ''' </summary>
    Dim pProjekt As Projekt = izbraniProjekt

#Region "Dogodki forme"
    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The template must be loaded before filling, because every field ID and table ID used
        ' below comes from this file.
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\iels.rs", TXTextControl.StreamType.RichTextFormat)

        PolniPoljaNaRTF()

    End Sub
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the report object that PolniPoljaNaRTF reads when the form loads; InitializeComponent
    ''' runs first through the chained constructor.
    ''' </summary>
    Public Sub New(ByVal pIzkaz As IzkazStavbe)
        Me.New()
        pIzkazStavbe = pIzkaz
    End Sub

#Region "Metode forme"

    ''' <summary>
    ''' Dispatches on each template field's numeric ID: 1xx are project and header data, 2xx are
    ''' building geometry and climate, 3xx are heat-loss and energy limits, 4xx are primary energy
    ''' and CO2 indicators, and 5xx are signature data.
    ''' </summary>
    Private Sub PolniPoljaNaRTF()
        Dim tabela As Table
        Dim pIzkazTM As IzkazTM = New IzkazTM(pProjekt)
        pIzkazTM.Pridobi()
        Dim textField As TXTextControl.TextField
        ' The table fillers run from inside this loop, when fields 207 and 211 are reached, so a
        ' template without those IDs leaves the tables unfilled.
        For Each textField In txPrint.TextFields
            Select Case textField.ID
                Case 101
                    textField.Text = pProjekt("Investitor")
                Case 102
                    textField.Text = pProjekt("Stavba")
                Case 103
                    textField.Text = pProjekt("Kraj")
                Case 104
                    textField.Text = pProjekt("Ulica")
                Case 105
                    textField.Text = pProjekt("KatastrskaObcina")
                Case 106
                    textField.Text = pProjekt("Parcela")
                Case 107
                    textField.Text = pProjekt("LokacijaX")
                Case 108
                    textField.Text = pProjekt("LokacijaY")
                Case 109
                    textField.Text = pIzkazStavbe.NamembnostString
                Case 110
                    textField.Text = pProjekt("Etaza")
                Case 111
                    textField.Text = pProjekt("Podjetje")
                Case 112
                    textField.Text = pProjekt("Projektant")
                Case 113
                    textField.Text = pProjekt("Izdelovalec")
                Case 114
                    textField.Text = pProjekt("StElaborata")
                Case 115
                    ' Reads izbraniProjekt directly rather than pProjekt, so it reflects the
                    ' global selection at fill time, matching fields 505 and 506.
                    textField.Text = izbraniProjekt("IzpisDatum")
                Case 116
                    ' A missing status defaults to the text "za PGD".
                    If IsDBNull(pProjekt("Status")) Then
                        textField.Text = "za PGD"
                    Else
                        textField.Text = pProjekt("Status")
                    End If
                Case 117
                    textField.Text = pIzkazStavbe.DosegaRaven

                Case 201
                    ' Number formats set the shown precision, for example Au 123.456 with "#0.0"
                    ' prints "123.5" and A with "#0" prints "123".
                    textField.Text = Format(pIzkazStavbe.Au, "#0.0")
                Case 202
                    textField.Text = Format(pIzkazStavbe.Ve, "#0.00")
                Case 203
                    textField.Text = Format(pIzkazStavbe.A, "#0")
                Case 204
                    textField.Text = Format(pIzkazStavbe.F0, "#0.00")
                Case 205
                    textField.Text = pProjekt("TPrimankljaj")
                Case 206
                    textField.Text = ""
                Case 207
                    textField.Text = pProjekt("TPovprecna")
                    ' Table 105 is filled before table 106; each filler first fetches its data
                    ' from pIzkazStavbe.
                    PolniPoljaNaRTFZunanje()
                    PolniPoljaNaRTFOkna()
                Case 208
                    textField.Text = ""
                Case 209
                    textField.Text = ""
                Case 210
                    textField.Text = ""
                Case 211
                    textField.Text = "X"
                    ' Fills table 109 with the renewable-energy exception checks.
                    PolniPoljaNaRTFOve()
                Case 301
                    textField.Text = Format(pIzkazStavbe.Ht, "#0.000")
                Case 302
                    textField.Text = Format(pIzkazStavbe.HtMax, "#0.000")
                Case 303
                    textField.Text = Format(pIzkazStavbe.Qp, "#0")
                Case 304
                    textField.Text = Format(pIzkazStavbe.QpMax, "#0")
                Case 305
                    textField.Text = Format(pIzkazStavbe.Qnh, "#0")
                Case 306
                    textField.Text = Format(pIzkazStavbe.QnhMax, "#0")
                Case 307
                    textField.Text = Format(pIzkazStavbe.Qnc, "#0")
                Case 308
                    textField.Text = Format(pIzkazStavbe.QncMax, "#0")

                Case 309
                    textField.Text = Format(pIzkazStavbe.QnhAu, "#0.0")
                Case 310
                    textField.Text = Format(pIzkazStavbe.QnhDovoljeno, "#0.0")
                Case 311
                    textField.Text = Format(pIzkazStavbe.QnhVe, "#0.0")
                Case 312
                    textField.Text = Format(pIzkazStavbe.QnhVeMax, "#0.0")

                Case 313
                    ' Cells 313 to 316 repeat the values of 309, 311 and 310, with 314 fixed to a
                    ' dash.
                    textField.Text = Format(pIzkazStavbe.QnhAu, "#0.0")
                Case 314
                    textField.Text = "-"
                Case 315
                    textField.Text = Format(pIzkazStavbe.QnhVe, "#0.0")
                Case 316
                    textField.Text = Format(pIzkazStavbe.QnhDovoljeno, "#0.0")


                Case 401
                    textField.Text = Format(pIzkazStavbe.QpAu, "#0.0")
                Case 402
                    textField.Text = Format(pIzkazStavbe.QpVe, "#0.0")
                Case 403
                    textField.Text = Format(pIzkazStavbe.CO2, "#0")
                Case 404
                    textField.Text = Format(pIzkazStavbe.CO2Au, "#0.0")
                Case 405
                    textField.Text = Format(pIzkazStavbe.CO2Ve, "#0.0")

                Case 501
                    textField.Text = pProjekt("Podjetje")
                Case 502
                    textField.Text = pProjekt("Projektant")
                Case 503
                    textField.Text = pProjekt("Izdelovalec")
                Case 504
                    textField.Text = pProjekt("StElaborata")
                Case 505
                    textField.Text = izbraniProjekt("IzpisKraj")
                Case 506
                    textField.Text = izbraniProjekt("IzpisDatum")

            End Select

            'skrij ali prikazi delne elemente v tabeli
            tabela = txPrint.Tables.GetItem(108)
            ' Use type 1 keeps rows 7-8 of table 108 and clears columns 2-3 of rows 9-10; any
            ' other value keeps rows 9-10 and clears rows 7-8.
            If pIzkazStavbe.NamembnostStavbe = 1 Then
                tabela.Cells.GetItem(9, 2).Text = ""
                tabela.Cells.GetItem(9, 3).Text = ""
                tabela.Cells.GetItem(10, 2).Text = ""
                tabela.Cells.GetItem(10, 3).Text = ""
            Else
                tabela.Cells.GetItem(7, 2).Text = ""
                tabela.Cells.GetItem(7, 3).Text = ""
                tabela.Cells.GetItem(8, 2).Text = ""
                tabela.Cells.GetItem(8, 3).Text = ""
            End If

            tabela = txPrint.Tables.GetItem(110)
            ' Table 110 follows the same choice, with row 1 kept for type 1 and row 2 kept
            ' otherwise; table 111 keeps row 2 for type 1 and row 3 otherwise.
            If pIzkazStavbe.NamembnostStavbe = 1 Then
                tabela.Cells.GetItem(2, 2).Text = ""

            Else
                tabela.Cells.GetItem(1, 2).Text = ""

            End If
            tabela = txPrint.Tables.GetItem(111)
            If pIzkazStavbe.NamembnostStavbe = 1 Then
                tabela.Cells.GetItem(3, 2).Text = ""

            Else
                tabela.Cells.GetItem(2, 2).Text = ""
            End If


        Next

    End Sub

    ''' <summary>
    ''' This switches ReadOnly to ReadAndSelect and marks every body and header text field editable.
    ''' A second click keeps ReadAndSelect and marks the same fields again.
    ''' </summary>
    Private Sub EditMode()
        If txPrint.EditMode = TXTextControl.EditMode.ReadOnly Then _
            txPrint.EditMode = TXTextControl.EditMode.ReadAndSelect

        Dim tf As TextField
        ' Set all header/footer text fields editable
        For Each tf In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header). _
            TextFields
            tf.Editable = True
        Next
        ' Set all text fields editable
        For Each tf In txPrint.TextFields
            tf.Editable = True
        Next
    End Sub
#End Region


#Region "Aktivacija gumbov"

    ''' <summary>
    ''' Each button's Tag holds the action number; tags 4 and 7 have no case and do nothing.
    ''' </summary>
    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick

        Select Case CInt(e.Button.Tag)
            Case 1
                'Preview
                txPrint.PrintPreview("Porocilo izkaza stavbe")

            Case 2
                'Print
                Dim doc As Printing.PrintDocument = New Printing.PrintDocument()
                ' The report is printed in landscape orientation.
                doc.DefaultPageSettings.Landscape = True
                doc.DocumentName = "Porocilo izkaza stavbe"
                txPrint.Print(doc)

            Case 3
                'Save
                Dim myDialog As SaveFileDialog = New SaveFileDialog()
                myDialog.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"
                ' Attach the file name if possible
                myDialog.AddExtension = True
                ' Show the FileNameSelector dialog
                If myDialog.ShowDialog() = DialogResult.OK Then
                    ' FilterIndex is 1-based and follows the Filter string order, so 1 saves as
                    ' PDF and 2 saves as Word.
                    Select Case myDialog.FilterIndex
                        ' Save the document in PDF format 
                        Case 1
                            txPrint.Save(myDialog.FileName, StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(myDialog.FileName, StreamType.MSWord)
                    End Select
                End If

            Case 5
                'Find
                txPrint.Find()

            Case 6
                'edit
                EditMode()

            Case 8
                'datum in kraj izpisa
                Using frmKrajPrint As New frmKrajPrint
                    frmKrajPrint.Kraj = izbraniProjekt("IzpisKraj")
                    frmKrajPrint.Datum = izbraniProjekt("IzpisDatum")
                    If frmKrajPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
                        izbraniProjekt("IzpisKraj") = frmKrajPrint.Kraj
                        izbraniProjekt("IzpisDatum") = frmKrajPrint.Datum
                        ' GetItem returns Nothing when the template lacks that ID, hence each
                        ' check. Date field 115 in the header is refreshed together with 506.
                        Dim tf As TextField = txPrint.TextFields.GetItem(505)
                        If Not tf Is Nothing Then
                            tf.Text = frmKrajPrint.Kraj
                        End If
                        tf = txPrint.TextFields.GetItem(506)
                        If Not tf Is Nothing Then
                            tf.Text = frmKrajPrint.Datum
                        End If
                        tf = txPrint.TextFields.GetItem(115)
                        If Not tf Is Nothing Then
                            tf.Text = frmKrajPrint.Datum
                        End If
                    End If
                End Using

        End Select

    End Sub
#End Region

#Region "Metode tabel"
    ''' <summary>
    ''' Selects row rowIndex + 1 of tRTF and removes it; with rowIndex at its initial 0, that is row
    ''' 2.
    ''' </summary>
    Private Sub FinalizeTable()
        Dim row As TableRow
        ' Get the last table row 
        row = tRTF.Rows.GetItem(rowIndex + 1)
        row.Select()
        ' Remove the last row
        tRTF.Rows.Remove()
    End Sub

    ''' <summary>
    ''' Row 1 of table 105 is the header, so the table is resized to exactly one row per data row,
    ''' and data is written from row 2.
    ''' </summary>
    Private Sub PolniPoljaNaRTFZunanje()
        pIzkazStavbe.pridobiKonstrukcije()
        'prilagoditev stevila vrstic glede na stevilo vrstic na izkazu

        Dim i, j As Short
        Dim row As TableRow
        Dim tabela As Table = txPrint.Tables.GetItem(105)
        ' Shrinking example: 6 table rows and 2 data rows gives 5 > 2, and i runs from 6 down to
        ' 4, removing rows 6, 5 and 4 and leaving a header plus 2 rows.
        If tabela.Rows.Count - 1 > pIzkazStavbe.IzkazZunanje.Rows.Count Then
            For i = tabela.Rows.Count To pIzkazStavbe.IzkazZunanje.Rows.Count + 2 Step -1
                ' Row 2 is never removed, so with no data rows the table keeps the header and one
                ' empty row.
                If i > 2 Then
                    row = tabela.Rows.GetItem(i)
                    row.Select()
                    tabela.Rows.Remove()
                End If
            Next

        ElseIf tabela.Rows.Count - 1 < pIzkazStavbe.IzkazZunanje.Rows.Count Then
            ' Growing example: 3 table rows and 5 data rows gives j = 5 - 3 + 1 = 3, and adding 3
            ' rows yields a header plus 5 rows.
            j = pIzkazStavbe.IzkazZunanje.Rows.Count - tabela.Rows.Count + 1
            If j > 0 Then
                ' Puts a zero-length caret in the first cell of the last row, so Rows.Add appends
                ' the new rows after it.
                txPrint.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                txPrint.Selection.Length = 0
                tabela.Rows.Add(TableAddPosition.After, j)
            End If

        End If
        'vpis podatkov
        For i = 0 To pIzkazStavbe.IzkazZunanje.Rows.Count - 1
            ' Data columns 1 to 3 go through PretvoriVNiz, column 4 is shown with three decimals
            ' and column 5 with two.
            tabela.Cells.GetItem(i + 2, 1).Text = PretvoriVNiz(pIzkazStavbe.IzkazZunanje.Rows(i).Item(1))
            tabela.Cells.GetItem(i + 2, 2).Text = PretvoriVNiz(pIzkazStavbe.IzkazZunanje.Rows(i).Item(2))
            tabela.Cells.GetItem(i + 2, 3).Text = PretvoriVNiz(pIzkazStavbe.IzkazZunanje.Rows(i).Item(3))
            tabela.Cells.GetItem(i + 2, 4).Text = Format(pIzkazStavbe.IzkazZunanje.Rows(i).Item(4), "#0.000")
            tabela.Cells.GetItem(i + 2, 5).Text = Format(pIzkazStavbe.IzkazZunanje.Rows(i).Item(5), "#0.00")
        Next


    End Sub


    ''' <summary>
    ''' Uses the same resize-then-fill scheme as PolniPoljaNaRTFZunanje, applied to table 106 and
    ''' the window data.
    ''' </summary>
    Private Sub PolniPoljaNaRTFOkna()
        pIzkazStavbe.PridobiOkna()

        Dim i, j As Short
        Dim row As TableRow
        Dim tabela As Table = txPrint.Tables.GetItem(106)
        If tabela.Rows.Count - 1 > pIzkazStavbe.IzkazOkna.Rows.Count Then
            For i = tabela.Rows.Count To pIzkazStavbe.IzkazOkna.Rows.Count + 2 Step -1
                If i > 2 Then
                    row = tabela.Rows.GetItem(i)
                    row.Select()
                    tabela.Rows.Remove()
                End If
            Next

        ElseIf tabela.Rows.Count - 1 < pIzkazStavbe.IzkazOkna.Rows.Count Then
            j = pIzkazStavbe.IzkazOkna.Rows.Count - tabela.Rows.Count + 1
            If j > 0 Then
                txPrint.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                txPrint.Selection.Length = 0
                tabela.Rows.Add(TableAddPosition.After, j)
            End If

        End If
        'vpis podatkov
        For i = 0 To pIzkazStavbe.IzkazOkna.Rows.Count - 1
            tabela.Cells.GetItem(i + 2, 1).Text = PretvoriVNiz(pIzkazStavbe.IzkazOkna.Rows(i).Item(1))
            ' A value of "NI" in column 2 leaves the cell empty; otherwise columns 2 and 3 are
            ' joined with a comma, for example "S,90".
            tabela.Cells.GetItem(i + 2, 2).Text = IIf(pIzkazStavbe.IzkazOkna.Rows(i).Item(2) = "NI", "", PretvoriVNiz(pIzkazStavbe.IzkazOkna.Rows(i).Item(2)) & "," & PretvoriVNiz(pIzkazStavbe.IzkazOkna.Rows(i).Item(3)))
            tabela.Cells.GetItem(i + 2, 3).Text = PretvoriVNiz(pIzkazStavbe.IzkazOkna.Rows(i).Item(4))
            tabela.Cells.GetItem(i + 2, 4).Text = Format(pIzkazStavbe.IzkazOkna.Rows(i).Item(5), "#0.000")
            ' Data columns 10 and 11 fill the last two cells; columns 6 to 9 are not printed.
            tabela.Cells.GetItem(i + 2, 5).Text = PretvoriVNiz(pIzkazStavbe.IzkazOkna.Rows(i).Item(10))
            tabela.Cells.GetItem(i + 2, 6).Text = PretvoriVNiz(pIzkazStavbe.IzkazOkna.Rows(i).Item(11))
        Next


    End Sub

    ''' <summary>
    ''' Each exception row shows its value and "DA" only when its matching condition property is
    ''' True; otherwise both cells are blank.
    ''' </summary>
    Private Sub PolniPoljaNaRTFOve()
        pIzkazStavbe.PridobiOkna()
        Dim tabela As Table = txPrint.Tables.GetItem(109)
        ' The total in Kazalniki(7) column 2 passes above 25, for example 30 prints "Skupaj: 30"
        ' and "DA", while exactly 25 prints "NE".
        tabela.Cells.GetItem(3, 2).Text = "Skupaj: " & Format(pIzkazStavbe.Kazalniki(7).Item(2), "#0")
        tabela.Cells.GetItem(3, 3).Text = IIf(pIzkazStavbe.Kazalniki(7).Item(2) > 25, "DA", "NE")

        'Da drzi spremljevalma: Prihranek primarne energije Qpren je večji kot 0,25Qpref	
        tabela.Cells.GetItem(5, 2).Text = IIf(pIzkazStavbe.IzjemeOVESoncnoObsevanjeUstreza, Format(pIzkazStavbe.IzjemeOVESoncnoObsevanje, "#0"), "")
        tabela.Cells.GetItem(5, 3).Text = IIf(pIzkazStavbe.IzjemeOVESoncnoObsevanjeUstreza, "DA", "")

        'Da drzi spremljevalma: Prihranek primarne energije Qpren je večji kot 0,22Qpref. 
        tabela.Cells.GetItem(7, 2).Text = IIf(pIzkazStavbe.IzjemeOVETrdnaBiomasaUstreza, Format(pIzkazStavbe.IzjemeOVETrdnaBiomasa, "#0"), "")
        tabela.Cells.GetItem(7, 3).Text = IIf(pIzkazStavbe.IzjemeOVETrdnaBiomasaUstreza, "DA", "")

        'Da drzi spremljevalma: Toplotna črpalka ustreza z motorjem na plin ali 
        'izgorevalno toploto pogonskih plinov, ki ustreza 0,14Qpref.
        tabela.Cells.GetItem(8, 2).Text = IIf(pIzkazStavbe.IzjemeOVEGeotermalnaEnergijaUstreza, Format(pIzkazStavbe.IzjemeOVEGeotermalnaEnergija, "#0"), "")
        tabela.Cells.GetItem(8, 3).Text = IIf(pIzkazStavbe.IzjemeOVEGeotermalnaEnergijaUstreza, "DA", "")

        'Da drzi spremljevalma: Toplota okolja je prenesena na vsaj 50% uporabne tople 
        'vode na letni ravni.
        tabela.Cells.GetItem(9, 2).Text = IIf(pIzkazStavbe.IzjemeOVEToplotaOkoljaUstreza, Format(pIzkazStavbe.IzjemeOVEToplotaOkolja, "#0"), "")
        tabela.Cells.GetItem(9, 3).Text = IIf(pIzkazStavbe.IzjemeOVEToplotaOkoljaUstreza, "DA", "")

        'Da drzi spremljevalma: Daljinsko ogrevanje je nad 63% učinkovito ali se 
        'uporablja pri vsaj 20% obnovljive energije ali dosega vsaj to raven.
        tabela.Cells.GetItem(11, 2).Text = IIf(pIzkazStavbe.IzjemeOVEDaljinskoOgrHlaUstreza, Format(pIzkazStavbe.IzjemeOVEDaljinskoOgrHla, "#0"), "")
        tabela.Cells.GetItem(11, 3).Text = IIf(pIzkazStavbe.IzjemeOVEDaljinskoOgrHlaUstreza, "DA", "")

        'Da drzi spremljevalma: Naprave izkazujejo vsaj 125% učinkovitosti na letni ravni. 
        tabela.Cells.GetItem(12, 2).Text = IIf(pIzkazStavbe.IzjemeOVEKoncnaEnergijaUstreza, Format(pIzkazStavbe.IzjemeOVEKoncnaEnergija, "#0"), "")
        tabela.Cells.GetItem(12, 3).Text = IIf(pIzkazStavbe.IzjemeOVEKoncnaEnergijaUstreza, "DA", "")

        'Na novo tole....
        'Koncna letna energija za ogrevanje in hlajenje
        If pIzkazStavbe.NamembnostStavbe = 1 Then

            tabela.Cells.GetItem(13, 1).Text = String.Format("SSE v enostanovanjski stavbi: {0:#0} kWh/m²a", pIzkazStavbe.SSEVStanovansjskiStavbi)
            tabela.Cells.GetItem(13, 3).Text = IIf(pIzkazStavbe.SSEVStanovansjskiStavbiUstreza, "DA", "")
        Else
            Dim row As TableRow
            row = tabela.Rows.GetItem(13)
            row.Select()
            tabela.Rows.Remove()
        End If

    End Sub

    ''' <summary>
    ''' Turns a table cell value into display text based on its runtime type: dates as
    ''' day.month.year, Double and Decimal with up to two decimals (3.456 becomes "3.46", 2 becomes
    ''' "2"), and database nulls as an empty string.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost As Object) As String
        Select Case VarType(vrednost)
            Case VariantType.Date
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return vrednost
            Case VariantType.Double, VariantType.Decimal
                If IsDBNull(vrednost) Then
                    Return Format(0, "#0")
                Else
                    Return Format(vrednost, "#0.##")
                End If
            Case VariantType.Null
                Return ""
            Case Else
                ' Other types, such as integers, rely on implicit conversion to String.
                Return vrednost
        End Select

    End Function

#End Region

End Class
