' Turns the form's panel and window inputs into single-line XML in txtResult and reads panel XML
' back into the form. The panel handler fills a DorvinoPanel from the text boxes and the layer
' grid, then serializes it with XmlSerializer. The reading handler parses txtResult as a
' DorvinoPanel and refills the same controls, so txtResult is the buffer the two share. Other
' handlers clear the grid, insert an empty layer row, serialize a DorvinoOkno, and switch bold
' between two labels.
Imports C1.Win.C1FlexGrid
Imports System.IO

Public Class ManageDorvinoPanel

    Private Sub ManageDorvinoPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim xmlSer As System.Xml.Serialization.XmlSerializer
        Dim sw As System.IO.StringWriter
        Dim xmlWriter As System.Xml.XmlWriter
        Dim xmlWSettings As System.Xml.XmlWriterSettings

        Dim panel As New BravoLor.DorvinoPanel
        ' Init is called before the assignments below, so any value it gives these fields is
        ' replaced.
        panel.Init() 'nastavi konsistentno
        panel.debelina = Me.txtDebelina.MyText
        panel.prezracevana = Me.cbPrezrac.Checked
        panel.tip = CInt(txtTip.MyText)
        ' Text "5;10" gives two strings, and empty text gives one empty string.
        panel.debeline = Me.txtDebeline.MyText.Split(";")

        ' Grid row 0 is skipped. Only rows with a value in column 0 become layers, and CInt/CDbl
        ' throw on a non-numeric cell, so no XML is written then.
        For i = 1 To (gridSloji.Rows.Count - 1)
            If IsNothing(gridSloji(i, 0)) = False Then
                panel.sloji.Add(New BravoLor.DorvinoPanelSloj(CInt(gridSloji(i, 0)), CInt(gridSloji(i, 1)), CInt(gridSloji(i, 2)), CDbl(gridSloji(i, 3)), CInt(gridSloji(i, 4))))
            End If
        Next

        xmlWSettings = New System.Xml.XmlWriterSettings()
        ' No indentation and no newline handling keep the whole XML on one line in txtResult.
        xmlWSettings.Indent = False 'po želji
        xmlWSettings.NewLineHandling = Xml.NewLineHandling.None

        sw = New StringWriter

        xmlWriter = System.Xml.XmlWriter.Create(sw, xmlWSettings)

        xmlSer = New System.Xml.Serialization.XmlSerializer(GetType(BravoLor.DorvinoPanel))
        xmlSer.Serialize(xmlWriter, panel)
        Me.txtResult.Text = sw.ToString

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim xmlSer As System.Xml.Serialization.XmlSerializer

        Dim sr As StringReader
        sr = New StringReader(Me.txtResult.Text)

        xmlSer = New System.Xml.Serialization.XmlSerializer(GetType(BravoLor.DorvinoPanel))
        ' Deserialize throws InvalidOperationException when the text is not DorvinoPanel XML.
        Dim obj As BravoLor.DorvinoPanel = DirectCast(xmlSer.Deserialize(sr), BravoLor.DorvinoPanel)

        Me.txtDebelina.MyText = obj.debelina

        Me.cbPrezrac.Checked = obj.prezracevana

        Me.txtTip.MyText = obj.tip

        Me.txtDebeline.MyText = String.Join(";", obj.debeline)

        ' Old grid contents are cleared first, so rows past the loaded layer count keep no stale
        ' values.
        For i = 1 To (gridSloji.Rows.Count - 1)
            Me.gridSloji.Rows(i).Clear(ClearFlags.Content)
        Next

        ' Layer i goes to grid row i + 1, so the grid needs at least sloji.Count + 1 rows.
        For i = 0 To obj.sloji.Count - 1
            Me.gridSloji.Item(i + 1, 0) = obj.sloji.Item(i).idVrstaMat
            Me.gridSloji.Item(i + 1, 1) = obj.sloji.Item(i).idSkupinaMat
            Me.gridSloji.Item(i + 1, 2) = obj.sloji.Item(i).idMaterial
            Me.gridSloji.Item(i + 1, 3) = obj.sloji.Item(i).debelina
            Me.gridSloji.Item(i + 1, 4) = obj.sloji.Item(i).tip
        Next

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        For i = 1 To (gridSloji.Rows.Count - 1)
            Me.gridSloji.Rows(i).Clear(ClearFlags.Content)
        Next
    End Sub

    Private Sub btnInsertEmpty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertEmpty.Click

        ' Inserts a blank row at the current row by shifting the filled rows below it down into
        ' the first empty row.
        Dim r As Integer = Me.gridSloji.Row
        Dim lastRow As Integer = 0
        Dim i, j As Integer

        ' The search starts at row 0. If no row has an empty column 0, or row 0 itself is empty,
        ' lastRow stays 0 and nothing moves.
        For i = 0 To (gridSloji.Rows.Count - 1)
            If Me.gridSloji.Rows(i).Item(0) Is Nothing Then
                lastRow = i
                Exit For
            End If
        Next
        If lastRow = 0 Then Exit Sub

        ' Copying runs from the bottom up so no row is overwritten before it is copied. Example: r
        ' = 2 and first empty row 5 copies rows 4→5, 3→4, 2→3, then row 2 is cleared.
        For i = lastRow - 1 To r Step -1
            For j = 0 To (gridSloji.Cols.Count - 1)
                Me.gridSloji.Rows(i + 1).Item(j) = Me.gridSloji.Rows(i).Item(j)
            Next
        Next

        For j = 0 To (gridSloji.Cols.Count - 1)
            Me.gridSloji.Rows(r).Item(j) = Nothing
        Next
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim xmlSer As System.Xml.Serialization.XmlSerializer
        Dim sw As System.IO.StringWriter
        Dim xmlWriter As System.Xml.XmlWriter
        Dim xmlWSettings As System.Xml.XmlWriterSettings

        ' Uses the same serializer settings as the panel. Button2 reads only DorvinoPanel XML, so
        ' this output cannot be loaded back there.
        Dim ok As New BravoLor.DorvinoOkno
        ok.idVrstePanela = CInt(txtidVrstePanela.MyText)
        ok.idDimenzija = CInt(txtidDimenzija.MyText)
        ok.idPropustnost = CInt(txtidPropustnost.MyText)
        ok.visina = CDbl(txtVisina.MyText)
        ok.sirina = CDbl(txtSirina.MyText)


        xmlWSettings = New System.Xml.XmlWriterSettings()
        xmlWSettings.Indent = False 'po želji
        xmlWSettings.NewLineHandling = Xml.NewLineHandling.None

        sw = New StringWriter

        xmlWriter = System.Xml.XmlWriter.Create(sw, xmlWSettings)

        xmlSer = New System.Xml.Serialization.XmlSerializer(GetType(BravoLor.DorvinoOkno))
        xmlSer.Serialize(xmlWriter, ok)
        Me.txtResult.Text = sw.ToString

    End Sub


    ''' <summary>
    ''' Both new fonts are built from Label9's font, so the two labels share its family and size and
    ''' only the bold style moves between them.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Label9.Font = New Font(Label9.Font, System.Drawing.FontStyle.Bold)
        Label10.Font = New Font(Label9.Font, System.Drawing.FontStyle.Regular)
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Label10.Font = New Font(Label9.Font, System.Drawing.FontStyle.Bold)
        Label9.Font = New Font(Label9.Font, System.Drawing.FontStyle.Regular)
    End Sub

End Class
