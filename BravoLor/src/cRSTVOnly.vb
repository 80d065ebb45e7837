''' <summary>
''' A user control that edits one RazvodniSistemTV object held in cRS, moving its values into text
''' boxes, radio buttons, a checkbox and a C1FlexGrid, and writing user changes back through the cRS
''' indexer and setData. On load it fills the form from cRS, then writes row labels, styles the
''' grid, computes the informative column 1 from the linked zones and copies pump power into column
''' 3, in that order. Grid column 2 holds the values actually stored in cRS; when default values are
''' on, it is refilled from column 1. Radio and checkbox handlers change cRS only while EditMode is
''' true, so filling the form in view mode writes nothing back.
''' </summary>
Public Class cRSTVOnly
    Public cRS As RazvodniSistemTV

    Private pEditMode As Boolean = False
    ''' <summary>
    ''' Setting the property also enables or disables the editing controls straight away through
    ''' setEditMode.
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
    Private pLoading As Boolean = True

    ''' <summary>
    ''' Returns False without saving when validation fails, and also when cRS.Shrani throws; the
    ''' exception text is then shown in a message box instead of being rethrown.
    ''' </summary>
    Public Function shrani() As Boolean
        If Not PreveriPolja() Then Return False
        cRS("naziv") = txtNaziv.MyText

        Try
            cRS.Shrani()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Only the name is required; an empty name shows the text box's own error message.
    ''' </summary>
    Public Function PreveriPolja() As Boolean
        If txtNaziv.MyText = "" Then
            MsgBox(txtNaziv.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The pick buttons are hidden rather than disabled, so in view mode the selection popups
    ''' cannot be opened.
    ''' </summary>
    Private Sub setEditMode()

        txtCona.Enabled = pEditMode
        pickCona.Visible = pEditMode

        txtNaziv.Enabled = pEditMode

        pnlCrpalke.Enabled = pEditMode
        pnlIzoliraniCevovodi.Enabled = pEditMode
        pnlCirkulacija.Enabled = pEditMode

        gridInput.Enabled = pEditMode
        txtLegaRazvoda.Enabled = pEditMode
        pickLegaRazvoda.Visible = pEditMode
        cbPrivzete.Enabled = pEditMode
    End Sub

    Private Sub HideWhenFormulas()

        ' Row 1 (circulation pump power) is shown only when the system has circulation.
        gridInput.Rows(1).Visible = cRS("cirkulacija")
    End Sub

    ''' <summary>
    ''' Izračuna pozicijo za pick okno na ekranu od TEXTBOXa
    ''' </summary>
    ''' <param name="txt">Textbox nad katerim je vezan pick</param>
    ''' <returns>pozicijo na ekranu</returns>
    ''' <remarks></remarks>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Drawing.Point
        Dim p As Drawing.Point

        ' Converts the text box position from its parent's coordinates to screen coordinates, then
        ' moves down by the box height so the popup opens just below it. Example: a box at (10,
        ' 20) in a parent whose screen origin is (100, 200), height 22, gives (110, 242).
        p = txt.Parent.PointToScreen(txt.Location)
        p.Offset(0, txt.Height)
        Return p
    End Function

    Private Sub PodatkiToForm()
        If cRS Is Nothing Then Exit Sub

        pLoading = True
        txtNaziv.MyText = cRS("naziv")


        ' A system without its own zone takes the zone of the parent system, but only when
        ' TipVnosa is above zero; zone names and the linked zones are then loaded for it.
        If cRS("idCona") = "" AndAlso cRS.Sistem.TipVnosa > 0 Then
            cRS("idCona") = cRS.Sistem("idCona")
            Dim pC As New cone(cRS.Sistem.Projekt)
            pC.PridobiPoVecId(cRS("idCona"))
            cRS("NazivCone") = pC.VrniNazive()
            cRS.PridobiCone()
        End If


        txtCona.MyText = cRS("NazivCone")

        If cRS("pogoniVProstoru") Then
            rbCrpalkeDa.Checked = True
        Else
            rbCrpalkeNe.Checked = True
        End If
        txtLegaRazvoda.MyText = cRS("LegaRazvoda")

        If cRS("cirkulacija") Then
            rbCirkulacijaDa.Checked = True
        Else
            rbCirkulacijaNe.Checked = True
        End If

        If cRS("izoliraniCevovodi") Then
            rbIzoliraniCevovodiDa.Checked = True
        Else
            rbIzoliraniCevovodiNe.Checked = True
        End If

        cbPrivzete.Checked = cRS("privzeteVrednosti")

        ' Column 2 is reloaded for every grid row from 1 down, but column 4 only for row 1.
        For i As Integer = 1 To gridInput.Rows.Count - 1
            gridInput(i, 2) = cRS.getData(i, 2)
        Next
        gridInput(1, 4) = cRS.getData(1, 4)
        HideWhenFormulas()
        pLoading = False
    End Sub

    ''' <summary>
    ''' Takes the largest value over every generator and every system zone. For zones with
    ''' PrikazVConi = 3 the apartment count picks the value from MocGrelnika (generator type 6) or
    ''' MocKotla; for any other zone it is the daily Qw divided by 6. Example: Qw = 7300 gives 20
    ''' per day and 3.33.
    ''' </summary>
    Public ReadOnly Property InformativnaMocKotla() As Double
        Get


            Dim maxMocKotla As Double = 0.0
            Dim gt As GeneratorjiTV = cRS.Sistem.GT(False)
            Dim glCol As ArrayList = gt.ToObjectCollection


            With cRS.Sistem
                For Each g As GeneratorTV In glCol
                    For i As Integer = 0 To .SistemTVCone.Rows.Count - 1
                        If .SistemTVCone.Rows(i)("PrikazVConi") = 3 Then 'SAMO OGREVANE
                            If g("idVrstaGTV") = 6 Then 'GRELNIK SANITARNE VODE
                                maxMocKotla = Math.Max(maxMocKotla, skupni.InfGenTV.MocGrelnika(cRS.Sistem.SistemTVCone.Rows(i)("stStanovanj")))
                            Else
                                maxMocKotla = Math.Max(maxMocKotla, skupni.InfGenTV.MocKotla(.SistemTVCone.Rows(i)("stStanovanj")))
                            End If
                        Else
                            Dim qD As Double = .Qw(False) / 365
                            maxMocKotla = Math.Max(maxMocKotla, qD / 6.0)
                        End If
                    Next i
                Next
            End With
            Return maxMocKotla

        End Get
    End Property

    Private Sub InformativniIzracun()

        Dim Ls As Double = 0.0 'Dolžina dvižnega voda 
        Dim Lsl As Double = 0.0 'Dolžina priključnega voda Lsl
        Dim Lv As Double = 0.0 'Dolžina Razvoda Lv
        Dim tmp As Double = 0.0

        ' Pump power is 15 times the informative boiler power; CInt rounds to the nearest integer,
        ' with halves going to the even one. Example: 4.2 gives 63.
        gridInput(1, 1) = CInt(15 * InformativnaMocKotla)

        Dim ce As Cona
        Dim ent As DictionaryEntry
        ' Lengths are summed over all linked zones, with coefficients that depend on circulation.
        ' Example, one zone with Dolzina 20 and Sirina 10: with circulation Lv = 40 + 0.25 * 10 =
        ' 42.5; without it Lv = 20 + 1.25 * 10 = 32.5.
        For Each ent In cRS.PovezaneCone
            ce = ent.Value
            If cRS("cirkulacija") Then

                Lv += (2 * ce("Dolzina") + (0.0125 * ce("Dolzina")) * ce("Sirina"))
                Ls += (0.075 * ce("Dolzina") * ce("Sirina") * ce("Visina") * ce("stEtaz"))
            Else
                Lv += (ce("Dolzina") + (0.0625 * ce("Dolzina")) * ce("Sirina"))
                Ls += (0.038 * ce("Dolzina") * ce("Sirina") * ce("Visina") * ce("stEtaz"))
            End If
            Lsl += (0.075 * ce("Dolzina") * ce("Sirina") * ce("stEtaz"))
            tmp += (ce("Dolzina") * ce("Sirina"))
        Next

        gridInput(2, 1) = CInt(Lv)
        gridInput(3, 1) = CInt(Ls)
        gridInput(4, 1) = CInt(Lsl)


        'Toplotna prehodnost horizontalnega razvoda
        If cRS("izoliraniCevovodi") Then

            gridInput(5, 1) = 0.2
        Else

            ' tmp is the summed floor area Dolzina * Sirina; up to 200 gives 1, up to 500 gives 2,
            ' anything larger gives 3.
            If tmp <= 200.0 Then

                gridInput(5, 1) = 1
            ElseIf tmp <= 500.0 Then
                gridInput(5, 1) = 2

            Else
                gridInput(5, 1) = 3

            End If
        End If


        'Toplotna prehodnost dvižnega voda
        If cRS("izoliraniCevovodi") Then
            gridInput(6, 1) = 0.255
        Else

            ' Without insulation the riser takes the horizontal value. The connection line in row
            ' 7 always copies the riser.
            gridInput(6, 1) = gridInput(5, 1)
        End If
        'Toplotna prehodnost priključnega voda
        gridInput(7, 1) = gridInput(6, 1)

    End Sub

    Private Sub NapolniDovoljeno()

        ' Must run after InformativniIzracun, because it copies the freshly computed pump power.
        gridInput(1, 3) = gridInput(1, 1)
    End Sub

    ''' <summary>
    ''' The read-only style only changes how the cells look; editing is controlled by
    ''' gridInput_BeforeEdit.
    ''' </summary>
    Private Sub PoProjektuReadOnly(ByVal ro As Boolean)
        Dim cr As C1.Win.C1FlexGrid.CellRange
        cr = gridInput.GetCellRange(1, 2, 7, 2)
        If ro Then
            cr.Style = gridInput.Styles("sReadOnly")

        Else
            cr.Style = gridInput.Styles.Normal
        End If
        If ro Then NapolniPoProjektu()

    End Sub
    Public Sub NapolniPoProjektu()
        ' Rows 1 to 7 only; row 8 (share in unheated rooms) is never filled from the project
        ' values. Each copied value is also written to cRS at once.
        For i As Integer = 1 To 7
            If i = 1 Then
                If cRS("cirkulacija") Then

                    gridInput(i, 2) = gridInput(i, 1)
                Else
                    ' Without circulation, stored pump power is forced to 0 instead of the
                    ' computed value.
                    gridInput(i, 2) = 0
                End If
                cRS.setData(i, 2, gridInput(i, 2))
            Else
                gridInput(i, 2) = gridInput(i, 1)
                cRS.setData(i, 2, gridInput(i, 2))
            End If
        Next
    End Sub

    Private Sub cRSOnly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The handler is detached while the form is filled, so any ValueChanged raised then does
        ' not reload zones or overwrite grid values.
        RemoveHandler txtCona.ValueChanged, AddressOf txtCona_ValueChanged
        PodatkiToForm()
        NapolniVnosneObrazceGrid()
        formatGridCells()
        InformativniIzracun()
        NapolniDovoljeno()
        AddHandler txtCona.ValueChanged, AddressOf txtCona_ValueChanged
    End Sub

    Public Sub NapolniVnosneObrazceGrid()
        Dim stringi() As String = {"Moč cirkulacijske črpalke [W]", _
                                   "Dolžina horizontalnega razvoda Lv [m]", _
                                   "Dolžina dvižnega voda Ls [m]", _
                                   "Dolžina priključnega voda Lsl [m]", _
                                   "Toplotna prehodnost horizontalnega razvoda [W/mK]", _
                                   "Toplotna prehodnost dvižnega voda [W/mK]", _
                                   "Toplotna prehodnost priključnega voda [W/mK]", _
                                   "Delež horiz. razvoda v neogrevanih prostorih [%]"}


        Dim lbl As Integer = 0

        ' Labels go to column 0, rows 1 to 8, one row below their array index.
        For i As Short = lbl To stringi.Count - 1
            gridInput(i + 1, 0) = stringi(i)
        Next i

    End Sub

    Private Sub formatGridCells()
        For r As Short = 1 To gridInput.Rows.Count - 1
            gridInput.Rows(r).Height = 30
        Next
        gridInput.Cols(0).Style = gridInput.Styles("sRowHeader")
        gridInput.Cols(1).Style = gridInput.Styles("sReadOnly")

        Dim cr As C1.Win.C1FlexGrid.CellRange


        ' Column 2 looks read-only while default values are on, matching PoProjektuReadOnly.
        If cbPrivzete.Checked Then
            cr = gridInput.GetCellRange(1, 2, 7, 2)
            cr.Style = gridInput.Styles("sReadOnly")
        End If

        'Prazna polja in dimmed cells
        cr = gridInput.GetCellRange(1, 3, 1, 3)
        cr.Style = gridInput.Styles("sReadOnly")

        cr = gridInput.GetCellRange(2, 3, 8, 3)
        cr.Style = gridInput.Styles("sDimmed")

        cr = gridInput.GetCellRange(2, 4, 8, 4)
        cr.Style = gridInput.Styles("sDimmed")


        cr = gridInput.GetCellRange(5, 1, 7, 1)
        cr.Style = gridInput.Styles("sToplPrehodnost")

        ' Clears the selection so no cell looks active after formatting.
        gridInput.Select(-1, -1, True)

    End Sub

    Private Sub gridInput_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.AfterEdit
        ' Each finished edit is stored in cRS under the same row and column as the grid cell.
        cRS.setData(e.Row, e.Col, gridInput(e.Row, e.Col))
    End Sub

    Private Sub gridInput_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles gridInput.BeforeEdit
        ' Only column 2 and column 4 can be edited, and in column 4 rows 2 and 3 are excluded.
        If e.Col <> 2 AndAlso Not (e.Col = 4 And Not e.Row = 2 And Not e.Row = 3) Then e.Cancel = True
    End Sub

    Private Sub gridInput_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridInput.BeforeRowColChange
        ' Keeps the cursor off the label column, column 3 and the excluded column 4 cells; only
        ' the top-left cell of the new range is checked.
        If e.NewRange.c1 = 0 OrElse e.NewRange.c1 = 3 OrElse (e.NewRange.c1 = 4 AndAlso (e.NewRange.r1 = 2 Or e.NewRange.r1 = 3)) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub gridInput_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInput.EnabledChanged
        If gridInput.Enabled Then
            ' Changes the shared Normal style, so all normally styled cells turn grey together
            ' when the grid is disabled.
            gridInput.Styles("Normal").ForeColor = Color.Black
        Else
            gridInput.Styles("Normal").ForeColor = Color.DimGray
        End If
    End Sub


    Private Sub rbTVDa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCrpalkeDa.CheckedChanged, rbCrpalkeNe.CheckedChanged
        ' Both buttons share this handler, which runs for each button whose state changes; reading
        ' rbCrpalkeDa gives the same result either way.
        If pEditMode Then cRS("pogoniVProstoru") = rbCrpalkeDa.Checked
    End Sub

    Private Sub pickCona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickCona.Click
        Dim pPC As New pickConeMulti
        pPC.PrikaziSamoOgrevane = True
        ' The popup lists only heated zones plus whatever NeuporabljeneCone returns, and
        ' preselects the current zone if one is set.
        pPC.PrikaziSamoNastete = cRS.NeuporabljeneCone()
        pPC.parControl = Me
        If cRS("idCona") <> "" Then
            pPC.IdConaIn = cRS("idCona")
        End If

        pPC.Location = IzracunjaPozicijoZaPick(txtCona)
        pPC.Width = txtCona.Width


        pPC.Show()
    End Sub

    Private Sub pickLegaRazvoda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickLegaRazvoda.Click
        Dim pick As New pickTabela

        pick.OznakaIn = cRS("idLegaRazvoda")
        pick.imeTabele = "LegaRazvoda"

        ' The extra filter on ids above 0 applies only when idVrstaRS and idNacinDelovanja are
        ' both 1.
        If cRS("idVrstaRS") = 1 AndAlso cRS("idNacinDelovanja") = 1 Then pick.filterCriteria = " AND id > 0"
        pick.RefreshPodatki = AddressOf RefreshLegaRazvodaCallBackFn
        pick.Location = IzracunjaPozicijoZaPick(txtLegaRazvoda)
        pick.Width = txtLegaRazvoda.Width

        pick.Show()

    End Sub

    ''' <summary>
    ''' Called by the pick popup with the chosen id and its display name.
    ''' </summary>
    Private Sub RefreshLegaRazvodaCallBackFn(ByVal Id As Integer, ByVal naziv As String)
        cRS("idLegaRazvoda") = Id
        txtLegaRazvoda.MyText = naziv
        HideWhenFormulas()
    End Sub

    Private Sub rbCirkulacijaDa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCirkulacijaDa.CheckedChanged, rbCirkulacijaNe.CheckedChanged
        If pEditMode Then
            ' Changing circulation changes the computed lengths, so column 1 is recomputed before
            ' column 2 is refilled or its pump power reset to 0.
            cRS("cirkulacija") = rbCirkulacijaDa.Checked
            InformativniIzracun()
            If cRS("privzeteVrednosti") Then
                NapolniPoProjektu()
            Else
                gridInput(1, 2) = 0
                cRS.setData(1, 2, gridInput(1, 2))
            End If
            HideWhenFormulas()
        End If
    End Sub

    Private Sub rbIzoliraniCevovodiDa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIzoliraniCevovodiDa.CheckedChanged, rbIzoliraniCevovodiNe.CheckedChanged
        If pEditMode Then
            cRS("izoliraniCevovodi") = rbIzoliraniCevovodiDa.Checked
            ' Insulation changes the heat transfer values in rows 5 to 7, so column 1 is
            ' recomputed first.
            InformativniIzracun()
            If cRS("privzeteVrednosti") Then
                NapolniPoProjektu()
            End If
        End If
    End Sub

    Private Sub cbPrivzete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrivzete.CheckedChanged
        If pEditMode Then
            ' The flag is stored before PoProjektuReadOnly, which fills column 2 from the project
            ' values when it is switched on.
            cRS("privzeteVrednosti") = cbPrivzete.Checked
            PoProjektuReadOnly(cbPrivzete.Checked)
        End If
    End Sub

    Private Sub txtCona_ValueChanged(ByVal sender As cTextBox) Handles txtCona.ValueChanged
        ' Reloads the linked zones before recomputing, since InformativniIzracun sums over
        ' cRS.PovezaneCone.
        cRS.PridobiCone()
        InformativniIzracun()

        If cRS("privzeteVrednosti") Then
            NapolniPoProjektu()
        End If
    End Sub
End Class
