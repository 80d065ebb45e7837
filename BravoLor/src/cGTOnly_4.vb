' A user control that shows one GeneratorToplote object and edits it through four text boxes with
' pick buttons, a checkbox and a three-column input grid. On load, PodatkiToForm copies the
' object's values into the controls, the grid gets captions and styles, and InformativniIzracun
' fills column 1 with computed values. Column 2 holds the user's values, and each edit is written
' straight back to the object with setData. Each pickTabela popup returns the chosen id and name
' through a callback that stores the id in the object and shows the name. When the checkbox is on
' in edit mode, column 2 is locked and filled from column 1.
Imports C1.Win.C1FlexGrid
Imports Syncfusion.Windows.Forms.ButtonAdv
Public Class cGTOnly_4
    Implements cGTOnly_I
    ''' <summary>
    ''' Nearly every method reads or writes this object, so Generator must be set before the control
    ''' loads. Only PodatkiToForm checks it for Nothing.
    ''' </summary>
    Dim cGT As GeneratorToplote
    Dim pEditMode As Boolean = False
    Dim pLoading As Boolean = True

#Region "Properties"
    Public Property Generator() As GeneratorToplote Implements cGTOnly_I.Generator
        Get
            Return cGT
        End Get
        Set(value As GeneratorToplote)
            cGT = value
        End Set
    End Property


#End Region


    Public Property EditMode() As Boolean Implements cGTOnly_I.EditMode
        Get
            Return pEditMode
        End Get
        Set(value As Boolean)
            pEditMode = value
            ' The setter applies the new state to the controls right away, so the flag and the
            ' controls' enabled and visible state stay in step.
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Text boxes are disabled rather than hidden, so their values stay readable, while the pick
    ''' buttons are hidden outside edit mode.
    ''' </summary>
    Public Sub setEditMode() Implements cGTOnly_I.setEditMode
        txtNamestitev.Enabled = pEditMode
        pickNamestitev.Visible = pEditMode
        txtVrstaTP.Enabled = pEditMode
        pickVrstaTP.Visible = pEditMode
        txtRazredIzolacijeTP.Enabled = pEditMode
        pickRazredIzolacijeTP.Visible = pEditMode
        txtNacinOgrevanjaTP.Enabled = pEditMode
        pickNacinOgrevanjaTP.Visible = pEditMode
        gridInput.Enabled = pEditMode
        cbPrivzete.Enabled = pEditMode
    End Sub

    Public Sub HideWhenFormulas() Implements cGTOnly_I.HideWhenFormulas
        ' The panel is shown only when idNacinDelovanja is 2 or 3 and StHra is above zero. Every
        ' other combination hides it.
        If cGT("idNacinDelovanja") = 2 OrElse cGT("idNacinDelovanja") = 3 Then
            If cGT.Sistem("StHra") > 0 Then
                pnlNacinOgrHra.Visible = True
            Else
                pnlNacinOgrHra.Visible = False
            End If
        Else
            pnlNacinOgrHra.Visible = False
        End If

        ' Grid row 2 depends on StHra alone, whatever idNacinDelovanja is.
        If cGT.Sistem("StHra") > 0 Then
            gridInput.Rows(2).Visible = True
        Else
            gridInput.Rows(2).Visible = False
        End If

    End Sub


    Public Sub LoadDataFromForm() Implements cGTOnly_I.LoadDataFromForm

    End Sub

    Public Sub PodatkiToForm() Implements cGTOnly_I.PodatkiToForm
        If cGT Is Nothing Then Return
        pLoading = True

        txtNamestitev.MyText = cGT("Namestitev")
        txtVrstaTP.MyText = cGT("VrstaTP")
        txtRazredIzolacijeTP.MyText = cGT("RazredTP")
        txtNacinOgrevanjaTP.MyText = cGT("NacinOgrevanja")

        ' Row 0 is the header, so data rows start at 1. Each cell is loaded from the object at the
        ' same row and column that AfterEdit and NapolniPoProjektu write to.
        For i As Integer = 1 To gridInput.Rows.Count - 1
            gridInput.Item(i, 2) = cGT.getData(i, 2)
        Next


        ' Column 1 is recomputed before the checkbox is set, because setting Checked can raise
        ' CheckedChanged, which in edit mode copies column 1 into column 2.
        InformativniIzracun()
        cbPrivzete.Checked = cGT("privzeteVrednosti")

        pLoading = False
    End Sub

    Public Function PreveriPolja() As Boolean Implements cGTOnly_I.PreveriPolja
        Return True
    End Function


    Public Sub InformativniIzracun() Implements cGTOnly_I.InformativniIzracun
        Dim MocZaNaIzracun As Double
        ' Qn is rounded with CInt before it is added, but InformativnaMocKotla is added as it is.
        ' For example, Qn 12.6 and 8 give 13 + 8 = 21.
        If cGT.ZaOgrevanje Then MocZaNaIzracun += CInt(cGT.Qn)
        If cGT.ZaTV Then MocZaNaIzracun += cGT.InformativnaMocKotla

        ' The "#0" format shows a whole number and shows 0 rather than an empty cell.
        gridInput(1, 1) = Format(MocZaNaIzracun, "#0")

        If cGT.Sistem("StHra") > 0 Then
            ' For example, LBN 5000 gives 40 + 15 = 55. CInt rounds exact halves to the nearest
            ' even integer.
            gridInput.Item(2, 1) = CInt(40 + 0.003 * cGT.Sistem.LBN)
        Else
            gridInput.Item(2, 1) = 0
        End If
    End Sub

#Region "Podpora"
    Public Sub NapolniPoProjektu() Implements cGTOnly_I.NapolniPoProjektu
        ' Each computed value is copied into the editable column and also pushed into the object,
        ' because writing a cell from code raises no AfterEdit.
        gridInput.Item(1, 2) = gridInput.Item(1, 1)
        cGT.setData(1, 2, gridInput.Item(1, 2))
        gridInput.Item(2, 2) = gridInput.Item(2, 1)
        cGT.setData(2, 2, gridInput.Item(2, 2))
    End Sub

    Private Sub NapolniDovoljeno() Implements cGTOnly_I.NapolniDovoljeno

    End Sub

    Private Function IzracunjaPozicijoZaPick(txt As cTextBox) As Point
        ' The text box location is relative to its parent, so it is converted to screen
        ' coordinates and moved down by the box height, which places the popup just below the box.
        Dim pt As Point = txt.Parent.PointToScreen(txt.Location)
        pt.Offset(0, txt.Height)
        Return pt
    End Function


#End Region

#Region "Namestitev GT + pick"
    Private Sub pickNamestitev_Click(sender As Object, e As EventArgs) Handles pickNamestitev.Click
        Dim pdr As New pickTabela
        ' The current id preselects the entry, and the popup passes the chosen id and display name
        ' back to the callback.
        pdr.OznakaIn = cGT("idNamestitev")
        pdr.imeTabele = "NamestitevGT"
        pdr.RefreshPodatki = AddressOf RefreshNamestitevCallBackFn
        pdr.Location = IzracunjaPozicijoZaPick(txtNamestitev)
        pdr.Width = txtNamestitev.Width
        pdr.Show()

    End Sub

    Private Sub RefreshNamestitevCallBackFn(Id As Integer, naziv As String)
        ' Only a different id stores the value and reloads the dependent values through
        ' PridobiVrednostiNamestitevGT, so picking the same entry changes nothing.
        If cGT("idNamestitev") <> Id Then
            cGT("idNamestitev") = Id
            txtNamestitev.MyText = naziv

            cGT.PridobiVrednostiNamestitevGT()
        End If
    End Sub

#End Region

#Region "Vrsta TP + pick"
    Private Sub pickVrstaTP_Click(sender As Object, e As EventArgs) Handles pickVrstaTP.Click
        Dim pdr As New pickTabela
        pdr.OznakaIn = cGT("idVrstaTP")
        pdr.imeTabele = "VrstaTP"
        pdr.RefreshPodatki = AddressOf RefreshVrstaTPCallBackFn
        pdr.Location = IzracunjaPozicijoZaPick(txtVrstaTP)
        pdr.Width = txtVrstaTP.Width
        pdr.Show()
    End Sub

    Private Sub RefreshVrstaTPCallBackFn(Id As Integer, naziv As String)
        ' This callback writes even when the id is unchanged, and it reruns HideWhenFormulas so
        ' panel and row visibility follow the new choice.
        cGT("idVrstaTP") = Id
        txtVrstaTP.MyText = naziv
        HideWhenFormulas()
    End Sub
#End Region

#Region "Razred TP + pick"
    Private Sub pickRazredTP_Click(sender As Object, e As EventArgs) Handles pickRazredIzolacijeTP.Click
        Dim pdr As New pickTabela
        pdr.OznakaIn = cGT("idRazredTP")
        pdr.imeTabele = "RazredTP"
        pdr.RefreshPodatki = AddressOf RefreshRazredTPCallBackFn
        pdr.Location = IzracunjaPozicijoZaPick(txtRazredIzolacijeTP)
        pdr.Width = txtRazredIzolacijeTP.Width
        pdr.Show()
    End Sub

    Private Sub RefreshRazredTPCallBackFn(Id As Integer, naziv As String)
        cGT("idRazredTP") = Id
        txtRazredIzolacijeTP.MyText = naziv
    End Sub
#End Region

    Private Sub cGTOnly_4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Data is loaded first because the styling below reads cbPrivzete.Checked as PodatkiToForm
        ' set it. The computed values are then filled in again.
        PodatkiToForm()

        NapolniVnosneObrazceGrid()
        formatGridCells()
        InformativniIzracun()
        NapolniDovoljeno()
    End Sub

#Region "Vnosni obrazec"

    Public Sub NapolniVnosneObrazceGrid()
        Dim rowNames() As String = {"Nazivna moč toplotne postaje [kW]", "Moč črpalk in naprav za polnjenje hranilnika [W]"}

        ' Captions go in column 0 of rows 1 and 2, the only two data rows the other methods use.
        For iRow As Int16 = 0 To rowNames.Count - 1
            gridInput.Item(iRow + 1, 0) = rowNames(iRow)
        Next
    End Sub

    Private Sub formatGridCells()
        'Visine vrstic
        For iRow As Int16 = 1 To 2
            gridInput.Rows(iRow).Height = 30
        Next

        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")

        Dim CR As CellRange

        ' Only cell row 1, column 3 is dimmed, and BeforeRowColChange keeps the cursor out of
        ' column 3.
        CR = gridInput.GetCellRange(1, 3, 1, 3)
        CR.Style = gridInput.Styles("sDimmed")

        'Po projektu
        If cbPrivzete.Checked Then
            ' The read-only style only marks the cells; BeforeEdit is what actually blocks editing
            ' while the box is checked.
            CR = gridInput.GetCellRange(1, 2, 2, 2)
            CR.Style = gridInput.Styles("sReadOnly")
        End If

        ' Selecting -1, -1 leaves no current cell, so nothing appears highlighted after loading.
        gridInput.Select(-1, -1, True)
    End Sub

#Region "Grid Input"

    Private Sub gridInput_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Each finished edit is stored at once at the same coordinates, so the grid needs no
        ' separate save step.
        cGT.setData(e.Row, e.Col, gridInput.Item(e.Row, e.Col))
    End Sub

    Private Sub gridInput_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 is editable, and only while the checkbox is off.
        If e.Col <> 2 Then
            e.Cancel = True
        Else
            If cbPrivzete.Checked Then e.Cancel = True
        End If

    End Sub

    Private Sub gridInput_BeforeRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' Columns 0 and 3 never take the cursor, and while the checkbox is on no cell can take it.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then
            e.Cancel = True
        Else
            If cbPrivzete.Checked Then e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(sender As Object, e As EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' This recolours the shared Normal style, which changes every cell that uses it.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub PoProjektuReadOnly(ro As Boolean)
        Dim cr As CellRange = gridInput.GetCellRange(1, 2, 2, 2)
        If ro Then
            cr.Style = gridInput.Styles("sReadOnly")
        Else
            cr.Style = gridInput.Styles.Normal
        End If

        ' Switching to read-only overwrites column 2 with the computed values. Switching back
        ' keeps whatever values are there.
        If ro Then
            NapolniPoProjektu()
        End If
    End Sub

#End Region

#End Region

#Region "NacinOgrevanjaTP"

    Public Property cbPrivzete_Checked As Boolean Implements cGTOnly_I.cbPrivzete_Checked
        Get
            Return cbPrivzete.Checked
        End Get
        Set(value As Boolean)
            cbPrivzete.Checked = value
        End Set
    End Property

    Private Sub pickNacinOgrevanjaTP_Click(sender As Object, e As EventArgs) Handles pickNacinOgrevanjaTP.Click
        ' The list below is filtered by idVirEnergije, so picking is refused while it is 0.
        If cGT("idVirEnergije") = 0 Then
            MsgBox("Najprej izberite vir energije", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pdr As New pickTabela
        pdr.OznakaIn = cGT("idNacinOgrevanja")
        pdr.imeTabele = "NacinOgrevanjaTV"
        ' The filter text starts with AND and inserts the current idVirEnergije value, which
        ' limits the list to entries for that energy source.
        pdr.filterCriteria = String.Format("AND idVirEnergije = {0}", cGT("idVirEnergije"))
        pdr.RefreshPodatki = AddressOf RefreshNacinCallBackFn
        pdr.Location = IzracunjaPozicijoZaPick(txtNacinOgrevanjaTP)
        pdr.Width = txtNacinOgrevanjaTP.Width
        pdr.Show()
    End Sub

    Private Sub RefreshNacinCallBackFn(Id As Integer, naziv As String)
        cGT("idNacinOgrevanja") = Id
        txtNacinOgrevanjaTP.MyText = naziv
    End Sub

    Private Sub cbPrivzete_CheckedChanged(sender As Object, e As EventArgs) Handles cbPrivzete.CheckedChanged
        ' Outside edit mode, a change to the checkbox is neither stored nor applied to the grid.
        ' This includes PodatkiToForm setting it while EditMode is False.
        If pEditMode Then
            cGT("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub
#End Region

End Class
