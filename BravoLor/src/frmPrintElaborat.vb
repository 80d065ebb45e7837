Imports TXTextControl

''' <summary>
''' The energy-efficiency report (elaborat URE) of the selected project: the project's data, the
''' building's figures and the ElaboratUre tables, zones and constructions in the
''' print\ElaboratURE.rs template.
''' </summary>
Public Class frmPrintElaborat

    Private pElaborat As ElaboratUre
    Private tRTF As TXTextControl.Table
    ''' <summary>
    ''' Row last filled in tRTF, 1-based; row 1 is the header.
    ''' </summary>
    Private rowIndex As Short = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Field ids 1 (header), 101-114 and 201-207, and table ids 101-107 must be in this template.
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\ElaboratURE.rs", TXTextControl.StreamType.RichTextFormat)
    End Sub

    ''' <summary>
    ''' Computes the report for the selected project and fills the loaded template.
    ''' </summary>
    Public Sub NapolniElaborat()
        pElaborat = New ElaboratUre()
        pElaborat.PridobiCone()
        pElaborat.PridobiKonstrukcijeVse()
        pElaborat.PridobiKonstrukcijeTla()

        PolniPolja()
        PolniTabelo(101, pElaborat.OgrDodatno)
        PolniTabelo(102, pElaborat.OgrKazalniki)
        PolniTabelo(103, pElaborat.OgrToplota)
        PolniTabelo(104, pElaborat.OgrElektrika)
        PolniTabelo(105, pElaborat.OtvToplota)

        ' Zones with their heating and cooling need.
        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(106)
        For i As Integer = 0 To pElaborat.ListCone.Count - 1
            Dim c As Cona = pElaborat.ListCone(i)
            AddData(c("Cona"), c("NetoPovrsina"), c("BrutoVolumen"), Format(pElaborat.ListAnalizaCona(i).RabaEnergije, "#0"), Format(pElaborat.ListAnalizaConaP(i).RabaEnergije, "#0"))
        Next
        FinalizeTable()

        ' Constructions, then those on the ground.
        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(107)
        For Each k As Konstrukcija In pElaborat.ListKonstrukcije
            AddData(k("Naziv"), k("Povrsina"), Format(k("Ucalc"), "#0.000"))
        Next
        For Each k As KonstrukcijaTla In pElaborat.ListKonstrukcijeTla
            AddData(k("Naziv"), k("Povrsina"), Format(k("Ucalc"), "#0.000"))
        Next
        FinalizeTable()
    End Sub

    ''' <summary>
    ''' Puts the caret at the start of the document.
    ''' </summary>
    Public Sub Zacetek()
        txPrint.Selection.Start = 0
        txPrint.Selection.Length = 0
    End Sub

    Private Sub PolniPolja()
        Dim p As Projekt = pElaborat.Projekt
        Dim izkaz As IzkazStavbe = pElaborat.IzkazStavbe
        Dim tf As TXTextControl.TextField

        For Each tf In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields
            If tf.ID = 1 Then tf.Text = PretvoriVNiz(p("Stavba"))
        Next

        For Each tf In txPrint.TextFields
            Select Case tf.ID
                Case 101
                    tf.Text = PretvoriVNiz(p("Stavba"))
                Case 102
                    tf.Text = PretvoriVNiz(p("Investitor"))
                Case 103
                    tf.Text = PretvoriVNiz(p("Ulica"))
                Case 104
                    tf.Text = PretvoriVNiz(p("Kraj"))
                Case 105
                    tf.Text = PretvoriVNiz(p("KatastrskaObcina"))
                Case 106
                    tf.Text = PretvoriVNiz(p("Parcela"))
                Case 107
                    tf.Text = izkaz.NamembnostString
                Case 108
                    tf.Text = PretvoriVNiz(p("Projektant"))
                Case 109
                    tf.Text = PretvoriVNiz(p("Podjetje"))
                Case 110
                    tf.Text = PretvoriVNiz(p("Izdelovalec"))
                Case 111
                    tf.Text = PretvoriVNiz(p("StElaborata"))
                Case 112
                    tf.Text = PretvoriVNiz(p("IzpisKraj"))
                Case 113
                    tf.Text = PretvoriVNiz(p("IzpisDatum"))
                Case 114
                    tf.Text = izkaz.DosegaRaven
                Case 201
                    tf.Text = Format(izkaz.Au, "#0.0")
                Case 202
                    tf.Text = Format(izkaz.Ve, "#0.00")
                Case 203
                    tf.Text = Format(izkaz.A, "#0")
                Case 204
                    tf.Text = Format(izkaz.F0, "#0.00")
                Case 205
                    tf.Text = PretvoriVNiz(p("TPrimankljaj"))
                Case 206
                    tf.Text = PretvoriVNiz(p("TPovprecna"))
                Case 207
                    tf.Text = PretvoriVNiz(p("TProjektna"))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' One template row per row of the table, its columns in the cells from the first on.
    ''' </summary>
    Private Sub PolniTabelo(ByVal id As Integer, ByVal tabela As DataTable)
        rowIndex = 1
        tRTF = txPrint.Tables.GetItem(id)
        For Each r As DataRow In tabela.Rows
            AddData(r.ItemArray)
        Next
        FinalizeTable()
    End Sub

    ''' <summary>
    ''' Fills the table's spare empty row and adds a new one after it, so one empty row always
    ''' trails the data. The template table holds a header row and one empty row beneath it.
    ''' </summary>
    Private Sub AddData(ByVal ParamArray vrednosti() As Object)
        rowIndex += 1
        txPrint.Selection.Start = tRTF.Cells.GetItem(rowIndex, 1).Start - 1
        txPrint.Selection.Length = 0
        tRTF.Rows.Add(TXTextControl.TableAddPosition.After, 1)
        For i As Integer = 0 To vrednosti.Length - 1
            tRTF.Cells.GetItem(rowIndex, i + 1).Text = PretvoriVNiz(vrednosti(i))
        Next
    End Sub

    ''' <summary>
    ''' Removes the spare row left by the last AddData.
    ''' </summary>
    Private Sub FinalizeTable()
        Dim row As TXTextControl.TableRow = tRTF.Rows.GetItem(rowIndex + 1)
        row.Select()
        tRTF.Rows.Remove()
    End Sub

    ''' <summary>
    ''' Dates as dd.MM.yyyy, DBNull and Nothing as an empty text, anything else as it is.
    ''' </summary>
    Private Function PretvoriVNiz(ByVal vrednost As Object) As String
        If vrednost Is Nothing OrElse IsDBNull(vrednost) Then Return ""
        If VarType(vrednost) = VariantType.Date Then Return Format(vrednost, "dd.MM.yyyy")
        Return CStr(vrednost)
    End Function

    Private Sub tbarPobude_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick
        ' Tags from the designer: 1 preview, 2 print, 3 export, 5 find, 6 edit, 8 place and date.
        Select Case CInt(e.Button.Tag)
            Case 1
                txPrint.PrintPreview("Elaborat URE")
            Case 2
                Dim doc As New Printing.PrintDocument()
                doc.DefaultPageSettings.Landscape = True
                doc.DocumentName = "Elaborat URE"
                txPrint.Print(doc)
            Case 3
                Dim dlg As New SaveFileDialog
                dlg.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word 2003 (*.doc)|*.doc|MS Word (*.docx)|*.docx"
                dlg.AddExtension = True
                If dlg.ShowDialog() = DialogResult.OK Then
                    Select Case dlg.FilterIndex
                        Case 1
                            txPrint.Save(dlg.FileName, StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(dlg.FileName, StreamType.MSWord)
                        Case 3
                            txPrint.Save(dlg.FileName, StreamType.WordprocessingML)
                    End Select
                End If
            Case 5
                txPrint.Find()
            Case 6
                If txPrint.EditMode = TXTextControl.EditMode.ReadAndSelect Then txPrint.EditMode = TXTextControl.EditMode.Edit
                For Each tf As TextField In txPrint.TextFields
                    tf.Editable = True
                Next
            Case 8
                Dim frmKrajPrint As New frmKrajPrint
                frmKrajPrint.Kraj = izbraniProjekt("IzpisKraj")
                frmKrajPrint.Datum = izbraniProjekt("IzpisDatum")
                If frmKrajPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
                    izbraniProjekt("IzpisKraj") = frmKrajPrint.Kraj
                    izbraniProjekt("IzpisDatum") = frmKrajPrint.Datum
                    Dim tf As TextField = txPrint.TextFields.GetItem(112)
                    If tf IsNot Nothing Then tf.Text = frmKrajPrint.Kraj
                    tf = txPrint.TextFields.GetItem(113)
                    If tf IsNot Nothing Then tf.Text = frmKrajPrint.Datum
                End If
        End Select
    End Sub

End Class
