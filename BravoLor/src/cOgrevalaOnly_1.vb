''' <summary>
''' Edits one Ogrevalo object through four pick fields and a grid. Each pick button opens a
''' pickTabela popup under its text box; the chosen item comes back through a callback that stores
''' the id in cO, shows the name and makes cO reload the values that depend on it. On Load the grid
''' is formatted, filled from cO, labelled, and column 1 is filled with informative powers. Columns
''' 2 and 4 are the only editable cells, and each edit is written straight back to cO. cO must be
''' assigned before Load, because Load reads cO.Sistem.
''' </summary>
Public Class cOgrevalaOnly_1
    Implements cOgrevalaOnly_I

    Public cO As Ogrevalo
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' Starts True and is cleared only at the end of PodatkiToForm, so it is True while controls
    ''' are being filled from cO.
    ''' </summary>
    Private pLoading As Boolean = True
    ''' <summary>
    ''' Heater type last copied from cO, kept so that RefreshVrstaOgrevalCallBackFn can tell whether
    ''' a new heater changed the type.
    ''' </summary>
    Dim tipOgrevala As Short = 0
    ''' <summary>
    ''' Generator power read once in Load and used by InformativniIzracun for row 1.
    ''' </summary>
    Dim mocGT As Double

    Public Property Ogrevalo() As Ogrevalo Implements cOgrevalaOnly_I.Ogrevalo
        Get
            Return cO
        End Get
        Set(ByVal value As Ogrevalo)
            cO = value
        End Set
    End Property

    Public Property EditMode() As Boolean Implements cOgrevalaOnly_I.EditMode
        Get
            Return pEditMode
        End Get

        Set(ByVal value As Boolean)
            pEditMode = value
            ' Applies the new mode to the controls at once, so callers need no separate refresh.
            Call setEditMode()
        End Set
    End Property
    ''' <summary>
    ''' Outside edit mode the pick buttons are hidden, so no picker can open. Disabling the grid
    ''' also raises EnabledChanged, which greys its text.
    ''' </summary>
    Private Sub setEditMode() Implements cOgrevalaOnly_I.setEditMode
        txtVrstaRegulatorja.Enabled = pEditMode
        pickVrstaRegulatorja.Visible = pEditMode
        txtVrstaVentilatorja.Enabled = pEditMode
        pickVrstaVentilatorja.Visible = pEditMode
        txtRegulacija.Enabled = pEditMode
        pickRegulacija.Visible = pEditMode
        txtNacinVgradnje.Enabled = pEditMode
        pickNacinVgradnje.Visible = pEditMode

        gridInput.Enabled = pEditMode
    End Sub
    Private Sub HideWhenFormulas() Implements cOgrevalaOnly_I.HideWhenFormulas

    End Sub

    ''' <summary>
    ''' Converts the text box position from its parent's coordinates to screen coordinates, then
    ''' moves it down by the box height. A box at screen (200,150) that is 20 high gives (200,170),
    ''' so the popup opens just below it.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Drawing.Point
        Dim myLocation As Drawing.Point = txt.Parent.PointToScreen(txt.Location)
        myLocation.Offset(0, txt.Height)

        Return myLocation
    End Function

    Private Sub pickVrstaRegulatorja_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaRegulatorja.Click
        Dim pickForm As New pickTabela
        ' Passes the current id so the picker can start on the stored item.
        pickForm.OznakaIn = cO.Item("idVrstaRegulatorja")
        pickForm.imeTabele = "VrstaRegulatorja"
        pickForm.RefreshPodatki = AddressOf RefreshVrstaRegulatorjaCallBackFn

        pickForm.Location = Me.IzracunjaPozicijoZaPick(txtVrstaRegulatorja)
        pickForm.Width = txtVrstaRegulatorja.Width

        pickForm.Show()
    End Sub
    ''' <summary>
    ''' The id is stored before PridobiVrednostiVrstaRegulatorja runs so cO reloads values for the
    ''' new choice. InformativniIzracun must come after that, because it reads MocR from cO.
    ''' </summary>
    Private Sub RefreshVrstaRegulatorjaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idVrstaRegulatorja") = Id
        txtVrstaRegulatorja.MyText = naziv

        cO.PridobiVrednostiVrstaRegulatorja()
        InformativniIzracun()
    End Sub

    Private Sub pickVrstaVentilatorja_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrstaVentilatorja.Click
        Dim pickForm As New pickTabela
        pickForm.OznakaIn = cO.Item("idVrstaVentilatorja")
        pickForm.imeTabele = "VrstaVentilatorja"
        pickForm.RefreshPodatki = AddressOf RefreshVrstaVentilatorjaCallBackFn

        pickForm.Location = Me.IzracunjaPozicijoZaPick(txtVrstaVentilatorja)
        pickForm.Width = txtVrstaVentilatorja.Width

        pickForm.Show()
    End Sub
    Private Sub RefreshVrstaVentilatorjaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idVrstaVentilatorja") = Id
        txtVrstaVentilatorja.MyText = naziv

        cO.PridobiVrednostiVrstaVentilatorja()
        InformativniIzracun()
    End Sub

    Private Sub pickRegulacija_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickRegulacija.Click
        ' Regulation choices are filtered by heater type, and 0 means no type is chosen yet, so
        ' the picker is refused with a warning.
        If cO.Item("TipOgrevala") = 0 Then
            MsgBox("Najprej določite vrsto ogrevala", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If

        Dim pickForm As New pickTabela
        pickForm.OznakaIn = cO.Item("idRegulacijaTemp")
        pickForm.imeTabele = "RegulacijaTemperature"
        ' With TipOgrevala 2 the picker gets the extra condition "AND TipOgrevala = 2", so it
        ' lists only rows for that type.
        pickForm.filterCriteria = String.Format("AND TipOgrevala = {0}", cO.Item("TipOgrevala"))
        pickForm.RefreshPodatki = AddressOf RefreshRegulacijaTempCallBackFn

        pickForm.Location = Me.IzracunjaPozicijoZaPick(txtRegulacija)
        pickForm.Width = txtRegulacija.Width

        pickForm.Show()
    End Sub
    ''' <summary>
    ''' Unlike the regulator and fan callbacks, this does not call InformativniIzracun, so grid
    ''' column 1 is left as it was.
    ''' </summary>
    Private Sub RefreshRegulacijaTempCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idRegulacijaTemp") = Id
        txtRegulacija.MyText = naziv

        cO.PridobiVrednostiRegulacijaTemperature()
    End Sub

    Private Sub pickNacinVgradnje_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickNacinVgradnje.Click
        If cO.Item("TipOgrevala") = 0 Then
            MsgBox("Najprej določite vrsto ogrevala", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If

        Dim pickForm As New pickTabela
        pickForm.OznakaIn = cO.Item("idNacinVgradnje")
        pickForm.imeTabele = "NacinVgradnje"
        pickForm.filterCriteria = String.Format("AND TipOgrevala = {0}", cO.Item("TipOgrevala"))
        pickForm.RefreshPodatki = AddressOf RefreshNacinVgradnjeCallBackFn

        pickForm.Location = Me.IzracunjaPozicijoZaPick(txtNacinVgradnje)
        pickForm.Width = txtNacinVgradnje.Width

        pickForm.Show()
    End Sub
    Private Sub RefreshNacinVgradnjeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idNacinVgradnje") = Id
        txtNacinVgradnje.MyText = naziv

        cO.PridobiVrednostiNacinVgradnje()
    End Sub

    ''' <summary>
    ''' Returns without changes when no object is assigned. It also records TipOgrevala, which is
    ''' the baseline for later type-change checks.
    ''' </summary>
    Private Sub PodatkiToForm() Implements cOgrevalaOnly_I.PodatkiToForm
        If IsNothing(cO) Then Exit Sub

        pLoading = True

        txtVrstaRegulatorja.MyText = cO.Item("VrstaRegulatorja")
        txtVrstaVentilatorja.MyText = cO.Item("VrstaVentilatorja")
        txtRegulacija.MyText = cO.Item("RegulacijaTemp")
        txtNacinVgradnje.MyText = cO.Item("NacinVgradnje")

        ' Starts at row 1 to skip the header row; grid rows and cO.getData rows share the same
        ' index.
        For i = 1 To gridInput.Rows.Count - 1
            gridInput(i, 2) = cO.getData(i, 2)
            gridInput(i, 4) = cO.getData(i, 4)
        Next

        Call HideWhenFormulas()

        tipOgrevala = cO.Item("TipOgrevala")

        pLoading = False
    End Sub
    Private Sub InformativniIzracun() Implements cOgrevalaOnly_I.InformativniIzracun
        ' For mocGT = 1000: 1000^0.08 ≈ 1.738, times 50 ≈ 86.9, and CInt gives 87.
        gridInput(1, 1) = CInt(50 * mocGT ^ (4 / 50))

        ' Rows 2 and 3 show the fan and regulator powers, matching the labels set in
        ' NapolniVnosneObrazceGrid.
        gridInput(2, 1) = cO.Item("MocV")
        gridInput(3, 1) = cO.Item("MocR")
    End Sub
    Private Sub NapolniDovoljeno() Implements cOgrevalaOnly_I.NapolniDovoljeno

    End Sub

    ''' <summary>
    ''' mocGT has to be read before InformativniIzracun, which uses it. Labels are written after
    ''' PodatkiToForm; the two touch different columns.
    ''' </summary>
    Private Sub cOOnly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Call formatGridCells()

        Call PodatkiToForm()
        Call NapolniVnosneObrazceGrid()

        mocGT = cO.Sistem.MocGeneratorjev()
        Call InformativniIzracun()

        Call NapolniDovoljeno()
    End Sub

    ''' <summary>
    ''' Writes labels into column 0 of rows 1 to 3, the same rows InformativniIzracun fills.
    ''' </summary>
    Sub NapolniVnosneObrazceGrid()
        Dim stringi As String() = {"Nazivna moč dodatne črpalke [W]", _
                                   "Nazivna moč ventilatorja [W]", _
                                   "Nazivna moč regulatorja [W]"}
        For i As Short = 0 To stringi.Count - 1
            gridInput(i + 1, 0) = stringi(i)
        Next
    End Sub
    Private Sub formatGridCells()
        ' Row 0, the header, keeps its default height.
        For i_Row As Short = 1 To gridInput.Rows.Count - 1
            gridInput.Rows(i_Row).Height = 30
        Next

        'stolpec z nazivum vnosa mora bit sivkast
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")

        ' Column 1 holds computed values, and BeforeEdit already blocks editing it. Column 3 is
        ' shown dimmed and cannot be entered.
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")

        gridInput.Cols(3).Style = gridInput.Styles("sDimmed")


        ' Selecting (-1,-1) leaves no cell selected when the form opens.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Writes the cell back to cO at the same row and column, which relies on grid and data
        ' coordinates matching.
        Call cO.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub
    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        'dovoljeno je editirat moc 'EE' in predpisano moc 'EP'
        If Not (e.Col = 2 OrElse e.Col = 4) Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Keeps the cursor off the label column 0 and the dimmed column 3. Column 1 can still be
    ''' selected, but BeforeEdit stops any edit there.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then
            e.Cancel = True
        End If
    End Sub
    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' The Normal style covers every cell that has no style of its own, so this recolours
            ' the whole grid.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Public Sub LoadDataFromForm() Implements cOgrevalaOnly_I.LoadDataFromForm

    End Sub
    Public Sub NapolniPoProjektu() Implements cOgrevalaOnly_I.NapolniPoProjektu

    End Sub
    ''' <summary>
    ''' Always reports the fields as valid.
    ''' </summary>
    Public Function PreveriPolja() As Boolean Implements cOgrevalaOnly_I.PreveriPolja

        Return True
    End Function

    ''' <summary>
    ''' Does nothing when the same heater is picked again. A new heater can change TipOgrevala; in
    ''' that case regulation and installation method are reset to id 0 with an empty name, because
    ''' their old choices were filtered by the previous type.
    ''' </summary>
    Private Sub RefreshVrstaOgrevalCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        If cO.Item("idVrstaOgreval") <> Id Then
            cO.Item("idVrstaOgreval") = Id

            cO.PridobiVrednostiVrstaOgreval()

            If tipOgrevala <> cO.Item("TipOgrevala") Then

                RefreshRegulacijaTempCallBackFn(0, "")
                RefreshNacinVgradnjeCallBackFn(0, "")

            End If
            ' Updated only after the comparison above, so the next call compares against this
            ' heater's type.
            tipOgrevala = cO.Item("TipOgrevala")
            Call HideWhenFormulas()
        End If
    End Sub

End Class
