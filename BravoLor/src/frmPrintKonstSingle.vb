' Builds a one-construction report as a form that can be previewed, printed, exported or searched.
' On load, one template is filled with the building and zone names in its header. A second
' template, kept in the hidden tmpRT control, gets the construction's fields and a layer table.
' That template is then copied in binary form into the report at the current caret position.
' KonstId and IsKonstTla must be set before the form loads, because Load reads them to choose the
' construction type and build it from the shared project and zone.
Imports TXTextControl

Public Class frmPrintKonstSingle

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#End Region

    ''' <summary>
    ''' Construction id passed to the constructor of either construction type on load. It can only
    ''' be set, never read back.
    ''' </summary>
    Private pKonstId As Integer
    Public WriteOnly Property KonstId() As Integer
        Set(ByVal Value As Integer)
            Me.pKonstId = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses between the KonstrukcijaTla and the Konstrukcija fill paths on load. False by
    ''' default.
    ''' </summary>
    Private pIsKonstTla As Boolean = False
    Public WriteOnly Property IsKonstTla() As Boolean
        Set(ByVal Value As Boolean)
            Me.pIsKonstTla = Value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: tmpRT must be filled before it is saved into st, and st is inserted into
    ''' txPrint's current selection. A line feed is then typed after the inserted block.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim st As Byte() = Nothing
        txPrint.Load(My.Application.Info.DirectoryPath + "\print\IzpisKonstSingle.rs", TXTextControl.StreamType.RichTextFormat)
        tmpRT.Load(My.Application.Info.DirectoryPath + "\print\konstrukcija.rs", TXTextControl.StreamType.RichTextFormat)
        PolniPoljaNaRTF()
        If pIsKonstTla Then
            Dim konstrukcija As New KonstrukcijaTla(skupni.izbraniProjekt, skupni.izbranaCona, Me.pKonstId)
            PolniPoljaNaRTFTempKonstTla(konstrukcija)
            tmpRT.Save(st, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
        Else
            Dim konstrukcija As New Konstrukcija(skupni.izbraniProjekt, skupni.izbranaCona, Me.pKonstId)
            PolniPoljaNaRTFTempKonst(konstrukcija)
            tmpRT.Save(st, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
        End If
        txPrint.Selection.Load(st, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

        txPrint.Selection.Text = Chr(10)
        tmpRT.Visible = False
    End Sub

    ''' <summary>
    ''' Converts a value to report text by its variant type. Dates become dd.MM.yyyy. Doubles and
    ''' decimals use "#0.##", so 0.3456 gives "0.35" and 12 gives "12". Null gives an empty string,
    ''' and anything else goes through CType.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost As Object) As String
        Select Case VarType(vrednost)
            Case VariantType.Date
                Return Format(vrednost, "dd.MM.yyyy")
            Case VariantType.String
                Return CType(vrednost, String)
            Case VariantType.Double, VariantType.Decimal
                If IsDBNull(vrednost) Then Return Format(0, "#0") Else Return Format(vrednost, "#0.##")
            Case VariantType.Null : Return ""
            Case Else : Return CType(vrednost, String)
        End Select
    End Function

    ''' <summary>
    ''' Marks a text field as passed or failed. A pass paints the field range blue in Wingdings and
    ''' writes character 252. A fail paints it dark gray and writes "x" in the current font. Start -
    ''' 1 turns the field's position into the selection's position.
    ''' </summary>
    Private Sub setCheckMark(ByVal tf As TXTextControl.TextField, ByVal odlocitev As Boolean)
        If odlocitev Then
            tmpRT.Selection.Start = tf.Start - 1
            tmpRT.Selection.Length = tf.Length
            tmpRT.Selection.ForeColor = Color.FromArgb(82, 138, 194)
            tmpRT.Selection.FontName = "Wingdings"
            ' Collapses the selection so the new text replaces only the field content.
            tmpRT.Selection.Length = 0
            tf.Text = Chr(252)
        Else
            tmpRT.Selection.Start = tf.Start - 1
            tmpRT.Selection.Length = tf.Length
            tmpRT.Selection.ForeColor = Color.DarkGray
            tf.Text = "x"
        End If
    End Sub

    ''' <summary>
    ''' Fills header fields 1 to 5, then resizes table 100 to fit the layers and writes one row per
    ''' layer. Row 1 is kept as the header, and data rows start at row 2.
    ''' </summary>
    Private Sub PolniPoljaNaRTFTempKonst(ByVal konstrukcija As Konstrukcija)
        For Each tf As TextField In tmpRT.TextFields
            Select Case tf.ID
                Case 1 : tf.Text = CStr(konstrukcija("Naziv"))
                Case 2 : tf.Text = CStr(konstrukcija("TipKonstrukcije"))
                Case 3 : tf.Text = PretvoriVNiz(konstrukcija("Ucalc"))
                ' Field 4 passes when Ucalc does not exceed Udov.
                Case 4 : setCheckMark(tf, konstrukcija("Ucalc") <= konstrukcija("Udov"))
                Case 5
                    ' For construction kind 6 the diffusion check is left blank. Otherwise it
                    ' passes only when Difuzija is "Ustreza".
                    If konstrukcija("idVrstaKonstrukcije") = 6 Then
                        tf.Text = ""
                    Else
                        setCheckMark(tf, konstrukcija("Difuzija") = "Ustreza")
                    End If
            End Select
        Next tf
        Dim i, posebi As Short
        Dim tr As TableRow
        Dim tablica As Table = tmpRT.Tables.GetItem(100)
        Dim niz As String = ""
        Dim selectedIndex As Integer = -1
        Dim clen As String = ""
        ' Too many template rows: rows are removed from the last one down to layer count + 2. For
        ' example, with 6 rows and 2 layers, rows 6, 5 and 4 go. Row 2 is never removed, so with
        ' no layers one empty data row stays.
        If tablica.Rows.Count - 1 > konstrukcija.Sloji.Rows.Count Then
            For i = tablica.Rows.Count To konstrukcija.Sloji.Rows.Count + 2 Step -1
                If i > 2 Then

                    tr = tablica.Rows.GetItem(i)
                    tr.Select()
                    tablica.Rows.Remove()
                End If
            Next i

        ElseIf tablica.Rows.Count - 1 < konstrukcija.Sloji.Rows.Count Then
            posebi = CType(konstrukcija.Sloji.Rows.Count - tablica.Rows.Count + 1, Short)
            selectedIndex = konstrukcija.Sloji.DorvinoPanelSloj()
            If selectedIndex >= 0 Then
                ' One more row for the heading line placed before the selected layer. Its text is
                ' chosen from column 15 of that layer.
                posebi += 1
                Select Case CType(konstrukcija.Sloji.Rows(selectedIndex)(15), Integer)
                    Case 4 : niz = "Qbiss One"
                    Case 5 : niz = "Qbiss Air"
                    Case 6 : niz = "Trimoterm"
                    Case Else : niz = ""
                End Select
            End If


            If posebi > 0 Then
                ' Puts the caret in the last row's first cell so the new rows are appended after
                ' it.
                tmpRT.Selection.Start = tablica.Cells.GetItem(tablica.Rows.Count(), 1).Start - 1
                tmpRT.Selection.Length = 0
                tablica.Rows.Add(TableAddPosition.After, posebi)
            End If
        End If

        ' st3 is the table row being written. It runs ahead of i by one extra row once the heading
        ' row has been passed.
        Dim st3 As Integer = 2
        For i = 0 To (konstrukcija.Sloji.Rows.Count - 1)
            ' Writes the bold, tinted heading into its own row, then moves on, so the layer itself
            ' lands in the next row.
            If i = selectedIndex Then
                tablica.Cells.GetItem(st3, 1).Text = niz
                tablica.Rows.GetItem(st3).CellFormat.BackColor = System.Drawing.Color.AliceBlue
                tablica.Cells.GetItem(st3, 1).Select()
                tmpRT.Selection.Bold = True
                tmpRT.Selection.Length = 0
                st3 += 1

            End If

            ' Layers with qb above zero are tinted and indented by two spaces, which shows them as
            ' belonging to the heading group.
            If konstrukcija.Sloji.Rows(i)("qb") > 0 Then
                tablica.Rows.GetItem(st3).CellFormat.BackColor = System.Drawing.Color.AliceBlue
                clen = "  "
            Else
                clen = ""
            End If
            ' Layer columns 2, 3, 4 and 6 go into table columns 1 to 4.
            tablica.Cells.GetItem(st3, 1).Text = clen + PretvoriVNiz(konstrukcija.Sloji.Rows(i)(2))
            tablica.Cells.GetItem(st3, 2).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(3))
            tablica.Cells.GetItem(st3, 3).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(4))
            tablica.Cells.GetItem(st3, 4).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(6))
            If konstrukcija.Sloji.Rows(i)("qb") > 0 Then
                tablica.Rows.GetItem(st3).CellFormat.BackColor = System.Drawing.Color.AliceBlue
            End If

            st3 += 1
        Next i
    End Sub

    ''' <summary>
    ''' Same fill as for Konstrukcija, but field 5 is always blank and there is no heading row. Each
    ''' layer i therefore goes straight into row i + 2.
    ''' </summary>
    Private Sub PolniPoljaNaRTFTempKonstTla(ByVal konstrukcija As KonstrukcijaTla)
        For Each tf As TextField In tmpRT.TextFields
            Select Case tf.ID
                Case 1 : tf.Text = CStr(konstrukcija("Naziv"))
                Case 2 : tf.Text = CStr(konstrukcija("TipKonstrukcije"))
                Case 3 : tf.Text = PretvoriVNiz(konstrukcija("Ucalc"))
                Case 4 : setCheckMark(tf, konstrukcija("Ucalc") <= konstrukcija("Udov"))
                Case 5 : tf.Text = ""
            End Select
        Next tf
        Dim i, posebi As Short
        Dim tr As TableRow
        Dim tablica As Table = tmpRT.Tables.GetItem(100)
        ' Same row trimming and appending rules as the Konstrukcija path, with posebi being just
        ' the row shortfall.
        If tablica.Rows.Count - 1 > konstrukcija.Sloji.Rows.Count Then
            For i = tablica.Rows.Count To konstrukcija.Sloji.Rows.Count + 2 Step -1
                If i > 2 Then
                    tr = tablica.Rows.GetItem(i)
                    tr.Select()
                    tablica.Rows.Remove()
                End If
            Next i

        ElseIf tablica.Rows.Count - 1 < konstrukcija.Sloji.Rows.Count Then
            posebi = CType(konstrukcija.Sloji.Rows.Count - tablica.Rows.Count + 1, Short)
            If posebi > 0 Then
                tmpRT.Selection.Start = tablica.Cells.GetItem(tablica.Rows.Count(), 1).Start - 1
                tmpRT.Selection.Length = 0
                tablica.Rows.Add(TableAddPosition.After, posebi)
            End If
        End If

        For i = 0 To (konstrukcija.Sloji.Rows.Count - 1)
            tablica.Cells.GetItem(i + 2, 1).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(2))
            tablica.Cells.GetItem(i + 2, 2).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(3))
            tablica.Cells.GetItem(i + 2, 3).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(4))
            tablica.Cells.GetItem(i + 2, 4).Text = PretvoriVNiz(konstrukcija.Sloji.Rows(i)(6))
        Next i
    End Sub


    ''' <summary>
    ''' Fills only the header's fields 1 and 2, with the building and zone names of the shared
    ''' project and zone.
    ''' </summary>
    Private Sub PolniPoljaNaRTF()

        '******** Polnimo vrednosti v Header & Footer ********          
        For Each tf As TXTextControl.TextField In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields()
            Select Case tf.ID
                Case 1 : tf.Text = CStr(skupni.izbraniProjekt.Item("Stavba"))
                Case 2 : tf.Text = CStr(skupni.izbranaCona.Item("Cona"))

            End Select
        Next tf

    End Sub


#Region " Toolbar Event Handlers "
    ''' <summary>
    ''' The button's Tag picks the action: 1 preview, 2 print, 3 export, 5 find. Other tags do
    ''' nothing.
    ''' </summary>
    Private Sub tbarPobude_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        Select Case CType(e.Button.Tag, Integer)
            Case 1		'Preview
                txPrint.PrintPreview("Porocilo analiza konstrukcije")
            Case 2            'Print
                txPrint.Print("Porocilo analiza konstrukcije")
            Case 3            'Export
                Dim save As SaveFileDialog = New SaveFileDialog

                save.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"

                save.AddExtension = True
                If save.ShowDialog() = DialogResult.OK Then
                    ' FilterIndex is one-based and matches the order of the Filter entries.
                    ' Cancelling the dialog saves nothing.
                    Select Case save.FilterIndex
                        Case 1
                            txPrint.Save(save.FileName, TXTextControl.StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(save.FileName, TXTextControl.StreamType.WordprocessingML)

                    End Select
                End If
            Case 5            'TextSearch
                txPrint.Find()


        End Select
    End Sub

#End Region

End Class
