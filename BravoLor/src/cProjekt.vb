' Lists the stored projects in gridProjekti and shows the selected one in the detail panel, where
' it can be viewed, edited, created, copied, deleted, exported to XML or imported from XML. A row
' selection in the grid raises AfterSelChange, which builds the current Projekt m, fills the
' controls through PolniPodatkeOProjektu and publishes m and its first zone to skupni. Edit and
' new modes are entered and left through OmogociVnosnaPolja, and pNacin records which mode
' btnPotrdi and btnPreklici must complete. pgridEventEnabled is switched off around list reloads,
' so selection changes raised by rebinding do not replace m.
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Xml
Imports System.Data.DataRowExtensions

Public Class cProjekt
#Region "Spremenljivke"
    ''' <summary>
    ''' List bound to gridProjekti, created and loaded once by PrikaziProjekte; it is Nothing until
    ''' then, which is how PrikaziProjekte tells the first display from later ones. Rows are located
    ''' with Rows.Find on the value in hidden grid column 0.
    ''' </summary>
    Private projekti As Projekti
    ''' <summary>
    ''' Guard read by AfterSelChange. It is set False around every reload or rebind and must be set
    ''' True again afterwards, or selecting a row would stop loading the project.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    ''' <summary>
    ''' Project shown and edited in the detail panel. It is replaced on each row selection and on
    ''' New, and it is set to Nothing after a delete or after cancelling New with no earlier
    ''' selection. Handlers behind the detail panel read it directly, so it is expected to be set
    ''' whenever pnlVsebina is visible.
    ''' </summary>
    Public m As Projekt
    ''' <summary>
    ''' Grid row that was selected when New started; btnPreklici selects it again. It is negative
    ''' when no row was selected.
    ''' </summary>
    Private oldRowSel As Short
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' btnPotrdi uses this to choose between reloading the whole list (1) and patching the edited
    ''' row in place (0). btnPreklici uses it to choose between restoring the old selection and
    ''' reloading m from storage.
    ''' </summary>
    Private pNacin As Byte  '0-Spremeni, 1-Nov
    Private plblFont As System.Drawing.Font
#End Region

#Region "Main form"
    ''' <summary>
    ''' On the first call this creates, loads, binds and formats the list, and the title stays
    ''' Prazno until a row is picked. Later calls only switch the title to the Projekt type. Events
    ''' are off during binding so the grid's own selection changes do not load a project.
    ''' </summary>
    Public Sub PrikaziProjekte()
        If projekti Is Nothing Then
            skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Prazno
            pgridEventEnabled = False  'PAZNJA
            projekti = New Projekti
            projekti.PridobiProjekte()
            gridProjekti.DataSource = projekti
            formatiranjeSeznamaProjektov()
            pgridEventEnabled = True
        Else
            skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt
        End If
    End Sub

    ''' <summary>
    ''' Column 0 holds the id used for lookups and is hidden, and column 2 is shown as a date.
    ''' Redraw is off so the grid repaints once at the end. The final Select leaves no row selected,
    ''' so nothing loads until the user picks a row.
    ''' </summary>
    Private Sub formatiranjeSeznamaProjektov()
        With gridProjekti
            .Redraw = False
            .Cols(0).Visible = False
            With .Cols(1)
                .Width = 210
            End With
            With .Cols(2)
                .Width = 74
                .TextAlign = TextAlignEnum.LeftCenter
                .TextAlignFixed = TextAlignEnum.LeftCenter
                .Format = "dd.MM.yyyy"
            End With
            .Redraw = True
            .Select(-1, 1, True)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Main selection path. Row 0 is the fixed header, so only RowSel &gt; 0 counts as a project.
    ''' The id in hidden column 0 finds the bound row, a fresh Projekt is built from that row's id,
    ''' and the controls and skupni are updated. With no row, only the action buttons are hidden;
    ''' the detail panel stays as it is.
    ''' </summary>
    Private Sub gridProjekti_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridProjekti.AfterSelChange
        If pgridEventEnabled Then
            If gridProjekti.RowSel > 0 Then
                If Not pnlVsebina.Visible Then pnlVsebina.Visible = True
                m = New Projekt(CInt(projekti.Rows.Find(gridProjekti.Rows(gridProjekti.RowSel)(0))(0)))
                PolniPodatkeOProjektu(m)
                skupni.izbraniProjekt = m
                skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt

                'Pridobi Cono
                Dim dt As cone = New cone(m)
                dt.Pridobi()
                If dt.Rows.Count > 0 Then
                    skupni.izbranaCona = New Cona(m, CType(dt.Rows(0)(0), Integer))
                Else
                    skupni.izbranaCona = Nothing
                End If

                If btnUredi.Visible = False Then
                    btnUredi.Visible = True
                    btnIzvozi.Visible = True
                    btnBrisi.Visible = True
                End If

                ' A template project keeps Uredi and Brisi visible but disabled, while Izvozi
                ' stays enabled.
                btnUredi.Enabled = Not skupni.isTempleteProjekt
                btnBrisi.Enabled = Not skupni.isTempleteProjekt
            Else
                If btnUredi.Visible = True Then
                    btnUredi.Visible = False
                    btnIzvozi.Visible = False
                    btnBrisi.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reapplied after every rebind in PolniPodatkeOProjektu. Column 0 gets the fixed style, and
    ''' BeforeRowColChange also keeps the cursor out of it. All three data columns are read-only and
    ''' grey, so enabling gridMesec in edit mode only allows navigation.
    ''' </summary>
    Private Sub formatGridMesecniPodatki()
        With gridMesec
            .Cols(0).Style = .Styles.Fixed
            .Cols(0).Width = 40

            'Temperatura
            .Cols(1).Width = 90
            .Cols(1).Caption = "Temperatura (" & Chr(176) & "C)"
            .Cols(1).TextAlign = TextAlignEnum.CenterCenter
            .Cols(1).TextAlignFixed = TextAlignEnum.CenterCenter

            'Vlažnost
            .Cols(2).Width = 90
            .Cols(2).Caption = "Vlažnost (%)"
            .Cols(2).TextAlign = TextAlignEnum.CenterCenter
            .Cols(2).TextAlignFixed = TextAlignEnum.CenterCenter

            'Obsevanje
            .Cols(3).Width = 120
            .Cols(3).Caption = "Obsevanje (kWh/m²)"
            .Cols(3).TextAlign = TextAlignEnum.CenterCenter
            .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter
            .Cols(3).AllowEditing = False

            .Cols(1).AllowEditing = False
            .Cols(2).AllowEditing = False

            .Cols(1).StyleDisplay.ForeColor = Color.DimGray
            .Cols(2).StyleDisplay.ForeColor = Color.DimGray
            .Cols(3).StyleDisplay.ForeColor = Color.DimGray

            ' Clears the selection so no monthly cell starts highlighted.
            .Select(-1, -1)
        End With
    End Sub

    ''' <summary>
    ''' Always resets to the first tab and binds the monthly data. A valid project fills every
    ''' field, and an invalid one clears them all and unchecks every radio button, so no choice
    ''' appears preset. Location and the Izd* fields map DBNull to an empty string, while the other
    ''' fields are cast directly.
    ''' </summary>
    Private Sub PolniPodatkeOProjektu(ByVal projekt As Projekt)
        tabProjekt.SelectedIndex = 0
        gridMesec.DataSource = projekt.MesecniPodatki
        formatGridMesecniPodatki()

        If projekt.Valid Then
            txtNaziv.MyText = CType(projekt.Item("Stavba"), String)
            txtInvestitor.MyText = CType(projekt.Item("Investitor"), String)
            txtUlica.MyText = CType(projekt.Item("Ulica"), String)
            txtKraj.MyText = CType(projekt.Item("Kraj"), String)
            txtKatastrskaObcina.MyText = CType(projekt.Item("KatastrskaObcina"), String)
            txtLokacijaX.MyText = CType(IIf(projekt.Item("LokacijaX") Is System.DBNull.Value, "", projekt.Item("LokacijaX")), String)
            txtLokacijaY.MyText = CType(IIf(projekt.Item("LokacijaY") Is System.DBNull.Value, "", projekt.Item("LokacijaY")), String)

            ' These three display strings carry units and are rebuilt in txtLokacijaX_Leave after
            ' the values are recomputed from the location.
            txtTempProjekt.MyText = CType(projekt.Item("TProjektna"), String) & " " & Chr(176) & "C"
            txtPodnebje.MyText = skupni.Podnebje(CInt(m.Item("idPodnebje")))
            txtTempPrim.MyText = CType(projekt.Item("TPrimankljaj"), String) & " Kdan/a"

            txtParcelnaSt.MyText = CType(projekt.Item("Parcela"), String)
            txtEtaza.MyText = CType(projekt.Item("Etaza"), String)
            txtProjektant.MyText = CType(projekt.Item("Projektant"), String)
            txtPodjetje.MyText = CType(projekt.Item("Podjetje"), String)
            txtStElaborata.MyText = CType(projekt.Item("StElaborata"), String)
            txtIzdelovalec.MyText = CType(projekt.Item("Izdelovalec"), String)

            ' Status stores the radio button caption written by btnPotrdi, so a DBNull or a value
            ' equal to rbPGD.Text selects rbPGD and any other value selects rbIzveden. Changing
            ' the captions would stop stored rows from matching.
            If IsDBNull(projekt.Item("Status")) OrElse projekt.Item("Status") = rbPGD.Text Then
                rbPGD.Checked = True
            Else
                rbIzveden.Checked = True
            End If
            ' With "#0.##", 123.456 shows as "123.46 kWh/m²a" and 5 shows as "5 kWh/m²a".
            txtEnergijaSevanja.MyText = String.Format("{0:#0.##} kWh/m²a", projekt.Item("EnergijaSevanja"))

            ' StCon = 1 selects rbEnaConaNe and any other value selects rbEnaConaDa. btnPotrdi
            ' writes 1 or 100, so the pair reads back as it was saved.
            If projekt.Item("StCon") = 1 Then
                rbEnaConaNe.Checked = True
            Else
                rbEnaConaDa.Checked = True
            End If

            txtIzd.MyText = IIf(IsDBNull(projekt.Item("IzdEI")), "", projekt.Item("IzdEI"))
            txtIzdOdg.MyText = IIf(IsDBNull(projekt.Item("IzdOdgEI")), "", projekt.Item("IzdOdgEI"))
            txtIzdSt.MyText = IIf(IsDBNull(projekt.Item("IzdOdgStEI")), "", projekt.Item("IzdOdgStEI"))
            txtIzde.MyText = IIf(IsDBNull(projekt.Item("IzdeEI")), "", projekt.Item("IzdeEI"))
            txtIzdeSt.MyText = IIf(IsDBNull(projekt.Item("IzdeStEI")), "", projekt.Item("IzdeStEI"))
        Else
            txtNaziv.MyText = ""
            txtInvestitor.MyText = ""
            txtUlica.MyText = ""
            txtKraj.MyText = ""
            txtKatastrskaObcina.MyText = ""
            txtLokacijaX.MyText = ""
            txtLokacijaY.MyText = ""
            txtTempProjekt.MyText = ""
            txtPodnebje.MyText = ""
            txtTempPrim.MyText = ""
            txtParcelnaSt.MyText = ""
            txtEtaza.MyText = ""
            txtProjektant.MyText = ""
            txtProjektant.MyText = ""
            txtPodjetje.MyText = ""
            txtStElaborata.MyText = ""
            txtIzdelovalec.MyText = ""
            txtEnergijaSevanja.MyText = ""

            rbEnaConaDa.Checked = False
            rbEnaConaNe.Checked = False
            rbPGD.Checked = False
            rbIzveden.Checked = False

            txtIzd.MyText = ""
            txtIzdOdg.MyText = ""
            txtIzdSt.MyText = ""
            txtIzde.MyText = ""
            txtIzdeSt.MyText = ""
        End If
    End Sub

    ''' <summary>
    ''' Location is relative to the parent, so the parent converts it to screen coordinates, and the
    ''' height moves the point to just below the box. A box at (100,50) with height 20, inside a
    ''' parent whose origin is at screen (300,200), gives (400,270).
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox) As Point
        Dim ptScreen As Point = txt.Parent.PointToScreen(txt.Location)
        ptScreen.Offset(0, txt.Height)
        Return ptScreen
    End Function

    ''' <summary>
    ''' Opens the selector just under txtKatastrskaObcina at the same width, starting from the
    ''' project's current idKatastrskaObcina.
    ''' </summary>
    Private Sub pickObcina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickObcina.Click
        Dim pick As pickObcina
        pick = New pickObcina
        pick.parControl = Me
        pick.IdKatastrskaObcinaIn = m.Item("idKatastrskaObcina")
        pick.Location = IzracunjaPozicijoZaPick(txtKatastrskaObcina)
        pick.Width = txtKatastrskaObcina.Width
        pick.Show()
    End Sub

    ''' <summary>
    ''' Shows the New menu just below the button: its Location is offset by its height and passed
    ''' relative to pnlSeznam.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Dim pt As Point = btnNov.Location
        pt.Offset(0, btnNov.Height)
        btnNov.ContextMenu.Show(pnlSeznam, pt)
    End Sub

    Private Sub cmNov_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmNov.Popup
        ' Copying works from m, so it is offered only while a row is selected.
        mnuPodvoji.Enabled = (gridProjekti.RowSel > 0)
    End Sub

    ''' <summary>
    ''' Switches between view and edit mode. True enables the inputs and pick buttons, marks
    ''' required labels, enables gridMesec and sets pEditMode. The list buttons, the grid and the
    ''' host's left panel are locked in the inverse state, so the selection cannot change m during
    ''' editing. Every path that leaves editing must call this with False.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtNaziv.Enabled = omogoci
        txtInvestitor.Enabled = omogoci
        txtUlica.Enabled = omogoci
        txtKraj.Enabled = omogoci
        txtKatastrskaObcina.Enabled = omogoci
        txtLokacijaX.Enabled = omogoci
        txtLokacijaY.Enabled = omogoci
        txtTempProjekt.Enabled = omogoci
        txtPodnebje.Enabled = omogoci
        txtLokacijaX.Enabled = omogoci
        txtLokacijaY.Enabled = omogoci
        txtTempPrim.Enabled = omogoci
        txtParcelnaSt.Enabled = omogoci
        txtEnergijaSevanja.Enabled = omogoci
        txtEtaza.Enabled = omogoci
        txtProjektant.Enabled = omogoci
        pickObcina.Visible = omogoci
        pickPodnebje.Visible = omogoci

        txtPodjetje.Enabled = omogoci
        txtStElaborata.Enabled = omogoci
        txtIzdelovalec.Enabled = omogoci

        txtIzd.Enabled = omogoci
        txtIzdOdg.Enabled = omogoci
        txtIzdSt.Enabled = omogoci
        txtIzde.Enabled = omogoci
        txtIzdeSt.Enabled = omogoci

        rbEnaConaDa.Enabled = omogoci
        rbEnaConaNe.Enabled = omogoci
        rbPGD.Enabled = omogoci
        rbIzveden.Enabled = omogoci
        pEditMode = omogoci

        spremeniNaziveZaObveznaPolja(omogoci)
        gridMesec.Enabled = omogoci

        SkrijGumbeAkcija(Not omogoci)
        Navigator(Not omogoci)
    End Sub

    ''' <summary>
    ''' Each label's Tag holds its plain caption. In edit mode an asterisk is appended to mark the
    ''' field as required, and otherwise the caption is restored from the Tag.
    ''' </summary>
    Private Sub spremeniNaziveZaObveznaPolja(ByVal omogoci As Boolean)
        'Oznaci obvezna polja
        lblNaziv.Text = IIf(omogoci, lblNaziv.Tag + "*", lblNaziv.Tag)
        lblX.Text = IIf(omogoci, lblX.Tag + "*", lblX.Tag)
        lblY.Text = IIf(omogoci, lblY.Tag + "*", lblY.Tag)
    End Sub

    ''' <summary>
    ''' Remembers the current row so the operation can be cancelled, then starts editing a blank
    ''' Projekt published as the selected project. The default climate id and its displayed name are
    ''' set together, because the box shows the name while m holds the id. The final deselection
    ''' goes through AfterSelChange's no-row branch, which only hides buttons, so the new m is kept.
    ''' </summary>
    Private Sub mnuNov_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNov.Click
        oldRowSel = gridProjekti.RowSel
        pNacin = 1

        m = New Projekt(True)
        PolniPodatkeOProjektu(m)
        skupni.izbraniProjekt = m
        OmogociVnosnaPolja(True)
        If Not pnlVsebina.Visible Then pnlVsebina.Visible = True
        m.Item("idPodnebje") = 2
        txtPodnebje.MyText = "Celinsko"
        txtNaziv.Focus()
        gridProjekti.Select(-1, 1, True)
    End Sub

    ''' <summary>
    ''' Checks only the direct cTextBox children of the two pages, matched by exact type name. It
    ''' stops at the first required box that is empty or whitespace, shows that box's own message
    ''' and focuses it. It then requires TProjektna, which is derived from the location, and returns
    ''' False at the first failure.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim txt As cTextBox
        Dim ret As Boolean
        ret = True

        Dim i As Int16
        For i = 0 To tPageProjekt.Controls.Count - 1
            If tPageProjekt.Controls.Item(i).GetType.Name = "cTextBox" Then
                txt = CType(tPageProjekt.Controls.Item(i), cTextBox)
                If txt.CheckInput = True AndAlso (Trim(txt.MyText) = "") Then
                    MsgBox(txt.ErrorMessage, vbCritical, "Napaka")
                    txt.Focus()
                    ret = False
                    Exit For
                End If
            End If
        Next

        If ret = True Then
            For i = 0 To ttabMet.Controls.Count - 1
                If ttabMet.Controls.Item(i).GetType.Name = "cTextBox" Then
                    txt = CType(ttabMet.Controls.Item(i), cTextBox)
                    If txt.CheckInput = True AndAlso (Trim(txt.MyText) = "") Then
                        MsgBox(txt.ErrorMessage, vbCritical, "Napaka")
                        txt.Focus()
                        ret = False
                        Exit For
                    End If
                End If
            Next
        End If

        If ret = True Then
            ' Nothing and an empty string are both rejected, and a DBNull is rejected too because
            ' its ToString is empty.
            If IsNothing(m.Item("TProjektna")) Then
                MsgBox("Koordinate kraja niso veljavne!", vbCritical, "Napaka")
                ret = False
            ElseIf m.Item("TProjektna").ToString.Length = 0 Then
                MsgBox("Koordinate kraja niso veljavne!", vbCritical, "Napaka")
                ret = False
            End If
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Runs only after validation passes. It copies every control into m, stamps today's date and
    ''' saves. A new project reloads the list, while an edit updates only the name cell of the bound
    ''' row. Edit mode ends only on a successful save; on an error the form stays editable so the
    ''' user can retry or cancel.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        If PreveriPodatke() Then
            m.Item("Stavba") = txtNaziv.MyText
            m.Item("Investitor") = txtInvestitor.MyText
            m.Item("Ulica") = txtUlica.MyText
            m.Item("Kraj") = txtKraj.MyText
            m.Item("Parcela") = txtParcelnaSt.MyText
            m.Item("Etaza") = txtEtaza.MyText
            ' Writes 100 when rbEnaConaDa is checked and 1 otherwise, which PolniPodatkeOProjektu
            ' reads back as described there.
            m.Item("StCon") = IIf(rbEnaConaDa.Checked, 100, 1)
            m.Item("Projektant") = txtProjektant.MyText
            m.Item("Podjetje") = txtPodjetje.MyText
            m.Item("StElaborata") = txtStElaborata.MyText
            m.Item("Izdelovalec") = txtIzdelovalec.MyText
            m.Item("Status") = IIf(rbPGD.Checked, rbPGD.Text, rbIzveden.Text)
            m.Item("Datum") = Today()
            If txtLokacijaX.MyText = "" Then
                m.Item("LokacijaX") = System.DBNull.Value
            Else
                m.Item("LokacijaX") = CType(txtLokacijaX.MyText, Integer)
            End If
            If txtLokacijaY.MyText = "" Then
                m.Item("LokacijaY") = System.DBNull.Value
            Else
                m.Item("LokacijaY") = CType(txtLokacijaY.MyText, Integer)
            End If

            m.Item("IzdEI") = txtIzd.MyText
            m.Item("IzdOdgEI") = txtIzdOdg.MyText
            m.Item("IzdOdgStEI") = txtIzdSt.MyText
            m.Item("IzdeEI") = txtIzde.MyText
            m.Item("IzdeStEI") = txtIzdeSt.MyText

            Try
                m.Shrani()
                ' The reload runs with events off, then selecting the first data row with events
                ' on loads that row into m through AfterSelChange.
                If pNacin = 1 Then
                    pgridEventEnabled = False
                    Me.projekti.PridobiProjekte()
                    pgridEventEnabled = True
                    gridProjekti.Select(1, 1, False)
                Else
                    Dim drSpremenjen As DataRow
                    ' Finds the bound row by the hidden id of the selected grid row and updates
                    ' column 1, which is the grid's text column, so the list shows the new name
                    ' without a reload.
                    drSpremenjen = projekti.Rows.Find(gridProjekti.Rows(gridProjekti.RowSel)(0))
                    drSpremenjen(1) = m.Item("Stavba")

                    skupni.OsveziProjekt()
                End If
                OmogociVnosnaPolja(False)
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try
        End If
    End Sub

    Private Sub pickProjektant_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim pick As pickProjektant
        pick = New pickProjektant
        pick.parControl = Me
        pick.IdProjektantIn = m.Item("idProjektant")
        pick.Location = IzracunjaPozicijoZaPick(txtProjektant)
        pick.Width = txtProjektant.Width
        pick.Show()
    End Sub

    ''' <summary>
    ''' Opens the climate selector just under txtPodnebje at the same width, starting from the
    ''' current idPodnebje.
    ''' </summary>
    Private Sub pickPodnebje_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickPodnebje.Click
        Dim pick As pickPodnebje
        pick = New pickPodnebje
        pick.parControl = Me
        pick.idPodnebjeIn = m.Item("idPodnebje")
        pick.Location = IzracunjaPozicijoZaPick(txtPodnebje)
        pick.Width = txtPodnebje.Width
        pick.Show()
    End Sub

    Private Sub lblLokacija_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLokacija.MouseEnter
        lblLokacija.ForeColor = Color.FromArgb(82, 138, 194)

    End Sub

    Private Sub lblLokacija_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLokacija.MouseLeave
        lblLokacija.ForeColor = Color.DimGray
    End Sub

    ''' <summary>
    ''' The dialog's apply button is shown only in edit mode. On a Yes result the coordinates are
    ''' copied into the boxes, and the Leave handler is called directly so m and the derived
    ''' temperature and radiation fields are recomputed.
    ''' </summary>
    Private Sub lblLokacija_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLokacija.Click
        Dim lokacija As frmLokacijaInfo = New frmLokacijaInfo
        lokacija.btnUporabi.Visible = Me.pEditMode

        If lokacija.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            Me.txtLokacijaX.MyText = lokacija.lokacijaX.ToString
            Me.txtLokacijaY.MyText = lokacija.lokacijaY.ToString
            txtLokacijaX_Leave(txtLokacijaX, New EventArgs)
        End If

    End Sub

#Region "Funkcije-gumbi"
    ''' <summary>
    ''' Edits the loaded project in place: pNacin 0 makes btnPotrdi patch the existing row and
    ''' btnPreklici reload from storage.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        pNacin = 0
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
    End Sub

    Private Sub btnPreklici_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        If pNacin = 1 Then
            ' A negative oldRowSel means nothing was selected before New, so the unsaved m is
            ' dropped here. Otherwise selecting the old row again re-raises AfterSelChange and
            ' replaces the unsaved m.
            If oldRowSel < 0 Then
                pnlVsebina.Visible = False
                m = Nothing
                skupni.izbraniProjekt = Nothing
                skupni.OsveziProjekt()
            End If
            gridProjekti.Select(oldRowSel, 1, True)
        Else
            ' Reloading from storage discards the unsaved changes in m before the controls are
            ' refilled.
            m.PonovnoPridobi()
            PolniPodatkeOProjektu(m)
        End If

        OmogociVnosnaPolja(False)
        ' OmogociVnosnaPolja(False) makes the list buttons visible again, so they are hidden here
        ' when no project is loaded.
        If m Is Nothing Then
            btnUredi.Visible = False
            btnIzvozi.Visible = False
            btnBrisi.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Assumes this control sits two levels inside an Osnovni form; the cast throws otherwise.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridProjekti.Enabled = omogoci
        Dim parFrm As Osnovni = CType(Me.Parent.Parent, Osnovni)
        parFrm.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' The list buttons and Potrdi/Preklici are always in opposite states. The template flag is
    ''' applied again on every call because the selected project can differ between calls.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnUredi.Enabled = Not skupni.isTempleteProjekt
        btnBrisi.Visible = prikazi
        btnBrisi.Enabled = Not skupni.isTempleteProjekt
        btnIzvozi.Visible = prikazi

        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub
#End Region

    ''' <summary>
    ''' Runs only after confirmation. The delete in storage happens first, and if it fails the
    ''' handler exits with the list and m unchanged. Otherwise the bound row is removed, the grid is
    ''' cleared, and the shared project and zone are reset and refreshed.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        If MsgBox("Brisali boste izbran projekt. Nadaljujem?", vbYesNo, "Brisanje projekta") = vbYes Then
            Try
                m.Brisi()
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "Napaka")
                Exit Sub
            End Try

            Dim drBrisan As DataRow
            drBrisan = projekti.Rows.Find(gridProjekti.Rows(gridProjekti.RowSel)(0))
            projekti.Rows.Remove(drBrisan)
            ' With events on, the deselection goes through AfterSelChange's no-row branch, which
            ' hides the action buttons.
            gridProjekti.Select(-1, -1, True)

            m = Nothing
            skupni.izbraniProjekt = Nothing
            ' Its zones are gone with it, so the zone sections close as well.
            skupni.izbranaCona = Nothing
            skupni.OsveziProjekt()

            pnlVsebina.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The suggested file name is the building name with invalid file-name characters removed, for
    ''' example "Hiša: A/B" becomes "Hiša AB". The DataSet is named "ExpT" plus the id, which is the
    ''' prefix mnuUvozi_Click checks. The schema is written so that ReadXml restores column types
    ''' such as the Guid unid.
    ''' </summary>
    Private Sub btnIzvozi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzvozi.Click
        Dim c As Char
        Dim dsProjekt As DataSet

        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "XML datoteke (*.xml)|*.xml|Vse datoteke (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True
        saveFileDialog1.FileName = m.Item("Stavba")

        'Odstrani :
        saveFileDialog1.FileName = saveFileDialog1.FileName.Replace(":", "")
        saveFileDialog1.DefaultExt = "xml"

        For Each c In Path.GetInvalidFileNameChars
            saveFileDialog1.FileName = saveFileDialog1.FileName.Replace(c, "")
        Next

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            dsProjekt = New DataSet(String.Format("ExpT{0}", m.Id))
            Me.m.NewExport(dsProjekt)
            dsProjekt.WriteXml(saveFileDialog1.FileName, XmlWriteMode.WriteSchema)
        End If
    End Sub

    ''' <summary>
    ''' The file is read with DTDs prohibited and no resolver, and the inline schema restores the
    ''' types. It is accepted only when the set name starts with "ExpT" and a non-empty Projekt
    ''' table exists. A matching unid either overwrites the existing project or, when the user
    ''' declines, becomes a renamed copy; an unknown unid is also imported as a renamed copy.
    ''' </summary>
    Private Sub mnuUvozi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUvozi.Click
        Dim id As Integer
        Dim dsProjekt As DataSet
        Dim dsStari As DataSet = Nothing
        With New OpenFileDialog()
            .Filter = "XML datoteke (*.xml)|*.xml|Vse datoteke (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                dsProjekt = New DataSet
                Dim nastavitve As New XmlReaderSettings()
                nastavitve.DtdProcessing = DtdProcessing.Prohibit
                nastavitve.XmlResolver = Nothing
                Try
                    Using bralnik As XmlReader = XmlReader.Create(.FileName, nastavitve)
                        dsProjekt.ReadXml(bralnik, XmlReadMode.Auto)
                    End Using

                    If Not dsProjekt.DataSetName.StartsWith("ExpT") OrElse dsProjekt.Tables("Projekt") Is Nothing OrElse dsProjekt.Tables("Projekt").Rows.Count = 0 Then
                        MsgBox("Izbrani XML ni pravilen za to verzijo programa!", MsgBoxStyle.Exclamation, "Uvoz projekta")
                        Exit Sub
                    End If

                    ' The cast relies on the inline schema typing unid as a Guid; any failure here
                    ' aborts the import with a message.
                    id = Projekt.PridobiIdPoUNID(CType(dsProjekt.Tables("Projekt")(0)("unid"), Guid))
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                    Exit Sub
                End Try

                If id > 0 Then
                    If MsgBox("Projekt že obstaja. Prepišem?", MsgBoxStyle.YesNo, "Uvoz projekta") = MsgBoxResult.Yes Then
                        Dim delProjekt As Projekt = New Projekt(id)
                        ' Overwriting deletes the existing project first. The import below then
                        ' inserts the file's data, which keeps the original unid. A copy of the
                        ' existing project is kept in dsStari until the import completes.
                        dsStari = New DataSet(String.Format("ExpT{0}", id))
                        delProjekt.NewExport(dsStari)
                        delProjekt.Brisi()
                    Else
                        ' The suffix is " -Import" plus the timestamp, and the name is cut so the
                        ' total stays within 100 characters. With a 21-character suffix, maxLength
                        ' is 79, so a 90-character name keeps 79 characters and ends at 100.
                        Dim datum As String = String.Format(" -Import{0:d.M.yyyy H:mm}", Now)
                        With dsProjekt.Tables("Projekt")
                            Dim maxLength As Integer = 100 - datum.Length
                            If .Rows(0)("Stavba").ToString().Length > maxLength Then .Rows(0)("Stavba") = .Rows(0)("Stavba").ToString.Substring(0, maxLength)

                            .Rows(0)("Stavba") += datum
                            .Rows(0)("unid") = Guid.NewGuid
                            .Rows(0)("Datum") = Today
                        End With
                    End If
                Else
                    ' Same renaming as the declined overwrite: the name is shortened to fit the
                    ' suffix, and a new unid and today's date make the import a separate project.
                    Dim datum As String = String.Format(" -Import{0:d.M.yyyy H:mm}", Now)
                    With dsProjekt.Tables("Projekt")
                        Dim maxLength As Integer = 100 - datum.Length
                        If .Rows(0)("Stavba").ToString().Length > maxLength Then .Rows(0)("Stavba") = .Rows(0)("Stavba").ToString.Substring(0, maxLength)

                        .Rows(0)("Stavba") += String.Format(" -Import{0:d.M.yyyy H:mm}", Now)
                        .Rows(0)("unid") = Guid.NewGuid
                        .Rows(0)("Datum") = Today
                    End With
                End If

                ' The import always goes into a new Projekt. If it fails after an overwrite, the
                ' copy saved in dsStari is imported back before the error is shown.
                Dim newProjekt As Projekt = New Projekt(True)
                Try
                    newProjekt.NewImport(dsProjekt)
                Catch ex As Exception
                    ' Puts the overwritten project back when the import does not complete.
                    If dsStari IsNot Nothing Then
                        Dim obnovljen As Projekt = New Projekt(True)
                        obnovljen.NewImport(dsStari)
                    End If
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
                End Try

                ' The list is reloaded with events off and the selection cleared. The row whose
                ' column 0 fully matches the new id is then selected with events on, so
                ' AfterSelChange loads it. If no row matches, FindRow gives -1 and nothing is
                ' selected.
                pgridEventEnabled = False
                Me.projekti.PridobiProjekte()
                gridProjekti.Select(-1, 1, True)
                pgridEventEnabled = True
                Dim row As Integer = gridProjekti.FindRow(CStr(newProjekt.Id), 0, 0, False, True, False)
                gridProjekti.Select(row, 1, False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Duplicates the current project by exporting it to a DataSet and importing that as a new
    ''' project. The name gets a " -Kopija" timestamp suffix, and the unid and date are replaced so
    ''' the copy is separate from the source. Any failure is reported and the list is left as it
    ''' was.
    ''' </summary>
    Private Sub mnuPodvoji_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPodvoji.Click
        Dim dsProjekt As DataSet
        Dim newProjekt As Projekt
        Try
            dsProjekt = New DataSet(String.Format("Exp{0}", m.Id))
            Me.m.NewExport(dsProjekt)

            With dsProjekt.Tables("Projekt")
                .Rows(0)("Stavba") += String.Format(" -Kopija{0:d.M.yyyy H:mm}", Now)
                .Rows(0)("unid") = Guid.NewGuid
                .Rows(0)("Datum") = Today
            End With

            newProjekt = New Projekt(True)
            newProjekt.NewImport(dsProjekt)

            pgridEventEnabled = False
            Me.projekti.PridobiProjekte()
            gridProjekti.Select(-1, 1, True)
            pgridEventEnabled = True

            ' Selecting the first data row with events on loads it into m.
            gridProjekti.Select(1, 1, False)
        Catch ex As Exception
            MsgBox("Napaka pri podvojitvi Projekta: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the previous selection by searching column 1 for the stored value. Only matches
    ''' below the header row (i &gt; 0) are selected.
    ''' </summary>
    Private Sub cProjekt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If skupni.LastSelected("Projekt") > -1 Then
            Dim i As Integer = gridProjekti.FindRow(skupni.LastSelected("Projekt"), 1, 0, False)
            If i > 0 Then
                gridProjekti.Select(i, 1, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles leaving either coordinate box and writes both values into m, with an empty box
    ''' stored as DBNull. The meteorological data is then recomputed from m, and the three derived
    ''' display fields are refreshed with their units.
    ''' </summary>
    Private Sub txtLokacijaX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLokacijaX.Leave, txtLokacijaY.Leave
        If txtLokacijaX.MyText = "" Then
            m.Item("LokacijaX") = System.DBNull.Value
        Else
            m.Item("LokacijaX") = CType(txtLokacijaX.MyText, Integer)
        End If
        If txtLokacijaY.MyText = "" Then
            m.Item("LokacijaY") = System.DBNull.Value
        Else
            m.Item("LokacijaY") = CType(txtLokacijaY.MyText, Integer)
        End If

        Me.m.PridobiMeteoroloskePodatke()

        txtTempProjekt.MyText = CType(m.Item("TProjektna"), String) & " " & Chr(176) & "C"
        txtTempPrim.MyText = CType(m.Item("TPrimankljaj"), String) & " Kdan/a"
        txtEnergijaSevanja.MyText = String.Format("{0:#0.##} kWh/m²a", m.Item("EnergijaSevanja"))
    End Sub

    ''' <summary>
    ''' Cancels any move whose new range starts in column 0, the fixed-style column, so the cursor
    ''' stays in the data columns.
    ''' </summary>
    Private Sub gridMesec_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridMesec.BeforeRowColChange

        Dim rng As CellRange = e.NewRange

        If rng.c1 = 0 Then e.Cancel = True
    End Sub

    Private Sub gridProjekti_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles gridProjekti.AfterSort
        ' Keeps the current project selected after sorting, when one is set.
        If Me.m Is Nothing Then Exit Sub
        ' Looks up the current id in hidden column 0; if it is not found, -1 clears the selection.
        Dim rindex As Integer = gridProjekti.FindRow(Me.m.Id, 0, 0, False)
        gridProjekti.Select(rindex, 1, False)

    End Sub

    Private Function GetEncoding(ByVal filename As String) As System.Text.Encoding
        ' Read the BOM
        Dim encodingReturn As System.Text.Encoding = System.Text.Encoding.Default

        If (System.IO.File.Exists(filename)) Then
            Dim file As New System.IO.FileStream(filename, System.IO.FileMode.Open, IO.FileAccess.Read)
            If (file.CanSeek) Then
                Dim bom(4) As Byte
                file.Read(bom, 0, 4) 'Get the 1st 4 bytes

                ' Analyze the BOM
                If bom(0) = &HEF And bom(1) = &HBB And bom(2) = &HBF Or
                   bom(0) = &HFF And bom(1) = &HFE Or
                   bom(0) = &HFE And bom(1) = &HFF Or
                   bom(0) = 0 And bom(1) = 0 And bom(2) = &HFE And bom(3) = &HFF Then
                    'utf-8, utf-16 le, utf-16 be, utf-32 be
                    encodingReturn = System.Text.Encoding.UTF8
                Else
                    'default
                    encodingReturn = System.Text.Encoding.ASCII
                End If
                file.Seek(0, System.IO.SeekOrigin.Begin) 'Position the file cursor back to the start of the file
            End If
            file.Close()
        End If
        Return encodingReturn
    End Function

    ''' <summary>
    ''' Shows the selected tab's caption in black and all others in white.
    ''' </summary>
    Private Sub tabProjekt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabProjekt.SelectedIndexChanged
        Dim item As Syncfusion.Windows.Forms.Tools.TabPageAdv
        For Each item In tabProjekt.TabPages
            If item Is tabProjekt.SelectedTab Then
                item.TabForeColor = Color.Black
            Else
                item.TabForeColor = Color.White
            End If
        Next
    End Sub

    Private Sub gridProjekti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridProjekti.DoubleClick
        ' Starts editing only when a row is selected and Uredi is visible, which is not the case
        ' while already editing.
        If gridProjekti.RowSel > 0 AndAlso btnUredi.Visible Then btnUredi_Click(btnUredi, New EventArgs)
    End Sub
End Class
