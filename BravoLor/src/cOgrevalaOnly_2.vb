''' <summary>
''' Shows one Ogrevalo object's lookup selections and a small value grid, and writes user changes
''' back into that object. Load runs in a fixed order: it styles the grid, copies cO into the text
''' boxes and grid, labels the rows, reads the generator power from cO.Sistem, and then fills the
''' computed column. cO is used without a null check, so it must be assigned before Load. Each pick
''' button opens a pickTabela popup under its text box; the popup's callback stores the chosen Id in
''' cO, shows the name, and asks cO to refresh the values that depend on it. Grid edits go straight
''' to cO.setData, and EditMode switches all inputs on or off together.
''' </summary>
Public Class cOgrevalaOnly_2
    Implements cOgrevalaOnly_I

    Public cO As Ogrevalo
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Set to True while PodatkiToForm copies values into the controls, then back to False.
    ''' </summary>
    Private pLoading As Boolean = True
    Private tipOgrevala As Short = 0
    ''' <summary>
    ''' Set once in Load from cO.Sistem.MocGeneratorjev and used only by the column 1 formula in
    ''' InformativniIzracun.
    ''' </summary>
    Private mocGT As Double 'GT ? Vrednosti pridobljene v GeneratorTople
#Region "Dostopne lastnosti"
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
            ' Setting the property applies it to the controls at once, so callers need no separate
            ' refresh.
            pEditMode = value
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Disabling the grid also raises gridInput_EnabledChanged, which greys out the grid text.
    ''' </summary>
    Private Sub setEditMode() Implements cOgrevalaOnly_I.setEditMode
        Me.txtVrstaRegulatorja.Enabled = pEditMode
        Me.pickVrstaRegulatorja.Visible = pEditMode
        Me.txtRegulacija.Enabled = pEditMode
        Me.pickRegulacija.Visible = pEditMode
        Me.txtNacinVgradnje.Enabled = pEditMode
        Me.pickNacinVgradnje.Visible = pEditMode
        Me.txtSistem.Enabled = pEditMode
        Me.pickSistem.Visible = pEditMode

        Me.gridInput.Enabled = pEditMode

    End Sub

    Private Sub HideWhenFormulas() Implements cOgrevalaOnly_I.HideWhenFormulas

        Me.gridInput.Rows(1).Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' Gives the screen point just below the text box's left edge. For example, a box at (10, 20)
    ''' in a parent whose screen origin is (100, 200), with Height 22, gives (110, 242).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point

        Dim rez As Point = txt.Parent.PointToScreen(txt.Location)
        rez.Offset(0, txt.Height)
        Return rez
    End Function

#Region "Combo pick" 'Klik na gumb in izbor vrednosti


    Private Sub pickVrstaRegulatorja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaRegulatorja.Click
        Dim pickRegulator As New pickTabela
        ' The current Id is passed so the popup can mark the existing choice.
        pickRegulator.OznakaIn = cO.Item("idVrstaRegulatorja")
        pickRegulator.imeTabele = "VrstaRegulatorja"
        pickRegulator.RefreshPodatki = AddressOf Me.RefreshVrstaRegulatorjaCallBackFn
        pickRegulator.Location = IzracunjaPozicijoZaPick(txtVrstaRegulatorja)
        pickRegulator.Width = txtVrstaRegulatorja.Width
        pickRegulator.Show()
    End Sub
    Private Sub RefreshVrstaRegulatorjaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idVrstaRegulatorja") = Id
        txtVrstaRegulatorja.MyText = naziv

        ' Regulator values feed MocR, so the informative column is recomputed here. The
        ' temperature and installation callbacks do not do this.
        cO.PridobiVrednostiVrstaRegulatorja()
        Me.InformativniIzracun()

    End Sub
    Private Sub pickRegulacija_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickRegulacija.Click
        ' The regulation and installation lists are filtered by heating type, so a zero
        ' TipOgrevala stops the pick before the popup opens.
        If cO.Item("TipOgrevala") = 0 Then
            MsgBox("Najprej določite vrsto ogrevala", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pickRegulacijaTemp As New pickTabela
        pickRegulacijaTemp.OznakaIn = cO.Item("idRegulacijaTemp")
        pickRegulacijaTemp.imeTabele = "RegulacijaTemperature"
        ' With TipOgrevala 2, this builds "AND TipOgrevala = 2".
        pickRegulacijaTemp.filterCriteria = String.Format("AND TipOgrevala = {0}", cO.Item("TipOgrevala"))
        pickRegulacijaTemp.RefreshPodatki = AddressOf Me.RefreshRegulacijaTempCallBackFn
        pickRegulacijaTemp.Location = IzracunjaPozicijoZaPick(txtRegulacija)
        pickRegulacijaTemp.Width = txtRegulacija.Width
        pickRegulacijaTemp.Show()
    End Sub
    Private Sub RefreshRegulacijaTempCallBackFn(ByVal Id As Integer, ByVal naziv As String)

        cO.Item("idRegulacijaTemp") = Id
        txtRegulacija.MyText = naziv

        cO.PridobiVrednostiRegulacijaTemperature()

    End Sub

    Private Sub pickNacinVgradnje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNacinVgradnje.Click
        If cO.Item("TipOgrevala") = 0 Then
            MsgBox("Najprej določite vrsto ogrevala", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        Dim pickNacinVgradnje As New pickTabela
        pickNacinVgradnje.OznakaIn = cO.Item("idNacinVgradnje")
        pickNacinVgradnje.imeTabele = "NacinVgradnje"
        pickNacinVgradnje.filterCriteria = String.Format("AND TipOgrevala = {0}", cO.Item("TipOgrevala"))
        pickNacinVgradnje.RefreshPodatki = AddressOf Me.RefreshNacinVgradnjeCallBackFn
        pickNacinVgradnje.Location = IzracunjaPozicijoZaPick(txtNacinVgradnje)
        pickNacinVgradnje.Width = txtNacinVgradnje.Width
        pickNacinVgradnje.Show()
    End Sub

    Private Sub RefreshNacinVgradnjeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idNacinVgradnje") = Id
        txtNacinVgradnje.MyText = naziv

        cO.PridobiVrednostiNacinVgradnje()
    End Sub

#End Region


    Private Sub PodatkiToForm() Implements cOgrevalaOnly_I.PodatkiToForm
        If Not cO Is Nothing Then
            pLoading = True
            Me.txtVrstaRegulatorja.MyText = cO.Item("VrstaRegulatorja")
            Me.txtRegulacija.MyText = cO.Item("RegulacijaTemp")
            Me.txtNacinVgradnje.MyText = cO.Item("NacinVgradnje")
            Me.txtSistem.MyText = cO.Item("SistemTip")


            ' Row 0 is the header, so copying starts at row 1. Column 4 of row 3 is not copied.
            For r As Integer = 1 To Me.gridInput.Rows.Count - 1
                Me.gridInput(r, 2) = cO.getData(r, 2)
                If r <> 3 Then
                    Me.gridInput(r, 4) = cO.getData(r, 4)
                End If
            Next
            ' Row 1 is hidden only after the copy, so its values are still loaded.
            Me.HideWhenFormulas()

            tipOgrevala = cO.Item("TipOgrevala")
            pLoading = False
        End If
    End Sub

    Private Sub InformativniIzracun() Implements cOgrevalaOnly_I.InformativniIzracun
        'Z cO.item - se kliče formula! 
        gridInput(1, 1) = CInt(50 * (mocGT ^ 0.08))
        gridInput(2, 1) = cO.Item("MocR")
    End Sub

    Private Sub NapolniDovoljeno() Implements cOgrevalaOnly_I.NapolniDovoljeno

    End Sub

    Private Sub cOOnly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.formatGridCells() 'Pobarva tudi spodnji del tabele.
        Me.PodatkiToForm()
        Me.NapolniVnosneObrazceGrid()

        ' This must come after PodatkiToForm and before InformativniIzracun, which reads mocGT.
        mocGT = cO.Sistem.MocGeneratorjev()

        Me.InformativniIzracun()
        Me.NapolniDovoljeno()

    End Sub

    Public Sub NapolniVnosneObrazceGrid()

        ' The labels fill column 0 of rows 1 and 2, in this order.
        Dim txt() As String = {"Nazivna moč dodatne črpalke [W]", "Nazivna moč regulatorja [W]"}

        For i As Int16 = 0 To txt.Count - 1
            Me.gridInput(i + 1, 0) = txt(i)
        Next

    End Sub
    Private Sub formatGridCells()

        ' The header row keeps its own height.
        For i As Int16 = 1 To Me.gridInput.Rows.Count - 1
            Me.gridInput.Rows(i).Height = 30
        Next

        ' Column 0 holds the labels, column 1 the computed values, and column 3 is dimmed. Only
        ' columns 2 and 4 take input.
        Me.gridInput.Cols(0).Style = Me.gridInput.Styles("sRowHeader")
        Me.gridInput.Cols(1).Style = Me.gridInput.Styles("sReadOnly")
        Me.gridInput.Cols(3).Style = Me.gridInput.Styles("sDimmed")

        ' Clears the selection so no cell is highlighted when the form opens.
        Me.gridInput.Select(-1, -1, True)

    End Sub


    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit

        ' Grid row and column are passed unchanged, so grid coordinates must match the ones
        ' cO.setData expects.
        cO.setData(e.Row, e.Col, Me.gridInput(e.Row, e.Col))

    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' This matches the columns that PodatkiToForm fills from cO.getData.
        If e.Col <> 2 AndAlso e.Col <> 4 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' The cursor cannot stop on the label column or the dimmed column. Column 1 can be
        ' selected but not edited.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 Then e.Cancel = True
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If Me.gridInput.Enabled = True Then
            ' This changes the shared Normal style, so all normal cells change colour together.
            Me.gridInput.Styles("Normal").ForeColor = Color.Black
        Else : Me.gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub

#Region "Interface Members"
    Public Sub LoadDataFromForm() Implements cOgrevalaOnly_I.LoadDataFromForm

    End Sub

    Public Sub NapolniPoProjektu() Implements cOgrevalaOnly_I.NapolniPoProjektu

    End Sub

    Public Function PreveriPolja() As Boolean Implements cOgrevalaOnly_I.PreveriPolja
        Return True
    End Function
#End Region

#Region "Sistem"

    Private Sub pickSistem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSistem.Click

        ' Unlike the regulation and installation picks, this list needs no heating type and is not
        ' filtered.
        Dim pickSistemTip As New pickTabela

        pickSistemTip.OznakaIn = cO.Item("idSistemTip")
        pickSistemTip.imeTabele = "SistemTip"
        pickSistemTip.RefreshPodatki = AddressOf Me.RefreshSistemTipCallBackFn
        pickSistemTip.Location = IzracunjaPozicijoZaPick(txtSistem)
        pickSistemTip.Width = Me.txtSistem.Width
        pickSistemTip.Show()

    End Sub
    Private Sub RefreshSistemTipCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cO.Item("idSistemTip") = Id
        txtSistem.MyText = naziv
        cO.PridobiVrednostiSistemTip()

    End Sub
#End Region
End Class
