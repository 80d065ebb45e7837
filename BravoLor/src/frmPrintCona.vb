''' <summary>
''' Fills a TX Text Control report template with a zone's heating and cooling analysis and lets the
''' user preview, print, export, search or edit it. On load the form reads the template from the
''' print folder under the application directory. It then writes the header fields from
''' izbraniProjekt and izbranaCona, and the body fields and two tables from parentC's two
''' AnalizaCona objects, so parentC must be assigned before the form loads. The toolbar handler
''' dispatches on button tags, and AddData and FinalizeTable share tRTF and rowIndex to grow and
''' trim a table.
''' </summary>
Public Class frmPrintCona
    Inherits System.Windows.Forms.Form
    Public parentC As cAnalizaCona
    Dim tRTF As TXTextControl.Table
    Dim rowIndex As Int16 = 0
    Dim pPravilnik As PravilnikEnum = PravilnikEnum.Pravilnik2010

    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txPrint.Load(My.Application.Info.DirectoryPath & "\print\IzpisCona.rs", TXTextControl.StreamType.InternalFormat)
        PolniPoljaNaRTF()
    End Sub
    Private Sub PolniPoljaNaRTF()

        Dim conaO As AnalizaCona
        conaO = parentC.tAnalizaCona
        Dim conaP As AnalizaCona
        conaP = parentC.tAnalizaConaP

        ' Header fields are matched by ID: 1 receives the building name and 2 receives the zone
        ' name.
        For Each tf As TXTextControl.TextField In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields
            Select Case tf.ID
                Case 1
                    tf.Text = izbraniProjekt.Item("Stavba")
                Case 2
                    tf.Text = izbranaCona.Item("Cona")
            End Select
        Next
        ' Body fields are matched by ID. Fields 2–4 and 10–12 come from conaO and fields 6–8 and
        ' 14 from conaP, while 15 and 16 divide conaP energy by conaO's volume and area. For
        ' example, MocOgrevanja 5000 with Volumen 400 gives "12.5 W/m³".
        For Each tf As TXTextControl.TextField In txPrint.TextFields
            Select Case tf.ID
                Case 1
                    tf.Text = String.Format("{0:#0 m²}", conaO.Povrsina)
                Case 5
                    ' The thermal bridge increase is added to the overall U value before
                    ' formatting to three decimals.
                    tf.Text = String.Format("{0:#0.000 W/m²K}", conaO.splosniU + conaO.PovecanjeToplotniMost)
                Case 9
                    tf.Text = String.Format("{0:#0.00 mˉ¹}", conaO.fo)

                Case 2
                    tf.Text = String.Format("{0:#0 W}", conaO.MocOgrevanja)
                Case 3
                    tf.Text = String.Format("{0:#0.0 W/m³}", conaO.MocOgrevanja / conaO.Volumen)
                Case 4
                    tf.Text = String.Format("{0:#0.0 W/m²}", conaO.MocOgrevanja / conaO.PovrsinaOrig)
                Case 6
                    tf.Text = String.Format("{0:#0 W}", conaP.MocHlajenja)
                Case 7
                    tf.Text = String.Format("{0:#0.0 W/m³}", conaP.MocHlajenja / conaP.Volumen)
                Case 8
                    tf.Text = String.Format("{0:#0.0 W/m²}", conaP.MocHlajenja / conaP.PovrsinaOrig)


                Case 10
                    tf.Text = String.Format("{0:#0 kWh/a}", conaO.RabaEnergije)
                Case 11
                    tf.Text = String.Format("{0:#0.0 kWh/m³a}", conaO.RabaEnergije / conaO.Volumen)
                Case 12
                    tf.Text = String.Format("{0:#0.0 kWh/m²a}", conaO.RabaEnergije / conaO.PovrsinaOrig)

                Case 14
                    tf.Text = String.Format("{0:#0 kWh/a}", conaP.RabaEnergije)
                Case 15
                    tf.Text = String.Format("{0:#0.0 kWh/m³a}", conaP.RabaEnergije / conaO.Volumen)
                Case 16
                    tf.Text = String.Format("{0:#0.0 kWh/m²a}", conaP.RabaEnergije / conaO.PovrsinaOrig)

                Case 13
                    tf.Text = String.Format("{0:#0.0 W/K}", conaO.TransmisijskeIzgube)
                Case 17
                    tf.Text = String.Format("{0:#0.0 W/K}", conaO.Hv)

            End Select
        Next
        ' Table 101 takes conaO rows 0–3 into table rows 2–5, shifting each data column j to table
        ' column j+1 and skipping data column 0. For example, conaO.Rows(2).Item(3) lands in cell
        ' (4,4).
        tRTF = txPrint.Tables.GetItem(101)
        Dim i As Int16 = 0
        Dim j, k As Int16
        For i = 0 To 3
            For j = 1 To conaO.Columns.Count - 1
                tRTF.Cells.GetItem(i + 2, j + 1).Text = String.Format("{0:#0}", conaO.Rows(i).Item(j))
            Next
        Next
        ' Data row 4 goes to table row 6 with two decimals, and data row 5 goes to table row 7 as
        ' a whole number.
        For j = 1 To conaO.Columns.Count - 1

            tRTF.Cells.GetItem(6, j + 1).Text = String.Format("{0:#0.00}", conaO.Rows(4).Item(j))
            tRTF.Cells.GetItem(7, j + 1).Text = String.Format("{0:#0}", conaO.Rows(5).Item(j))
        Next


        ' Table 102 uses the same cell layout for conaP.
        tRTF = txPrint.Tables.GetItem(102)
        For k = 0 To 3
            For l As Int16 = 1 To conaP.Columns.Count - 1
                tRTF.Cells.GetItem(k + 2, l + 1).Text = String.Format("{0:#0}", conaP.Rows(k).Item(l))
            Next
        Next
        For l As Int16 = 1 To conaP.Columns.Count - 1

            tRTF.Cells.GetItem(6, l + 1).Text = String.Format("{0:#0.00}", conaP.Rows(4).Item(l))
            tRTF.Cells.GetItem(7, l + 1).Text = String.Format("{0:#0}", conaP.Rows(5).Item(l))
        Next

    End Sub
    Private Sub EditMode()

        ' Switches the control from edit mode 3 to mode 1 before every header and body field is
        ' made editable.
        If txPrint.EditMode = CType(3, TXTextControl.EditMode) Then
            txPrint.EditMode = 1
        End If
        For Each tf As TXTextControl.TextField In txPrint.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header).TextFields
            tf.Editable = True
        Next
        For Each tf As TXTextControl.TextField In txPrint.TextFields
            tf.Editable = True
        Next
    End Sub

    Private Sub tbarPobude_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbarPobude.ButtonClick

        ' Tag 1 previews, 2 prints, 3 exports, 5 opens Find and 6 enables editing. Any other tag
        ' does nothing.
        Select Case CInt(e.Button.Tag)
            Case 1
                txPrint.PrintPreview("Porocilo analiza cone")
            Case 2
                txPrint.Print("Porocilo analiza cone")

            Case 3
                Dim fAdobePDF As New SaveFileDialog
                fAdobePDF.Filter = "Acrobat pdf (*.pdf)|*.pdf|MS Word (*.doc)|*.doc"
                fAdobePDF.AddExtension = True
                If fAdobePDF.ShowDialog() = DialogResult.OK Then
                    ' FilterIndex is 1-based in the order of the Filter string, so 1 saves as PDF
                    ' and 2 saves as Word.
                    Select Case fAdobePDF.FilterIndex
                        Case 1
                            txPrint.Save(fAdobePDF.FileName, TXTextControl.StreamType.AdobePDF)
                        Case 2
                            txPrint.Save(fAdobePDF.FileName, TXTextControl.StreamType.MSWord)
                    End Select
                End If
            Case 5
                txPrint.Find()

            Case 6
                EditMode()
        End Select

    End Sub
    ''' <summary>
    ''' Places the caret just before row rowIndex and adds a row after it, then fills row rowIndex.
    ''' The first call fills row 1 and adds row 2, and the second fills row 2 and adds row 3, so one
    ''' empty row always trails the filled ones.
    ''' </summary>
    Private Sub AddData(ByVal col1 As String, ByVal col2 As String, ByVal col3 As String, ByVal col4 As String)
        rowIndex += 1
        txPrint.Selection.Start = tRTF.Cells.GetItem(rowIndex, 1).Start - 1
        txPrint.Selection.Length = 0
        tRTF.Rows.Add(TXTextControl.TableAddPosition.AfterRow, 1)

        tRTF.Cells.GetItem(rowIndex, 1).Text = col1
        tRTF.Cells.GetItem(rowIndex, 2).Text = col2
        tRTF.Cells.GetItem(rowIndex, 3).Text = col3
        tRTF.Cells.GetItem(rowIndex, 4).Text = col4

    End Sub
    Private Sub FinalizeTable()
        ' Selects the trailing empty row at rowIndex+1 so that the parameterless Remove deletes
        ' it, which leaves only filled rows.
        Dim row3 As TXTextControl.TableRow = tRTF.Rows.GetItem(rowIndex + 1)
        row3.Select()
        tRTF.Rows.Remove()

    End Sub
End Class
