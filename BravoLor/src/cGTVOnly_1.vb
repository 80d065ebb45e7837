' Shows and edits the values of a GeneratorTV object in a C1FlexGrid whose rows 1–5 each hold one
' quantity. Column 0 holds the labels, column 1 holds informative values computed from lookup
' tables, and column 2 holds the values stored in the generator through getData/setData. On Load,
' PodatkiToForm copies the generator into the controls, then the labels, styles and informative
' values are filled in. When cbPrivzete is checked, column 2 rows 2–4 become read-only and
' NapolniPoProjektu refills them from the tables. The pick buttons open pickTabela popups, which
' report the chosen id and name back through callbacks.
Imports C1.Win.C1FlexGrid


Public Class cGTVOnly_1
    Inherits System.Windows.Forms.UserControl
    Implements cGTVOnly_I

    ''' <summary>
    ''' Must be assigned before the control loads, because Load and nearly every method read from it
    ''' without a check.
    ''' </summary>
    Private cGT As GeneratorTV
    ''' <summary>
    ''' While this is False, changes to cbPrivzete (including the one PodatkiToForm makes) are not
    ''' written back to the generator and do not relock or refill the grid.
    ''' </summary>
    Private pEditMode As Boolean = False

    Public Property Generator() As GeneratorTV Implements cGTVOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(ByVal value As GeneratorTV)
            cGT = value
        End Set
    End Property

    Public Property cbPrivzete_Checked() As Boolean Implements cGTVOnly_I.cbPrivzete_Checked
        Get
            Return Me.cbPrivzete.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.cbPrivzete.Checked = value
        End Set
    End Property

    Public Property EditMode() As Boolean Implements cGTVOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            setEditMode()
        End Set
    End Property


    Public Sub setEditMode() Implements cGTVOnly_I.setEditMode

        Me.txtNamestitev.Enabled = pEditMode
        Me.pickNamestitev.Visible = pEditMode

        Me.txtNacin.Enabled = pEditMode
        ' pickNacin stays hidden when HideWhenFormulas has hidden txtNacin, even in edit mode.
        Me.pickNacin.Visible = Me.txtNacin.Visible And pEditMode

        Me.cbPrivzete.Enabled = pEditMode
        Me.gridInput.Enabled = pEditMode
    End Sub

    Public Sub HideWhenFormulas() Implements cGTVOnly_I.HideWhenFormulas
        ' Because this is an ElseIf chain, when StHra is 0 the visibility of row 5 is left as it
        ' was. NapolniVnosneObrazceGrid hides the last row in that case.
        If cGT.Sistem("StHra") = 0 Then
            lblNacin.Visible = False
            txtNacin.Visible = False
            pickNacin.Visible = False

        ElseIf cGT("idNacinOgrevanja") = 2 OrElse cGT("idNacinOgrevanja") = 6 Then
            ' Row 5 is hidden for the same two heating ids for which NapolniPoProjektu writes 0
            ' into row 5.
            Me.gridInput.Rows(5).Visible = False
        Else
            Me.gridInput.Rows(5).Visible = True

        End If

        If cGT("idVrstaGTV") = 18 Then
            Me.gridInput.Rows(2).Visible = False
            Me.gridInput.Rows(3).Visible = False
            Me.gridInput.Rows(4).Visible = False
        Else
            Me.gridInput.Rows(2).Visible = True
            Me.gridInput.Rows(3).Visible = True
            Me.gridInput.Rows(4).Visible = True
        End If
    End Sub

    Public Sub LoadDataFromForm() Implements cGTVOnly_I.LoadDataFromForm

    End Sub

    Public Sub PodatkiToForm() Implements cGTVOnly_I.PodatkiToForm
        Dim i As Integer

        ' Column 2 is filled before cbPrivzete is set. Setting the checkbox last can raise
        ' CheckedChanged, which in edit mode writes it back and may overwrite rows 2–5 from the
        ' tables.
        Me.txtNamestitev.MyText = cGT("Namestitev")
        Me.txtNacin.MyText = cGT("NacinOgrevanja")
        For i = 1 To 5
            Me.gridInput.Item(i, 2) = cGT.getData(i, 2)
        Next

        InformativniIzracun()

        Me.cbPrivzete.Checked = cGT("privzeteVrednosti")
    End Sub

    Public Function PreveriPolja() As Boolean Implements cGTVOnly_I.PreveriPolja
        Return (True)
    End Function

    Public Sub InformativniIzracun() Implements cGTVOnly_I.InformativniIzracun
        Dim P1 As Double
        P1 = cGT.InformativnaMocKotla
        ' "#0" rounds to a whole number, so 12.6 is shown as "13". NapolniPoProjektu may later
        ' copy this string as the generator's power.
        Me.gridInput.Item(1, 1) = Format(P1, "#0")
        Me.gridInput.Item(2, 1) = skupni.Tabela13.Izkoristek100(cGT("idTabela13"), P1)
        Me.gridInput.Item(3, 1) = skupni.Tabela17.Moc100(cGT("idTabela17"), P1)
        Me.gridInput.Item(4, 1) = skupni.Tabela17.Moc0(cGT("idTabela17"))
        ' CInt rounds to the nearest integer. For example, LBN = 2000 gives 40 + 6 = 46.
        Me.gridInput.Item(5, 1) = CInt(40 + 0.003 * cGT.Sistem.LBN)
    End Sub

    Public Sub NapolniPoProjektu() Implements cGTVOnly_I.NapolniPoProjektu
        ' A zero power is treated as unset. The informative value from column 1 is then adopted
        ' into both the generator and the grid, and P1 is read back from the generator.
        If cGT("mocKotla") = 0 Then
            cGT("mocKotla") = Me.gridInput.Item(1, 1)
            Me.gridInput.Item(1, 2) = cGT("mocKotla")
        End If
        Dim P1 As Double
        P1 = cGT("mocKotla")

        ' Each table value is written to the grid and immediately stored with setData at the same
        ' row and column, so the grid and the generator stay equal.
        Me.gridInput.Item(2, 2) = skupni.Tabela13.Izkoristek100(cGT("idTabela13"), P1)
        cGT.setData(2, 2, Me.gridInput.Item(2, 2))

        Me.gridInput.Item(3, 2) = skupni.Tabela17.Moc100(cGT("idTabela17"), P1)
        cGT.setData(3, 2, Me.gridInput.Item(3, 2))

        Me.gridInput.Item(4, 2) = skupni.Tabela17.Moc0(cGT("idTabela17"))
        cGT.setData(4, 2, Me.gridInput.Item(4, 2))

        If cGT("idNacinOgrevanja") = 2 OrElse cGT("idNacinOgrevanja") = 6 Then
            Me.gridInput.Item(5, 2) = 0
        Else
            ' Otherwise row 5 takes the informative value computed in column 1, so
            ' InformativniIzracun must have run first.
            Me.gridInput.Item(5, 2) = Me.gridInput.Item(5, 1)
        End If
        cGT.setData(5, 2, Me.gridInput.Item(5, 2))
    End Sub

    Private Sub NapolniDovoljeno() Implements cGTVOnly_I.NapolniDovoljeno

    End Sub

    'formatira pos. in velikost polja za dialog
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Drawing.Point
        Dim tmpPosition As Drawing.Point

        ' Converts the text box location to screen coordinates through its parent, then moves it
        ' down by the box height. For example, a box at (10,20) in a parent whose screen origin is
        ' (100,200), with height 22, gives (110,242).
        tmpPosition = txt.Parent.PointToScreen(txt.Location)
        tmpPosition.Offset(0, txt.Height)
        Return tmpPosition
    End Function
    Private Sub pickNamestitev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickNamestitev.Click
        Dim foNamestitev As New pickTabela

        foNamestitev.OznakaIn = cGT("idNamestitev")
        foNamestitev.imeTabele = "NamestitevGT"
        ' The popup is shown modelessly, and the selection arrives later through this callback.
        foNamestitev.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn

        'formatira pos. in velikost polja
        foNamestitev.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        foNamestitev.Width = txtNamestitev.Width

        foNamestitev.Show()
    End Sub


    'prekopiraj podatke
    Private Sub RefreshNamestitevCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' If the same id is picked again, nothing changes and PridobiVrednostiNamestitevGT is not
        ' called again.
        If cGT("idNamestitev") <> Id Then 'vsebina se je spremenila

            cGT("idNamestitev") = Id
            Me.txtNamestitev.MyText = naziv
            cGT.PridobiVrednostiNamestitevGT()
        End If
    End Sub

    Private Sub pickNacin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickNacin.Click
        ' The heating-mode list is filtered by energy source, so without one there is nothing to
        ' filter by.
        If Me.cGT("idVirEnergije") = 0 Then MsgBox("Najprej izberite vir energije", MsgBoxStyle.Exclamation, "Opozorilo") : Exit Sub

        Dim foNacinOgrevanja As New pickTabela

        foNacinOgrevanja.OznakaIn = cGT("idNacinOgrevanja")
        foNacinOgrevanja.imeTabele = "NacinOgrevanjaTV"
        ' The text is appended to the popup's query and keeps only the rows for the current energy
        ' source.
        foNacinOgrevanja.filterCriteria = String.Format("AND idVirEnergije = {0}", CInt(cGT("idVirEnergije")))
        foNacinOgrevanja.RefreshPodatki = AddressOf RefreshNacinCallBackFn

        'formatira pos. in velikost polja
        foNacinOgrevanja.Location = IzracunjaPozicijoZaPick(txtNacin)
        foNacinOgrevanja.Width = txtNacin.Width

        foNacinOgrevanja.Show()
    End Sub

    Private Sub RefreshNacinCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike the Namestitev callback, this applies even when the id is unchanged. With
        ' defaults on, rows 2–5 are refilled; otherwise only row 5 is reset to 0. Row visibility
        ' is then recomputed for the new id.
        cGT("idNacinOgrevanja") = Id
        Me.txtNacin.MyText = naziv
        If cbPrivzete.Checked Then
            NapolniPoProjektu()
        Else
            Me.gridInput.Item(5, 2) = 0
            cGT.setData(5, 2, Me.gridInput.Item(5, 2))
        End If
        HideWhenFormulas()
    End Sub

    Private Sub cGTVOnly_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PodatkiToForm already runs InformativniIzracun and sets cbPrivzete before
        ' formatGridCells reads it. The labels and styles come after the values.
        PodatkiToForm()
        NapolniVnosneObrazceGrid()
        formatGridCells()
        InformativniIzracun()
        NapolniDovoljeno()
    End Sub

    Sub NapolniVnosneObrazceGrid()

        ' New String(4) gives five elements, indices 0–4, which map to grid rows 1–5.
        Dim i As Int16, Vrstice As String() = New String(4) {}

        Vrstice(0) = "Nazivna moč generatorja toplote [kW]"
        Vrstice(1) = "Izkoristek generatorja toplote pri 100% obremenitvi in testnih pogojih"
        Vrstice(2) = "Moč pomožnih el. naprav pri 100% obremenitvi [kW]"
        Vrstice(3) = "Moč pomožnih el. naprav pri obratovalni pripravljenosti [kW]"
        Vrstice(4) = "Moč črpalke za polnjenje hranilnika [W]"

        'gridInput
        For i = 0 To Vrstice.Count - 1
            Me.gridInput.Item(i + 1, 0) = Vrstice(i)
        Next

        If cGT.Sistem("StHra") = 0 Then Me.gridInput.Rows(Me.gridInput.Rows.Count - 1).Visible = False
    End Sub

    Private Sub formatGridCells()
        Dim i As Int16
        Dim cr As CellRange

        'Vrstice
        For i = 1 To 5
            Me.gridInput.Rows(i).Height = 30
        Next

        Me.gridInput.Cols(0).Style = Me.gridInput.Styles("sRowHeader")
        Me.gridInput.Cols(1).Style = Me.gridInput.Styles("sReadOnly")
        ' Column 3 rows 1–5 are dimmed after this cell gets its style.
        Me.gridInput.SetCellStyle(4, 3, Me.gridInput.Styles("sReadOnly"))

        'pivot cell
        cr = Me.gridInput.GetCellRange(1, 3, 5, 3)
        cr.Style = Me.gridInput.Styles("sDimmed")

        ' The same rows 2–4 of column 2 are locked by PoProjektuReadOnly and refused by BeforeEdit
        ' when defaults are on.
        If cbPrivzete.Checked = True Then 'če je privzeto, da so fiksne, potem naredi vse robove od 3. stolpca naprej disablanje
            cr = Me.gridInput.GetCellRange(2, 2, 4, 2)
            cr.Style = Me.gridInput.Styles("sReadOnly")
        End If

        ' Passing -1, -1 leaves no cell selected after formatting.
        Me.gridInput.Select(-1, -1, True)
    End Sub


    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Every committed edit is stored in the generator at the same row and column. Changing the
        ' power in row 1 while defaults are on recomputes the dependent rows.
        cGT.setData(e.Row, e.Col, Me.gridInput.Item(e.Row, e.Col))

        If e.Row = 1 AndAlso e.Col = 2 Then
            If cbPrivzete.Checked Then
                NapolniDovoljeno()
                NapolniPoProjektu()
            End If
        End If
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 is editable. With defaults on, only rows 1 and 5 of that column can be
        ' edited.
        If e.Col <> 2 Then e.Cancel = True : Exit Sub
        If cbPrivzete.Checked = True AndAlso e.Row <> 1 AndAlso e.Row <> 5 Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' c1 is the leftmost column of the range about to become current.
    ''' </summary>
    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        'ne dovoli izbire stolpcev 0 in 3
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then e.Cancel = True
    End Sub


    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If Me.gridInput.Enabled Then
            ' This changes the grid's shared "Normal" style, so every cell that uses it is
            ' recoloured together.
            Me.gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            Me.gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        If pEditMode Then
            ' The checkbox value is stored in the generator only in edit mode.
            cGT("privzeteVrednosti") = Me.cbPrivzete.Checked
            PoProjektuReadOnly(Me.cbPrivzete.Checked)
            NapolniDovoljeno()
        End If
    End Sub

    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As CellRange

        ' Rows 1 and 5 are never locked here. Unlocking keeps the current values, while locking
        ' refills them from the tables.
        cr = Me.gridInput.GetCellRange(2, 2, 4, 2)

        If ro Then
            cr.Style = Me.gridInput.Styles("sReadOnly")
        Else
            cr.Style = Me.gridInput.Styles.Normal
        End If
        If ro Then NapolniPoProjektu()
    End Sub
End Class
