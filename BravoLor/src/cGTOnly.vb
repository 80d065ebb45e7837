''' <summary>
''' A user control that edits one generator record held in cGT. It copies the record into text boxes
''' and check boxes, and lets the user pick the energy source, type and operating mode from popup
''' pickTabela lists whose filters come from the record's priority and the system's settings. Each
''' choice is written back into cGT as soon as it is made. When the type text changes, LoadControl
''' puts a type-specific sub-control into pnlSub, which then joins validation, saving, edit mode and
''' visibility updates. HideWhenFormulas holds the visibility rules and is rerun after every change
''' that can affect them.
''' </summary>
Public Class cGTOnly
    Public cGT As GeneratorToplote
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Raised while PodatkiToForm fills the controls and cleared when it finishes.
    ''' </summary>
    Private pLoading As Boolean = True
    ''' <summary>
    ''' Assigned only after the controls are first filled, so while it is still 0, LoadControl skips
    ''' InitVrednostiPosebno.
    ''' </summary>
    Private oldIdVrstaGT As Integer = 0

    ''' <summary>
    ''' Stays Nothing for type ids 0 and 16, which is why every use checks for Nothing first.
    ''' </summary>
    Private WithEvents subControl As cGTOnly_I

    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            ' Reapplies the enabled and visible state at once, so the caller needs no separate
            ' refresh.
            setEditMode()
        End Set
    End Property

    Public Function shrani() As Boolean
        ' Validation runs first, so nothing is copied or saved when a field is missing.
        If Not PreveriPolja() Then Return False
        ' The sub-control moves its fields into the generator before the save.
        If subControl IsNot Nothing Then subControl.LoadDataFromForm()

        cGT.Item("naziv") = txtNaziv.MyText

        Try
            cGT.Shrani()

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function

    Public Function PreveriPolja() As Boolean
        ' The sub-control is checked before the name, so its message appears first.
        If subControl IsNot Nothing AndAlso Not subControl.PreveriPolja() Then Return False

        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        ' The name is written here as well, so a passing check leaves cGT up to date even without
        ' a save.
        cGT.Item("naziv") = txtNaziv.MyText
        Return True
    End Function

    Private Sub setEditMode()
        If cGT.Sistem.ToplaVoda Then
            txtNacinDelovanja.Visible = True
            lblNacinDelovanja.Visible = True
        Else
            txtNacinDelovanja.Visible = False
            lblNacinDelovanja.Visible = False
        End If

        ' In edit mode the automatic check box is enabled for hot water with TipVnosa 0, and
        ' otherwise only for priority "1" on a two-generator system. For example, priority "2"
        ' fails the <> "1" test and disables it.
        If pEditMode Then
            If cGT.Sistem.ToplaVoda AndAlso cGT.Sistem.Item("TipVnosa") = 0 Then
                cbavtomaticnoDelovanje.Enabled = True
            ElseIf cGT.Item("Prioriteta") = "S" OrElse cGT.Item("Prioriteta") <> "1" OrElse Not cGT.Sistem.DvaGeneratorja Then
                cbavtomaticnoDelovanje.Enabled = False

            Else
                cbavtomaticnoDelovanje.Enabled = True
            End If


        Else
            cbavtomaticnoDelovanje.Enabled = pEditMode

        End If

        ' The picker appears only while editing and when the mode field is visible, which is only
        ' for hot water.
        pickNacinDelovanja.Visible = pEditMode And txtNacinDelovanja.Visible
        txtNaziv.Enabled = pEditMode
        txtVir.Enabled = pEditMode
        pickVir.Visible = pEditMode
        txtVrsta.Enabled = pEditMode
        pickVrsta.Visible = pEditMode
        If subControl IsNot Nothing Then
            subControl.EditMode = pEditMode

        End If
        cbDelovanje.Enabled = Me.pEditMode
    End Sub


    Private Sub HideWhenFormulas()
        ' The sub-control applies its own rules before this control applies its rules.
        If subControl IsNot Nothing Then subControl.HideWhenFormulas()

        If cGT.Sistem.ToplaVoda Then
            txtNacinDelovanja.Visible = True
            lblNacinDelovanja.Visible = True
        Else
            txtNacinDelovanja.Visible = False
            lblNacinDelovanja.Visible = False

        End If

        ' cbDelovanje shows in two cases. The first is a hot-water, single-generator system with
        ' TipVnosa above 0 and a type other than 13 or 15. The second is hot water with priority
        ' "1", automatic operation on, source not 6 and not JeToplotnaCrpalka.
        If cGT.Sistem.ToplaVoda And Not cGT.Sistem.DvaGeneratorja AndAlso cGT.Sistem.TipVnosa > 0 AndAlso cGT.Item("idVrstaGT") <> 13 AndAlso cGT.Item("idVrstaGT") <> 15 Then
            cbDelovanje.Visible = True
        ElseIf (cGT.Sistem.ToplaVoda AndAlso cGT.Item("Prioriteta") = "1" AndAlso cGT.Item("avtomaticnoDelovanje") = True AndAlso cGT.Item("idVirEnergije") <> 6 AndAlso Not cGT.JeToplotnaCrpalka) Then
            cbDelovanje.Visible = True
        Else
            cbDelovanje.Visible = False
        End If

        ' The operating-time picker is offered only when automatic operation is off.
        pickCasDelovanja.Visible = Not cbavtomaticnoDelovanje.Checked
    End Sub

    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Converts the box position to screen coordinates through its parent, then moves down by
        ' the box height so the popup opens just below it.
        Dim loc As Point = txt.Parent.PointToScreen(txt.Location)
        loc.Offset(0, txt.Height)
        Return loc
    End Function

    Private Sub pickVir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVir.Click
        Dim frm As New pickTabela
        frm.OznakaIn = cGT.Item("idVirEnergije")
        frm.imeTabele = "VirEnergije"
        ' With TipVnosa above 0 and a priority set, the source list is limited to the system's
        ' FilterV1 or FilterV2 id list, or to id 6 for "S". Otherwise the list is unfiltered.
        If cGT.Sistem.Item("TipVnosa") > 0 AndAlso Not IsDBNull(cGT.Item("Prioriteta")) Then
            If cGT.Item("Prioriteta") = "1" Then
                frm.filterCriteria = String.Format(" AND id IN ({0})", cGT.Sistem.Item("FilterV1"))
            ElseIf cGT.Item("Prioriteta") = "2" Then
                frm.filterCriteria = String.Format(" AND id IN ({0})", cGT.Sistem.Item("FilterV2"))
            ElseIf cGT.Item("Prioriteta") = "S" Then
                frm.filterCriteria = String.Format(" AND id =6")

            End If
        End If

        ' The popup is not modal, so the choice arrives later through this callback.
        frm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVirCallBackFn)
        frm.Location = IzracunjaPozicijoZaPick(txtVir)
        frm.Width = txtVir.Width
        frm.Show()

    End Sub

    Private Sub RefreshVirCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        'in case change of heating source, we need to change source of heat as well
        If cGT.Item("idVirEnergije") <> Id Then
            ' The type list is filtered by source, so an old type cannot stay once the source
            ' changes.
            cGT.Item("idVrstaGT") = 0
            txtVrsta.MyText = ""
            cGT.PridobiVrednostiVrstaGT() 'this will load defaults


        End If
        cGT.Item("idVirEnergije") = Id
        txtVir.MyText = naziv
    End Sub

    Private Sub pickVrsta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrsta.Click
        ' A type cannot be chosen before a source, because the list below is filtered by
        ' idVirEnergije.
        If cGT.Item("idVirEnergije") = 0 Then
            MsgBox("Najprej izberite vir energije", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If

        Dim frm As New pickTabela
        frm.OznakaIn = cGT.Item("idVrstaGT")
        frm.imeTabele = "VrstaGT"
        If cGT.Sistem.Item("TipVnosa") > 0 AndAlso Not IsDBNull(cGT.Item("Prioriteta")) Then
            If cGT.Item("Prioriteta") = "1" Then
                frm.filterCriteria = String.Format(" AND (Id IN ({0}))", cGT.Sistem.Item("FilterG1"))
            ElseIf cGT.Item("Prioriteta") = "2" Then
                frm.filterCriteria = String.Format(" AND (Id IN ({0}))", cGT.Sistem.Item("FilterG2"))
                'removing toplotne crpalke iz seznama
                If cGT.Sistem.ToplaVoda AndAlso Not (cGT.Item("idNacinDelovanja") = 2) Then
                    frm.filterCriteria &= String.Format(" AND id <> 13")
                End If
            End If
        End If
        'make sure correct source of heat id selected
        frm.filterCriteria &= String.Format(" AND idVirEnergije = {0}", cGT.Item("idVirEnergije"))

        frm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaCallBackFn)
        frm.Location = IzracunjaPozicijoZaPick(txtVrsta)
        frm.Width = txtVrsta.Width
        frm.Show()

    End Sub

    Private Sub RefreshVrstaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cGT.Item("idVrstaGT") = Id
        txtVrsta.MyText = naziv
        ' After loading defaults, the sub-control recalculates and, when its cbPrivzete_Checked is
        ' set, refills from the project. Visibility is then recomputed.
        cGT.PridobiVrednostiVrstaGT() 'this will load defaults
        If subControl IsNot Nothing Then
            subControl.InformativniIzracun()
            If subControl.cbPrivzete_Checked Then
                subControl.NapolniPoProjektu()
            End If

        End If
        HideWhenFormulas()

    End Sub

    Private Sub PodatkiToForm()
        If cGT IsNot Nothing Then
            pLoading = True

            txtNaziv.MyText = cGT.Item("naziv")
            txtVir.MyText = cGT.Item("VirEnergije")
            txtVrsta.MyText = cGT.Item("VrstaGT")

            txtNacinDelovanja.MyText = cGT.Item("NacinDelovanja")
            cbavtomaticnoDelovanje.Checked = cGT.Item("avtomaticnoDelovanje")
            cbDelovanje.Checked = cGT.Item("delovanjeGT")

            HideWhenFormulas()

            oldIdVrstaGT = cGT.Item("idVrstaGT")

            pLoading = False

        End If
    End Sub

    Private Sub LoadControl()
        ' The old sub-control is removed and disposed before a new one is built, so the panel
        ' holds at most one.
        pnlSub.Controls.Clear()

        If subControl IsNot Nothing Then CType(subControl, UserControl).Dispose()
        subControl = Nothing


        ' A nonzero previous type means a type was loaded before, so the type-specific values are
        ' reset for the new one.
        If oldIdVrstaGT <> 0 Then
            cGT.InitVrednostiPosebno()

        End If

        ' The type id selects the sub-control class. For example, 20 gives cGTOnly_4, 0 and 16
        ' give none, and any unlisted id gives cGTOnly_1.
        Select Case cGT.Item("idVrstaGT")

            Case 0 'ni vrste
            Case 13 'sonce
                subControl = New cGTOnly_3
            Case 14, 20, 21 'toplo zrak
                subControl = New cGTOnly_4
            Case 15 'toplotna crpalka
                subControl = New cGTOnly_2
            Case 16 'napajalnik vode
            Case Else
                subControl = New cGTOnly_1

        End Select

        If subControl IsNot Nothing Then
            ' The generator is assigned before EditMode and before the control joins the panel.
            subControl.Generator = cGT
            subControl.EditMode = pEditMode
            Me.pnlSub.Controls.Add(subControl)

        End If


    End Sub


    Private Sub cGTOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler cbavtomaticnoDelovanje.CheckedChanged, AddressOf cbavtomaticnoDelovanje_CheckedChanged
        PodatkiToForm()
    End Sub

    Private Sub txtVrsta_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtVrsta.ValueChanged
        ' Every change of the type text rebuilds the sub-control.
        LoadControl()
    End Sub

    Private Sub pickCasDelovanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCasDelovanja.Click
        Dim p As Point = pickCasDelovanja.Parent.PointToScreen(pickCasDelovanja.Location)
        Dim frm As New frmDelovanje
        frm.cGT = cGT
        ' The dialog gets the enabled state of the automatic check box, not its checked state.
        frm.Mode = cbavtomaticnoDelovanje.Enabled
        frm.Location = p
        If frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then


        End If
        ' The modal dialog is disposed once it closes, whatever its result.
        frm.Dispose()

    End Sub

    Private Sub cbavtomaticnoDelovanje_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbavtomaticnoDelovanje.CheckedChanged
        ' Written through at once because cbDelovanje and the time picker depend on it.
        cGT.Item("avtomaticnoDelovanje") = cbavtomaticnoDelovanje.Checked
        HideWhenFormulas()

    End Sub

    Private Sub pickNacinDelovanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNacinDelovanja.Click
        Dim frm As New pickTabela
        frm.OznakaIn = cGT.Item("idNacinDelovanja")
        frm.imeTabele = "NacinDelovanja"
        ' On hot water, priority "1" allows only id 3. Priority "2" allows ids above 1 when the
        ' system's delovanjeGT1 is set, else only id 3. Other priorities get no filter. Systems
        ' without hot water allow ids above 0.
        If cGT.Sistem.Item("toplaVoda") = True Then
            If cGT.Item("Prioriteta") = "1" Then
                frm.filterCriteria = " AND id = 3"
            ElseIf cGT.Item("Prioriteta") = "2" Then
                If cGT.Sistem.Item("delovanjeGT1") = True Then
                    frm.filterCriteria = " AND id > 1"
                Else
                    frm.filterCriteria = " AND id = 3"
                End If
            End If
        Else
            frm.filterCriteria = " AND id > 0"

        End If
        frm.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshNacinDelovanjaCallBackFn)
        frm.Location = IzracunjaPozicijoZaPick(txtNacinDelovanja)
        frm.Width = txtNacinDelovanja.Width
        frm.Show()

    End Sub

    Private Sub RefreshNacinDelovanjaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' The mode also affects the later type filter, which drops id 13 unless the mode is 2.
        cGT.Item("idNacinDelovanja") = Id
        txtNacinDelovanja.MyText = naziv
        HideWhenFormulas()
    End Sub

    Private Sub cbDelovanje_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDelovanje.CheckedChanged
        cGT.Item("delovanjeGT") = cbDelovanje.Checked
        ' Mirrored into the system's delovanjeGT1, which the mode picker reads for priority "2".
        cGT.Sistem.Item("delovanjeGT1") = cGT.Item("delovanjeGT")
        HideWhenFormulas()
    End Sub
End Class
