''' <summary>
''' Edits one SistemOve record through text boxes, picker popups and a pair of radio buttons. On
''' load, PodatkiToForm copies the record's fields into the controls; it returns without doing
''' anything if cOVE has not been set first. Each picker button opens a popup just below its text
''' box, and the popup's callback writes the chosen value into cOVE at once. The radio handler also
''' writes into cOVE at once, while shrani copies only the name and area back before saving.
''' EditMode enables or disables the inputs and shows or hides the picker buttons.
''' </summary>
Public Class cOVEOnly
    Public cOVE As SistemOve
    Private pEditMode As Boolean = False
    Private pLoading As Boolean = True

    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal Value As Boolean)
            pEditMode = Value
            ' The mode is applied as soon as it is set, so the controls change immediately.
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Returns False, after showing a message, when validation fails or cOVE.Shrani throws; the
    ''' picked values and the radio choice are already in cOVE by this point.
    ''' </summary>
    Public Function shrani() As Boolean
        If Not PreveriPolja() Then Return False

        cOVE.Item("Naziv") = Me.txtNaziv.MyText
        cOVE.Item("Povrsina") = txtPovrsina.MyText

        Try
            cOVE.Shrani()
            shrani = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            shrani = False
        End Try
    End Function

    Public Function PreveriPolja() As Boolean
        ' Only the name is required; an empty area still passes.
        If Me.txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function

    Private Sub setEditMode()
        Me.txtNaziv.Enabled = pEditMode
        Me.txtPovrsina.Enabled = pEditMode
        txtTipCelic.Enabled = pEditMode
        Me.pickTipCelic.Visible = pEditMode

        txtNacinVgradnje.Enabled = pEditMode
        pickNacinVgradnje.Visible = pEditMode

        txtSmer.Enabled = pEditMode
        pickSmer.Visible = pEditMode

        txtNaklon.Enabled = pEditMode
        pickNaklon.Visible = pEditMode

        pnlOddajaVOmrezje.Enabled = pEditMode
    End Sub

    Private Sub HideWhenFormulas()
    End Sub

    ''' <summary>
    ''' Converts the box's position from parent to screen coordinates and moves it down by the box's
    ''' height. For example, a box at (10,20) whose parent's client origin is at screen (100,200),
    ''' with height 22, gives (110,242).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim pick As Point = txt.Parent.PointToScreen(txt.Location)
        pick.Offset(0, txt.Height)
        Return pick
    End Function

    Private Sub PodatkiToForm()
        If cOVE Is Nothing Then Return
        pLoading = True

        txtNaziv.MyText = cOVE("Naziv")
        txtPovrsina.MyText = cOVE("Povrsina")
        txtTipCelic.MyText = cOVE("TipCelic")
        txtNacinVgradnje.MyText = cOVE("NacinVgradnje")
        txtSmer.MyText = cOVE("Smer")
        txtNaklon.MyText = cOVE("Naklon")

        ' Checking Da raises its CheckedChanged handler, which writes the same value back to cOVE.
        If cOVE("OddajaVOmrezje") = True Then
            Me.radOddajaVOmrezjeDa.Checked = True
        Else
            Me.radOddajaVOmrezjeNe.Checked = True
        End If

        HideWhenFormulas()

        pLoading = False
    End Sub

    Private Sub cSistemOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PodatkiToForm()
    End Sub

    Private Sub pickSmer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickSmer.Click
        Dim pick As New pickSmer
        pick.IdSmerIn = txtSmer.MyText
        pick.Location = IzracunjaPozicijoZaPick(txtSmer)
        pick.Width = txtSmer.Width

        pick.RefreshPodatki = AddressOf Me.RefreshSmerCallBackFn
        pick.Show()
    End Sub

    Private Sub RefreshSmerCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Smer is stored as its display name, not its Id, and is only rewritten when it differs.
        If cOVE("Smer") <> naziv Then
            cOVE("Smer") = naziv
            txtSmer.MyText = naziv
        End If
    End Sub

    Private Sub pickNaklon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickNaklon.Click
        Dim pick As New pickKot

        'podatki
        pick.Kot = pickKot.eKot.Kot4

        If Me.txtNaklon.MyText <> "" Then
            ' CByte throws if the text is not a whole number from 0 to 255.
            pick.KotIn = CByte(txtNaklon.MyText)
        End If

        'izris
        pick.Location = IzracunjaPozicijoZaPick(txtNaklon)
        pick.Width = txtNaklon.Width
        pick.RefreshPodatki = AddressOf Me.RefreshNaklonCallBackFn
        pick.Show()
    End Sub

    Private Sub RefreshNaklonCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' Unlike Smer, Naklon stores the Id, while the box shows the name.
        If cOVE("Naklon") <> Id Then
            cOVE("Naklon") = Id
            txtNaklon.MyText = naziv
        End If
    End Sub

    Private Sub pickTipCelic_Click(sender As Object, e As System.EventArgs) Handles pickTipCelic.Click
        Dim pick As New pickTabela

        ' The table picker receives the current id and the table to list. Its callback stores the
        ' id and shows the name without any change check.
        pick.OznakaIn = cOVE("idTipCelic")
        pick.imeTabele = "OveTipCelic"
        pick.RefreshPodatki = AddressOf Me.RefreshTipCelicCallBackFn

        pick.Location = IzracunjaPozicijoZaPick(txtTipCelic)
        pick.Width = txtTipCelic.Width
        pick.Show()
    End Sub

    Private Sub RefreshTipCelicCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cOVE("idTipCelic") = Id
        txtTipCelic.MyText = naziv
    End Sub

    Private Sub pickNacinVgradnje_Click(sender As Object, e As System.EventArgs) Handles pickNacinVgradnje.Click
        Dim pick As New pickTabela

        pick.OznakaIn = cOVE("idNacinVgradnje")
        pick.imeTabele = "OveNacinVgradnje"
        pick.RefreshPodatki = AddressOf Me.RefreshNacinVgradnjeCallBackFn

        pick.Location = IzracunjaPozicijoZaPick(txtNacinVgradnje)
        pick.Width = txtNacinVgradnje.Width
        pick.Show()
    End Sub

    Private Sub RefreshNacinVgradnjeCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cOVE("idNacinVgradnje") = Id
        txtNacinVgradnje.MyText = naziv
    End Sub

    Private Sub radOddajaVOmrezjeDa_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radOddajaVOmrezjeDa.CheckedChanged
        ' This handler also fires when Da is unchecked, so choosing Ne is recorded here as False.
        cOVE("OddajaVOmrezje") = Me.radOddajaVOmrezjeDa.Checked
    End Sub
End Class
