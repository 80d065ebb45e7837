''' <summary>
''' Edits one GeneratorToplote object through a user control that implements cGTOnly_I, using text
''' boxes with pick buttons, two check boxes and a seven-row grid. On Load, the control writes the
''' row labels, fills column 1 with computed reference values, copies the stored values into the
''' boxes and column 2, and then styles the grid. Generator must be set before Load and before any
''' other member that reads cGT, since almost every method indexes it. Pick buttons open pickTabela
''' or pickTemperatura popups whose callbacks write the chosen id back into cGT. Choices that affect
''' layout rerun HideWhenFormulas, which always ends by reapplying setEditMode.
''' </summary>
Public Class  cGTOnly_3
    Inherits UserControl
    Implements cGTOnly_I

#Region "Properties"
    ''' <summary>
    ''' Backing field for Generator, shared by every handler. Assigning a new object does not
    ''' refresh the controls; PodatkiToForm and HideWhenFormulas must run for the form to reflect
    ''' it.
    ''' </summary>
    Dim cGT As GeneratorToplote
    Public Property Generator() As GeneratorToplote Implements cGTOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal value As GeneratorToplote)
            cGT = value
        End Set
    End Property


    ''' <summary>
    ''' Read by setEditMode, HideWhenFormulas, the characteristics dialog and
    ''' cbPrivzete_CheckedChanged. It starts False, so a fresh control is read-only.
    ''' </summary>
    Dim pEditMode As Boolean = False
    Public Property EditMode() As Boolean Implements cGTOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' Assigning the flag reapplies all enable and visible states at once, so callers need
            ' not call setEditMode separately.
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Enables the text boxes and shows their pick buttons only while editing. It reads cGT, so
    ''' Generator must already be set.
    ''' </summary>
    Public Sub setEditMode() Implements cGTOnly_I.setEditMode
        Me.txtNamestitev.Enabled = pEditMode
        Me.pickNamestitev.Visible = pEditMode
        Me.txtVrstaTC.Enabled = pEditMode
        Me.pickVrstaTC.Visible = pEditMode
        Me.txtIzdelavaTC.Enabled = pEditMode
        Me.pickIzdelavaTC.Visible = pEditMode
        ' The box stays locked even in edit mode when Prioriteta is "2", ToplaVoda is set and
        ' idNacinDelovanja is 2. In that case HideWhenFormulas fixes TempIzstop at 50.
        Me.txtTempIzstop.Enabled = pEditMode And Not (cGT("Prioriteta") = "2" AndAlso cGT.Sistem.ToplaVoda AndAlso cGT("idNacinDelovanja") = 2)
        ' A pick button is shown only for an enabled box, so it follows the lock above.
        Me.pickTempIzstop.Visible = pEditMode AndAlso txtTempIzstop.Enabled
        Me.txtTempVira.Enabled = pEditMode
        ' Depends on txtTempVira.Visible, which HideWhenFormulas sets from idVrstaTC.
        ' HideWhenFormulas therefore has to run first for this button to match the box.
        Me.pickTempVira.Visible = txtTempVira.Visible AndAlso pEditMode
        Me.txtDelovanjeTC.Enabled = pEditMode And Not (cGT("Prioriteta") = "2" AndAlso cGT.Sistem.ToplaVoda AndAlso cGT("idNacinDelovanja") = 2)
        Me.pickDelovanjeTC.Visible = pEditMode AndAlso txtDelovanjeTC.Enabled AndAlso txtDelovanjeTC.Visible

        Me.cbPrivzete.Enabled = pEditMode
        ' Toggling Enabled raises gridInput_EnabledChanged, which recolours the grid text.
        Me.gridInput.Enabled = pEditMode
        cbKorekcija.Enabled = pEditMode
    End Sub

    ''' <summary>
    ''' Derives label, box and grid-row visibility from the current cGT ids, and may also write
    ''' idDelovanjeTC and TempIzstop back into cGT. Later blocks override earlier ones, so the order
    ''' of the blocks decides the final state.
    ''' </summary>
    Public Sub HideWhenFormulas() Implements cGTOnly_I.HideWhenFormulas
        ' Source temperature is offered only for idVrstaTC 3 or 4. Any other id, including 0
        ' before a type is chosen, hides it.
        If (cGT("idVrstaTC") = 3) OrElse (cGT("idVrstaTC") = 4) Then
            lblTempVira.Visible = True
            txtTempVira.Visible = True
            Me.pickTempVira.Visible = True
        Else
            lblTempVira.Visible = False
            txtTempVira.Visible = False
            Me.pickTempVira.Visible = False
        End If
        'Delovanje 4-dve toplotni cevki(sk. in tk.)
        If (cGT.Sistem("StGenB") = 1) Then
            lblDelovanjeTC.Visible = True
            txtDelovanjeTC.Visible = True
            pickDelovanjeTC.Visible = pEditMode
            ' With StGenB equal to 1 the operation id is forced to 4, the same single id that
            ' pickDelovanjeTC_Click allows in that case. The Select below then hides rows 4 and 5.
            cGT("idDelovanjeTC") = 4
        End If
        ' Rows 1 and 2 carry the first two labels written by NapolniVnosneObrazceGrid. Value 3
        ' shows both, 2 shows only row 2, and any other value shows only row 1. CInt throws if the
        ' stored value cannot be converted.
        Select Case CInt(cGT("idNacinDelovanja"))
            Case 3
                Me.gridInput.Rows(1).Visible = True
                Me.gridInput.Rows(2).Visible = True
            Case 2
                Me.gridInput.Rows(1).Visible = False
                Me.gridInput.Rows(2).Visible = True
            Case Else
                Me.gridInput.Rows(1).Visible = True
                Me.gridInput.Rows(2).Visible = False
        End Select

        ' temp amb deloanje tc
        Select Case CInt(cGT("idDelovanjeTC"))
            ' Rows 4 and 5 appear only when avtomaticnoDelovanje is True: id 3 shows both, id 4
            ' shows neither, other ids show only row 4. Row 4 is decided again by the If block
            ' that follows.
            Case 3
                If cGT("avtomaticnoDelovanje") = True Then
                    Me.gridInput.Rows(5).Visible = True
                    Me.gridInput.Rows(4).Visible = True
                Else
                    Me.gridInput.Rows(5).Visible = False
                    Me.gridInput.Rows(4).Visible = False
                End If
            Case 4
                Me.gridInput.Rows(5).Visible = False
                Me.gridInput.Rows(4).Visible = False
            Case Else
                If cGT("avtomaticnoDelovanje") = True Then
                    Me.gridInput.Rows(4).Visible = True
                    Me.gridInput.Rows(5).Visible = False
                Else
                    Me.gridInput.Rows(4).Visible = False
                    Me.gridInput.Rows(5).Visible = False
                End If
        End Select
        ' This overrides the StGenB block above: when avtomaticnoDelovanje is not True, the box is
        ' hidden even if StGenB is 1.
        If cGT("avtomaticnoDelovanje") = True Then
            lblDelovanjeTC.Visible = True
            txtDelovanjeTC.Visible = True
            pickDelovanjeTC.Visible = pEditMode
        Else
            lblDelovanjeTC.Visible = False
            txtDelovanjeTC.Visible = False
            pickDelovanjeTC.Visible = False
            End If
        ' For idNacinDelovanja 2 with Prioriteta "2", the operation resets to id 1 and its name is
        ' reloaded through PridobiDelovanjeTC. TempIzstop is set to 50 and displayed. These writes
        ' happen on every call, replacing any earlier choice.
        If (cGT("idNacinDelovanja") = 2) AndAlso (cGT("Prioriteta") = "2") Then
            Me.gridInput.Rows(4).Visible = False
            cGT("idDelovanjeTC") = 1
            cGT.PridobiDelovanjeTC()
            Me.txtDelovanjeTC.MyText = cGT("DelovanjeTC")
            cGT("TempIzstop") = 50
            Me.txtTempIzstop.MyText = cGT("TempIzstop")
        ElseIf cGT("idDelovanjeTC") = 4 Then
            Me.gridInput.Rows(4).Visible = False
        Else
            Me.gridInput.Rows(4).Visible = True
        End If
        ' Final visibility of the operation box and label for the locked case (Prioriteta "2",
        ' ToplaVoda, idNacinDelovanja 2), overriding the avtomaticnoDelovanje block. The pick
        ' button is handled by setEditMode below.
        Me.txtDelovanjeTC.Visible = Not (cGT("Prioriteta") = "2" AndAlso cGT.Sistem.ToplaVoda AndAlso cGT("idNacinDelovanja") = 2)
        Me.lblDelovanjeTC.Visible = Not (cGT("Prioriteta") = "2" AndAlso cGT.Sistem.ToplaVoda AndAlso cGT("idNacinDelovanja") = 2)
        ' Runs last because the pick-button visibility in setEditMode reads the Visible states
        ' computed above.
        Me.setEditMode()
    End Sub
    Public Sub LoadDataFromForm() Implements cGTOnly_I.LoadDataFromForm
    End Sub

    ''' <summary>
    ''' Copies stored names and values from cGT into the controls without touching visibility.
    ''' </summary>
    Sub PodatkiToForm() Implements cGTOnly_I.PodatkiToForm
        Me.txtNamestitev.MyText = cGT("Namestitev")
        Me.txtVrstaTC.MyText = cGT("VrstaTC")
        Me.txtIzdelavaTC.MyText = cGT("IzdelavaTC")
        Me.txtDelovanjeTC.MyText = cGT("DelovanjeTC")
        Me.txtTempIzstop.MyText = cGT("tempIzstop")
        Me.txtTempVira.MyText = cGT("tempVir")

        ' Setting Checked raises cbPrivzete_CheckedChanged, which writes back to cGT only when
        ' pEditMode is True.
        Me.cbPrivzete.Checked = cGT("privzeteVrednosti")
        ' Only column 2 of rows 1 to 7 is loaded from cGT; column 1 holds the values from
        ' InformativniIzracun.
        For i As Integer = 1 To 7
            Me.gridInput(i, 2) = cGT.getData(i, 2)
        Next

        Me.cbKorekcija.Checked = cGT("korekcijaTC")
    End Sub


    Function PreveriPolja() As Boolean Implements cGTOnly_I.PreveriPolja
        Return True
    End Function

    Sub InformativniIzracun() Implements cGTOnly_I.InformativniIzracun
        ' CInt rounds to a whole number, with halves going to even (12.5 becomes 12), so the "#0"
        ' format below never has decimals to drop.
        Dim Qn As Double = CInt(cGT.Qn(False))
        Me.gridInput(1, 1) = Format(Qn, "#0")
        ' Row 2 receives a value only when ZaTV is set; otherwise it shows 0.
        If cGT.ZaTV Then
            Me.gridInput(2, 1) = cGT.InformativnaMocKotla
        Else
            Me.gridInput(2, 1) = 0
        End If

        ' The reference value for row 3 is the constant 3.
        Me.gridInput(3, 1) = 3

    End Sub

    ''' <summary>
    ''' Copies reference column 1 of rows 1 to 3 into editable column 2 and stores each value in
    ''' cGT, so the defaults are both shown and saved. PoProjektuReadOnly calls it when cbPrivzete
    ''' becomes checked.
    ''' </summary>
    Public Sub NapolniPoProjektu() Implements cGTOnly_I.NapolniPoProjektu
        Me.gridInput(1, 2) = Me.gridInput(1, 1)
        cGT.setData(1, 2, Me.gridInput(1, 2))
        Me.gridInput(2, 2) = Me.gridInput(2, 1)
        cGT.setData(2, 2, Me.gridInput(2, 2))
        Me.gridInput(3, 2) = Me.gridInput(3, 1)
        cGT.setData(3, 2, Me.gridInput(3, 2))
    End Sub

    Private Sub NapolniDovoljeno() Implements cGTOnly_I.NapolniDovoljeno
    End Sub
#End Region

    ''' <summary>
    ''' Converts the box location from parent to screen coordinates and moves it down by the box
    ''' height, so a popup opens just under the box. For example, a box at screen (200,150) with
    ''' height 20 gives (200,170).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    ''' <summary>
    ''' Opens a non-modal pick list for NamestitevGT under the box. The selection arrives later
    ''' through RefreshNamestitevCallBackFn.
    ''' </summary>
    Private Sub pickNamestitev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim frmPick As New pickTabela
        frmPick.OznakaIn = cGT("idNamestitev")
        frmPick.imeTabele = "NamestitevGT"
        frmPick.RefreshPodatki = AddressOf Me.RefreshNamestitevCallBackFn
        frmPick.Location = IzracunjaPozicijoZaPick(Me.txtNamestitev)
        frmPick.Width = txtNamestitev.Width
        frmPick.Show()
    End Sub

    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Only a changed id updates cGT and reloads dependent values, so picking the same entry
        ' again leaves them untouched.
        If cGT("idNamestitev") <> Id Then
            cGT("idNamestitev") = Id
            txtNamestitev.MyText = naziv
            cGT.PridobiVrednostiNamestitevGT()
        End If
    End Sub

    Private Sub pickVrstaTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaTC.Click
        Dim frmPick As New pickTabela
        frmPick.OznakaIn = cGT("idVrstaTC")
        frmPick.imeTabele = "VrstaTC"
        ' In the locked case (Prioriteta "2", ToplaVoda, idNacinDelovanja 2) the list is limited
        ' to id 1.
        If cGT("Prioriteta") = "2" AndAlso cGT.Sistem.ToplaVoda AndAlso cGT("idNacinDelovanja") = 2 Then
            frmPick.filterCriteria = " and (id = 1)"
        End If

        frmPick.RefreshPodatki = AddressOf Me.RefreshVrstaTCCallBackFn
        frmPick.Location = IzracunjaPozicijoZaPick(Me.txtVrstaTC)
        frmPick.Width = txtVrstaTC.Width
        frmPick.Show()
    End Sub

    ''' <summary>
    ''' Setting the type reloads table values and reruns HideWhenFormulas, because idVrstaTC decides
    ''' whether source temperature is shown.
    ''' </summary>
    Private Sub RefreshVrstaTCCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT("idVrstaTC") = Id
        txtVrstaTC.MyText = naziv
        cGT.PridobiVrednostiTabelaTC()
        HideWhenFormulas()
    End Sub

    Private Sub pickIzdelavaTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickIzdelavaTC.Click
        Dim frmPick As New pickTabela
        frmPick.OznakaIn = cGT("idIzdelavaTC")
        frmPick.imeTabele = "IzdelavaTC"
        frmPick.RefreshPodatki = AddressOf Me.RefreshIzdelavaCallBackFn
        frmPick.Location = IzracunjaPozicijoZaPick(Me.txtIzdelavaTC)
        frmPick.Width = txtIzdelavaTC.Width
        frmPick.Show()
    End Sub

    ''' <summary>
    ''' Unlike the Namestitev callback, this one stores the id even when it has not changed.
    ''' HideWhenFormulas is not rerun because it does not read idIzdelavaTC.
    ''' </summary>
    Private Sub RefreshIzdelavaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT("idIzdelavaTC") = Id
        txtIzdelavaTC.MyText = naziv
        cGT.PridobiVrednostiTabelaTC()
    End Sub

    Private Sub pickDelovanjeTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickDelovanjeTC.Click
        Dim frmPick As New pickTabela
        frmPick.OznakaIn = cGT("idDelovanjeTC")
        frmPick.imeTabele = "DelovanjeTC"
        ' The filter is built in pieces. StGenB 1 allows only id 4. Otherwise, Vezava 0 starts
        ' with id 1 and any other Vezava with ids 2 and 3. For example, Vezava 1 with Prioriteta
        ' "1" and ToplaVoda gives " AND (Id = 2 OR Id = 3 OR Id = 4)".
        If (cGT.Sistem("StGenB") = 1) Then
            frmPick.filterCriteria = " AND Id = 4"
        Else
            If cGT.Sistem("Vezava") = 0 Then
                frmPick.filterCriteria = " AND (Id = 1"
            Else
                frmPick.filterCriteria = " AND (Id = 2 OR Id = 3"
            End If
            ' Prioriteta 1
            If (cGT("Prioriteta") = "1") AndAlso cGT.Sistem.ToplaVoda Then
                ' Both branches close the parenthesis opened above, keeping the filter balanced.
                frmPick.filterCriteria &= " OR Id = 4)"
            Else
                frmPick.filterCriteria &= ")"
            End If
        End If

        frmPick.RefreshPodatki = AddressOf Me.RefreshDelovanjeCallBackFn
        frmPick.Location = IzracunjaPozicijoZaPick(Me.txtDelovanjeTC)
        frmPick.Width = txtIzdelavaTC.Width
        frmPick.Show()
    End Sub

    ''' <summary>
    ''' The operation id decides rows 4 and 5, so HideWhenFormulas reruns.
    ''' </summary>
    Private Sub RefreshDelovanjeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT("idDelovanjeTC") = Id
        txtDelovanjeTC.MyText = naziv
        HideWhenFormulas()
    End Sub

    ''' <summary>
    ''' Opens the temperature picker in TemperaturaVira mode, starting from the stored tempVir.
    ''' </summary>
    Private Sub pickTempVira_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTempVira.Click
        Dim frmPick As New pickTemperatura
        frmPick.TemperaturaIn = cGT("tempVir")
        frmPick.FixedWidth = Me.txtTempVira.Width
        frmPick.Temperatura = pickTemperatura.eTemperatura.TemperaturaVira
        frmPick.RefreshPodatki = AddressOf Me.RefreshTemperaturaViraCallBackFn
        frmPick.Location = IzracunjaPozicijoZaPick(Me.txtTempVira)
        frmPick.Show()
    End Sub

    ''' <summary>
    ''' The callback's Id is stored as tempVir. No table values are reloaded here.
    ''' </summary>
    Private Sub RefreshTemperaturaViraCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT("tempVir") = Id
        txtTempVira.MyText = naziv
    End Sub

    Private Sub pickTempIzstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickTempIzstop.Click
        Dim frmPick As New pickTemperatura
        frmPick.TemperaturaIn = cGT("tempIzstop")
        frmPick.FixedWidth = Me.txtTempVira.Width
        frmPick.Temperatura = pickTemperatura.eTemperatura.IzstopnaTemepratura
        frmPick.RefreshPodatki = AddressOf Me.RefreshIzstopnaTemperaturaCallBackFn
        frmPick.Location = IzracunjaPozicijoZaPick(Me.txtTempIzstop)
        frmPick.Show()
    End Sub

    ''' <summary>
    ''' Unlike source temperature, a new outlet temperature also reloads table values through
    ''' PridobiVrednostiTabelaTC.
    ''' </summary>
    Private Sub RefreshIzstopnaTemperaturaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT("tempIzstop") = Id
        txtTempIzstop.MyText = naziv
        cGT.PridobiVrednostiTabelaTC()
    End Sub

    ''' <summary>
    ''' Order matters: labels first, then reference column 1, then stored values. Styling comes last
    ''' because formatGridCells reads cbPrivzete.Checked, which PodatkiToForm has just set.
    ''' </summary>
    Private Sub cGTOnly_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NapolniVnosneObrazceGrid()
        InformativniIzracun()
        PodatkiToForm()
        formatGridCells()
        NapolniDovoljeno()
    End Sub

    ''' <summary>
    ''' Writes seven labels into column 0 of rows 1 to 7; the first label changes with ToplaVoda.
    ''' Row numbers used elsewhere (4 and 5 clamped in AfterEdit, 1 to 3 tied to cbPrivzete) follow
    ''' this order.
    ''' </summary>
    Public Sub NapolniVnosneObrazceGrid()
        Dim vn() As String
        Dim i As Short
        Dim Qn As String = "Nazivna toplotna moč TČ [kW]"
        If cGT.Sistem.ToplaVoda Then
            Qn = "Nazivna toplotna moč TČ-ogrevanje [kW]"
        End If
        vn = New String() {Qn, "Nazivna toplotna moč TČ-topla voda [kW]", _
                            "Potreben čas mirovanja TČ med posameznimi vklopi [h/dan]", _
                            "Bivalentna temperatura TČ [°C]", _
                            "Spodnja temp. izklopa TČ [°C]", _
                            "Električna moč naprav na primarnem krogu [W]", _
                            "Električna moč naprav na sekundarnem krogu [W]" _
                  }
        ' vn.Count is 7, so i runs from 0 to 6 and fills rows 1 to 7.
        For i = 0 To vn.Count - 1
            gridInput(i + 1, 0) = vn(i)
        Next
    End Sub

    Private Sub formatGridCells()
        Dim r As C1.Win.C1FlexGrid.CellRange

        For i As Short = 1 To 7
            gridInput.Rows(i).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")

        ' Column 3 of all seven rows gets the dimmed style, and BeforeRowColChange also keeps the
        ' cursor out of it.
        r = gridInput.GetCellRange(1, 3, 7, 3)     ' disable ali prazne celice
        r.Style = gridInput.Styles("sDimmed")
        ' With cbPrivzete checked, rows 1 to 3 of column 2 are styled read-only, matching
        ' BeforeEdit, which refuses edits there.
        If cbPrivzete.Checked Then
            r = Me.gridInput.GetCellRange(1, 2, 3, 2)
            r.Style = Me.gridInput.Styles("sReadOnly")
        End If
        ' Selecting row -1, column -1 leaves no cell selected after loading.
        gridInput.Select(-1, -1, True)
    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        Dim s1 As String = gridInput(e.Row, e.Col)
        Dim d1 As Double = 0

        ' Only numeric text is clamped: values in row 4 above 4 become 4, and values in row 5
        ' above -3 become -3. For example, entering 6 in row 4 keeps 4, and entering 0 in row 5
        ' keeps -3. Text that does not parse is passed on unchanged.
        If Double.TryParse(s1, d1) Then
            If e.Row = 4 Then
                If gridInput(e.Row, e.Col) > 4 Then
                    gridInput(e.Row, e.Col) = 4
                End If
            ElseIf e.Row = 5 AndAlso gridInput(e.Row, e.Col) > -3 Then
                gridInput(e.Row, e.Col) = -3
            End If
        End If
        ' Whatever the cell holds after clamping is written to cGT at the same row and column.
        cGT.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub

    ''' <summary>
    ''' Only column 2 is editable. Its rows 1 to 3 are locked while cbPrivzete is checked, because
    ''' they then hold copied reference values.
    ''' </summary>
    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        If e.Col <> 2 Then
            e.Cancel = True
        ElseIf Me.cbPrivzete.Checked AndAlso e.Row <= 3 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the cursor out of label column 0 and dimmed column 3. Column 1 can still be selected,
    ''' but BeforeEdit blocks editing it.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Changes the shared Normal style, so every cell using that style is greyed or restored
    ''' together.
    ''' </summary>
    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If Me.gridInput.Enabled Then
            Me.gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            Me.gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub
    ''' <summary>
    ''' Switches rows 1 to 3 of column 2 between read-only and Normal styles. Turning read-only on
    ''' also copies in the reference values; turning it off keeps the current values.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim r As C1.Win.C1FlexGrid.CellRange = Me.gridInput.GetCellRange(1, 2, 3, 2)
        If ro Then
            r.Style = Me.gridInput.Styles("sReadOnly")
        Else
            r.Style = Me.gridInput.Styles.Normal
        End If
        If ro Then
            NapolniPoProjektu()
        End If
    End Sub
    ''' <summary>
    ''' Klik na pick karakteristike TC, odpres se ista forma kot v laualah GT
    ''' </summary>
    ''' <param name="sender">Pick gumb</param>
    ''' <param name="e">Click eventArgs</param>
    ''' <remarks></remarks>
    Private Sub pickCasDelovanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickKarakteristikaTC.Click
        ' Without a chosen type (idVrstaTC 0), the user is warned and no dialog opens.
        If cGT("idVrstaTC") = 0 Then
            MsgBox("Najprej izberite vrsto TČ", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Opozorilo")
            Exit Sub
        End If
        ' Computes the popup position inline in the same way as IzracunjaPozicijoZaPick, just
        ' under the button.
        Dim p As Point = pickKarakteristikaTC.Parent.PointToScreen(pickKarakteristikaTC.Location)
        p.Offset(0, pickKarakteristikaTC.Height)
        ' Value 3 opens the two-grid dialog, loading getKarakteristikeTC values into gridInput and
        ' getKarakteristikeTCTV values into gridInputTV. Value 2 loads only the TCTV set into a
        ' single grid, and any other value loads the TC set. Only visible columns from 1 onward
        ' are copied, in both directions.
        If cGT("idNacinDelovanja") = 3 Then  '(3=toplovodno+ogrevanje)
            Dim cForm As New frmKarakteristikaTCTV
            cForm.Mode = Me.pEditMode
            cForm.VrstaTC = cGT("idVrstaTC")
            For j As Integer = 1 To cForm.gridInput.Cols.Count - 1
                If cForm.gridInput.Cols(j).Visible Then
                    cForm.gridInput(1, j) = cGT.getKarakteristikeTC(1, j)
                    cForm.gridInput(2, j) = cGT.getKarakteristikeTC(2, j)
                End If
            Next
            For j As Integer = 1 To cForm.gridInputTV.Cols.Count - 1
                If cForm.gridInputTV.Cols(j).Visible Then
                    cForm.gridInputTV(1, j) = cGT.getKarakteristikeTCTV(1, j)
                    cForm.gridInputTV(2, j) = cGT.getKarakteristikeTCTV(2, j)
                End If
            Next
            cForm.Location = p
            ' The dialog is modal, and values are copied back only when it returns Yes; any other
            ' result leaves cGT unchanged.
            If cForm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                For j As Integer = 1 To cForm.gridInput.Cols.Count - 1
                    If cForm.gridInput.Cols(j).Visible Then
                        cGT.setKarakteristikeTC(1, j, cForm.gridInput(1, j))
                        cGT.setKarakteristikeTC(2, j, cForm.gridInput(2, j))
                    End If
                Next
                For j As Integer = 1 To cForm.gridInputTV.Cols.Count - 1
                    If cForm.gridInputTV.Cols(j).Visible Then
                        cGT.setKarakteristikeTCTV(1, j, cForm.gridInputTV(1, j))
                        cGT.setKarakteristikeTCTV(2, j, cForm.gridInputTV(2, j))
                    End If
                Next
            End If
        ElseIf cGT("idNacinDelovanja") = 2 Then
            Dim cForm As New frmKarakteristikaTC
            cForm.Mode = Me.pEditMode
            cForm.VrstaTC = cGT("idVrstaTC")

            For j As Integer = 1 To cForm.gridInput.Cols.Count - 1
                If cForm.gridInput.Cols(j).Visible Then
                    ' In this mode the single-grid dialog shows and saves the TCTV set rather than
                    ' the TC set.
                    cForm.gridInput(1, j) = cGT.getKarakteristikeTCTV(1, j)
                    cForm.gridInput(2, j) = cGT.getKarakteristikeTCTV(2, j)
                End If
            Next
            cForm.Location = p
            If cForm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                For j As Integer = 1 To cForm.gridInput.Cols.Count - 1
                    If cForm.gridInput.Cols(j).Visible Then
                        cGT.setKarakteristikeTCTV(1, j, cForm.gridInput(1, j))
                        cGT.setKarakteristikeTCTV(2, j, cForm.gridInput(2, j))
                    End If
                Next
            End If
        Else
            Dim cForm As New frmKarakteristikaTC
            cForm.Mode = Me.pEditMode
            cForm.VrstaTC = cGT("idVrstaTC")
            For j As Integer = 1 To cForm.gridInput.Cols.Count - 1
                If cForm.gridInput.Cols(j).Visible Then
                    cForm.gridInput(1, j) = cGT.getKarakteristikeTC(1, j)
                    cForm.gridInput(2, j) = cGT.getKarakteristikeTC(2, j)
                End If
            Next
            cForm.Location = p
            If cForm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                For j As Integer = 1 To cForm.gridInput.Cols.Count - 1
                    If cForm.gridInput.Cols(j).Visible Then
                        cGT.setKarakteristikeTC(1, j, cForm.gridInput(1, j))
                        cGT.setKarakteristikeTC(2, j, cForm.gridInput(2, j))
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting this raises cbPrivzete_CheckedChanged, so the edit-mode rules there still apply.
    ''' </summary>
    Public Property cbPrivzete_Checked() As Boolean Implements cGTOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            cbPrivzete.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Writes the flag to cGT on every change, regardless of pEditMode, including the change raised
    ''' when PodatkiToForm loads it.
    ''' </summary>
    Private Sub cbKorekcija_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKorekcija.CheckedChanged
        cGT("korekcijaTC") = cbKorekcija.Checked
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Outside edit mode a Checked change, such as the one from PodatkiToForm, leaves both cGT
        ' and the grid styling alone.
        If Me.pEditMode Then
            cGT("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub
End Class
