''' <summary>
''' Edits one SistemHlajenja record. PodatkiToForm copies its items into text boxes and a three-row
''' grid. The pick buttons write chosen ids back through callbacks, grid edits go to cHla.setData,
''' and shrani validates the fields and saves.
''' </summary>
Public Class cHlaOnlyOld
    ''' <summary>
    ''' cHla must be assigned before Load. PodatkiToForm skips its work when cHla is Nothing, but
    ''' the pick, callback and grid handlers use it without a check.
    ''' </summary>
    Public cHla As SistemHlajenja
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' pLoading starts True and is cleared only at the end of PodatkiToForm. If cHla is Nothing at
    ''' load, it stays True, and cbPrivzete changes are never written back.
    ''' </summary>
    Dim pLoading As Boolean = True
    ''' <summary>
    ''' Each entry becomes the header text in column 0, with entry 0 in row 1 through entry 2 in row
    ''' 3.
    ''' </summary>
    Dim gridHeaders() As String = {"Nazivna hladilna moč [kW]", "EER", "Specifična raba el. energije končnega prenosnika [kWh/kWh]"}

    ''' <summary>
    ''' Setting EditMode applies the new state to the controls at once through setEditMode.
    ''' </summary>
    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal Value As Boolean)
            pEditMode = Value
            setEditMode()
        End Set
    End Property
    ''' <summary>
    ''' Returns False without touching cHla when validation fails. Otherwise it copies only Naziv
    ''' and CasDelovanja, because the other fields were already written by callbacks and grid
    ''' events. Any exception from Shrani is shown in a message box and gives False.
    ''' </summary>
    Public Function shrani() As Boolean
        If PreveriPolja() = False Then
            shrani = False
            Exit Function
        End If
        cHla.Item("Naziv") = txtNaziv.MyText
        cHla.Item("CasDelovanja") = txtCasDelovanja.MyText
        Try
            cHla.Shrani()
            shrani = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            shrani = False
        End Try

    End Function
    ''' <summary>
    ''' Only Naziv is required, and the message shown comes from the text box's own ErrorMessage.
    ''' </summary>
    Public Function PreveriPolja() As Boolean
        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Text boxes are disabled and pick buttons hidden, so outside edit mode the values stay
    ''' readable but cannot be changed.
    ''' </summary>
    Private Sub setEditMode()
        txtCona.Enabled = pEditMode
        pickCona.Visible = pEditMode
        txtNaziv.Enabled = pEditMode
        pickVirEnergije.Visible = pEditMode
        pickHladilniSistem.Visible = pEditMode
        pickVrstaHladilneNaprave.Visible = pEditMode
        pickVrstaRegulacije.Visible = pEditMode
        pickVrstaPrenosnika.Visible = pEditMode
        txtCasDelovanja.Enabled = pEditMode
        cbPrivzete.Enabled = pEditMode
        gridInput.Enabled = pEditMode
    End Sub

    ''' <summary>
    ''' Refreshes column 1 of rows 2 and 3 from the items EerInf and Fcemaux. Row 1 of that column
    ''' is set in txtCasDelovanja_ValueChanged instead.
    ''' </summary>
    Private Sub HideWhenFormulas()
        gridInput(2, 1) = cHla.Item("EerInf")
        gridInput(3, 1) = cHla.Item("Fcemaux")
    End Sub

    Private Sub pridobiMocHlajenja()

    End Sub

    ''' <summary>
    ''' The parent converts the box's location to screen coordinates, and the point moves down by
    ''' the box height. For example, a box at (10, 20) in a parent whose client origin is at screen
    ''' (100, 200), with height 22, gives (110, 242), just under the field.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim pnt As Point
        pnt = txt.Parent.PointToScreen(txt.Location)
        pnt.Offset(0, txt.Height)
        Return pnt
    End Function

    ''' <summary>
    ''' The current zone id is passed only when it is not empty, so an unset zone opens with no
    ''' preselection. No callback is assigned here; the picker receives this control as parControl.
    ''' </summary>
    Private Sub pickCona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim cona As New pickConeMulti()
        cona.PrikaziSamoOgrevane = True
        cona.parControl = Me
        If cHla.Item("idCona") <> "" Then
            cona.IdConaIn = cHla.Item("idCona")
        End If
        cona.Location = IzracunjaPozicijoZaPick(txtCona)
        cona.Width = txtCona.Width
        cona.Show()
    End Sub
    ''' <summary>
    ''' pLoading is set around the copy so the Checked assignment does not trigger write-back in
    ''' cbPrivzete_CheckedChanged. Grid row i, column 2 is read from cHla.getData(i, 2), using the
    ''' same indices as the grid.
    ''' </summary>
    Private Sub PodatkiToForm()
        If Not cHla Is Nothing Then
            pLoading = True
            txtCona.MyText = cHla.Item("NazivCone")
            txtNaziv.MyText = cHla.Item("Naziv")
            txtVirEnergije.MyText = cHla.Item("VirEnergije")
            txtHladilniSistem.MyText = cHla.Item("HladilniSistem")
            txtVrstaHladilneNaprave.MyText = cHla.Item("VrstaNaprave")
            txtVrstaRegulacije.MyText = cHla.Item("VrstaRegulacije")
            txtVrstaPrenosnika.MyText = cHla.Item("VrstaPrenosnika")
            txtCasDelovanja.MyText = cHla.Item("CasDelovanja")
            cbPrivzete.Checked = cHla.Item("privzeteVrednosti")
            For i As Integer = 1 To 3
                gridInput(i, 2) = cHla.getData(i, 2)
            Next

            HideWhenFormulas()
            pLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Data loads first so cbPrivzete holds its loaded value before formatGridCells decides whether
    ''' column 2 is read-only.
    ''' </summary>
    Private Sub cSistemOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PodatkiToForm()
        formatGridCells()
        NapolniVnosneObrazceGrid()
    End Sub

    ''' <summary>
    ''' Column 1 is always styled read-only and column 3 dimmed. Column 2 is read-only only when the
    ''' defaults box is checked.
    ''' </summary>
    Private Sub formatGridCells()
        Dim cr As C1.Win.C1FlexGrid.CellRange
        For i As Int16 = 1 To 3
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles.Item("sRowHeader")

        'first col
        cr = gridInput.GetCellRange(1, 1, 3, 1)
        cr.Style = gridInput.Styles.Item("sReadOnly")

        'third col
        cr = gridInput.GetCellRange(1, 3, 3, 3)
        cr.Style = gridInput.Styles.Item("sDimmed")

        If cbPrivzete.Checked Then
            cr = gridInput.GetCellRange(1, 2, 3, 2)
            cr.Style = gridInput.Styles.Item("sReadOnly")
        End If
        ' Passing -1, -1 leaves no cell selected after formatting.
        gridInput.Select(-1, -1, True)
    End Sub

    Public Sub NapolniVnosneObrazceGrid()
        Dim i As Int16
        For i = 0 To gridHeaders.Count - 1
            gridInput(i + 1, 0) = gridHeaders(i)

        Next
    End Sub

    ''' <summary>
    ''' The row 1, column 2 value is converted with CInt, which rounds half to even: 12.6 becomes
    ''' 13, 12.5 becomes 12. Every edited cell is then passed to setData with its grid row and
    ''' column.
    ''' </summary>
    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        If e.Row = 1 AndAlso e.Col = 2 Then
            gridInput(e.Row, e.Col) = CInt(gridInput(e.Row, e.Col))
        End If
        cHla.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub

    ''' <summary>
    ''' Together with BeforeRowColChange, this keeps editing confined to column 2, and blocks it
    ''' completely while defaults are on.
    ''' </summary>
    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        If e.Col <> 2 Then
            e.Cancel = True
        Else
            If cbPrivzete.Checked Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any cursor move whose new range does not start in column 2 is cancelled.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        Dim cr As C1.Win.C1FlexGrid.CellRange = e.NewRange
        If cr.c1 <> 2 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Changes the shared Normal style, so every cell using it turns grey or black together.
    ''' </summary>
    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            gridInput.Styles.Item("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles.Item("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Each pickTabela follows the same pattern: preselect the current id, name the table, give a
    ''' callback for the chosen Id and naziv, and place the picker under its text box.
    ''' </summary>
    Private Sub pickVirEnergije_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVirEnergije.Click
        Dim vir As New pickTabela
        vir.OznakaIn = cHla.Item("idVirEnergije")
        vir.imeTabele = "HlaVirEnergije"
        vir.RefreshPodatki = AddressOf RefreshVirEnergijeCallBackFn
        vir.Location = IzracunjaPozicijoZaPick(txtVirEnergije)
        vir.Width = txtVirEnergije.Width
        vir.Show()
    End Sub
    ''' <summary>
    ''' Stores the chosen id in cHla and shows the name next to the button.
    ''' </summary>
    Private Sub RefreshVirEnergijeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVirEnergije") = Id
        txtVirEnergije.MyText = naziv
    End Sub

    Private Sub pickHladilniSistem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickHladilniSistem.Click
        Dim h As New pickTabela
        h.OznakaIn = cHla.Item("idHladilniSistem")
        h.imeTabele = "HlaHladilniSistem"
        h.RefreshPodatki = AddressOf RefreshHladilniSistemCallBackFn
        h.Location = IzracunjaPozicijoZaPick(txtHladilniSistem)
        h.Width = txtHladilniSistem.Width
        h.Show()
    End Sub
    Private Sub RefreshHladilniSistemCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idHladilniSistem") = Id
        txtHladilniSistem.MyText = naziv
    End Sub

    Private Sub pickVrstaHladilneNaprave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaHladilneNaprave.Click
        Dim h As New pickTabela
        h.OznakaIn = cHla.Item("idVrstaNaprave")
        h.imeTabele = "HlaVrstaNaprave"
        h.RefreshPodatki = AddressOf RefreshVrstaNapraveCallBackFn
        h.Location = IzracunjaPozicijoZaPick(txtVrstaHladilneNaprave)
        h.Width = txtVrstaHladilneNaprave.Width
        h.Show()
    End Sub
    Private Sub RefreshVrstaNapraveCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVrstaNaprave") = Id
        txtVrstaHladilneNaprave.MyText = naziv
    End Sub

    ''' <summary>
    ''' An idVrstaNaprave of 0 means no device type is chosen yet, so the list is not opened. The
    ''' filter is a fragment starting with AND, built from the id converted to an integer.
    ''' </summary>
    Private Sub pickVrstaRegulacije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaRegulacije.Click
        If cHla.Item("idVrstaNaprave") = 0 Then
            MsgBox("Najprej izberite vrsto hladilne naprave", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim h As New pickTabela

        h.OznakaIn = cHla.Item("idVrstaRegulacije")
        h.imeTabele = "HlaVrstaRegulacije"
        h.filterCriteria = " AND idHlaVrstaNaprave = " & CInt(cHla.Item("idVrstaNaprave"))

        h.RefreshPodatki = AddressOf RefreshVrstaRegulacijeCallBackFn
        h.Location = IzracunjaPozicijoZaPick(txtVrstaRegulacije)
        h.Width = txtVrstaRegulacije.Width
        h.Show()
    End Sub

    ''' <summary>
    ''' PridobiPodatkeRegulacije runs before HideWhenFormulas, so the grid reads EerInf and Fcemaux
    ''' after that call.
    ''' </summary>
    Private Sub RefreshVrstaRegulacijeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVrstaRegulacije") = Id
        txtVrstaRegulacije.MyText = naziv
        cHla.PridobiPodatkeRegulacije()
        HideWhenFormulas()
    End Sub

    Private Sub picklVrstaPrenosnika_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaPrenosnika.Click
        Dim h As New pickTabela
        h.OznakaIn = cHla.Item("idVrstaPrenosnika")
        h.imeTabele = "HlaVrstaPrenosnika"
        h.RefreshPodatki = AddressOf RefreshVrstaPrenosnikaeCallBackFn
        h.Location = IzracunjaPozicijoZaPick(txtVrstaPrenosnika)
        h.Width = txtVrstaPrenosnika.Width
        h.Show()
    End Sub
    ''' <summary>
    ''' Same order as the regulation callback: PridobiPodatkePrenosnika runs first, then column 1 is
    ''' refreshed.
    ''' </summary>
    Private Sub RefreshVrstaPrenosnikaeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVrstaPrenosnika") = Id
        txtVrstaPrenosnika.MyText = naziv
        cHla.PridobiPodatkePrenosnika()
        HideWhenFormulas()
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Changes outside edit mode or while loading are ignored, so setting the loaded value in
        ' PodatkiToForm does not write back or overwrite column 2.
        If pEditMode AndAlso Not pLoading Then
            ' The flag is stored in cHla first, then the grid's column 2 is locked or unlocked to
            ' match.
            cHla.Item("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub
    ''' <summary>
    ''' With ro True, column 2 is locked and overwritten from column 1. With ro False, it is only
    ''' unlocked, and the values copied earlier remain.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange
        'second col
        cr = gridInput.GetCellRange(1, 2, 3, 2)
        If ro Then
            cr.Style = gridInput.Styles.Item("sReadOnly")
        Else
            cr.Style = gridInput.Styles.Normal
        End If
        If ro Then
            NapolniPoProjektu()
        End If
    End Sub
    ''' <summary>
    ''' Copies each row's column 1 into column 2 and into cHla. For example, 12.5 in column 1, row 1
    ''' becomes 12.5 in column 2 and in setData(1, 2). Because setData is called directly, the CInt
    ''' rounding in AfterEdit does not apply.
    ''' </summary>
    Private Sub NapolniPoProjektu()
        For i As Integer = 1 To 3
            gridInput(i, 2) = gridInput(i, 1)
            cHla.setData(i, 2, gridInput(i, 2))
        Next
    End Sub

    ''' <summary>
    ''' Empty text is skipped. Otherwise CDbl parses the text, raising an exception on non-numeric
    ''' input, and row 1, column 1 is refreshed from MocHlajenja.
    ''' </summary>
    Private Sub txtCasDelovanja_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtCasDelovanja.ValueChanged
        If Not String.IsNullOrEmpty(txtCasDelovanja.MyText) Then
            cHla.Item("CasDelovanja") = CDbl(txtCasDelovanja.MyText)
            gridInput(1, 1) = cHla.MocHlajenja()
        End If
    End Sub
End Class
