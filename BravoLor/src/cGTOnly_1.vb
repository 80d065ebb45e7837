''' <summary>
''' Edits a GeneratorToplote object held in cGT through three pick-list text boxes, a defaults check
''' box (cbPrivzete) and the gridInput grid. On load, PodatkiToForm copies cGT values into the
''' controls. The grid then gets labels in column 0, informative values in column 1, user values in
''' column 2 and an allowed value in row 5 of column 3. Only column 2 is editable, and each edit is
''' written back to cGT with setData at the same row and column. When cbPrivzete is checked,
''' NapolniPoProjektu derives rows 2 to 8 from the power in row 1 and stores them in cGT. pLoading
''' stops check-box side effects while data is being shown.
''' </summary>
Public Class cGTOnly_1
    Implements cGTOnly_I

    Public cGT As GeneratorToplote

    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Starts True so a CheckedChanged raised before PodatkiToForm has finished neither writes to
    ''' cGT nor recomputes.
    ''' </summary>
    Private pLoading As Boolean = True

    Public Property EditMode() As Boolean Implements cGTOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' Controls are updated right after the field is stored, so the form always matches the
            ' current mode.
            setEditMode()
        End Set
    End Property

    Public Function PreveriPolja() As Boolean Implements cGTOnly_I.PreveriPolja
        Return True
    End Function

    ''' <summary>
    ''' Pick buttons are hidden rather than disabled; changing gridInput.Enabled also raises
    ''' EnabledChanged, which recolours the grid text.
    ''' </summary>
    Private Sub setEditMode() Implements cGTOnly_I.setEditMode
        txtNamestitev.Enabled = pEditMode
        pickNamestitev.Visible = pEditMode
        txtRegulacija.Enabled = pEditMode
        pickRegulacija.Visible = pEditMode
        txtNacin.Enabled = pEditMode
        pickNacin.Visible = pEditMode
        cbPrivzete.Enabled = pEditMode
        gridInput.Enabled = pEditMode
    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As System.Drawing.Point
        Dim PozicijaZaPick As Drawing.Point
        ' Screen coordinates are needed because the popup is placed by its own Location; the
        ' offset puts it under the text box. Example: a box at (10,20) whose parent client area
        ' starts at screen (300,200) with height 22 gives (310,242).
        PozicijaZaPick = txt.Parent.PointToScreen(txt.Location)
        PozicijaZaPick.Offset(0, txt.Height)
        Return PozicijaZaPick
    End Function
#Region "pick"
    Private Sub pickNamestitev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim p As New pickTabela
        p.OznakaIn = cGT("idNamestitev")
        p.imeTabele = "NamestitevGT"
        p.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn
        p.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        p.Width = txtNamestitev.Width
        p.Show()
    End Sub
    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Only a different id is stored, so picking the same entry again does not reload the
        ' values through PridobiVrednostiNamestitevGT.
        If cGT("idNamestitev") <> Id Then
            cGT("idNamestitev") = Id
            txtNamestitev.MyText = naziv
            cGT.PridobiVrednostiNamestitevGT()
        End If
    End Sub

    Private Sub pickVrstaRK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickRegulacija.Click
        Dim p As New pickTabela
        p.OznakaIn = cGT("idVrstaRK")
        p.imeTabele = "Tabela12"
        ' When idVrstaGT is 18, an extra AND clause keeps Id 1 out of the list; HideWhenFormulas
        ' checks the same value.
        If cGT("idVrstaGT") = 18 Then
            p.filterCriteria = "AND Id <> 1"
        End If
        p.RefreshPodatki = AddressOf RefreshVrstaRKCallBackFn
        p.Location = IzracunjaPozicijoZaPick(txtRegulacija)
        p.Width = txtRegulacija.Width
        p.Show()
    End Sub
    Private Sub RefreshVrstaRKCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike the Namestitev callback, this one overwrites without comparing and triggers no
        ' reload.
        cGT("idVrstaRK") = Id
        txtRegulacija.MyText = naziv
    End Sub

#End Region

    Private Sub PodatkiToForm() Implements cGTOnly_I.PodatkiToForm
        If Not cGT Is Nothing Then
            ' Checked is set last while pLoading is still True, so CheckedChanged does not
            ' recompute values that were just loaded.
            pLoading = True
            txtNamestitev.MyText = cGT("Namestitev")
            txtRegulacija.MyText = cGT("VrstaRK")
            txtNacin.MyText = cGT("NacinOgrevanja")
            ' Rows 1 to 9 of column 2 use the same coordinates that AfterEdit and
            ' NapolniPoProjektu pass to setData.
            For r As Integer = 1 To 9
                gridInput(r, 2) = cGT.getData(r, 2)
            Next
            InformativniIzracun()
            cbPrivzete.Checked = cGT("privzeteVrednosti")
            pLoading = False
        End If
    End Sub

    Private Sub InformativniIzracun() Implements cGTOnly_I.InformativniIzracun
        ' Adds CInt(Qn) when ZaOgrevanje is set and InformativnaMocKotla when ZaTV is set.
        ' Example: Qn 24.6 rounds to 25; with 10 more, row 1 shows "35" and row 2 shows 10.5.
        Dim mocGT As Double = 0
        If cGT.ZaOgrevanje Then
            mocGT += CInt(cGT.Qn(False))
        End If
        If cGT.ZaTV Then
            mocGT += cGT.InformativnaMocKotla
        End If
        ' Row 1 holds a whole-number string; the other rows hold numbers.
        gridInput(1, 1) = Format(mocGT, "#0")
        gridInput(2, 1) = mocGT * 0.3
        gridInput(3, 1) = skupni.Tabela13.Izkoristek100(cGT("idTabela13"), mocGT)
        gridInput(4, 1) = skupni.Tabela13.Izkoristek30(cGT("idTabela13"), mocGT)
        gridInput(5, 1) = skupni.Tabela16.ToplotneIzgube(cGT("idTabela16"), mocGT)
        gridInput(6, 1) = skupni.Tabela17.Moc100(cGT("idTabela17"), mocGT)
        gridInput(7, 1) = skupni.Tabela17.Moc30(cGT("idTabela17"), mocGT)
        gridInput(8, 1) = skupni.Tabela17.Moc0(cGT("idTabela17"))
        ' When StHra is above 0, row 9 is 40 + 0.003·LBN. Example: LBN 2000 gives 46; otherwise it
        ' is 0.
        If cGT.Sistem("StHra") > 0 Then
            gridInput(9, 1) = CInt(40.0# + 0.003 * cGT.Sistem.LBN)
        Else
            gridInput(9, 1) = 0
        End If
    End Sub

    Private Sub NapolniDovoljeno() Implements cGTOnly_I.NapolniDovoljeno
        ' Up to 100 inclusive the factor is 0.025, above it 0.02. Example: 100 gives 2.5 and 120
        ' gives 2.4.
        If cGT("mocGT") <= 100 Then
            gridInput(5, 3) = 0.025 * cGT("mocGT")
        Else
            gridInput(5, 3) = 0.02 * cGT("mocGT")
        End If
    End Sub

    Private Sub NapolniPoProjektu() Implements cGTOnly_I.NapolniPoProjektu
        ' When no power is stored yet, the informative power from column 1 is used and shown in
        ' row 1 of column 2.
        If cGT("mocGT") = 0 Then
            cGT("mocGT") = gridInput(1, 1)
            gridInput(1, 2) = cGT("mocGT")
        End If
        Dim mocGT As Double = cGT("mocGT")
        gridInput(2, 2) = mocGT * 0.3
        cGT.setData(2, 2, gridInput(2, 2))
        gridInput(3, 2) = skupni.Tabela13.Izkoristek100(cGT("idTabela13"), mocGT)
        cGT.setData(3, 2, gridInput(3, 2))
        gridInput(4, 2) = skupni.Tabela13.Izkoristek30(cGT("idTabela13"), mocGT)
        cGT.setData(4, 2, gridInput(4, 2))
        gridInput(5, 2) = skupni.Tabela16.ToplotneIzgube(cGT("idTabela16"), mocGT)
        cGT.setData(5, 2, gridInput(5, 2))
        gridInput(6, 2) = skupni.Tabela17.Moc100(cGT("idTabela17"), mocGT)
        cGT.setData(6, 2, gridInput(6, 2))
        gridInput(7, 2) = skupni.Tabela17.Moc30(cGT("idTabela17"), mocGT)
        cGT.setData(7, 2, gridInput(7, 2))
        gridInput(8, 2) = skupni.Tabela17.Moc0(cGT("idTabela17"))
        cGT.setData(8, 2, gridInput(8, 2))
        ' For idNacinOgrevanja 2 or 6, row 9 is zeroed; HideWhenFormulas hides that row for the
        ' same ids. Otherwise the informative value from column 1 is copied.
        If cGT("idNacinOgrevanja") = 2 OrElse cGT("idNacinOgrevanja") = 6 Then
            gridInput(9, 2) = 0
        Else
            gridInput(9, 2) = gridInput(9, 1)
        End If
        cGT.setData(9, 2, gridInput(9, 2))
    End Sub


    Private Sub cGTOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PodatkiToForm must run before formatGridCells, which reads cbPrivzete.Checked to decide
        ' whether rows 2 to 8 of column 2 are read-only.
        PodatkiToForm()
        formatGridCells()
        NapolniVnosneObrazceGrid()
        InformativniIzracun()
        NapolniDovoljeno()
    End Sub

#Region "gridInputGrid"
    Public Sub NapolniVnosneObrazceGrid()
        Dim m As String() = {"Nazivna moč generatorja [kW]", _
                             "Moč GT pri 30% obremenitvi [kW]", _
                             "Izkoristek GT pri 100% obremenitvi in test. pogojih [-]", _
                             "Izkoristek GT pri 30% obremenitvi in test. pogojih [-]", _
                             "Toplotne izgube v času obratovalne pripravljenosti [kW]", _
                             "Moč pomožnih el. naprav pri 100% obremenitvi [kW]", _
                             "Moč pomožnih el. naprav pri 30% obremenitvi [kW]", _
                             "Moč pomožnih el. naprav v obrat. pripravljenosti [kW]", _
                             "Moč črpalke za polnjenje hranilnika [W]"}

        For i As Short = 0 To m.Count - 1
            ' Label i goes to row i+1, so the nine labels fill rows 1 to 9 of column 0.
            gridInput(i + 1, 0) = m(i)
        Next
    End Sub

    Private Sub formatGridCells()
        For v As Short = 1 To 8
            gridInput.Rows(v).Height = 27
        Next
        gridInput.Rows(9).Height = 27
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        ' In column 3, only row 5 holds a value (from NapolniDovoljeno) and is read-only; rows 1
        ' to 4 and 6 to 9 are dimmed.
        gridInput.SetCellStyle(5, 3, gridInput.Styles("sReadOnly"))
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(1, 3, 4, 3)
        cr.Style = gridInput.Styles("sDimmed")

        cr = gridInput.GetCellRange(6, 3, 9, 3)
        cr.Style = gridInput.Styles("sDimmed")

        If cbPrivzete.Checked Then
            cr = gridInput.GetCellRange(2, 2, 8, 2)
            cr.Style = gridInput.Styles("sReadOnly")
        End If

        ' Clears the selection so no cell starts highlighted.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Every edited cell is stored in cGT. Only row 1 of column 2 triggers recalculation,
        ' because the defaults and the allowed value are derived from it.
        cGT.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
        If e.Row = 1 AndAlso e.Col = 2 Then
            If cbPrivzete.Checked Then
                NapolniPoProjektu()
            End If
            NapolniDovoljeno()
        End If
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 accepts edits. With defaults checked, only rows 1 and 9 stay editable,
        ' matching the read-only style on rows 2 to 8.
        If e.Col <> 2 Then
            e.Cancel = True
            Exit Sub
        End If

        If cbPrivzete.Checked Then
            If e.Row <> 1 AndAlso e.Row <> 9 Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' The cursor cannot move into column 0 or 3. Column 1 can be selected, but BeforeEdit
        ' blocks editing it.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then e.Cancel = True
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' The Normal style is shared by the grid's cells, so this greys or restores all
            ' ordinary text at once.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Only in edit mode and not while loading, so setting Checked while loading or through
        ' cbPrivzete_Checked outside edit mode neither writes to cGT nor overwrites values.
        If pEditMode AndAlso Not pLoading Then
            ' The flag is stored before restyling, because NapolniPoProjektu and later loads read
            ' it from cGT.
            cGT("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
            NapolniDovoljeno()
        End If
    End Sub

    ''' <summary>
    ''' A True value makes rows 2 to 8 read-only and fills them. A False value only restores the
    ''' Normal style and keeps the current values for the user to change.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange = gridInput.GetCellRange(2, 2, 8, 2)
        If ro Then
            cr.Style = gridInput.Styles("sReadOnly")
        Else
            cr.Style = gridInput.Styles.Normal
        End If
        If ro Then NapolniPoProjektu()
    End Sub
#End Region


    Public Property cbPrivzete_Checked() As Boolean Implements cGTOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            cbPrivzete.Checked = value
        End Set
    End Property

    Public Property Generator() As GeneratorToplote Implements cGTOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal value As GeneratorToplote)
            cGT = value
        End Set
    End Property

    Public Sub HideWhenFormulas() Implements cGTOnly_I.HideWhenFormulas
        ' With StHra 0, row 9 and the heating-method panel are hidden. Otherwise the panel follows
        ' toplaVoda, and row 9 is hidden for idNacinOgrevanja 2 or 6.
        If cGT.Sistem("StHra") = 0 Then
            gridInput.Rows(9).Visible = False
            pnlNacinOgrevanja.Visible = False
        Else
            gridInput.Rows(9).Visible = True
            If cGT.Sistem("toplaVoda") Then
                pnlNacinOgrevanja.Visible = True
            Else
                pnlNacinOgrevanja.Visible = False
            End If

            If cGT("idNacinOgrevanja") = 2 OrElse cGT("idNacinOgrevanja") = 6 Then
                gridInput.Rows(9).Visible = False
            Else
                gridInput.Rows(9).Visible = True
            End If
        End If
        ' idVrstaGT 18 hides the regulation panel and rows 2 to 8, leaving only power and row 9.
        If cGT("idVrstaGT") = 18 Then
            pnlRegulacija.Visible = False
            For v As Short = 2 To 8
                gridInput.Rows(v).Visible = False
            Next
        Else
            pnlRegulacija.Visible = True
            For v As Short = 2 To 8
                gridInput.Rows(v).Visible = True
            Next
        End If
    End Sub

    Public Sub LoadDataFromForm() Implements cGTOnly_I.LoadDataFromForm
    End Sub

    Private Sub pickNacin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNacin.Click
        ' The pick list is filtered by energy source, so without one there is nothing to choose
        ' from.
        If cGT("idVirEnergije") = 0 Then
            MsgBox("Najprej izberite vir energije", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If

        Dim p As New pickTabela
        p.OznakaIn = cGT("idNacinOgrevanja")
        p.imeTabele = "NacinOgrevanjaTV"
        ' Example: an idVirEnergije of 3 gives "AND idVirEnergije = 3".
        p.filterCriteria = String.Format("AND idVirEnergije = {0}", cGT("idVirEnergije"))
        p.RefreshPodatki = AddressOf RefreshNacinCallBackFn
        p.Location = IzracunjaPozicijoZaPick(txtNacin)
        p.Width = txtNacin.Width
        p.Show()
    End Sub
    Private Sub RefreshNacinCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT("idNacinOgrevanja") = Id
        txtNacin.MyText = naziv
        ' Row 9 depends on idNacinOgrevanja. With defaults on it is recomputed, otherwise it is
        ' zeroed in both the grid and cGT. HideWhenFormulas then updates row visibility for the
        ' new method.
        If cbPrivzete.Checked Then
            NapolniPoProjektu()
        Else
            gridInput(9, 2) = 0
            cGT.setData(9, 2, gridInput(9, 2))
        End If
        HideWhenFormulas()
    End Sub


End Class
