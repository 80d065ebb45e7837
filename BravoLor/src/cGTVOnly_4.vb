''' <summary>
''' Shows and edits a GeneratorTV held in cGT, which must be assigned before the control loads
''' because most members use it without a null check. On Load, PodatkiToForm copies the generator's
''' lookup names and stored grid values into the controls, then the grid gets its row labels and
''' cell styles, and column 1 is recomputed. The four lookup fields each open a pickTabela popup
''' whose callback writes the chosen id back to the generator. Grid column 1 holds computed values.
''' Column 2 holds the values stored through setData with the same row and column numbers. The
''' cbPrivzete checkbox locks column 2 and fills it from column 1.
''' </summary>
Public Class cGTVOnly_4
    Inherits System.Windows.Forms.UserControl
    Implements cGTVOnly_I

    Private cGT As GeneratorTV
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Set to True only while PodatkiToForm copies generator values into the controls.
    ''' </summary>
    Private pLoading As Boolean = True

    Public Property Generator() As GeneratorTV Implements cGTVOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal Value As GeneratorTV)
            cGT = Value
        End Set
    End Property

    Public Property EditMode() As Boolean Implements cGTVOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            ' Applying the flag at once keeps the controls in step with it without a separate
            ' call.
            pEditMode = value
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Disabling gridInput also raises its EnabledChanged handler, which greys the grid text.
    ''' </summary>
    Public Sub setEditMode() Implements cGTVOnly_I.setEditMode
        txtNamestitev.Enabled = pEditMode
        pickNamestitev.Visible = pEditMode

        txtVrstaTP.Enabled = pEditMode
        pickVrstaTP.Visible = pEditMode

        txtRazredIzolacijeTP.Enabled = pEditMode
        pickRazredIzolacijeTP.Visible = pEditMode

        txtNacinOgrevanjaTP.Enabled = pEditMode
        pickNacinOgrevanjaTP.Visible = pEditMode

        gridInput.Enabled = pEditMode

        ' 20090907 Novo
        cbPrivzete.Enabled = pEditMode
    End Sub

    Public Sub HideWhenFormulas() Implements cGTVOnly_I.HideWhenFormulas
        ' Row 2 is the pump and storage-charging power row, shown only when the system's StHra
        ' value is above zero. It is rechecked after a new VrstaTP is picked.
        If cGT.Sistem.Item("StHra") > 0 Then
            gridInput.Rows(2).Visible = True
        Else
            gridInput.Rows(2).Visible = False
        End If
    End Sub

    Public Sub LoadDataFromForm() Implements cGTVOnly_I.LoadDataFromForm

    End Sub

    Public Sub PodatkiToForm() Implements cGTVOnly_I.PodatkiToForm
        ' The only member that tolerates a missing generator. InformativniIzracun and the event
        ' handlers do not.
        If cGT Is Nothing Then
            Exit Sub
        End If

        pLoading = True
        txtNamestitev.MyText = cGT.Item("Namestitev")
        txtVrstaTP.MyText = cGT.Item("VrstaTP")
        txtRazredIzolacijeTP.MyText = cGT.Item("RazredTP")
        txtNacinOgrevanjaTP.MyText = cGT.Item("NacinOgrevanja")

        ' Grid cell (row, column) maps straight onto getData/setData indices, so column 2 shows
        ' the stored values for rows 1 and 2.
        gridInput(1, 2) = cGT.getData(1, 2)
        gridInput(2, 2) = cGT.getData(2, 2)

        InformativniIzracun()
        ' Setting Checked raises cbPrivzete_CheckedChanged. That handler writes back and copies
        ' values only when pEditMode is already True.
        cbPrivzete.Checked = cGT.Item("privzeteVrednosti")
        pLoading = False
    End Sub

    Public Function PreveriPolja() As Boolean Implements cGTVOnly_I.PreveriPolja
        Return True
    End Function

    Public Sub InformativniIzracun() Implements cGTVOnly_I.InformativniIzracun
        ' Fills the informative column 1. Row 1 is the boiler power formatted with no decimals.
        ' Row 2 is 40 + 0.003 × LBN rounded by CInt, so LBN 5000 gives 40 + 15 = 55.
        Dim dkotla As Double
        dkotla = cGT.InformativnaMocKotla
        gridInput(1, 1) = Format(dkotla, "#0")
        gridInput(2, 1) = CInt(40 + 0.003 * cGT.Sistem.LBN)
    End Sub

    Public Sub NapolniPoProjektu() Implements cGTVOnly_I.NapolniPoProjektu
        ' Copies each computed column-1 value into column 2 and stores it in the generator, for
        ' both rows.
        gridInput(1, 2) = gridInput(1, 1)
        cGT.setData(1, 2, gridInput(1, 2))
        gridInput(2, 2) = gridInput(2, 1)
        cGT.setData(2, 2, gridInput(2, 2))
    End Sub

    Private Sub NapolniDovoljeno() Implements cGTVOnly_I.NapolniDovoljeno

    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point
        ' Converts the text box's top-left corner to screen coordinates, then moves down by its
        ' height so the popup opens just below the box.
        p = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    ' Namestitev generatorja
    Private Sub pickNamestitev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim pickNACTP As New pickTabela

        ' Preselects the current id, names the lookup table and registers the callback that
        ' receives the chosen id and name.
        pickNACTP.OznakaIn = cGT.Item("idNamestitev")
        pickNACTP.imeTabele = "NamestitevGT"
        pickNACTP.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn
        pickNACTP.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        pickNACTP.Width = txtNamestitev.Width
        pickNACTP.Show()
    End Sub

    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)

        ' Acts only when a different entry is chosen, so picking the same entry again does not
        ' reload the dependent generator values.
        If cGT.Item("idNamestitev") <> Id Then
            cGT.Item("idNamestitev") = Id
            ' 20081222 Tega mora povleči za vsako polje posebej
            txtNamestitev.MyText = naziv
            cGT.PridobiVrednostiNamestitevGT()
        End If
    End Sub

    ' Vrsta toplotne postaje
    Private Sub pickVrstaTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaTP.Click
        Dim pickVRSTP As New pickTabela

        pickVRSTP.OznakaIn = cGT.Item("idVrstaTP")
        pickVRSTP.imeTabele = "VrstaTP"
        pickVRSTP.RefreshPodatki = AddressOf RefreshVrstaTPCallBackFn
        pickVRSTP.Location = IzracunjaPozicijoZaPick(txtVrstaTP)
        pickVRSTP.Width = txtVrstaTP.Width
        pickVRSTP.Show()
    End Sub

    Private Sub RefreshVrstaTPCallBackFn(ByVal Id As Integer, ByVal naziv As String)

        If cGT.Item("idVrstaTP") <> Id Then
            cGT.Item("idVrstaTP") = Id
            txtVrstaTP.MyText = naziv
            cGT.PridobiVrednostiVrstaTP()
            HideWhenFormulas()
        End If
    End Sub

    ' Razred izolacije
    Private Sub pickRazredTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickRazredIzolacijeTP.Click
        Dim pickRAZTP As New pickTabela

        pickRAZTP.OznakaIn = cGT.Item("idRazredTP")
        pickRAZTP.imeTabele = "RazredTP"
        pickRAZTP.RefreshPodatki = AddressOf RefreshRazredTPCallBackFn
        pickRAZTP.Location = IzracunjaPozicijoZaPick(txtRazredIzolacijeTP)
        pickRAZTP.Width = txtRazredIzolacijeTP.Width
        pickRAZTP.Show()
    End Sub

    Private Sub RefreshRazredTPCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        If cGT.Item("idRazredTP") <> Id Then
            cGT.Item("idRazredTP") = Id
            txtRazredIzolacijeTP.MyText = naziv
            cGT.PridobiVrednostiRazredTP()
        End If
    End Sub

    ' Loading form
    Private Sub cGTVOnly_4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Values are loaded first because formatGridCells reads cbPrivzete, which PodatkiToForm
        ' sets from the generator.
        PodatkiToForm()

        ' Napolni vnosne obrazce in rezultate pri začetku in spremembi
        NapolniVnosneObrazceGrid()

        formatGridCells()
        InformativniIzracun()
        NapolniDovoljeno()

    End Sub

    ' Formatiranje grida
    Public Sub NapolniVnosneObrazceGrid()
        Dim VnosniObrazci() As String, i As Short
        ' ReDim with upper bound 1 gives two labels, written to column 0 of rows 1 and 2.
        ReDim VnosniObrazci(1)
        VnosniObrazci(0) = "Nazivna moč toplotne postaje [kW]"
        VnosniObrazci(1) = "Moč črpalk in naprav za polnjenje hranilnika [W]"

        For i = 0 To VnosniObrazci.Count - 1
            gridInput(i + 1, 0) = VnosniObrazci(i)
        Next
    End Sub

    Private Sub formatGridCells()
        ' Višina vrstic
        Dim i As Short, range As C1.Win.C1FlexGrid.CellRange
        ' The loop covers row 1 only.
        For i = 1 To 1
            gridInput.Rows(i).Height = 30
        Next
        ' Nr. vrstice sivo
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        ' Cone brez dovoljeno sive
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")
        ' Informativni izračun sive
        range = gridInput.GetCellRange(1, 3, 1, 3) ' vsaj ena sivo
        range.Style = gridInput.Styles("sDimmed")
        ' Pri privzetih vrednostih sive
        If cbPrivzete.Checked Then
            ' With defaults on, rows 1–2 of column 2 look read-only. gridInput_BeforeEdit enforces
            ' this.
            range = gridInput.GetCellRange(1, 2, 2, 2)
            range.Style = gridInput.Styles("sReadOnly")
        End If
        ' Row and column -1 leave no cell selected after formatting.
        gridInput.Select(-1, -1, True)
    End Sub

    ' Grid events
    Private Sub gridInput_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' The edited cell's row and column are passed unchanged as the generator's data indices.
        cGT.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Samo dovoljeno urejanje
        If Not (e.Col = 2) Then
            e.Cancel = True
        ElseIf cbPrivzete.Checked Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' Keeps the cursor off the label column 0 and column 3. With defaults on, any cursor move
        ' is refused.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then
            e.Cancel = True
            Exit Sub
        End If
        If cbPrivzete.Checked Then
            e.Cancel = True
        End If
    End Sub
    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridInput.EnabledChanged
        ' Grid optics
        If gridInput.Enabled Then
            gridInput.Styles.Item("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles.Item("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim range As C1.Win.C1FlexGrid.CellRange
        ' Covers the column-2 cells of rows 1 and 2.
        range = gridInput.GetCellRange(1, 2, 2, 2)
        If ro Then
            range.Style = gridInput.Styles(("sReadOnly"))
        Else
            range.Style = gridInput.Styles.Normal
        End If
        ' Making the cells read-only also overwrites them with the computed values. Turning it off
        ' keeps the current values but restores normal styling.
        If ro Then NapolniPoProjektu()
    End Sub

#Region "cbPrivzete"
    Public Property cbPrivzete_Checked() As Boolean Implements cGTVOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            cbPrivzete.Checked = value
        End Set
    End Property

#End Region

    Private Sub pickNacinOgrevanjaTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickNacinOgrevanjaTP.Click

        ' The heating-method list is limited to the chosen energy source, so an id of 0 blocks the
        ' picker until one is chosen.
        If cGT.Item("idVirEnergije") = 0 Then
            MsgBox("Najprej izberite vir energije", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If

        Dim pickVRSTP As New pickTabela

        pickVRSTP.OznakaIn = cGT.Item("idNacinOgrevanja")
        pickVRSTP.imeTabele = "NacinOgrevanjaTV"

        ' Passes an extra condition restricting rows to the current idVirEnergije.
        pickVRSTP.filterCriteria = String.Format("AND idVirEnergije = {0}", cGT.Item("idVirEnergije"))
        pickVRSTP.RefreshPodatki = AddressOf RefreshNacinCallBackFn
        pickVRSTP.Location = IzracunjaPozicijoZaPick(txtNacinOgrevanjaTP)
        pickVRSTP.Width = txtNacinOgrevanjaTP.Width
        pickVRSTP.Show()
    End Sub

    Private Sub RefreshNacinCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike the other callbacks, stores the id even when unchanged and reloads no dependent
        ' generator values.
        cGT.Item("idNacinOgrevanja") = Id
        txtNacinOgrevanjaTP.MyText = naziv
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        ' Outside edit mode a change of the checkbox, such as the one in PodatkiToForm, leaves the
        ' generator and grid values untouched.
        If pEditMode Then
            cGT.Item("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub
End Class
