' Builds a printable report of the selected constructions and lets the user preview, print, save
' or search it. On load, two RTF templates are read: txPrint holds the whole report, and tmpRT
' holds one construction block. The report header is filled first. Then, for each construction id
' in the envelope, ground and internal lists, tmpRT's fields and layer table are filled and the
' result is copied into txPrint, with a line feed after each block. Because the one tmpRT template
' is reused for every block, its layer table is resized on each pass, and markbold carries the
' bolded row from one fill to the next.
Imports Syncfusion.Windows.Forms.Tools
Public Class frmPrintKonst
    ''' <summary>
    ''' Must be assigned before the form loads, because the Load handler reads its construction
    ''' tables.
    ''' </summary>
    Public parentC As cAnalizaKonstrukcij
    ''' <summary>
    ''' Row of the layer table that the previous fill made bold. Zero means no row is bold. Each
    ''' fill clears this row first, so a bold row never leaks into the next construction's block.
    ''' </summary>
    Private markbold As Integer = 0

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim i As Int16

        Dim cona As Konstrukcija
        Dim coneTla As KonstrukcijaTla
        Dim data() As Byte = Nothing

        ' Naddo Izpisne Konstrukcije
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\IzpisKonst.rs", TXTextControl.StreamType.RichTextFormat)
        ' Both templates are loaded from a print folder beside the executable, so a missing file
        ' stops the load.
        tmpRT.Load(My.Application.Info.DirectoryPath & "\print\konstrukcija.rs", TXTextControl.StreamType.RichTextFormat)
        ' The header is filled before any block is appended.
        Call PolniPoljaNaRTF()

        '''''''' OVOJNE KONSTRUKCIJE
        For i = 0 To parentC.tKonstOvoj.TabelaIzpis.Count - 1
            cona = New Konstrukcija(skupni.izbraniProjekt, skupni.izbranaCona, CInt(parentC.tKonstOvoj.TabelaIzpis(i)))
            Call PolniPoljaNaRTFTempKonst(cona)
            ' Saving tmpRT to RTF bytes after it is filled, then loading those bytes into
            ' txPrint's selection, inserts a copy of the block at the caret. The vbLf that follows
            ' separates it from the next block.
            tmpRT.Save(data, TXTextControl.BinaryStreamType.RichTextFormat)
            txPrint.Selection.Load(data, TXTextControl.BinaryStreamType.RichTextFormat)
            txPrint.Selection.Text = vbLf
        Next
        ''''''''''''' KONCEK OVOJNE KONSTRUKCIJE

        ''''''''''' TLA
        For i = 0 To parentC.tKonstOvoj.TabelaIzpisTla.Count - 1
            coneTla = New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, CInt(parentC.tKonstOvoj.TabelaIzpisTla(i)))
            Call PolniPoljaNaRTFTempKonstTla(coneTla)
            tmpRT.Save(data, TXTextControl.BinaryStreamType.RichTextFormat)
            txPrint.Selection.Load(data, TXTextControl.BinaryStreamType.RichTextFormat)
            txPrint.Selection.Text = vbLf
        Next

        ''''''''''''' KONCEK TLA

        '''''''' NOTRANJE

        For i = 0 To parentC.tKonstNotranje.Rows.Count - 1
            cona = New Konstrukcija(skupni.izbraniProjekt, skupni.izbranaCona, CInt(parentC.tKonstNotranje.TabelaIzpis(i)))
            Call PolniPoljaNaRTFTempKonst(cona)
            tmpRT.Save(data, TXTextControl.BinaryStreamType.RichTextFormat)
            txPrint.Selection.Load(data, TXTextControl.BinaryStreamType.RichTextFormat)
            txPrint.Selection.Text = vbLf
        Next
        ''''''''''''' KONCEK NOTRANJE

        tmpRT.Visible = False

    End Sub
    ''' <summary>
    ''' Picks the text form from VarType. Dates become dd.MM.yyyy. Numbers keep at most two
    ''' decimals, so 3.14159 gives "3.14" and 2.0 gives "2". A database null gives an empty string.
    ''' Strings and other types are returned as they are.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost As Object) As String
        'metoda, s katero vrednost pretvorim v string
        Select Case VarType(vrednost)
            Case VariantType.Date
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return vrednost
            Case VariantType.Double, VariantType.Decimal
                'ne sme biti nobena prava celica prazna
                If IsDBNull(vrednost) = True Then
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
    ''' <summary>
    ''' Selection positions are zero-based and field starts are one-based, hence Start - 1. A true
    ''' decision colours the field blue and switches it to Wingdings, where character 252 shows a
    ''' tick. A false decision shows a grey "x" in the control's normal font.
    ''' </summary>
    Private Sub setCheckMark(ByVal tf As TXTextControl.TextField, ByVal odlocitev As Boolean)
        If odlocitev = True Then        'SE UJEMA   
            tmpRT.Selection.Start = tf.Start - 1
            tmpRT.Selection.Length = tf.Length
            tmpRT.Selection.ForeColor = Color.FromArgb(82, 138, 194)
            tmpRT.Selection.FontName = "Wingdings"
            ' Collapsing the selection keeps later typing or formatting from hitting the field.
            tmpRT.Selection.Length = 0
            tf.Text = Chr(252)

        Else                            'NE UJEMA
            tmpRT.Selection.Start = tf.Start - 1
            tmpRT.Selection.Length = tf.Length
            tmpRT.Selection.ForeColor = Color.DarkGray
            tmpRT.Selection.FontName = tmpRT.Font.Name
            tf.Text = "x"
        End If
    End Sub
    ''' <summary>
    ''' Fills the template for one regular construction. Field ids 1 to 5 are the name, the type,
    ''' the computed U value, a mark for Ucalc &lt;= Udov and a mark for the diffusion result. Field
    ''' 5 is left blank when idVrstaKonstrukcije is 6.
    ''' </summary>
    Private Sub PolniPoljaNaRTFTempKonst(ByVal konstrukcija As Konstrukcija)
        Dim j As Int16

        ' PREPOLNI POLJA
        For Each tc As TXTextControl.TextField In tmpRT.TextFields
            Select Case tc.ID
                Case 1
                    tc.Text = konstrukcija("Naziv")
                Case 2
                    tc.Text = konstrukcija("TipKonstrukcije")
                Case 3
                    tc.Text = PretvoriVNiz(konstrukcija("Ucalc"))
                Case 4
                    Call setCheckMark(tc, CBool(konstrukcija("Ucalc") <= konstrukcija("Udov")))
                Case 5
                    If konstrukcija("idVrstaKonstrukcije") = 6 Then
                        tc.Text = ""
                    Else
                        Call setCheckMark(tc, CBool(konstrukcija("Difuzija") = "Ustreza"))
                    End If
            End Select
        Next
        Dim tablica As TXTextControl.Table
        Dim bmrk As String = ""
        Dim qbInd As Integer = -1
        Dim nka As String = ""
        Dim qbDodatek As Integer = 0
        ' The layer table is found by the id 100 set in the template.
        tablica = CType(tmpRT.Tables.GetItem(100), TXTextControl.Table)
        If markbold > 0 Then
            tablica.Cells.GetItem(markbold, 1).Select()
            tmpRT.Selection.Bold = False
            tmpRT.Selection.Length = 0
            markbold = 0
        End If
        ' qbInd is a layer index before which one extra label row is shown. qbDodatek adds that
        ' row to the number of rows needed.
        qbInd = konstrukcija.Sloji.DorvinoPanelSloj
        If qbInd >= 0 Then
            qbDodatek = 1
            ' The label text is chosen from column 15 of that layer row. Any other value gives an
            ' empty label.
            Select Case CInt(konstrukcija.Sloji.Rows(qbInd).Item(15))
                Case 4
                    bmrk = "Qbiss One"
                Case 5
                    bmrk = "Qbiss Air"
                Case 6
                    bmrk = "Trimoterm"
                Case Else
                    bmrk = ""
            End Select
        Else
            qbDodatek = 0
        End If
        ' Row 1 is the heading, so the table needs layers + qbDodatek + 1 rows. Example: 6 rows
        ' and 3 layers with no extra row gives 5 > 3. The loop then runs j = 6, 5 and removes
        ' those rows, leaving 4. The j > 2 test keeps the heading and at least one data row.
        If (tablica.Rows.Count - 1) > (konstrukcija.Sloji.Rows.Count + qbDodatek) Then
            For j = tablica.Rows.Count To konstrukcija.Sloji.Rows.Count + 2 + qbDodatek Step -1
                If j > 2 Then
                    Dim row As TXTextControl.TableRow = tablica.Rows.GetItem(j)
                    row.Select()
                    tablica.Rows.Remove()
                End If
            Next
        ElseIf (tablica.Rows.Count - 1) < (konstrukcija.Sloji.Rows.Count + qbDodatek) Then
            ' Example: 3 rows and 4 layers plus the extra row gives count2 = 5 - 3 + 1 = 3. The
            ' table then has 6 rows, the heading plus 5.
            Dim count2 As Int16 = (konstrukcija.Sloji.Rows.Count + qbDodatek) - tablica.Rows.Count + 1

            If count2 > 0 Then
                ' The caret is placed in the last row so that AfterRow appends the new rows at the
                ' end of the table.
                tmpRT.Selection.Start = tablica.Cells.GetItem(tablica.Rows.Count, 1).Start - 1
                tmpRT.Selection.Length = 0
                tablica.Rows.Add(TXTextControl.TableAddPosition.AfterRow, count2)
            End If
        End If
        '    'UR KONSTRUKCIJA (PANEL, ..)
        Dim rowCOUNT As Integer = 2
        ' rowCOUNT runs separately from j because the extra row shifts every later layer down by
        ' one table row.
        For j = 0 To konstrukcija.Sloji.Rows.Count - 1
            ' The label row goes just before layer qbInd. Its other cells are cleared, and it is
            ' shaded and made bold. markbold stores it so that the next fill can undo the bold.
            If j = qbInd Then
                tablica.Cells.GetItem(rowCOUNT, 1).Text = bmrk
                tablica.Cells.GetItem(rowCOUNT, 2).Text = ""
                tablica.Cells.GetItem(rowCOUNT, 3).Text = ""
                tablica.Cells.GetItem(rowCOUNT, 4).Text = ""
                tablica.Rows.GetItem(rowCOUNT).CellFormat.BackColor = Color.AliceBlue
                tablica.Cells.GetItem(rowCOUNT, 1).Select()
                tmpRT.Selection.Bold = True

                tmpRT.Selection.Length = 0
                markbold = rowCOUNT
                rowCOUNT = rowCOUNT + 1

            End If
            ' Layers with qb above zero are indented by two spaces and shaded. The others are set
            ' back to white, because the rows may still carry colour from an earlier block.
            If konstrukcija.Sloji.Rows(j)("qb") > 0 Then


                tablica.Rows.GetItem(rowCOUNT).CellFormat.BackColor = Color.AliceBlue
                nka = "  "
            Else
                nka = ""
                tablica.Rows.GetItem(rowCOUNT).CellFormat.BackColor = Color.White
            End If
            tablica.Cells.GetItem(rowCOUNT, 1).Text = nka & PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(2))
            tablica.Cells.GetItem(rowCOUNT, 2).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(3))
            ' Column 3 keeps up to three decimals, so 0.125 stays "0.125", where PretvoriVNiz
            ' would give "0.13".
            tablica.Cells.GetItem(rowCOUNT, 3).Text = Format(konstrukcija.Sloji.Rows(j).Item(4), "#0.###")
            tablica.Cells.GetItem(rowCOUNT, 4).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(6))
            rowCOUNT = rowCOUNT + 1
        Next


    End Sub
    ''' <summary>
    ''' Fills the template for a ground construction. Field 5 is always blank and there is no extra
    ''' label row, so layer j always lands in table row j + 2. Column 3 uses PretvoriVNiz, which
    ''' gives two decimals.
    ''' </summary>
    Private Sub PolniPoljaNaRTFTempKonstTla(ByVal konstrukcija As KonstrukcijaTla)
        Dim j As Int16

        ' PREPOLNI POLJA
        For Each tc As TXTextControl.TextField In tmpRT.TextFields
            Select Case tc.ID
                Case 1
                    tc.Text = konstrukcija("Naziv")
                Case 2
                    tc.Text = konstrukcija("TipKonstrukcije")
                Case 3
                    tc.Text = PretvoriVNiz(konstrukcija("Ucalc"))
                Case 4
                    Call setCheckMark(tc, CBool(konstrukcija("Ucalc") <= konstrukcija("Udov")))
                Case 5
                    tc.Text = ""
            End Select
        Next
        Dim tablica As TXTextControl.Table
        tablica = CType(tmpRT.Tables.GetItem(100), TXTextControl.Table)
        ' The bold row must still be cleared here, because the previous block may have been a
        ' regular construction that set it.
        If markbold > 0 Then
            tablica.Cells.GetItem(markbold, 1).Select()
            tmpRT.Selection.Bold = False
            tmpRT.Selection.Length = 0
            markbold = 0
        End If
        If (tablica.Rows.Count - 1) > konstrukcija.Sloji.Rows.Count Then
            For j = tablica.Rows.Count To konstrukcija.Sloji.Rows.Count + 2 Step -1
                If j > 2 Then
                    Dim row As TXTextControl.TableRow = tablica.Rows.GetItem(j)
                    row.Select()
                    tablica.Rows.Remove()
                End If
            Next
        ElseIf (tablica.Rows.Count - 1) < (konstrukcija.Sloji.Rows.Count) Then
            Dim count2 As Int16 = (konstrukcija.Sloji.Rows.Count) - tablica.Rows.Count + 1

            If count2 > 0 Then
                tmpRT.Selection.Start = tablica.Cells.GetItem(tablica.Rows.Count, 1).Start - 1
                tmpRT.Selection.Length = 0
                tablica.Rows.Add(TXTextControl.TableAddPosition.AfterRow, count2)
            End If
        End If
        '    'UR KONSTRUKCIJA (PANEL, ..)

        For j = 0 To konstrukcija.Sloji.Rows.Count - 1
            tablica.Rows.GetItem(j + 2).CellFormat.BackColor = Color.White
            tablica.Cells.GetItem(j + 2, 1).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(2))
            tablica.Cells.GetItem(j + 2, 2).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(3))
            tablica.Cells.GetItem(j + 2, 3).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(4))
            tablica.Cells.GetItem(j + 2, 4).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(j).Item(6))
        Next

    End Sub
    ''' <summary>
    ''' Fills the report header's fields: id 1 gets the building name and id 2 gets the zone name.
    ''' </summary>
    Private Sub PolniPoljaNaRTF()
        ' PREPOLNI POLJA gLAVA
        For Each tc As TXTextControl.TextField In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields
            Select Case tc.ID
                Case 1
                    tc.Text = skupni.izbraniProjekt("Stavba")
                Case 2
                    tc.Text = skupni.izbranaCona("Cona")
            End Select
        Next
    End Sub

    ''' <summary>
    ''' The button Tag selects the action: 1 previews, 2 prints, 3 saves and 5 opens search. Any
    ''' other tag does nothing.
    ''' </summary>
    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick

        Select Case CInt(e.Button.Tag)
            Case 1
                txPrint.PrintPreview("Porocilo analiza konstrukcije")
            Case 2
                txPrint.Print("Porocilo analiza konstrukcije")
                Exit Select
            Case 3
                Dim txSave As New SaveFileDialog()
                txSave.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"
                txSave.AddExtension = True

                If txSave.ShowDialog() = DialogResult.OK Then
                    ' The filter index follows the order in the Filter string, so 1 saves as PDF
                    ' and 2 saves in the Word format.
                    Select Case txSave.FilterIndex
                        Case 1
                            txPrint.Save(txSave.FileName, TXTextControl.StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(txSave.FileName, TXTextControl.StreamType.WordprocessingML)
                    End Select
                End If
                Exit Select
            Case 5
                txPrint.Find()
                Exit Select
        End Select

    End Sub

End Class
