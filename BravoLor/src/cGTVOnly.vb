''' <summary>
''' A user control that shows and edits one generator record held in cGT: its name, energy source,
''' generator type and automatic-operation flag. It also hosts a type-specific sub-control in
''' pnlSub. On load, PodatkiToForm copies the record into the fields. The source and type pick
''' windows write the chosen ids back into cGT through callbacks, and a change of the type text
''' makes LoadControl rebuild the sub-control. EditMode is passed on to the sub-control. shrani
''' checks the sub-control and the name, lets the sub-control copy its fields into the record, and
''' only then saves it.
''' </summary>
Public Class cGTVOnly

#Region "Declarations"

    ''' <summary>
    ''' Record shared by this control, the sub-control and the pick windows; PodatkiToForm leaves
    ''' the fields empty when it is Nothing.
    ''' </summary>
    Public cGT As GeneratorTV

    Private pEditMode As Boolean = False
    Private pLoading As Boolean = True
    ''' <summary>
    ''' Type id before the latest type pick or load; LoadControl calls InitVrednostiPosebno only
    ''' when it is nonzero, so only when a type was already set.
    ''' </summary>
    Private oldIdVrstaGTV As Integer = 0
    ''' <summary>
    ''' Priority as it was when loaded; it is restored when the energy source changes to any id
    ''' other than 6, which forces priority "S".
    ''' </summary>
    Private initPrioriteta As String = ""

    ''' <summary>
    ''' Type-specific sub-control; it stays Nothing while idVrstaGTV is 0.
    ''' </summary>
    Private WithEvents subControl As cGTVOnly_I

#End Region

#Region "Properties"

    ''' <summary>
    ''' Property odpiranje in sprostitev za spreminjanje podatkov
    ''' </summary>
    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' The new state is applied to the controls at once, not on the next load.
            setEditMode()
        End Set
    End Property

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' preveri vnesene podatke in jih shrani v bazo
    ''' </summary>
    Public Function shrani() As Boolean
        ' The order matters: validation, then the sub-control writes its values into cGT, then the
        ' record is saved; a save exception is only shown and gives False.
        If PreveriPolja() = False Then Return False
        If subControl IsNot Nothing Then
            subControl.LoadDataFromForm()
        End If
        Try
            cGT.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' preveri vsebine vnesenih polj
    ''' </summary>
    Public Function PreveriPolja() As Boolean

        ' The sub-control is checked first, so its message appears before the name check.
        If Not subControl Is Nothing Then
            If subControl.PreveriPolja = False Then Return False
        End If


        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        ''postavi vrednosti
        cGT("naziv") = txtNaziv.MyText
        Return True
    End Function

#End Region

#Region "Enable"

    ''' <summary>
    ''' omogoci/onemogocipolja glede v pEditMode
    ''' </summary>
    Private Sub setEditMode()
        txtNaziv.Enabled = pEditMode

        If pEditMode = True Then
            '' sinhronizacija s sistem nastavitev
            If cGT("prioriteta") = "S" OrElse cGT.Sistem("TipVnosa") <> 0 AndAlso (cGT("prioriteta") <> "1" OrElse Not cGT.Sistem.DvaGeneratorja) Then
                cbavtomaticnoDelovanje.Enabled = False
            Else
                cbavtomaticnoDelovanje.Enabled = True
            End If

        Else
            cbavtomaticnoDelovanje.Enabled = pEditMode
        End If

        txtVir.Enabled = pEditMode
        pickVir.Visible = pEditMode

        txtVrsta.Enabled = pEditMode
        pickVrsta.Visible = pEditMode


        If Not subControl Is Nothing Then
            subControl.EditMode = pEditMode
        End If
    End Sub

    Private Sub HideWhenFormulas()

        If Not subControl Is Nothing Then
            subControl.HideWhenFormulas()
        End If

        ' The operating-time pick is offered only when automatic operation is off.
        pickCasDelovanja.Visible = (cbavtomaticnoDelovanje.Checked = False)
    End Sub

#End Region

#Region "Pick"

    ''' <summary>
    ''' Izracun lokacije za pick okno
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim Lok As Point
        ' Location is relative to the parent, so the parent converts it to screen coordinates; the
        ' offset by the height places the window just under the text box.
        Lok = txt.Parent.PointToScreen(txt.Location)
        Lok.Offset(0, txt.Height)
        Return Lok
    End Function

#Region "Vir"
    ''' <summary>
    ''' pick okno za vir energije
    ''' </summary>
    Private Sub pickVir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVir.Click
        Dim frm As New pickTabela
        ''preberi Id in naziv iz matricni
        frm.OznakaIn = cGT("idVirEnergije")
        frm.imeTabele = "VirEnergije"

        ' Sources are filtered only when TipVnosa is positive and the priority is not DBNull; the
        ' system lists are inserted as they stand into an SQL fragment, and priority "S" allows
        ' only source 6.
        If cGT.Sistem("TipVnosa") > 0 AndAlso Not IsDBNull(cGT("prioriteta")) Then
            If cGT("prioriteta") = "1" Then
                frm.filterCriteria = String.Format(" AND id IN ({0})", cGT.Sistem("FilterV1"))
            ElseIf cGT("prioriteta") = "2" Then
                frm.filterCriteria = String.Format(" AND id IN ({0})", cGT.Sistem("FilterV2"))
            ElseIf cGT("prioriteta") = "S" Then
                frm.filterCriteria = String.Format(" AND id =6")
            End If
        End If

        frm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVirCallBackFn)
        frm.Location = IzracunjaPozicijoZaPick(txtVir)
        frm.Width = txtVir.Width
        frm.Show()
    End Sub
    ''' <summary>
    ''' shrani potrebne vrednosti v cGT in izracuna vrednosti
    ''' </summary>
    Private Sub RefreshVirCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' A different source clears the chosen type and re-reads the source and type values;
        ' choosing the same source again only refreshes the text.
        If cGT("idVirEnergije") <> Id Then
            cGT("idVrstaGTV") = 0
            cGT("idVirEnergije") = Id
            txtVrsta.MyText = ""
            cGT.PridobiVrednostiVirGT()
            cGT.PridobiVrednostiVrstaGT()
            If Id = 6 Then
                cGT("prioriteta") = "S"
            Else
                cGT("prioriteta") = initPrioriteta
            End If

        End If
        cGT("idVirEnergije") = Id
        txtVir.MyText = naziv
    End Sub
#End Region

#Region "Tip generatorja"
    ''' <summary>
    ''' pick okno za tip generatorja
    ''' </summary>
    Private Sub pickVrsta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickVrsta.Click
        ' The type list is filtered by idVirEnergije, so a source must be chosen first.
        If cGT("idVirEnergije") = 0 Then
            MsgBox("Najprej izberite vir energije", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        ' Remembered so that LoadControl knows a type was already set.
        oldIdVrstaGTV = cGT("idVrstaGTV")

        Dim frm As New pickTabela
        ''preberi Id in naziv iz matricni
        frm.OznakaIn = cGT("idVrstaGTV")
        frm.imeTabele = "VrstaGTV"
        If cGT.Sistem("TipVnosa") > 0 AndAlso Not IsDBNull(cGT("prioriteta")) Then
            If cGT("prioriteta") = "1" Then
                frm.filterCriteria = String.Format(" AND (Id IN ({0}))", cGT.Sistem("FilterG1"))
            ElseIf cGT("prioriteta") = "2" Then
                frm.filterCriteria = String.Format(" AND (Id IN ({0}))", cGT.Sistem("FilterG2"))
            End If

        End If
        ' The source filter is always appended after any priority filter, e.g. " AND (Id IN (...))
        ' AND idVirEnergije = 3".
        frm.filterCriteria += String.Format(" AND idVirEnergije = {0}", cGT("idVirEnergije"))
        frm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaCallBackFn)
        frm.Location = IzracunjaPozicijoZaPick(txtVrsta)
        frm.Width = txtVrsta.Width
        frm.Show()
    End Sub

    ''' <summary>
    ''' shrani potrebne vrednosti v cGT in izracuna vrednosti
    ''' </summary>
    Private Sub RefreshVrstaCallBackFn(ByVal Id As Integer, ByVal naziv As String)

        ' After a type pick, the type values are reloaded and the sub-control recomputes; when
        ' cbPrivzete is checked it also fills values from the project, and then visibility is
        ' refreshed.
        cGT("idVrstaGTV") = Id
        txtVrsta.MyText = naziv
        cGT.PridobiVrednostiVrstaGT()
        If Not subControl Is Nothing Then
            subControl.InformativniIzracun()
            If subControl.cbPrivzete_Checked Then
                subControl.NapolniPoProjektu()
            End If
        End If
        HideWhenFormulas()
    End Sub

#End Region

#End Region

#Region "Init"

    Private Sub PodatkiToForm()

        If cGT Is Nothing Then Exit Sub

        pLoading = True
        ' Baseline priority that RefreshVirCallBackFn restores later.
        initPrioriteta = cGT("prioriteta")
        txtNaziv.MyText = cGT("naziv")
        cbavtomaticnoDelovanje.Checked = cGT("avtomaticnoDelovanje")
        txtVir.MyText = cGT("VirEnergije")
        txtVrsta.MyText = cGT("VrstaGTV")
        HideWhenFormulas()
        ' Baseline type id, so a later LoadControl can tell that a type was already set.
        oldIdVrstaGTV = cGT("idVrstaGTV")
        pLoading = False
    End Sub

    Private Sub LoadControl()
        ' The old sub-control is removed and disposed before a new one is made, so only one is
        ' ever hosted.
        pnlSub.Controls.Clear()
        If Not subControl Is Nothing Then
            CType(subControl, UserControl).Dispose()
            subControl = Nothing
        End If

        If oldIdVrstaGTV <> 0 Then cGT.InitVrednostiPosebno()

        ' Type 0 leaves no sub-control; 15, 17 and 16/20/21 get their own controls, and every
        ' other id gets cGTVOnly_1.
        Select Case cGT("idVrstaGTV")
            Case 0
            Case 15
                subControl = New cGTVOnly_3()
            Case 17
                subControl = New cGTVOnly_2()
            Case 16, 20, 21
                subControl = New cGTVOnly_4()
            Case Else
                subControl = New cGTVOnly_1()
        End Select

        If Not subControl Is Nothing Then
            ' The record is assigned before EditMode, so the sub-control has data when its fields
            ' are enabled.
            subControl.Generator = cGT
            subControl.EditMode = pEditMode
            pnlSub.Controls.Add(subControl)

        End If

    End Sub

#End Region

#Region "Form control"
    ''' <summary>
    ''' prikaz podatkov v okno
    ''' </summary>
    Private Sub cGTOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the fields from cGT when the control is first shown.
        PodatkiToForm()
        AddHandler cbavtomaticnoDelovanje.CheckedChanged, AddressOf cbavtomaticnoDelovanje_CheckedChanged


    End Sub
#End Region

#Region "Class Control"
    Private Sub pickCasDelovanja_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickCasDelovanja.Click
        Dim LP As Point
        LP = pickCasDelovanja.Parent.PointToScreen(pickCasDelovanja.Location)
        Dim frm As New frmDelovanje
        frm.cGT = cGT
        ' The operating-time window gets the checkbox's enabled state as its mode.
        frm.Mode = cbavtomaticnoDelovanje.Enabled
        frm.Location = LP
        If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then

        End If
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
        frm.Dispose()

    End Sub

    Private Sub txtVrsta_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtVrsta.ValueChanged
        ' Any change of the type text rebuilds the sub-control, including text set by the pick
        ' callbacks.
        LoadControl()
    End Sub


    Private Sub cbavtomaticnoDelovanje_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbavtomaticnoDelovanje.CheckedChanged
        HideWhenFormulas()
        ' The flag is written straight into the record, without waiting for shrani.
        cGT.Item("avtomaticnoDelovanje") = cbavtomaticnoDelovanje.Checked
    End Sub
#End Region

End Class
