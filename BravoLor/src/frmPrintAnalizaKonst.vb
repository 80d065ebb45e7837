' Builds a printable report of a building's construction analysis with TX Text Control. On load,
' the form opens a header template in txPrint and fills its title and building-name fields. The
' caller sets KonstOvoj, KonstNotranje and ToplotniMostovi, then calls DodajAnalizo. That call
' fills a second template in the hidden scratch editor tmpRT, resizing and populating three tables
' (101, 102, 103), and splices the result into txPrint. The toolbar then previews, prints, saves
' to PDF or Word, or searches the finished document.
Imports TXTextControl

Public Class frmPrintAnalizaKonst

    Public parentC As cAnalizaKonstrukcij
    ''' <summary>
    ''' Set only through the write-only properties below; PolniPoljaNaRTFAnaliza dereferences all
    ''' three, so each must be assigned before DodajAnalizo is called.
    ''' </summary>
    Dim pKonstOvoj As AnalizaKonstOvoj
    Dim pKonstNotranje As AnalizaKonstNotranje
    Dim pToplotniMostovi As ToplotniMostovi

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim pomoz As Byte() = Nothing
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\IzpisHeaderLS.rs", TXTextControl.StreamType.RichTextFormat)

        PolniPoljaNaRTF()
        ' tmpRT serves only as a scratch document for building each analysis block, so it is kept
        ' out of view.
        tmpRT.Visible = False
    End Sub
    Public WriteOnly Property KonstOvoj() As AnalizaKonstOvoj
        Set(ByVal Value As AnalizaKonstOvoj)
            pKonstOvoj = Value
        End Set
    End Property

    Public WriteOnly Property KonstNotranje() As AnalizaKonstNotranje
        Set(ByVal Value As AnalizaKonstNotranje)
            pKonstNotranje = Value
        End Set
    End Property

    Public WriteOnly Property ToplotniMostovi() As ToplotniMostovi
        Set(ByVal Value As ToplotniMostovi)
            pToplotniMostovi = Value
        End Set
    End Property

    ''' <summary>
    ''' Reloads the analysis template into tmpRT on every call, so repeated calls each append a
    ''' freshly filled copy rather than refilling one already used.
    ''' </summary>
    Public Sub DodajAnalizo()
        tmpRT.Load(My.Application.Info.DirectoryPath & "\print\IzpisAnalKonst.rs", TXTextControl.StreamType.RichTextFormat)
        Dim pomoz As Byte() = Nothing
        PolniPoljaNaRTFAnaliza()
        ' Save fills pomoz with the filled template as RTF bytes, which are then inserted at
        ' txPrint's current selection.
        tmpRT.Save(pomoz, TXTextControl.BinaryStreamType.RichTextFormat)

        txPrint.Selection.Load(pomoz, TXTextControl.BinaryStreamType.RichTextFormat)
        ' Ends the inserted block with a line feed so a following call's block starts on its own
        ' line.
        txPrint.Selection.Text = Chr(10)
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so any value (including DBNull) can arrive; the choice is made on
    ''' its runtime VarType.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost) As String
        Select Case VarType(vrednost)

            Case VariantType.Date
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return vrednost
            ' "#0.##" keeps at most two decimals and drops trailing zeros, e.g. 3.14159 gives
            ' "3.14", 2.5 gives "2.5" and 0.004 gives "0".
            Case VariantType.Double, VariantType.Decimal
                If IsDBNull(vrednost) Then
                    Return Format(0, "#0")
                Else
                    Return Format(vrednost, "#0.##")
                End If
            ' A DBNull cell reports VariantType.Null, so empty database values print as blank
            ' text.
            Case VariantType.Null
                Return ""
            Case Else 'nova vrsta tipa
                ' Other types, e.g. an Integer 12, are converted directly, giving "12".
                Return CType(vrednost, String)
        End Select
    End Function


    Private Sub PolniPoljaNaRTF()
        Dim tf As TXTextControl.TextField

        ' Only fields in the header/footer returned by GetItem(1) are filled; fields with other
        ' IDs are left as the template has them.
        For Each tf In txPrint.HeadersAndFooters.GetItem(1).TextFields
            Select Case tf.ID
                Case 1 'zaglavlje
                    tf.Text = "IZPIS ANALIZE KONSTRUKCIJ"

                Case 2 'naziv objekta
                    tf.Text = skupni.izbraniProjekt("Stavba")
            End Select
        Next tf
    End Sub

    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        ' The button's Tag selects the action; tags other than 1, 2, 3 and 5 do nothing.
        Select Case CInt(e.Button.Tag)
            Case 1
                txPrint.PrintPreview("Porocilo analiza konstrukcije")

            Case 2
                txPrint.Print("Porocilo analiza konstrukcije")

            Case 3
                Dim saveFileDialog1 As New SaveFileDialog
                saveFileDialog1.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"
                saveFileDialog1.AddExtension = True
                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' FilterIndex is 1-based and follows the order of entries in Filter, so 1 is
                    ' PDF and 2 is Word.
                    Select Case saveFileDialog1.FilterIndex
                        Case 1
                            txPrint.Save(saveFileDialog1.FileName, StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(saveFileDialog1.FileName, StreamType.MSWord)
                    End Select
                End If

            Case 5
                txPrint.Find()

        End Select
    End Sub

    Private Sub PolniPoljaNaRTFAnaliza()
        Dim tf As TXTextControl.TextField
        Dim tabela As TXTextControl.Table
        Dim brVrstic As Short
        ' Of tmpRT's text fields, only the one with ID 2 is filled, with the zone name.
        For Each tf In tmpRT.TextFields
            Select Case tf.ID

                Case 2 'naziv cone
                    tf.Text = pKonstOvoj.Cona("Cona")

            End Select
        Next
        Dim kolona As Short
        Dim vrsta As TXTextControl.TableRow

        'Preverimo Vstavljanje DO!!!!!!!!!!
        tabela = tmpRT.Tables.GetItem(101)
        ' Row 1 is the header, so Rows.Count - 1 is the number of data rows. Rows are deleted from
        ' the bottom up so the indexes of rows still to visit stay valid. The brVrstic > 2 guard
        ' always keeps row 2. Example: 6 rows with endRowOvoj = 3 removes rows 6 and 5. With
        ' endRowOvoj = 0, rows 6 to 3 go and one empty data row remains.
        If tabela.Rows.Count - 1 > pKonstOvoj.endRowOvoj Then
            For brVrstic = tabela.Rows.Count To pKonstOvoj.endRowOvoj + 2 Step -1
                If brVrstic > 2 Then
                    vrsta = tabela.Rows.GetItem(brVrstic)
                    ' Rows.Remove acts on the selected row, so the row must be selected first.
                    vrsta.Select()
                    tabela.Rows.Remove()
                End If
            Next
        ElseIf tabela.Rows.Count - 1 < pKonstOvoj.endRowOvoj Then
            Dim razlika As Short
            ' Number of data rows still missing, e.g. 3 rows (2 data) and endRowOvoj = 5 give 3.
            razlika = pKonstOvoj.endRowOvoj - tabela.Rows.Count + 1
            If razlika > 0 Then
                'za dodajanje vrstic
                tmpRT.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                tmpRT.Selection.Length = 0
                tabela.Rows.Add(TableAddPosition.After, razlika)
            End If
        End If
        ' Source row i goes to table row i + 2, below the header. Source columns are not taken in
        ' order; for example, column 4 shows source column 8 and column 9 shows source column 10.
        For brVrstic = 0 To pKonstOvoj.endRowOvoj - 1
            tabela.Cells.GetItem(brVrstic + 2, 1).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(0)) 'oznaka obrazca
            tabela.Cells.GetItem(brVrstic + 2, 2).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(1)) 'vrsta konstr.
            tabela.Cells.GetItem(brVrstic + 2, 3).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(2)) 'Lokacija 
            tabela.Cells.GetItem(brVrstic + 2, 4).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(8)) 'temp
            tabela.Cells.GetItem(brVrstic + 2, 5).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(3)) 'A
            tabela.Cells.GetItem(brVrstic + 2, 6).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(4)) 'Ai
            tabela.Cells.GetItem(brVrstic + 2, 7).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(5)) 'Uk
            tabela.Cells.GetItem(brVrstic + 2, 8).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(7)) 'U' 
            tabela.Cells.GetItem(brVrstic + 2, 9).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(10)) 'Umax 
            tabela.Cells.GetItem(brVrstic + 2, 10).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(9)) 'km
            tabela.Cells.GetItem(brVrstic + 2, 11).Text = PretvoriVNiz(pKonstOvoj.Rows(brVrstic)(11)) 'faktor kl.

            ' Codes in source columns 13 and 14 become marks in table columns 12 and 13. "1" gives
            ' a blue Wingdings character 252 and "2" a dark grey cross. Any other value leaves the
            ' cell as the template has it.
            If Not (IsDBNull(pKonstOvoj.Rows(brVrstic)(13))) Then
                If pKonstOvoj.Rows(brVrstic)(13) = "1" Then
                    tabela.Cells.GetItem(brVrstic + 2, 12).Select()
                    ' Formatting is applied to the selected cell before its text is set, so the
                    ' new text takes that colour and font.
                    tmpRT.Selection.ForeColor = Color.FromArgb(82, 138, 194)
                    tmpRT.Selection.FontName = "Wingdings"
                    tabela.Cells.GetItem(brVrstic + 2, 12).Text = Chr(252)
                    ' Collapsing the selection keeps the formatting from carrying over to later
                    ' edits.
                    tmpRT.Selection.Length = 0
                ElseIf pKonstOvoj.Rows(brVrstic)(13) = "2" Then
                    tabela.Cells.GetItem(brVrstic + 2, 12).Select()
                    tmpRT.Selection.ForeColor = Color.DarkGray
                    tabela.Cells.GetItem(brVrstic + 2, 12).Text = "x"
                    tmpRT.Selection.Length = 0
                End If
            End If
            If Not (IsDBNull(pKonstOvoj.Rows(brVrstic)(14))) Then
                If pKonstOvoj.Rows(brVrstic)(14) = "1" Then
                    tabela.Cells.GetItem(brVrstic + 2, 13).Select()
                    tmpRT.Selection.ForeColor = Color.FromArgb(82, 138, 194)
                    tmpRT.Selection.FontName = "Wingdings"
                    tabela.Cells.GetItem(brVrstic + 2, 13).Text = Chr(252)
                    tmpRT.Selection.Length = 0
                ElseIf pKonstOvoj.Rows(brVrstic)(14) = "2" Then
                    tabela.Cells.GetItem(brVrstic + 2, 13).Select()
                    tmpRT.Selection.ForeColor = Color.DarkGray
                    tabela.Cells.GetItem(brVrstic + 2, 13).Text = "X"
                    tmpRT.Selection.Length = 0
                End If
            End If

        Next brVrstic

        tabela = tmpRT.Tables.GetItem(102)
        ' Same resizing as table 101. Here the row count comes from pKonstNotranje.Rows.Count
        ' rather than an end-row value.
        If tabela.Rows.Count - 1 > pKonstNotranje.Rows.Count Then
            For brVrstic = tabela.Rows.Count To pKonstNotranje.Rows.Count + 2 Step -1
                If brVrstic > 2 Then
                    vrsta = tabela.Rows.GetItem(brVrstic)
                    vrsta.Select()
                    tabela.Rows.Remove()
                End If
            Next
        ElseIf tabela.Rows.Count - 1 < pKonstNotranje.Rows.Count Then
            Dim razlika As Short
            razlika = pKonstNotranje.Rows.Count - tabela.Rows.Count + 1
            If razlika > 0 Then
                'za dodajanje vrstic
                tmpRT.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                tmpRT.Selection.Length = 0
                tabela.Rows.Add(TableAddPosition.After, razlika)
            End If
        End If

        For brVrstic = 0 To pKonstNotranje.Rows.Count - 1
            tabela.Cells.GetItem(brVrstic + 2, 1).Text = PretvoriVNiz(pKonstNotranje.Rows(brVrstic)(0))
            tabela.Cells.GetItem(brVrstic + 2, 2).Text = PretvoriVNiz(pKonstNotranje.Rows(brVrstic)(1))
            tabela.Cells.GetItem(brVrstic + 2, 3).Text = PretvoriVNiz(pKonstNotranje.Rows(brVrstic)(2))
            tabela.Cells.GetItem(brVrstic + 2, 4).Text = PretvoriVNiz(pKonstNotranje.Rows(brVrstic)(3))
            tabela.Cells.GetItem(brVrstic + 2, 5).Text = PretvoriVNiz(pKonstNotranje.Rows(brVrstic)(4))

            ' The mark comes from the text in the "Ustreza" column. Only the exact values
            ' "Ustreza" and "Ne ustreza" produce a mark; anything else leaves the cell unchanged.
            If Not (IsDBNull(pKonstNotranje.Rows(brVrstic)("Ustreza"))) Then
                If (pKonstNotranje.Rows(brVrstic)("Ustreza") = "Ustreza") Then


                    tabela.Cells.GetItem(brVrstic + 2, 6).Select()
                    tmpRT.Selection.ForeColor = Color.FromArgb(82, 138, 194)
                    tmpRT.Selection.FontName = "Wingdings"
                    tabela.Cells.GetItem(brVrstic + 2, 6).Text = Chr(252)
                    tmpRT.Selection.Length = 0
                ElseIf (pKonstNotranje.Rows(brVrstic)("Ustreza") = "Ne ustreza") Then

                    tabela.Cells.GetItem(brVrstic + 2, 6).Select()
                    tmpRT.Selection.ForeColor = Color.DarkGray
                    tabela.Cells.GetItem(brVrstic + 2, 6).Text = "X"
                    tmpRT.Selection.Length = 0
                End If
            End If
        Next brVrstic

        tabela = tmpRT.Tables.GetItem(103)
        ' Chr(13) & Chr(10) splits the header cell into two lines, one per unit.
        tabela.Cells.GetItem(1, 3).Text = "ψ (W/mK)" & Chr(13) & Chr(10) & "χ (W/K)"
        ' Same resizing as the other two tables, sized to the number of thermal-bridge rows.
        If tabela.Rows.Count - 1 > pToplotniMostovi.Rows.Count Then
            For brVrstic = tabela.Rows.Count To pToplotniMostovi.Rows.Count + 2 Step -1
                If brVrstic > 2 Then
                    vrsta = tabela.Rows.GetItem(brVrstic)
                    vrsta.Select()
                    tabela.Rows.Remove()
                End If
            Next
        ElseIf tabela.Rows.Count - 1 < pToplotniMostovi.Rows.Count Then
            Dim razlika As Short
            razlika = pToplotniMostovi.Rows.Count - tabela.Rows.Count + 1
            If razlika > 0 Then
                'za dodajanje vrstic
                tmpRT.Selection.Start = tabela.Cells.GetItem(tabela.Rows.Count, 1).Start - 1
                tmpRT.Selection.Length = 0
                tabela.Rows.Add(TableAddPosition.After, razlika)
            End If
        End If


        For brVrstic = 0 To pToplotniMostovi.Rows.Count - 1
            ' The table starts at source column 2, so source columns 0 and 1 are not printed.
            tabela.Cells.GetItem(brVrstic + 2, 1).Text = PretvoriVNiz(pToplotniMostovi.Rows(brVrstic)(2))
            ' When PovecanjeToplotnePrehodnosti is set, only the first column is filled, and
            ' columns 2 to 4 keep the template's content.
            If Not (pToplotniMostovi.PovecanjeToplotnePrehodnosti) Then
                tabela.Cells.GetItem(brVrstic + 2, 2).Text = PretvoriVNiz(pToplotniMostovi.Rows(brVrstic)(3))
                tabela.Cells.GetItem(brVrstic + 2, 3).Text = PretvoriVNiz(pToplotniMostovi.Rows(brVrstic)(4))
                tabela.Cells.GetItem(brVrstic + 2, 4).Text = PretvoriVNiz(pToplotniMostovi.Rows(brVrstic)(5))
            End If
        Next brVrstic

    End Sub
End Class
