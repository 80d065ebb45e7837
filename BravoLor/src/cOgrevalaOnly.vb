' A user control that edits one heating device object held in cO. On Load it copies the object's
' fields into the controls. Changing the heating type swaps in a matching sub-control. Picker
' forms choose the zone and the type, and shrani writes the name and energy coverage back.
' EditMode enables the inputs and passes the same state to the sub-control. cO must be assigned
' before Load and before EditMode is set, because both read it without a null check.
Option Explicit On

Public Class cOgrevalaOnly
    ''' <summary>
    ''' Raised with True when the entered coverage plus cO.SumPokritjeEnergije is below 100 (30 + 60
    ''' = 90 gives True, 40 + 60 = 100 gives False), and with False when the text is not a number.
    ''' </summary>
    Public Event SpremembaProcenta(ByVal sprememba As Boolean)
    Public cO As BravoLor.Ogrevalo
    Dim pEditMode As Boolean = False
    ''' <summary>
    ''' Set to True while PodatkiToForm fills the controls and back to False afterwards.
    ''' </summary>
    Dim pLoading As Boolean = True
    Dim tipOgrevala As Short = 0
    Dim mocGT As Double

    ''' <summary>
    ''' The type-specific editor shown in pnlSub; LoadControl replaces it when the heating type
    ''' changes.
    ''' </summary>
    Private WithEvents subControl As cOgrevalaOnly_I

    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal Value As Boolean)
            pEditMode = Value
            setEditMode()
        End Set
    End Property

    ''' <summary>
    ''' Returns False after showing a message if validation fails, or if CDbl or the save throws;
    ''' non-numeric coverage text is one such case.
    ''' </summary>
    Public Function shrani() As Boolean
        If Not PreveriPolja() Then
            Return False
        End If
        ' The name is assigned outside the Try, so it stays on cO even when the coverage
        ' conversion fails.
        cO.Item("naziv") = txtNaziv.MyText
        Try
            cO.Item("pokritjeEnergije") = CDbl(txtPokritjeEnergije.MyText)
            cO.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function

    Public Function PreveriPolja() As Boolean
        ' Only the name is required here.
        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function

    Private Sub setEditMode()
        txtCona.Enabled = pEditMode
        pickCona.Visible = pEditMode
        txtNaziv.Enabled = pEditMode
        pnlToplaVoda.Enabled = pEditMode

        txtVrstaOgreval.Enabled = pEditMode
        pickVrstaOgreval.Visible = pEditMode
        If Not subControl Is Nothing Then
            subControl.EditMode = pEditMode
        End If

        ' The coverage box is editable only when both edit mode and the object allow it.
        txtPokritjeEnergije.Enabled = pEditMode AndAlso cO.EnablePokritjeEnergije
    End Sub

    Private Sub HideWhenFormulas()
    End Sub

    ''' <summary>
    ''' Gives the screen point just below the text box so the picker opens under it; a box at
    ''' (100,200) with height 20 gives (100,220).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim p As Point = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    Private Sub PodatkiToForm()
        If Me.cO Is Nothing Then Return
        pLoading = True
        txtNaziv.MyText = cO.Item("naziv")
        txtCona.MyText = cO.Item("NazivCone")
        txtPokritjeEnergije.MyText = cO.Item("pokritjeEnergije")

        If cO.Item("pogoniVProstoru") Then
            rbDa.Checked = True
        Else
            rbNe.Checked = True
        End If

        txtVrstaOgreval.MyText = cO.Item("VrstaOgreval")

        HideWhenFormulas()

        tipOgrevala = cO.Item("TipOgrevala")

        pLoading = False
    End Sub

    Private Sub cOOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PodatkiToForm()
        ' cO.Sistem is dereferenced without a check, so cO must not be Nothing here.
        mocGT = cO.Sistem.MocGeneratorjev
    End Sub

    Private Sub rbDa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDa.CheckedChanged
        ' Writes whether rbDa is checked; in edit mode, changing the buttons updates cO
        ' immediately, and nothing is written otherwise.
        If pEditMode Then
            cO.Item("pogoniVProstoru") = rbDa.Checked
        End If
    End Sub

    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim f As New pickConeMulti
        f.PrikaziSamoOgrevane = True
        f.PrikaziSamoNastete = cO.idConZaVisino
        f.parControl = Me
        ' Preselects the current zone when one is set.
        If cO.Item("idCona") <> "" Then
            f.IdConaIn = cO.Item("idCona")
        End If
        f.Location = IzracunjaPozicijoZaPick(txtCona)
        f.Width = txtCona.Width
        f.Show()
    End Sub

    Private Sub txtVrstaOgreval_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtVrstaOgreval.ValueChanged
        LoadControl()
    End Sub

    Private Sub LoadControl()
        ' The old sub-control is disposed first, so pnlSub holds at most one.
        pnlSub.Controls.Clear()
        If Not subControl Is Nothing Then
            CType(subControl, UserControl).Dispose()
            subControl = Nothing
        End If

        ' Id 0 and unlisted ids leave no sub-control; id 8 gives cOgrevalaOnly_3 and id 3 gives
        ' cOgrevalaOnly_2.
        Select Case CInt(Me.cO.Item("idVrstaOgreval"))
            Case 0

            Case 2, 4, 5, 6 'Kotel na plin/LUMB/ELEKTRIKA/NAFTO
                subControl = New cOgrevalaOnly_1
            Case 1, 3, 16 'Daljinsko OgrevanjeNOS
                subControl = New cOgrevalaOnly_2
            Case 7, 8, 9, 10 'Radiator
                subControl = New cOgrevalaOnly_3
            Case 11, 12, 13 'Konvektor
                subControl = New cOgrevalaOnly_3
            Case 14, 15 'Talno ogrevanje
                subControl = New cOgrevalaOnly_3

            Case Else
        End Select

        ' The new sub-control gets the same object and the current edit mode before it is shown.
        If Not subControl Is Nothing Then
            subControl.Ogrevalo = Me.cO
            subControl.EditMode = pEditMode
            pnlSub.Controls.Add(subControl)
        End If

    End Sub

    Private Sub pickVrstaOgrevala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrstaOgreval.Click
        ' A zone is needed first because the filter below depends on the zone height.
        If cO.Item("idCona") Is Nothing Then
            MsgBox("Najprej izberite cono", MsgBoxStyle.Exclamation, "Opozorilo")
            Return
        End If

        Dim pT As New pickTabela
        pT.OznakaIn = Me.cO.Item("idVrstaOgreval")
        pT.imeTabele = "VrstaOgreval"
        ' Zones higher than 4 are limited to system kind 99; otherwise the types are filtered by
        ' the system's idVrsta, so idVrsta 2 gives "AND idSistemVrsta = 2".
        If cO.Item("VisinaCone") > 4 Then
            pT.filterCriteria = " AND idSistemVrsta =99"
        Else
            pT.filterCriteria = String.Format("AND idSistemVrsta = {0}", cO.Sistem.Item("idVrsta"))
        End If
        pT.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf Me.RefreshVrstaOgrevalCallBackFn)
        pT.Location = IzracunjaPozicijoZaPick(txtVrstaOgreval)
        pT.Width = txtVrstaOgreval.Width
        pT.Show()
    End Sub


    Private Sub RefreshVrstaOgrevalCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        ' The id is stored before the text because a ValueChanged from the text box runs
        ' LoadControl, which picks the sub-control by this id.
        cO.Item("idVrstaOgreval") = Id
        txtVrstaOgreval.MyText = naziv
        cO.PridobiVrednostiVrstaOgreval()
    End Sub

    Private Sub txtPokritjeEnergije_ValueChanged(ByVal sender As BravoLor.cTextBox) Handles txtPokritjeEnergije.ValueChanged
        Dim str As String = txtPokritjeEnergije.MyText
        Dim v As Double = 0.0
        ' TryParse guards the CDbl, and the total must stay strictly below 100.
        If Double.TryParse(str, v) AndAlso CDbl(txtPokritjeEnergije.MyText) + cO.SumPokritjeEnergije < 100 Then
            RaiseEvent SpremembaProcenta(True)
        Else
            RaiseEvent SpremembaProcenta(False)
        End If
    End Sub

End Class
