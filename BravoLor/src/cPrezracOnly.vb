' Edits one ventilation system held in cPrezrac through text boxes, a checkbox and a grid whose
' rows 1 to 4 map to that object's getData/setData rows. On load the grid is styled and labelled,
' the object's values are copied in, row 3 is shown or hidden by idTip, and column 3 is filled
' with values derived from Volumen. Grid edits go back to the object at once through AfterEdit,
' while the text fields are copied over only when shrani runs after PreveriPolja passes. The zone
' and type pickers open as pop-ups just below their text boxes.
Imports C1.Win.C1FlexGrid

Public Class cPrezracOnly
    Public cPrezrac As SistemPrezrac

    Private pEditMode As Boolean = False
    Private pLoading As Boolean = True

    ''' <summary>
    ''' Row labels for grid rows 1 to 4; entry i is written to row i+1 of column 0.
    ''' </summary>
    Private gridHeaders As String() = New String() _
                                                                {"Nazivna količina zraka za prezračevanje [m³/h]", _
                                                                 "Moč odvodnega ventilatorja [W]", _
                                                                 "Moč dovodnega ventilatorja [W]", _
                                                                 "Moč dodatnih naprav [W]"}

#Region "Properties"
    ''' <summary>
    ''' Setting the value applies it to the controls right away, so there is no separate step to
    ''' refresh them.
    ''' </summary>
    Public Property EditMode() As Boolean
        Get
            Return pEditMode
        End Get
        Set(ByVal value As Boolean)
            pEditMode = value
            setEditMode()
        End Set
    End Property
#End Region

#Region "Functions"
    ''' <summary>
    ''' Grid values are not copied here because AfterEdit has already passed them to cPrezrac. A
    ''' failed validation or an exception from Shrani returns False, and the exception's message is
    ''' shown.
    ''' </summary>
    Public Function shrani() As Boolean


        If Not PreveriPolja() Then
            Return False
        End If

        cPrezrac.item("Naziv") = txtNaziv.MyText
        cPrezrac.item("EnakihNaprav") = txtEnakihNaprav.MyText
        cPrezrac.item("CeloLeto") = cbCeloLeto.Checked

        Try
            cPrezrac.Shrani()

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stops at the first empty field and shows that control's own ErrorMessage, so only one
    ''' message appears even when both fields are empty.
    ''' </summary>
    Public Function PreveriPolja() As Boolean
        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        If txtEnakihNaprav.MyText = "" Then
            MsgBox(txtEnakihNaprav.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Private functions"
    Private Sub setEditMode()
        txtCona.Enabled = pEditMode
        ' The picker buttons are hidden rather than disabled, so in view mode the selections can't
        ' be changed at all.
        pickCona.Visible = pEditMode

        txtNaziv.Enabled = pEditMode

        txtVrsta.Enabled = pEditMode
        pickVrsta.Visible = pEditMode

        txtEnakihNaprav.Enabled = pEditMode
        cbCeloLeto.Enabled = pEditMode
        gridInput.Enabled = pEditMode

    End Sub
    Private Sub HideWhenFormulas()
        ' Row 3 is visible only when idTip equals 1, and it is checked again whenever the type
        ' changes through the picker.
        gridInput.Rows(3).Visible = (cPrezrac.item("idTip") = 1)
    End Sub
    Private Sub NapolniDovoljeno()
        ' Column 3 of rows 2 and 3 is computed from Volumen rather than loaded. For example, a
        ' Volumen of 200 gives 70 and 112.
        gridInput(2, 3) = CInt(cPrezrac.item("Volumen") * 0.35)
        gridInput(3, 3) = CInt(cPrezrac.item("Volumen") * 0.56)
    End Sub
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        ' Converts the box's location to screen coordinates through its parent, then shifts it
        ' down by the box height so the pop-up opens directly under it.
        IzracunjaPozicijoZaPick = txt.Parent.PointToScreen(txt.Location)
        IzracunjaPozicijoZaPick.Offset(0, txt.Height)
    End Function
    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim pcona As New pickConeMulti
        pcona.PrikaziSamoOgrevane = True
        pcona.parControl = Me

        ' Passes the current zone to the picker only when one is set, so a new system opens the
        ' picker with nothing selected.
        If cPrezrac.item("idCona") <> "" Then
            pcona.IdConaIn = CStr(cPrezrac.item("idCona"))
        End If

        pcona.Location = IzracunjaPozicijoZaPick(txtCona)
        pcona.Width = txtCona.Width
        pcona.Show()
    End Sub
    Private Sub pickVrsta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickVrsta.Click
        Dim vrsta As New PickTipPrezrac
        vrsta.parControl = Me
        vrsta.IdTipPrezracIn = CInt(cPrezrac.item("idTip"))
        vrsta.Location = IzracunjaPozicijoZaPick(txtVrsta)
        vrsta.Width = txtVrsta.Width
        ' The picker reports the chosen type through this delegate, which updates idTip and the
        ' row visibility.
        vrsta.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshVrstaCallBackFn)
        vrsta.Show()
    End Sub
    Private Sub PodatkiToForm()
        'ta funkcija napolne podatke sistema iz sistem objekta v obrazec
        If Not cPrezrac Is Nothing Then
            pLoading = True
            txtCona.MyText = CStr(cPrezrac.item("NazivCone"))
            txtNaziv.MyText = CStr(cPrezrac.item("Naziv"))
            txtVrsta.MyText = CStr(cPrezrac.item("tip"))
            txtEnakihNaprav.MyText = CStr(cPrezrac.item("EnakihNaprav"))
            cbCeloLeto.Checked = CBool(cPrezrac.item("CeloLeto"))

            ' Loads column 2 only, the single column the user can edit.
            For i As Integer = 1 To 4
                gridInput.Item(i, 2) = cPrezrac.getData(CShort(i), 2)
            Next

            HideWhenFormulas()
            pLoading = False
        End If
    End Sub
    Private Sub cSistemOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        formatGridCells()
        NapolniVnosneObrazceGrid()
        PodatkiToForm()
        HideWhenFormulas()
        NapolniDovoljeno()
    End Sub
    Private Sub RefreshVrstaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cPrezrac.item("idTip") = Id
        txtVrsta.MyText = naziv
        HideWhenFormulas()
    End Sub
    Private Sub formatGridCells()
        Dim crg As CellRange
        For i As Int16 = 1 To 4
            gridInput.Rows(i).Height = 30
        Next
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")

        ' Column 1 is dimmed, column 3 is read-only for rows 1 to 3, and row 4 of column 3 is
        ' dimmed. The Select call at the end clears any initial selection.
        crg = gridInput.GetCellRange(1, 1, 4, 1)
        crg.Style = gridInput.Styles("sDimmed")

        crg = gridInput.GetCellRange(1, 3, 3, 3)
        crg.Style = gridInput.Styles("sReadOnly")

        crg = gridInput.GetCellRange(4, 3, 4, 3)
        crg.Style = gridInput.Styles("sDimmed")
        gridInput.Select(-1, -1, True)


    End Sub
    Public Sub NapolniVnosneObrazceGrid()
        For i As Int16 = 0 To gridHeaders.Count - 1
            gridInput(i + 1, 0) = gridHeaders(i)
        Next
    End Sub
#End Region

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        cPrezrac.setData(CShort(e.Row), CShort(e.Col), gridInput(e.Row, e.Col))
        ' Editing row 1 re-reads Volumen from cPrezrac and refreshes the derived values in column
        ' 3.
        If e.Row = 1 AndAlso e.Col = 2 Then NapolniDovoljeno()
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Together with BeforeRowColChange, this keeps both editing and the cursor in column 2.
        If e.Col <> 2 Then e.Cancel = True
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        Dim cr As CellRange = e.NewRange
        If cr.c1 <> 2 Then e.Cancel = True
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' A disabled grid turns its normal text gray, so view mode is visible in the grid as
            ' well as in the other controls.
            gridInput.Styles("Normal").ForeColor = System.Drawing.Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = System.Drawing.Color.DimGray
        End If

    End Sub
End Class
