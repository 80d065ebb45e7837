' Shows and edits one GeneratorTV object, held in cGT, inside a Windows Forms user control that
' implements cGTVOnly_I. Generator must be set before Load, because every step dereferences cGT.
' On load, the grid labels are written, column 1 gets computed values, PodatkiToForm copies the
' object's items into the text boxes, check boxes and grid column 2, and then styles are applied.
' Pick buttons open popup lists placed under their text box, and the callbacks write the chosen id
' back into cGT. Grid edits flow back through setData with the same row and column numbers on both
' sides.
Imports BravoLor.skupni

Public Class cGTVOnly_3
    Inherits System.Windows.Forms.UserControl
    Implements cGTVOnly_I

    Private cGT As GeneratorTV

    Public Property Generator() As BravoLor.GeneratorTV Implements cGTVOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal value As BravoLor.GeneratorTV)
            cGT = value
        End Set
    End Property

    Private pEditMode As Boolean = False

    Public Property EditMode() As Boolean Implements cGTVOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal spremenjeno As Boolean)
            ' Assigning the property reapplies enabled and visible states at once, so callers
            ' don't need to call setEditMode themselves.
            pEditMode = spremenjeno
            setEditMode()
        End Set
    End Property

    Public Sub setEditMode() Implements cGTVOnly_I.setEditMode

        ' Edit mode enables each text box and shows its pick button.
        txtNamestitev.Enabled = pEditMode
        pickNamestitev.Visible = pEditMode

        txtVrstaTC.Enabled = pEditMode
        pickVrstaTC.Visible = pEditMode

        txtIzdelavaTC.Enabled = pEditMode
        pickIzdelavaTC.Visible = pEditMode

        txtTempIzstop.Enabled = pEditMode
        pickTempIzstop.Visible = pEditMode

        txtTempVira.Enabled = pEditMode
        pickTempVira.Visible = pEditMode

        txtDelovanjeTC.Enabled = pEditMode
        ' This pick button stays hidden whether or not edit mode is on.
        pickDelovanjeTC.Visible = False

        cbPrivzete.Enabled = pEditMode

        gridInput.Enabled = pEditMode

        cbKorekcija.Enabled = pEditMode
    End Sub

    Public Sub HideWhenFormulas() Implements cGTVOnly_I.HideWhenFormulas

        ' The temperature-source label, text box and button are shown only when idVrstaTC is 3 or
        ' 4. With any other value, such as 0 before a choice is made, they are hidden.
        If cGT.Item("idVrstaTC") = 3 OrElse cGT.Item("idVrstaTC") = 4 Then
            lblTempVira.Visible = True
            txtTempVira.Visible = True
            pickTempVira.Visible = True
        Else
            lblTempVira.Visible = False
            txtTempVira.Visible = False
            pickTempVira.Visible = False
        End If

        ' These controls are only hidden here, never shown again, so they stay hidden for as long
        ' as StGen is 0 or 1.
        If cGT.Sistem.Item("StGen") <= 1 Then
            lblDelovanjeTC.Visible = False
            txtDelovanjeTC.Visible = False
            pickDelovanjeTC.Visible = False
        End If

        ' Grid rows 3 and 4 are hidden on every call, whatever the data.
        gridInput.Rows(3).Visible = False
        gridInput.Rows(4).Visible = False

    End Sub

    Public Sub LoadDataFromForm() Implements cGTVOnly_I.LoadDataFromForm
    End Sub

    Public Sub PodatkiToForm() Implements cGTVOnly_I.PodatkiToForm

        txtNamestitev.MyText = cGT.Item("Namestitev")
        txtVrstaTC.MyText = cGT.Item("VrstaTC")
        txtIzdelavaTC.MyText = cGT.Item("IzdelavaTC")
        txtDelovanjeTC.MyText = cGT.Item("DelovanjeTC")
        txtTempIzstop.MyText = cGT.Item("tempIzstop")
        txtTempVira.MyText = cGT.Item("tempVir")
        ' Grid rows 1 to 6 in column 2 map directly to cGT.getData rows 1 to 6, column 2. This
        ' matches the six labels written by NapolniVnosneObrazceGrid.
        For I As Integer = 1 To 6
            gridInput(I, 2) = cGT.getData(I, 2)
        Next
        ' Setting Checked raises cbKorekcija_CheckedChanged when the value changes, which writes
        ' the same value back into cGT.
        cbKorekcija.Checked = CBool(cGT.Item("korekcijaTC"))
        cbPrivzete.Checked = CBool(cGT.Item("privzeteVrednosti"))
    End Sub

    Public Function PreveriPolja() As Boolean Implements cGTVOnly_I.PreveriPolja
        ' Always accepts the fields, so validation never blocks the caller.
        Return True
    End Function

    Public Sub InformativniIzracun() Implements cGTVOnly_I.InformativniIzracun
        Dim moc As Double = cGT.InformativnaMocKotla
        ' The "#0" format rounds to a whole number, so a value of 12.6 shows as "13".
        gridInput(1, 1) = Format(moc, "#0")
        gridInput(2, 1) = 3
    End Sub

    Public Sub NapolniPoProjektu() Implements cGTVOnly_I.NapolniPoProjektu
        ' Copies the computed column 1 into the editable column 2 for rows 1 and 2 only, and
        ' stores each value in cGT at the same coordinates.
        gridInput(1, 2) = gridInput(1, 1)
        cGT.setData(1, 2, gridInput(1, 2))
        gridInput(2, 2) = gridInput(2, 1)
        cGT.setData(2, 2, gridInput(2, 2))
    End Sub

    Private Sub NapolniDovoljeno() Implements cGTVOnly_I.NapolniDovoljeno
    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Converts the text box's top-left corner from its parent's coordinates to screen
        ' coordinates, then moves it down by the box height. For example, location (10,20) in a
        ' parent at screen (100,200) with height 22 gives (110,242), just under the box.
        Dim picktocka As Point = txt.Parent.PointToScreen(txt.Location)
        picktocka.Offset(0, txt.Height)
        Return picktocka
    End Function

    Private Sub pickNamestitev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cGT.Item("idNamestitev")
        pick.imeTabele = "NamestitevGT"
        pick.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn

        pick.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        pick.Width = txtNamestitev.Width
        pick.Show()
    End Sub
    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)

        ' Nothing happens when the same entry is picked again, so dependent values are only
        ' reloaded on a real change.
        If cGT.Item("idNamestitev") <> Id Then
            cGT.Item("idNamestitev") = Id
            txtNamestitev.MyText = naziv
            cGT.PridobiVrednostiNamestitevGT()
        End If
    End Sub

    Private Sub pickVrstaTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaTC.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cGT.Item("idVrstaTC")
        pick.imeTabele = "VrstaTC"
        pick.RefreshPodatki = AddressOf RefreshVrstaTCCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtVrstaTC)
        pick.Width = txtVrstaTC.Width
        pick.Show()
    End Sub
    Private Sub RefreshVrstaTCCallBackFn(ByVal Id As Integer, ByVal naziv As String)

        If cGT.Item("idVrstaTC") <> Id Then
            cGT.Item("idVrstaTC") = Id
            txtVrstaTC.MyText = naziv
            cGT.PridobiVrednostiTabelaTC()
            ' Visibility of the temperature-source controls depends on idVrstaTC, so it is
            ' recomputed after the type changes.
            HideWhenFormulas()
        End If
    End Sub

    Private Sub pickIzdelavaTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickIzdelavaTC.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cGT.Item("idIzdelavaTC")
        pick.imeTabele = "IzdelavaTC"
        pick.RefreshPodatki = AddressOf RefreshIzdelavaCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtIzdelavaTC)
        pick.Width = txtIzdelavaTC.Width
        pick.Show()
    End Sub
    Private Sub RefreshIzdelavaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        If cGT.Item("idIzdelavaTC") <> Id Then
            cGT.Item("idIzdelavaTC") = Id
            txtIzdelavaTC.MyText = naziv
            cGT.PridobiVrednostiTabelaTC()
        End If
    End Sub

    Private Sub pickDelovanjeTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickDelovanjeTC.Click
        Dim pick As New pickTabela
        pick.OznakaIn = cGT.Item("idDelovanjeTC")
        pick.imeTabele = "DelovanjeTC"
        ' This text is passed to the popup as an extra filter condition, appended after its own
        ' criteria.
        pick.filterCriteria = " AND Id = 4"
        pick.RefreshPodatki = AddressOf RefreshDelovanjeCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtDelovanjeTC)
        pick.Width = txtIzdelavaTC.Width
        pick.Show()
    End Sub
    Private Sub RefreshDelovanjeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike the other callbacks, this one writes without comparing, and nothing dependent is
        ' reloaded.
        cGT.Item("idDelovanjeTC") = Id
        txtDelovanjeTC.MyText = naziv
    End Sub

    Private Sub pickTempVira_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTempVira.Click
        Dim pick As New pickTemperatura
        pick.TemperaturaIn = cGT.Item("tempVir")
        pick.FixedWidth = txtTempVira.Width
        pick.Temperatura = pickTemperatura.eTemperatura.TemperaturaVira
        pick.RefreshPodatki = AddressOf RefreshTemperaturaViraCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtTempVira)
        pick.Show()
    End Sub
    Private Sub RefreshTemperaturaViraCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' The callback's Id is stored as the temperature value itself, with no reload of dependent
        ' values.
        cGT.Item("tempVir") = Id
        txtTempVira.MyText = naziv
    End Sub

    Private Sub pickTempIzstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTempIzstop.Click
        Dim pick As New pickTemperatura
        pick.TemperaturaIn = cGT.Item("tempIzstop")
        pick.FixedWidth = txtTempVira.Width
        pick.Temperatura = pickTemperatura.eTemperatura.IzstopnaTemepratura
        pick.RefreshPodatki = AddressOf RefreshIzstopnaTemperaturaCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtTempIzstop)
        pick.Show()
    End Sub
    Private Sub RefreshIzstopnaTemperaturaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' CInt makes the comparison numeric even if the stored item is held as another type.
        If CInt(cGT.Item("tempIzstop")) <> Id Then
            cGT.Item("tempIzstop") = Id
            txtTempIzstop.MyText = naziv
            cGT.PridobiVrednostiTabelaTC()
        End If
    End Sub
    Private Sub cGTVOnly_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters. The labels are written before the data, and formatGridCells runs
        ' after PodatkiToForm so it sees the loaded cbPrivzete state.
        NapolniVnosneObrazceGrid()
        InformativniIzracun()
        PodatkiToForm()
        formatGridCells()
        NapolniDovoljeno()
    End Sub

    Public Sub NapolniVnosneObrazceGrid()

        Dim naziv() As String = New String() {"Nazivna toplotna moč TČ [kW]", _
                                              "Potreben čas mirovanja TČ med posameznimi vklopi [h/dan]", _
                                              "Bivalentna točka [°C]", "Spodnja temp. izklopa TČ [°C]", _
                                              "Električna moč naprav na primarnem krogu [W]", _
                                              "Električna moč naprav na sekundarnem krogu [W]"}
        ' Label i goes into grid row i+1, column 0, because row 0 is the header row.
        For i As Short = 0 To naziv.Count - 1
            gridInput(i + 1, 0) = naziv(i)
        Next

    End Sub

    Private Sub formatGridCells()
        ' Only rows 1 to 5 get the taller height, so row 6 keeps the default.
        For i As Int16 = 1 To 5
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        ' Column 3, rows 1 to 5, is styled as dimmed. BeforeRowColChange also keeps the cursor out
        ' of that column.
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 3, 5, 3)
        cr.Style = gridInput.Styles("sDimmed")
        If cbPrivzete.Checked Then
            ' With default values on, rows 1 to 3 of column 2 get the read-only style. BeforeEdit
            ' enforces the same range.
            cr = gridInput.GetCellRange(1, 2, 3, 2)
            cr.Style = gridInput.Styles("sReadOnly")
        End If
        ' Clears the selection so no cell appears active after loading.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, _
                                    ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
                                    Handles gridInput.AfterEdit
        ' Every committed edit is written straight to cGT at the same row and column.
        cGT.setData(e.Row, e.Col, Me.gridInput(e.Row, e.Col))
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 is ever editable. Rows 1 to 3 of it are locked while cbPrivzete is
        ' checked, matching the read-only style from formatGridCells and PoProjektuReadOnly.
        If e.Col <> 2 Then
            e.Cancel = True
        ElseIf cbPrivzete.Checked AndAlso (e.Row <= 3) Then
            e.Cancel = True
        Else
            Return
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' c1 is the left column of the new range, so the cursor cannot land in the label column 0
        ' or the dimmed column 3.
        If (e.NewRange.c1 = 0) OrElse (e.NewRange.c1 = 3) Then
            e.Cancel = True
        Else
            Return
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' The "Normal" style is shared by every cell that uses it, so all of them turn grey
            ' when the grid is disabled.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 2, 3, 2)
        If ro Then
            cr.Style = gridInput.Styles("sReadOnly")
        Else
            cr.Style = gridInput.Styles("Normal")
        End If
        ' Turning read-only on also overwrites column 2 with the computed values. Turning it off
        ' leaves the current values in place.
        If ro Then
            NapolniPoProjektu()
        End If
    End Sub

    Private Sub pickCasDelovanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickKarakteristikaTC.Click
        ' An idVrstaTC of 0 means no type has been chosen yet, so the dialog is not opened and a
        ' warning is shown instead.
        If cGT.Item("idVrstaTC") = 0 Then
            MsgBox("Najprej izberite vrsto TČ", MsgBoxStyle.Exclamation, "Opozorilo")
            Return
        End If
        Dim picktocka As Point = Me.pickKarakteristikaTC.Parent.PointToScreen(Me.pickKarakteristikaTC.Location)
        picktocka.Offset(0, Me.pickKarakteristikaTC.Height)
        Dim fKarakteristikaTC As New frmKarakteristikaTC
        fKarakteristikaTC.Mode = pEditMode
        fKarakteristikaTC.VrstaTC = CInt(cGT.Item("idVrstaTC"))
        ' Only columns visible in the dialog are filled from cGT. Rows 1 and 2 of the dialog map
        ' to rows 1 and 2 of cGT's table.
        For I As Integer = 1 To fKarakteristikaTC.gridInput.Cols.Count - 1
            If fKarakteristikaTC.gridInput.Cols(I).Visible Then
                fKarakteristikaTC.gridInput(1, I) = cGT.getKarakteristikeTC(1, I)
                fKarakteristikaTC.gridInput(2, I) = cGT.getKarakteristikeTC(2, I)
            End If
        Next

        fKarakteristikaTC.Location = picktocka
        ' Values are written back only when the dialog returns Yes. Any other result discards the
        ' edits, and hidden columns are never written.
        If fKarakteristikaTC.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            For I As Integer = 1 To fKarakteristikaTC.gridInput.Cols.Count - 1
                If fKarakteristikaTC.gridInput.Cols(I).Visible Then
                    cGT.setKarakteristikeTC(1, I, fKarakteristikaTC.gridInput(1, I))
                    cGT.setKarakteristikeTC(2, I, fKarakteristikaTC.gridInput(2, I))
                End If
            Next
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        fKarakteristikaTC.Dispose()
    End Sub

    Public Property cbPrivzete_Checked() As Boolean Implements cGTVOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            ' Setting this raises cbPrivzete_CheckedChanged when the value changes, which only
            ' writes through in edit mode.
            cbPrivzete.Checked = value
        End Set
    End Property

    Private Sub cbKorekcija_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKorekcija.CheckedChanged
        ' Writes to cGT in any mode, including when PodatkiToForm sets the box.
        cGT.Item("korekcijaTC") = cbKorekcija.Checked
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Outside edit mode, a change only updates the box. cGT and the grid locks are left as
        ' they are.
        If pEditMode Then
            cGT.Item("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub
End Class
