''' <summary>
''' Edits one cooling-system record held in cHla, using text boxes, pick popups and a four-column
''' grid. PodatkiToForm copies the record into the controls. Each pickTabela popup returns its
''' choice through a callback that writes the id into cHla, updates the text box and usually calls
''' HideWhenFormulas and PolniParametre to re-lay out panels and refresh computed values. In the
''' grid, column 1 holds computed values and column 2 the values used. While cbPrivzete is checked,
''' column 2 is copied from column 1. shrani validates the form and saves the record.
''' </summary>
Public Class cHlaOnly
    ''' <summary>
    ''' Must be assigned before Load runs, because the load steps read it directly; PodatkiToForm
    ''' alone returns early when it is Nothing.
    ''' </summary>
    Public cHla As SistemHlajenja
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Starts True, so cbPrivzete_CheckedChanged ignores changes until PodatkiToForm has finished
    ''' the first fill.
    ''' </summary>
    Private pLoading As Boolean = True
    ''' <summary>
    ''' Entry i becomes the header of grid row i+1, so the seven entries fill rows 1 to 7. Entries 3
    ''' and 4 (rows 4 and 5) carry the &lt;#&gt; placeholder that CalcGridHeaders replaces.
    ''' </summary>
    Private gridHeaders() As String = New String() {"Nazivna hladilna moč [kW]", "EER", "Specifična raba el. energije končnega prenosnika [kWh/kWh]", "Tlačni padec na prim. krogu -<#> [kPa]", "Tlačni padec na sek. krogu -<#> [kPa]", "Potrebna hidravlična moč na prim. krogu [W]", "Potrebna hidravlična moč na sek. krogu [W]"}
    ''' <summary>
    ''' Row 4 or 5, recorded by gridInput_MouseDown so that mnuVeliki_Click knows which pressure
    ''' drop the chosen menu item applies to; 0 means no row was chosen.
    ''' </summary>
    Private selTlakLine As Integer = 0
    ''' <summary>
    ''' Maps a panel's control name to its target Y position. initPanelPos fills it,
    ''' HideWhenFormulas lowers the values and then looks each key up in Me.Controls, so each key
    ''' must match a direct child's name.
    ''' </summary>
    Private cht As New Hashtable

    Public Property EditMode() As Boolean
        Get
            Return Me.pEditMode
        End Get
        Set(ByVal value As Boolean)
            Me.pEditMode = value
            ' Setting the property applies it to the controls at once, not at the next load.
            setEditMode()
        End Set
    End Property
    ''' <summary>
    ''' Returns False, without saving, if validation fails or Shrani throws (the message is shown).
    ''' Only the name, operating time and silencer choice are copied here; the pick callbacks and
    ''' grid edits write their values into cHla as they happen.
    ''' </summary>
    Public Function shrani() As Boolean
        If PreveriPolja() = False Then Return False
        cHla("Naziv") = txtNaziv.MyText
        cHla("CasDelovanja") = txtCasDelovanja.MyText
        ' rbGlusnikNe is never read, so the stored Boolean comes from rbGlusnikDa alone.
        cHla("dodGlusnik") = rbGlusnikDa.Checked
        Try
            cHla.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function
    Public Function PreveriPolja() As Boolean
        ' Only the name is checked; every other field may be left empty.
        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' In read-only mode, text boxes are disabled and pick buttons hidden rather than disabled, so
    ''' no popup can be opened.
    ''' </summary>
    Private Sub setEditMode()
        txtCona.Enabled = pEditMode
        pickCona.Visible = pEditMode

        txtNaziv.Enabled = pEditMode

        pickVirEnergije.Visible = pEditMode
        txtVirEnergije.Enabled = pEditMode

        pickHladilniSistem.Visible = pEditMode
        txtHladilniSistem.Enabled = pEditMode

        pickVrstaHladilneNaprave.Visible = pEditMode
        txtVrstaHladilneNaprave.Enabled = pEditMode

        pickVrstaKomp.Visible = pEditMode
        txtVrstaKomp.Enabled = pEditMode
        pickHladivo.Visible = pEditMode
        txtHladivo.Enabled = pEditMode

        pickVrstaRegulacije.Visible = pEditMode
        txtVrstaRegulacije.Enabled = pEditMode

        pickKondenzator.Visible = pEditMode
        txtKondenzator.Enabled = pEditMode
        pickPretok.Visible = pEditMode
        txtPretok.Enabled = pEditMode

        pickVrstaPrenosnika.Visible = pEditMode
        txtVrstaPrenosnika.Enabled = pEditMode

        txtCasDelovanja.Enabled = pEditMode

        cbPrivzete.Enabled = pEditMode
        rbGlusnikDa.Enabled = pEditMode
        rbGlusnikNe.Enabled = pEditMode
        If pEditMode Then
            ' The pick icon in the header cells of rows 4 and 5 marks them as the cells that open
            ' the pressure-drop menu in gridInput_MouseDown.
            gridInput.SetCellImage(4, 0, My.Resources.pick)
            gridInput.SetCellImage(5, 0, My.Resources.pick)
        Else
            gridInput.SetCellImage(4, 0, Nothing)
            gridInput.SetCellImage(5, 0, Nothing)
        End If

        ' Changing Enabled raises gridInput_EnabledChanged, which greys the grid text.
        gridInput.Enabled = pEditMode
    End Sub
    ''' <summary>
    ''' Positions are recomputed from scratch each time, then every hidden panel's height is
    ''' subtracted from the panels below it. Example: for idHladilniSistem 1 with top T and both
    ''' panel heights H, pnlVrstaReg moves from T+H to T, and pnlPrenosnik moves from T+3H to T+H.
    ''' </summary>
    Private Sub HideWhenFormulas()
        ' Must come first; without the reset, repeated calls would keep subtracting and push the
        ' panels ever higher.
        initPanelPos()

        If cHla.Item("idHladilniSistem") > 1 Then
            pnlVrstaKomp.Visible = True
            ' Rows 4 to 7 (pressure drops and hydraulic powers) appear only for systems with an id
            ' above 1.
            gridInput.Rows(4).Visible = True
            gridInput.Rows(5).Visible = True
            gridInput.Rows(6).Visible = True
            gridInput.Rows(7).Visible = True
        Else
            pnlVrstaKomp.Visible = False
            cht("pnlVrstaReg") -= pnlVrstaKomp.Height
            cht("pnlKondenzator") -= pnlVrstaKomp.Height
            cht("pnlPrenosnik") -= pnlVrstaKomp.Height
            gridInput.Rows(4).Visible = False
            gridInput.Rows(5).Visible = False
            gridInput.Rows(6).Visible = False
            gridInput.Rows(7).Visible = False
        End If

        ' pnlPretok follows pnlKondenzator's visibility but has no entry in cht, so it is never
        ' moved.
        If cHla.Item("idHladilniSistem") > 1 AndAlso cHla.Item("idVrstaNaprave") = 3 Then
            pnlKondenzator.Visible = True
            pnlPretok.Visible = True
        Else
            pnlKondenzator.Visible = False
            pnlPretok.Visible = False
            cht("pnlPrenosnik") -= pnlKondenzator.Height
        End If

        Dim de As DictionaryEntry
        Dim pnl As Panel
        Dim e As System.Collections.IDictionaryEnumerator = cht.GetEnumerator()

        ' Applies the computed Y to each panel and keeps its X.
        While e.MoveNext()
            de = e.Current
            pnl = Me.Controls.Item(de.Key)
            pnl.Location = New Point(pnl.Location.X, de.Value)
        End While

    End Sub
    ''' <summary>
    ''' cHla recomputes its parameters first, so PolniInfoVrednosti shows fresh values. With
    ''' defaults on, column 1 is then copied into column 2 from row 1 (row 1 only while HladilnaMoc
    ''' is 0).
    ''' </summary>
    Private Sub PolniParametre()
        cHla.PridobiParametre()
        PolniInfoVrednosti()
        If cbPrivzete.Checked Then
            NapolniPoProjektu(1)
        End If
    End Sub
    ''' <summary>
    ''' Fills column 1: rows 2 to 5 come from cHla, and rows 6 and 7 are computed below.
    ''' </summary>
    Private Sub PolniInfoVrednosti()
        gridInput.Item(2, 1) = cHla("EerInf")
        gridInput.Item(3, 1) = cHla("Fcemaux")
        gridInput.Item(4, 1) = cHla("tpPrimInfo")
        gridInput.Item(5, 1) = cHla("tpSekInfo")

        ' With defaults on, the two pressure drops are copied into column 2 and back into cHla
        ' straight away, so the power rows below are computed with the copied values.
        If cbPrivzete.Checked Then
            For i As Integer = 4 To 5
                gridInput.Item(i, 2) = gridInput.Item(i, 1)
                cHla.setData(i, 2, gridInput.Item(i, 2))
            Next
        End If

        Dim q As Double

        ' The 3600 factors cancel, so row 6 is 1000 × tpPrim × HladilnaMoc / 25200. Example:
        ' HladilnaMoc 70 and tpPrim 30 give q = 10 and CInt(83.33) = 83.
        q = 3600 * cHla.Item("HladilnaMoc") / 25200
        gridInput.Item(6, 1) = CInt(1000 * cHla.Item("tpPrim") * q / 3600)
        ' The same formula with a divisor of 8400 gives three times the primary result for an
        ' equal pressure drop. CInt rounds to the nearest integer, with halves going to the even
        ' number.
        q = 3600 * cHla.Item("HladilnaMoc") / 8400.0
        gridInput.Item(7, 1) = CInt(1000 * cHla.Item("tpSek") * q / 3600)
    End Sub
    ''' <summary>
    ''' Default Y positions of the stacked panels, one panel height apart below pnlVrstaKomp (which
    ''' never moves), matching the designer layout at any scale of the form.
    ''' </summary>
    Private Sub initPanelPos()
        cht("pnlVrstaKomp") = pnlVrstaKomp.Top
        cht("pnlVrstaReg") = pnlVrstaKomp.Top + pnlVrstaKomp.Height
        cht("pnlKondenzator") = pnlVrstaKomp.Top + 2 * pnlVrstaKomp.Height
        cht("pnlPrenosnik") = pnlVrstaKomp.Top + 3 * pnlVrstaKomp.Height
    End Sub
    Private Sub pridobiMocHlajenja()

    End Sub
    ''' <summary>
    ''' Converts the text box location from its parent's client coordinates to screen coordinates,
    ''' then moves it down by the box height, so the popup opens directly under the box.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function
    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        ' Unlike the pickTabela pickers, this one is given the control itself through parControl
        ' instead of a RefreshPodatki callback.
        Dim pick As New pickConeMulti
        pick.PrikaziSamoOgrevane = True
        pick.parControl = Me
        ' An empty idCona leaves the picker with nothing preselected.
        If cHla.Item("idCona") <> "" Then pick.IdConaIn = cHla.Item("idCona")

        pick.Location = IzracunjaPozicijoZaPick(txtCona)
        pick.Width = txtCona.Width
        pick.Show()
    End Sub
   
    Private Sub PodatkiToForm()
        If cHla Is Nothing Then
            Return
        End If

        ' Raised so that setting cbPrivzete.Checked below is not written back into cHla or
        ' restyled.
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
        txtVrstaKomp.MyText = cHla.Item("VrstaKomp")
        txtHladivo.MyText = cHla.Item("Hladivo")
        txtKondenzator.MyText = cHla.Item("HlaKond")
        txtPretok.MyText = cHla.Item("Pretok")
        ' Exactly one of the two radio buttons ends up checked, chosen by the stored Boolean.
        If cHla.Item("dodGlusnik") Then
            rbGlusnikDa.Checked = True
        Else
            rbGlusnikNe.Checked = True
        End If


        ' Only column 2 is loaded from the record; column 1 is filled later by PolniInfoVrednosti.
        For i As Integer = 1 To 7
            gridInput.Item(i, 2) = cHla.getData(i, 2)
        Next
        ' Runs while pLoading is still True, so panel layout matches the loaded system and device
        ' ids before any user event is handled.
        HideWhenFormulas()
        pLoading = False
    End Sub
    Private Sub cSistemOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must precede PodatkiToForm because it resets cht. formatGridCells must follow
        ' PodatkiToForm because it reads the loaded cbPrivzete state.
        initPanelPos()
        PodatkiToForm()
        formatGridCells()
        NapolniVnosneObrazceGrid()
        PolniInfoVrednosti()
    End Sub

    ''' <summary>
    ''' Column 1 is read-only and column 3 dimmed. Column 2 rows 2 to 7 are shown read-only only
    ''' while defaults are on; row 1 of column 2 always stays editable, matching
    ''' gridInput_BeforeEdit.
    ''' </summary>
    Private Sub formatGridCells()
        Dim r As C1.Win.C1FlexGrid.CellRange

        For i As Int16 = 1 To 7
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")

        r = gridInput.GetCellRange(1, 1, 7, 1)
        r.Style = gridInput.Styles("sReadOnly")
        r = gridInput.GetCellRange(1, 3, 7, 3)
        r.Style = gridInput.Styles("sDimmed")
        If cbPrivzete.Checked Then
            r = gridInput.GetCellRange(2, 2, 7, 2)
            r.Style = gridInput.Styles("sReadOnly")
        End If
        ' Keeps the pick icons of rows 4 and 5 at the right edge of their header cells.
        gridInput.GetCellStyleDisplay(4, 0).ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.RightCenter
        gridInput.GetCellStyleDisplay(5, 0).ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.RightCenter
        ' Clears the selection so that no cell starts highlighted.
        gridInput.Select(-1, -1, True)
        
    End Sub

    ''' <summary>
    ''' i is the gridHeaders index, one less than the grid row. Index 3 (row 4) receives tpPrimNaziv
    ''' and index 4 (row 5) receives tpSekNaziv in place of &lt;#&gt;.
    ''' </summary>
    Private Function CalcGridHeaders(ByVal i As Integer) As String
        If i = 3 Then
            Return gridHeaders(i).Replace("<#>", cHla.Item("tpPrimNaziv"))
        ElseIf i = 4 Then
            Return gridHeaders(i).Replace("<#>", cHla.Item("tpSekNaziv"))
        Else
            Return gridHeaders(i)
        End If
    End Function
    Public Sub NapolniVnosneObrazceGrid()
        ' gridHeaders.Count is 7, so this writes the headers of rows 1 to 7.
        For i As Int16 = 0 To gridHeaders.Count - 1
            gridInput(i + 1, 0) = CalcGridHeaders(i)
        Next
        
    End Sub
    ''' <summary>
    ''' Row 1 of column 2 is stored as an integer: CInt turns 12.6 into 13 and 12.5 into 12. Every
    ''' edit is written to cHla. Edits to rows 1, 4 or 5 also refresh column 1.
    ''' </summary>
    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        If e.Row = 1 Then
            If e.Col = 2 Then
                gridInput(e.Row, e.Col) = CInt(gridInput(e.Row, e.Col))
            End If
        End If

        cHla.setData(e.Row, e.Col, gridInput(e.Row, e.Col))

        If e.Row = 1 OrElse e.Row = 4 OrElse e.Row = 5 Then
            If e.Col = 2 Then
                PolniInfoVrednosti()
                If cbPrivzete.Checked Then
                    ' Starting at row 2 keeps the row 1 value the user just typed from being
                    ' overwritten by column 1.
                    NapolniPoProjektu(2)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only column 2 can be edited. Row 1 can always be edited, and the other rows only while
    ''' defaults are off.
    ''' </summary>
    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        If e.Col <> 2 Then
            e.Cancel = True
        ElseIf e.Row <> 1 Then
            If cbPrivzete.Checked Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rejects moving to any cell outside column 2, except in rows 4 and 5. Those rows stay fully
    ''' reachable so their header cells can be used for the pressure-drop menu.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        If e.NewRange.c1 <> 2 Then
            If e.NewRange.r1 <> 4 Then
                If e.NewRange.r1 <> 5 Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' Changes the shared Normal style, so it recolours every cell that uses it.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If

    End Sub
    ''' <summary>
    ''' Each pickTabela is set up the same way: OznakaIn preselects the current id, imeTabele names
    ''' the table, and RefreshPodatki receives the chosen id and name.
    ''' </summary>
    Private Sub pickVirEnergije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVirEnergije.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idVirEnergije")
        pick.imeTabele = "HlaVirEnergije"
        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVirEnergijeCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtVirEnergije)
        pick.Width = txtVirEnergije.Width
        pick.Show()
    End Sub

    ''' <summary>
    ''' Only the id and text change here; no parameters are recomputed for this choice.
    ''' </summary>
    Private Sub RefreshVirEnergijeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVirEnergije") = Id
        txtVirEnergije.MyText = naziv
    End Sub

    Private Sub pickHladilniSistem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickHladilniSistem.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idHladilniSistem")
        pick.imeTabele = "HlaHladilniSistem"
        ' When TipVnosa is positive, only the ids listed in FilterV1 are offered; the list is
        ' inserted into the fragment as it stands.
        If cHla.Item("TipVnosa") > 0 Then
            pick.filterCriteria = String.Format(" AND id IN ({0})", cHla.Item("FilterV1"))
        End If

        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshHladilniSistemCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtHladilniSistem)
        pick.Width = txtHladilniSistem.Width
        pick.Show()
    End Sub
    ''' <summary>
    ''' Relayout comes before PolniParametre, so rows 4 to 7 are visible or hidden before their
    ''' values are refreshed.
    ''' </summary>
    Private Sub RefreshHladilniSistemCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idHladilniSistem") = Id
        txtHladilniSistem.MyText = naziv
        HideWhenFormulas()
        PolniParametre()
    End Sub
    Private Sub pickVrstaHladilneNaprave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaHladilneNaprave.Click
        ' A system must be chosen first. System 1 offers devices 1 and 2; every other system
        ' offers 3 and 4.
        If cHla.Item("idHladilniSistem") = 0 Then
            MsgBox("Najprej izberite hladilni sistem", MsgBoxStyle.Exclamation, "Opozorilo")
            Return
        End If

        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idVrstaNaprave")
        pick.imeTabele = "HlaVrstaNaprave"

        If cHla.Item("idHladilniSistem") = 1 Then
            pick.filterCriteria = "and Id in (1,2)"
        Else
            pick.filterCriteria = "and Id in (3,4)"
        End If


        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaNapraveCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtVrstaHladilneNaprave)
        pick.Width = txtVrstaHladilneNaprave.Width
        pick.Show()
    End Sub
    Private Sub RefreshVrstaNapraveCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Any choice that depends on the device type is reset to id 0 with blank text when the
        ' device type really changes. Picking the same device again keeps them.
        If cHla.Item("idVrstaNaprave") <> Id Then
            cHla.Item("idVrstaKomp") = 0
            txtVrstaKomp.MyText = ""

            cHla.Item("idHladivo") = 0
            txtHladivo.MyText = ""

            cHla.Item("idVrstaRegulacije") = 0
            txtVrstaRegulacije.MyText = ""

            cHla.Item("idPretok") = 0
            txtPretok.MyText = ""

            cHla.Item("idHlaKond") = 0
            txtKondenzator.MyText = ""

            cHla.Item("idVrstaPrenosnika") = 0
            txtVrstaPrenosnika.MyText = ""
        End If
        
        cHla.Item("idVrstaNaprave") = Id
        txtVrstaHladilneNaprave.MyText = naziv
        
        HideWhenFormulas()
        PolniParametre()
    End Sub
    ''' <summary>
    ''' Requires a device and, for device ids of 3 and above, a compressor. The list is filtered by
    ''' device and then narrowed by compressor. Example: device 3 with compressor 2 offers ids 5, 6
    ''' and 8. Compressor ids without a case add no id limit.
    ''' </summary>
    Private Sub pickVrstaRegulacije_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaRegulacije.Click
        If cHla.Item("idVrstaNaprave") = 0 Then
            MsgBox("Najprej izberite vrsto hladilne naprave", MsgBoxStyle.Exclamation, "Opozorilo")
            Return
        End If

        If cHla.Item("idVrstaNaprave") >= 3 And cHla.Item("idVrstaKomp") = 0 Then
            MsgBox("Najprej izberite vrsto kompresorja", MsgBoxStyle.Exclamation, "Opozorilo")
            Return
        End If

        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idVrstaRegulacije")
        pick.imeTabele = "HlaVrstaRegulacije"
        pick.filterCriteria = " AND idHlaVrstaNaprave = " & cHla.Item("idVrstaNaprave")


        If cHla.Item("idVrstaNaprave") = 3 Then
            Select Case CInt(cHla.Item("idVrstaKomp"))
                Case 1
                    pick.filterCriteria &= " AND Id in (5,6,7,8)"
                Case 2
                    pick.filterCriteria &= " AND Id in (5,6,8)"
                Case 3
                    pick.filterCriteria &= " AND Id in (9)"
                Case 4
                    pick.filterCriteria &= " AND Id in (10)"
            End Select
        ElseIf cHla.Item("idVrstaNaprave") = 4 Then
            Select Case CInt(cHla.Item("idVrstaKomp"))
                Case 1
                    pick.filterCriteria &= " AND Id in (11,12)"
                Case 2
                    pick.filterCriteria &= " AND Id in (11,12)"
                Case 3
                    pick.filterCriteria &= " AND Id in (13)"
            End Select
        End If

        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaRegulacijeCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtVrstaRegulacije)
        pick.Width = txtVrstaRegulacije.Width
        pick.Show()
    End Sub
    Private Sub RefreshVrstaRegulacijeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVrstaRegulacije") = Id
        txtVrstaRegulacije.MyText = naziv

        HideWhenFormulas()
        PolniParametre()
    End Sub
    Private Sub picklVrstaPrenosnika_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaPrenosnika.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idVrstaPrenosnika")
        pick.imeTabele = "HlaVrstaPrenosnika"

        ' System 1 offers exchangers 1 to 3, systems 2 and 3 offer 4, and systems 4 to 6 offer 5
        ' and 6; any other system id leaves the list unfiltered.
        If cHla.Item("idHladilniSistem") = 1 Then
            pick.filterCriteria = " AND Id in (1,2,3)"
        ElseIf cHla.Item("idHladilniSistem") = 2 OrElse cHla.Item("idHladilniSistem") = 3 Then
            pick.filterCriteria = " AND Id in (4)"
        ElseIf cHla.Item("idHladilniSistem") = 4 OrElse cHla.Item("idHladilniSistem") = 5 OrElse cHla.Item("idHladilniSistem") = 6 Then
            pick.filterCriteria = " AND Id in (5,6)"
        End If


        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaPrenosnikaeCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtVrstaPrenosnika)
        pick.Width = txtVrstaPrenosnika.Width
        pick.Show()
    End Sub
    Private Sub RefreshVrstaPrenosnikaeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVrstaPrenosnika") = Id
        txtVrstaPrenosnika.MyText = naziv
        ' The exchanger's own data are loaded into cHla before the layout and parameter refresh
        ' that follow.
        cHla.PridobiPodatkePrenosnika()
        HideWhenFormulas()
        PolniParametre()
    End Sub
    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Outside edit mode or while loading the flag is neither written back nor restyled. This
        ' covers the check set by PodatkiToForm while loading.
        If pEditMode AndAlso Not pLoading Then
            cHla.Item("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Restyles column 2 rows 2 to 7. Only switching defaults on copies column 1 into column 2,
    ''' starting from row 1.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim r As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(2, 2, 7, 2)
        If ro Then
            r.Style = gridInput.Styles("sReadOnly")
        Else
            r.Style = gridInput.Styles.Normal
        End If
        If ro Then
            'brez te preverbe se prazne vrednosti v gridu, ko preklapljaš po projektu
            NapolniPoProjektu()
        End If
    End Sub
    ''' <summary>
    ''' Copies column 1 into column 2 and into cHla for rows startI to 7. Row 1 is copied only while
    ''' HladilnaMoc is 0. Example: startI 1 with HladilnaMoc 50 skips row 1 and copies rows 2 to 7,
    ''' and startI 2 never touches row 1.
    ''' </summary>
    Public Sub NapolniPoProjektu(Optional ByVal startI As Integer = 1)
        For i As Integer = startI To 7
            If i = 1 AndAlso cHla.Item("HladilnaMoc") = 0 Then
                'zato , da se tudi pri preklopu samo enkrat izracuna moc in nato prepise ter drugi izracuni
            ElseIf i <= 1 Then
                Continue For
            End If
            gridInput.Item(i, 2) = gridInput.Item(i, 1)
            cHla.setData(i, 2, gridInput.Item(i, 2))
        Next
    End Sub

    ''' <summary>
    ''' Empty text is ignored. Otherwise the time is stored as a Double, and the resulting cooling
    ''' power is shown in row 1 of column 1.
    ''' </summary>
    Private Sub txtCasDelovanja_ValueChanged(ByVal sender As cTextBox) Handles txtCasDelovanja.ValueChanged
        If String.IsNullOrEmpty(txtCasDelovanja.MyText) Then
            Return
        End If
        cHla.Item("CasDelovanja") = CDbl(txtCasDelovanja.MyText)
        gridInput.Item(1, 1) = cHla.MocHlajenja()
    End Sub
    Private Sub pickVrstaKomp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaKomp.Click

        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idVrstaKomp")
        pick.imeTabele = "HlaVrstaKompresorja"
        ' Device 4 is offered only compressor ids below 4.
        If cHla("idVrstaNaprave") = 4 Then
            pick.filterCriteria = " AND id < 4"
        End If
        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaKompCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtVrstaKomp)
        pick.Width = txtVrstaKomp.Width
        pick.Show()
    End Sub
    Private Sub RefreshVrstaKompCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idVrstaKomp") = Id
        txtVrstaKomp.MyText = naziv

        ' Unlike the system and device callbacks, this one does no relayout; only parameters are
        ' refreshed.
        PolniParametre()
    End Sub
    Private Sub pickHladivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickHladivo.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idHladivo")
        pick.imeTabele = "HlaHladivo"
        ' Compressors 1 and 2 allow refrigerants 1 to 3, compressor 3 allows 1, 2 and 4, and
        ' compressor 4 allows 1 only; other compressor ids leave the list unfiltered.
        Select Case CInt(cHla.Item("idVrstaKomp"))
            Case 1, 2
                pick.filterCriteria = " AND id IN (1,2,3)"
            Case 3
                pick.filterCriteria = " AND id IN (1,2,4)"
            Case 4
                pick.filterCriteria = " AND id IN (1)"
        End Select

        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshHladivoCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtHladivo)
        pick.Width = txtHladivo.Width
        pick.Show()

    End Sub
    Private Sub RefreshHladivoCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idHladivo") = Id
        txtHladivo.MyText = naziv
        PolniParametre()
    End Sub
    Private Sub pickKondenzator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickKondenzator.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idHlaKond")
        pick.imeTabele = "HlaKond"
        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshKondenzatorCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtKondenzator)
        pick.Width = txtKondenzator.Width
        pick.Show()
    End Sub
    Private Sub RefreshKondenzatorCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idHlaKond") = Id
        txtKondenzator.MyText = naziv
        PolniParametre()
    End Sub

    Private Sub pickPretok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickPretok.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cHla.Item("idPretok")
        pick.imeTabele = "HlaPretok"
        ' The flow list is narrowed only for system ids above 1 with device 3. Compressor 1 or 2
        ' with regulation 5 or 8 allows flow 1, and compressor 4 with regulation 10 allows flow 2;
        ' every other combination stays unfiltered.
        If cHla.Item("idHladilniSistem") > 1 AndAlso cHla.Item("idVrstaNaprave") = 3 Then
            If cHla.Item("idVrstaKomp") = 1 OrElse cHla.Item("idVrstaKomp") = 2 Then
                If cHla.Item("idVrstaRegulacije") = 5 OrElse cHla.Item("idVrstaRegulacije") = 8 Then
                    pick.filterCriteria = " AND id IN (1)"
                End If
            ElseIf cHla.Item("idVrstaKomp") = 4 AndAlso cHla.Item("idVrstaRegulacije") = 10 Then
                pick.filterCriteria = " AND id IN (2)"
            End If
        End If
        pick.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshPretokCallBackFn)
        pick.Location = IzracunjaPozicijoZaPick(txtPretok)
        pick.Width = txtPretok.Width
        pick.Show()
    End Sub
    Private Sub RefreshPretokCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cHla.Item("idPretok") = Id
        txtPretok.MyText = naziv
        PolniParametre()
    End Sub

    Private Sub gridInput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridInput.MouseDown
        ' A left click on the header cell of row 4 or 5 opens gridContext at the click point. The
        ' row is stored first so the menu handler can act on it.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If gridInput.MouseRow = 4 OrElse gridInput.MouseRow = 5 Then
                If gridInput.MouseCol = 0 Then
                    Dim cP As New Point(e.X, e.Y)
                    selTlakLine = gridInput.MouseRow
                    gridContext.Show(gridInput, cP)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hovering over the same two header cells swaps in the pressed icon, and MouseLeaveCell
    ''' restores it.
    ''' </summary>
    Private Sub gridInput_MouseEnterCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.MouseEnterCell
        If e.Col = 0 Then
            If e.Row = 4 OrElse e.Row = 5 Then
                gridInput.SetCellImage(e.Row, e.Col, My.Resources.pickClicked)
            End If
        End If
    End Sub

    Private Sub gridInput_MouseLeaveCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.MouseLeaveCell
        If e.Col = 0 Then
            If e.Row = 4 OrElse e.Row = 5 Then
                gridInput.SetCellImage(e.Row, e.Col, My.Resources.pick)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three menu items, and each item's Tag holds the pressure-drop id. Row
    ''' 4 sets the primary id and row 5 the secondary; any other stored row does nothing. The row's
    ''' header is then rebuilt (index = row − 1), and column 1 is refreshed and, with defaults on,
    ''' copied into column 2.
    ''' </summary>
    Private Sub mnuVeliki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVeliki.Click, mnuZmerni.Click, mnuMali.Click
        Dim m As ToolStripMenuItem = sender
        If selTlakLine = 4 Then
            cHla.Item("idtpPrim") = CInt(m.Tag)
        ElseIf selTlakLine <> 5 Then
            Return
        Else
            cHla.Item("idtpSek") = CInt(m.Tag)
        End If
        cHla.PridobiParametreTlacniPadec()
        gridInput.Item(selTlakLine, 0) = CalcGridHeaders(selTlakLine - 1)
        PolniInfoVrednosti()
        If cbPrivzete.Checked Then
            NapolniPoProjektu()
        End If

    End Sub
End Class
