' A user control that lists and edits the thermal bridges of the selected zone, binding a
' ToplotniMostovi table to a C1FlexGrid. Three radio buttons choose how bridges are recorded: a
' detailed list (rbDolocitev), one generated record carrying a flat transmittance increase
' (rbPovecanje), or one generated record with zero transmittance (rbNedefinirano). Selecting a
' grid row builds cTM from the key in column 0, and PolniPodatkeOTM copies it into the detail
' fields. Uredi or the Nov menu opens the fields for input, Potrdi saves through cTM.Shrani and
' then patches or reloads the table, and Preklici restores the previous state. pgridEventEnabled
' is cleared around table reloads and rebinding so that AfterSelChange does not rebuild cTM
' mid-update, and setStanje on the zone records whether this construction kind has data.
Imports C1.Win.C1FlexGrid

Public Class cToplotniMost

    Private pToplotniMostovi As ToplotniMostovi
    ''' <summary>
    ''' True while the input fields are open; txtTip_ValueChanged reacts only in this state.
    ''' </summary>
    Private pEditMode As Boolean = False
    ''' <summary>
    ''' When False, gridTM_AfterSelChange does nothing, so programmatic reloads and DataSource
    ''' changes do not replace cTM.
    ''' </summary>
    Private pgridEventEnabled As Boolean = True
    ''' <summary>
    ''' The bridge shown in the detail panel. It is Nothing after a list load or a delete, and an
    ''' unsaved new record after Nov.
    ''' </summary>
    Public cTM As ToplotniMost
    ''' <summary>
    ''' Grid row that was selected before Nov, so that Preklici can reselect it. A value of -1 means
    ''' no row was selected.
    ''' </summary>
    Private oldRowSel As Int16
    ''' <summary>
    ''' 0 when editing an existing row (Uredi or duplicate), 1 when creating one (Nov);
    ''' btnPotrdi_Click and btnPreklici_Click branch on it.
    ''' </summary>
    Private pNacin As Byte
    ''' <summary>
    ''' Application folder with a trailing separator; the PotSlika image paths are appended to it.
    ''' </summary>
    Private pDir As String = My.Application.Info.DirectoryPath & IO.Path.DirectorySeparatorChar
    ''' <summary>
    ''' Ensures the grid columns are formatted only once per control instance.
    ''' </summary>
    Private pFormatSeznamDone As Boolean = False
    ''' <summary>
    ''' One less than this value is the index passed to setStanje on the zone.
    ''' </summary>
    Private pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije = cKonstrukcija.eVrstaKonstrukcije.Nedolocena
    ''' <summary>
    ''' Drives the visibility of pnlPodatki through SkrijPrikaziVsebino.
    ''' </summary>
    Private selectedData As Boolean = False
    Private pCona As String

    ''' <summary>
    ''' Defaults for the flat increase; NapolniToplotneMostove overwrites both according to the
    ''' project's regulation.
    ''' </summary>
    Private pPrehodnost As Double = 0.06
    Private pPrehodnostEnota As String = "W/m²K"

    ''' <summary>
    ''' Record which single-record mode was last checked, so that switching between the two updates
    ''' the existing record instead of creating a second one.
    ''' </summary>
    Private currentPovecanje As Boolean = False
    Private currentNedefiniran As Boolean = False

    ''' <summary>
    ''' Parallel arrays filled by SetDebeline: index i of pDebeline pairs with pPrehodnosti(i) in
    ''' RefreshDebelinaCallBackFn.
    ''' </summary>
    Private pDebeline() As String
    Private pPrehodnosti() As String

    ''' <summary>
    ''' Setting the zone name redraws the whole control immediately.
    ''' </summary>
    Public Property Cona() As String
        Get
            Return pCona
        End Get
        Set(ByVal value As String)
            pCona = value
            PrikaziToplotneMostove()
        End Set
    End Property

    Public Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Set(ByVal Value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = Value
        End Set
        Get
            VrstaKonstrukcije = pVrstaKonstrukcije
        End Get
    End Property

    ''' <summary>
    ''' Splits the semicolon-separated choice lists. Each '.' in prehodnosti becomes the culture's
    ''' decimal separator so that a later CDbl of txtPrehodnost parses. For example, under a comma
    ''' culture "0.12;0.08" yields "0,12" and "0,08". The debeline string is split as it is.
    ''' </summary>
    Public Sub SetDebeline(ByVal debeline As String, ByVal prehodnosti As String)
        Dim sDecimalSeparator As String
        sDecimalSeparator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        prehodnosti = prehodnosti.Replace(".", sDecimalSeparator)
        pDebeline = debeline.Split(New Char() {CChar(";")})
        pPrehodnosti = prehodnosti.Split(New Char() {CChar(";")})
        pnlDebelina.Visible = True
        txtDebelina.MyText = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the control for the selected zone and puts it into one of three states: a single
    ''' generated record, no records, or list mode. It exits early when no zone is selected or pCona
    ''' is empty.
    ''' </summary>
    Public Sub NapolniToplotneMostove()

        If skupni.izbranaCona Is Nothing Then
            Exit Sub
        End If
        If pCona = "" Then
            Exit Sub
        End If
        ' Pravilnik2010 projects use 0.06 W/m²K; any other regulation uses 0.1 W/mK. The value is
        ' shown in the radio text and used when the increase record is created.
        If skupni.izbraniProjekt.Item("Pravilnik") = skupni.PravilnikEnum.Pravilnik2010 Then
            pPrehodnost = 0.06
            pPrehodnostEnota = "W/m²K"
        Else
            pPrehodnost = 0.1
            pPrehodnostEnota = "W/mK"
        End If
        rbPovecanje.Text = "Povečanje toplotne prehodnosti ovoja stavbe za " & pPrehodnost.ToString & pPrehodnostEnota

        ' Clears the selection state so that the detail panel stays hidden until a row is picked.
        selectedData = False
        SkrijPrikaziVsebino()

        ' Reuses the collection across zones by resetting its project and zone before the reload.
        If pToplotniMostovi Is Nothing Then
            pToplotniMostovi = New ToplotniMostovi(skupni.izbraniProjekt, skupni.izbranaCona)
        Else
            pToplotniMostovi.Projekt = skupni.izbraniProjekt
            pToplotniMostovi.Cona = skupni.izbranaCona
        End If

        ' The guard stays off until the end of the method, covering the reload, the radio changes
        ' and the rebinding.
        pgridEventEnabled = False
        pToplotniMostovi.Pridobi()

        rbDolocitev.Visible = True
        rbPovecanje.Visible = True
        rbNedefinirano.Visible = False

        ' Single-record mode: row 0 is loaded to tell the increase from the undefined case by its
        ' Prehodnost. For example, 0.06 checks rbPovecanje and 0 checks rbNedefinirano. Setting
        ' Checked runs that radio's handler, which skips creation because the flag is set and only
        ' records the current mode.
        If pToplotniMostovi.PovecanjeToplotnePrehodnosti Then
            SkrijSeznam()
            Dim tm As New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, CInt(pToplotniMostovi.Rows(0)(0)))
            tm.Pridobi()
            If tm.Item("Prehodnost") > 0 Then
                rbPovecanje.Checked = True
                rbPovecanje.Enabled = True
                rbDolocitev.Enabled = True
            Else
                rbNedefinirano.Checked = True
                rbNedefinirano.Enabled = True
                rbDolocitev.Enabled = True
            End If
        ElseIf pToplotniMostovi.Rows.Count = 0 Then
            rbPovecanje.Checked = False
            rbDolocitev.Checked = False
            rbNedefinirano.Checked = False
            rbPovecanje.Enabled = True
            rbDolocitev.Enabled = True
            rbNedefinirano.Enabled = True
            SkrijSeznam()
        Else
            rbDolocitev.Checked = True
            rbPovecanje.Enabled = False
            rbDolocitev.Enabled = False
            rbNedefinirano.Enabled = False
            PrikaziSeznam()
            gridTM.DataSource = pToplotniMostovi
            formatiranjeSeznamaTM()
            cTM = Nothing
            pnlPodatki.Visible = False
            SkrijPrikaziGumbe(False)
        End If
        pgridEventEnabled = True
    End Sub

    ''' <summary>
    ''' Column 0 holds the record key that Rows.Find and FindRow look up, so it stays hidden rather
    ''' than removed. Captions containing vbLf give two-line headers, which the 30-pixel header
    ''' height fits. The selection is cleared on every call, including those after the first.
    ''' </summary>
    Private Sub formatiranjeSeznamaTM()
        Dim g As C1FlexGrid
        If Not pFormatSeznamDone Then
            g = gridTM
            With g
                .Redraw = False
                .Rows(0).HeightDisplay = 30
                .Cols(0).Visible = False
                .Cols(1).Visible = False

                .Cols(2).Width = 115

                .Cols(3).Width = 62
                .Cols(3).Caption = "l (m), n" & vbLf
                .Cols(3).TextAlign = TextAlignEnum.CenterCenter
                .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter

                .Cols(4).Width = 62
                .Cols(4).Caption = "ψ (W/mK)" & vbLf & "χ (W/K)"
                .Cols(4).TextAlign = TextAlignEnum.CenterCenter
                .Cols(4).TextAlignFixed = TextAlignEnum.CenterCenter

                .Cols(5).Width = 45
                .Cols(5).Caption = "Ht"
                .Cols(5).TextAlign = TextAlignEnum.CenterCenter
                .Cols(5).TextAlignFixed = TextAlignEnum.CenterCenter
                .Cols(5).Format = "#0.##0"

                .Redraw = True
            End With
            pFormatSeznamDone = True

            g = Nothing
        End If
        gridTM.Select(-1, 1, True)
    End Sub

    ''' <summary>
    ''' Copies cTM into the detail fields, or blanks them when there is no valid record; the blank
    ''' branch leaves the unit labels unchanged.
    ''' </summary>
    Private Sub PolniPodatkeOTM()
        If Not cTM Is Nothing AndAlso cTM.Valid Then
            txtNaziv.MyText = cTM.Item("Naziv")
            txtTip.MyText = cTM.Item("NazivTM")
            txtDolzina.MyText = cTM.Item("Dolzina")
            txtPrehodnost.MyText = cTM.Item("Prehodnost")
            ' The second entry of skupni.idTipTMZnaniToplotniMostovi selects the point-bridge
            ' labels (count and χ in W/K). Every other type gets length and ψ in W/mK.
            If cTM.Item("idTipTM") = skupni.idTipTMZnaniToplotniMostovi(1) Then
                lblEnotaDolzina.Text = ""
                lblEnotaPrehodnost.Text = "W/K"
                lblDolzina.Text = "Število"
                lblPrehodnost.Text = "Točkovna top. prehodnost (χ)"
            Else
                lblEnotaDolzina.Text = "m"
                lblEnotaPrehodnost.Text = "W/mK"
                lblDolzina.Text = "Dolžina"
                lblPrehodnost.Text = "Linijska top. prehodnost (ψ)"
            End If
            If Not IsDBNull(cTM.Item("PotSlika")) Then
                ' The previous bitmap is disposed before it is replaced, so its resources and the
                ' file it was loaded from are released.
                If pboxTip.Image IsNot Nothing Then pboxTip.Image.Dispose()
                pboxTip.Image = System.Drawing.Image.FromFile(pDir & cTM.Item("PotSlika"))
                ToolTip1.SetToolTip(pboxTip, cTM.Item("ToolTip"))
            Else
                pboxTip.Image = Nothing
            End If
            ' Thickness-dependent records fill the choice arrays and show the thickness panel.
            ' Other records clear the arrays so that pickDebelina and the callback see no earlier
            ' choices.
            If cTM.Item("JeDebelina") Then
                SetDebeline(cTM.Item("Debeline"), cTM.Item("Prehodnosti"))
                txtDebelina.MyText = cTM.Item("Debelina")
                pnlDebelina.Visible = True
            Else
                txtDebelina.MyText = ""
                pnlDebelina.Visible = False
                pDebeline = Nothing
                pPrehodnosti = Nothing
            End If
        Else
            txtTip.MyText = ""
            txtNaziv.MyText = ""
            txtDolzina.MyText = ""
            txtPrehodnost.MyText = ""
            pboxTip.Image = Nothing
            pnlDebelina.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the zone name from the selected zone and redraws; this runs on Load.
    ''' </summary>
    Public Sub LoadIzbranaCona()
        If skupni.izbranaCona Is Nothing Then
            Exit Sub
        End If
        pCona = skupni.izbranaCona.Item("Cona")
        PrikaziToplotneMostove()
    End Sub

    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
    End Sub

    Private Sub SkrijPrikaziVsebino()
        If selectedData Then
            pnlPodatki.Visible = True
        Else
            pnlPodatki.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Locks the grid and the left panel of the grandparent control, cast to Osnovni, so the user
    ''' cannot navigate away while editing.
    ''' </summary>
    Private Sub Navigator(ByVal omogoci As Boolean)
        gridTM.Enabled = omogoci
        Dim o As Osnovni = Me.Parent.Parent
        o.pnlLeft.Enabled = omogoci
    End Sub

    ''' <summary>
    ''' Requires cTM to be set. txtPrehodnost is toggled only for known-bridge type ids; for any
    ''' other type it keeps whatever Enabled state txtTip_ValueChanged gave it. Opening the fields
    ''' also swaps the action buttons, locks navigation and shows the pickers.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtTip.Enabled = omogoci
        txtNaziv.Enabled = omogoci
        txtDolzina.Enabled = omogoci
        If (Not cTM.Item("idTipTM") Is Nothing) AndAlso Array.IndexOf(skupni.idTipTMZnaniToplotniMostovi, cTM.Item("idTipTM")) >= 0 Then txtPrehodnost.Enabled = omogoci
        SkrijGumbeAkcija(Not omogoci)
        pEditMode = omogoci
        Navigator(Not omogoci)
        pickersVisible(omogoci)
    End Sub

    ''' <summary>
    ''' The type picker appears only beside a visible txtTip. The catalog picker is hidden for
    ''' known-bridge types, and the thickness picker follows the catalog picker.
    ''' </summary>
    Private Sub pickersVisible(ByVal omogoci As Boolean)
        pickTip.Visible = omogoci And txtTip.Visible
        If pickTip.Visible Then pickTip.BringToFront()
        If (Not cTM.Item("idTipTM") Is Nothing) AndAlso Array.IndexOf(skupni.idTipTMZnaniToplotniMostovi, cTM.Item("idTipTM")) >= 0 Then
            pickPicture.Visible = False
        Else
            pickPicture.Visible() = omogoci
        End If
        If pickPicture.Visible() Then pickPicture.BringToFront()
        pickDebelina.Visible = pickPicture.Visible()
    End Sub

    ''' <summary>
    ''' Setting pNacin to 0 makes Potrdi patch the selected grid row in place instead of reloading.
    ''' </summary>
    Private Sub btnUredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUredi.Click
        pNacin = 0
        OmogociVnosnaPolja(True)
        txtNaziv.Focus()
    End Sub

    ''' <summary>
    ''' Visits only the direct children of pnlPodatki, matched by type name. The first cTextBox with
    ''' CheckInput set and blank text shows its message and takes focus, and the function returns
    ''' False; otherwise it returns True.
    ''' </summary>
    Private Function PreveriPodatke() As Boolean
        Dim i As Short
        Dim e As cTextBox
        PreveriPodatke = True
        For i = 0 To pnlPodatki.Controls.Count - 1
            If pnlPodatki.Controls(i).GetType().Name = "cTextBox" Then
                e = pnlPodatki.Controls(i)
                If e.CheckInput Then
                    If Trim(e.MyText) = "" Then
                        MsgBox(e.ErrorMessage, MsgBoxStyle.Critical, "Napaka")
                        e.Focus()
                        PreveriPodatke = False
                        Exit Function
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Copies the fields back into cTM and derives Ht as length times transmittance. For example,
    ''' 12.5 m × 0.1 W/mK gives 1.25 W/K. CDbl parses with the current culture.
    ''' </summary>
    Private Sub btnPotrdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotrdi.Click
        Dim row As DataRow

        If PreveriPodatke() Then
            cTM.Item("Dolzina") = CDbl(txtDolzina.MyText)
            cTM.Item("Prehodnost") = CDbl(txtPrehodnost.MyText)
            cTM.Item("Naziv") = txtNaziv.MyText
            cTM.Item("Debelina") = txtDebelina.MyText
            cTM.Item("Ht") = cTM.Item("Dolzina") * cTM.Item("Prehodnost")

            Try
                cTM.Shrani()
                ' Marks this construction kind of the zone as having data.
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)

                ' A new record reloads the table and selects the last grid row. With the guard on,
                ' that selection fires AfterSelChange, which rebuilds cTM from the stored row.
                If pNacin = 1 Then
                    pgridEventEnabled = False
                    pToplotniMostovi.Pridobi()
                    pgridEventEnabled = True
                    gridTM.Select(gridTM.Rows.Count - 1, 1, False)
                Else
                    ' An edited record is located by the key in column 0, and columns 2–5 are
                    ' updated so the grid refreshes without a reload.
                    row = pToplotniMostovi.Rows.Find(gridTM.Rows(gridTM.RowSel)(0))
                    row(2) = cTM.Item("Naziv")
                    row(3) = cTM.Item("Dolzina")
                    row(4) = cTM.Item("Prehodnost")
                    row(5) = cTM.Item("Ht")
                End If
                OmogociVnosnaPolja(False)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            End Try

            ' These lines run after the Try whether or not the save succeeded, and they lock the
            ' mode choice while the list is in use.
            rbPovecanje.Enabled = False
            rbNedefinirano.Enabled = False
            rbDolocitev.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Editing an existing record reloads cTM from storage, discarding unsaved item changes. A new
    ''' record reselects the previous row, which reloads cTM through AfterSelChange when that row is
    ''' a data row.
    ''' </summary>
    Private Sub btnPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreklici.Click
        pEditMode = False
        ' With no row selected before Nov (oldRowSel -1), cancelling clears the form. If the zone
        ' has no bridges, it also hides the list and unchecks all radios so the mode can be
        ' chosen again.
        If pNacin = 1 Then
            gridTM.Select(oldRowSel, 1, True)
            If oldRowSel = -1 Then
                selectedData = False
                SkrijPrikaziVsebino()
                PolniPodatkeOTM()
                If pToplotniMostovi.Rows.Count = 0 Then
                    SkrijSeznam()
                    rbDolocitev.Checked = False
                    rbPovecanje.Checked = False
                    rbNedefinirano.Checked = False
                End If
            End If
        Else
            cTM.Pridobi()
            PolniPodatkeOTM()
        End If
        OmogociVnosnaPolja(False)
    End Sub

    ''' <summary>
    ''' Deletes from storage first; if that fails, it stops with the grid row untouched. Otherwise
    ''' it removes the matching table row by key and then redraws the whole control.
    ''' </summary>
    Private Sub btnBrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrisi.Click
        Dim row As DataRow

        Try
            cTM.Brisi()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Napaka")
            Exit Sub
        End Try

        row = pToplotniMostovi.Rows.Find(gridTM.Rows(gridTM.RowSel)(0))
        pToplotniMostovi.Rows.Remove(row)
        ' After the last row is removed, the mode can be chosen again and the zone no longer
        ' counts as having data for this construction kind.
        If pToplotniMostovi.Rows.Count = 0 Then
            rbPovecanje.Enabled = True
            rbDolocitev.Enabled = True
            rbNedefinirano.Enabled = True
            skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, False)
        End If
        gridTM.Select(-1, 1, True)
        cTM = Nothing
        PolniPodatkeOTM()
        PrikaziToplotneMostove()
    End Sub

    ''' <summary>
    ''' Sets the title bar, then either fills the control or hides every bridge control when the
    ''' zone's SifraN is "000".
    ''' </summary>
    Public Sub PrikaziToplotneMostove()
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.ConaPick
        If skupni.izbranaCona.Item("SifraN") <> "000" Then
            NapolniToplotneMostove()
        Else
            SkrijElemente()
        End If
    End Sub

    Private Sub SkrijElemente()
        rbDolocitev.Visible = False
        rbPovecanje.Visible = False
        rbNedefinirano.Visible = False
        SkrijSeznam()
    End Sub

    ''' <summary>
    ''' Hides the list, the detail panel and all browse buttons; the radio buttons stay as they are.
    ''' </summary>
    Private Sub SkrijSeznam()
        pnlPodatki.Visible = False
        gridTM.Visible = False
        btnNov.Visible = False
        SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' Shows the grid and Nov, but Uredi and Brisi stay hidden until a row is selected.
    ''' </summary>
    Private Sub PrikaziSeznam()
        lblNaslov.LabelText = "Toplotni most"
        gridTM.Visible = True
        btnNov.Visible = True
        SkrijPrikaziGumbe(False)
    End Sub

    Private Sub cToplotniMost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIzbranaCona()
    End Sub

    ''' <summary>
    ''' Leaving single-record mode deletes the generated record in row 0 from storage and from the
    ''' table, and clears the zone state. The grid is then rebound with the guard off and shown with
    ''' nothing selected.
    ''' </summary>
    Private Sub rbDolocitev_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDolocitev.CheckedChanged
        Dim tm As ToplotniMost

        If rbDolocitev.Checked Then
            If pToplotniMostovi.PovecanjeToplotnePrehodnosti Then
                tm = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, CInt(pToplotniMostovi.Rows(0).Item(0)))
                tm.Brisi()
                pToplotniMostovi.Rows.RemoveAt(0)
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, False)
            End If
            pgridEventEnabled = False
            gridTM.DataSource = pToplotniMostovi
            formatiranjeSeznamaTM()
            gridTM.Select(-1, 1, True)
            pgridEventEnabled = True
            PrikaziSeznam()
        End If
    End Sub

    ''' <summary>
    ''' When checked with no generated record yet, this creates one. It has length 1, Prehodnost
    ''' equal to pPrehodnost, Metoda 0, and no catalog or type id. The table is then reloaded so
    ''' that row 0 holds the new record, and the list is hidden.
    ''' </summary>
    Private Sub rbPovecanje_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPovecanje.CheckedChanged
        Dim tm As ToplotniMost
        If rbPovecanje.Checked AndAlso Not pToplotniMostovi.PovecanjeToplotnePrehodnosti Then
            tm = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, True)
            tm.Item("Naziv") = "Povečanje toplotne prehodnosti ovoja stavbe za " & pPrehodnost.ToString & pPrehodnostEnota
            tm.Item("Metoda") = 0
            tm.Item("Dolzina") = 1
            tm.Item("Prehodnost") = pPrehodnost
            tm.Item("idKatalogTM") = System.DBNull.Value
            tm.Item("idTipTM") = System.DBNull.Value
            tm.Shrani()
            skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)
            pToplotniMostovi.Pridobi()
            SkrijSeznam()
        Else
            ' A generated record already exists; if it was the undefined one, it is renamed and
            ' given the increase value in place.
            If currentNedefiniran Then
                tm = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, CInt(pToplotniMostovi.Rows(0).Item(0)))
                tm.Pridobi()
                tm.Item("Naziv") = "Povečanje toplotne prehodnosti ovoja stavbe za " & pPrehodnost.ToString & pPrehodnostEnota
                tm.Item("Prehodnost") = pPrehodnost
                tm.Shrani()
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)
                currentNedefiniran = False
            End If
        End If
        currentPovecanje = True

    End Sub

    ''' <summary>
    ''' Mirrors rbPovecanje_CheckedChanged, with a Prehodnost of 0 and the radio's own text as the
    ''' name.
    ''' </summary>
    Private Sub rbNedefinirano_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNedefinirano.CheckedChanged
        Dim tm As ToplotniMost

        If rbNedefinirano.Checked AndAlso Not pToplotniMostovi.PovecanjeToplotnePrehodnosti Then
            tm = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, True)
            tm.Item("Naziv") = rbNedefinirano.Text
            tm.Item("Metoda") = 0
            tm.Item("Dolzina") = 1
            tm.Item("Prehodnost") = 0
            tm.Item("idKatalogTM") = System.DBNull.Value
            tm.Item("idTipTM") = System.DBNull.Value
            tm.Shrani()
            skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)
            pToplotniMostovi.Pridobi()
            SkrijSeznam()
        Else
            ' An existing increase record is turned into the undefined one in place by zeroing its
            ' Prehodnost.
            If currentPovecanje Then
                tm = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, CInt(pToplotniMostovi.Rows(0).Item(0)))
                tm.Pridobi()
                tm.Item("Naziv") = rbNedefinirano.Text
                tm.Item("Prehodnost") = 0
                tm.Shrani()
                skupni.izbranaCona.setStanje(pVrstaKonstrukcije - 1, True)
                currentPovecanje = False
            End If
        End If
        currentNedefiniran = True
    End Sub

    ''' <summary>
    ''' Opens the type picker just below txtTip, preselecting the current type. The picker receives
    ''' this control as parControl.
    ''' </summary>
    Private Sub pickTip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickTip.Click
        Dim p As pickTipiTM = New pickTipiTM

        p.parControl = Me
        p.IdTipTMIn = cTM.Item("IdTipTM")
        p.Location = IzracunjaPozicijoZaPick(txtTip)
        p.Width = txtTip.Width
        p.Show()
    End Sub

    ''' <summary>
    ''' Returns the screen position of txt's bottom-left corner, converted through its parent's
    ''' PointToScreen. For example, a box at (10, 40) that is 20 high gives client point (10, 60)
    ''' mapped to the screen.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As Object) As System.Drawing.Point
        Dim locTxt, locPick As System.Drawing.Point
        Dim locPar, locMainForm As System.Drawing.Point
        Dim locNaslovnaVrstica As Int16
        Dim par As Object = txt.Parent

        locTxt = New System.Drawing.Point(txt.Left, txt.Top + txt.Height)
        locPar = par.PointToScreen(locTxt)

        locNaslovnaVrstica = FindForm().Height - FindForm().ClientSize.Height - 3

        locMainForm = New Drawing.Point(txt.Left + Me.Parent.Left + FindForm().Left + 3, txt.Top + txt.Height + pnlVsebina.Top + Me.Parent.Top + FindForm().Top + locNaslovnaVrstica)

        Return locPar
    End Function

    ''' <summary>
    ''' Opens the Nov context menu just below the button.
    ''' </summary>
    Private Sub btnNov_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNov.Click
        Dim pt As Point = btnNov.Location

        pt.Offset(0, btnNov.Height)
        btnNov.ContextMenu.Show(pnlSeznam, pt)
    End Sub

    ''' <summary>
    ''' In edit mode only, and based on the idTipTM currently in cTM. A known-bridge type takes
    ''' manual transmittance input (Metoda 2) and has no catalog entry, image or thickness. Any
    ''' other type uses linear labels and waits for a catalog pick (Metoda 1) with transmittance
    ''' cleared and locked. Empty text locks the fields and drops the catalog id.
    ''' </summary>
    Private Sub txtTip_ValueChanged(ByVal sender As cTextBox) Handles txtTip.ValueChanged
        If pEditMode Then
            If txtTip.MyText <> "" Then
                If Not IsDBNull(cTM.Item("idTipTM")) AndAlso Array.IndexOf(skupni.idTipTMZnaniToplotniMostovi, cTM.Item("idTipTM")) >= 0 Then
                    If cTM.Item("idTipTM") = skupni.idTipTMZnaniToplotniMostovi(1) Then
                        lblEnotaDolzina.Text = ""
                        lblEnotaPrehodnost.Text = "W/K"
                        lblDolzina.Text = "Število"
                        lblPrehodnost.Text = "Točkovna top. prehodnost (χ)"
                    ElseIf cTM.Item("idTipTM") = skupni.idTipTMZnaniToplotniMostovi(0) Then
                        lblEnotaDolzina.Text = "m"
                        lblEnotaPrehodnost.Text = "W/mK"
                        lblDolzina.Text = "Dolžina"
                        lblPrehodnost.Text = "Linijska top. prehodnost (ψ)"
                    End If
                    txtPrehodnost.Enabled = True
                    pickPicture.Visible = False
                    cTM.Item("Metoda") = 2
                    cTM.Item("idKatalogTM") = System.DBNull.Value
                    pboxTip.Image = Nothing
                    pnlDebelina.Visible = False
                Else
                    lblEnotaDolzina.Text = "m"
                    lblEnotaPrehodnost.Text = "W/mK"
                    lblDolzina.Text = "Dolžina"
                    lblPrehodnost.Text = "Linijska top. prehodnost (ψ)"
                    txtPrehodnost.Enabled = False
                    txtPrehodnost.MyText = ""
                    pickPicture.Visible = True
                    pickPicture.Enabled = True
                    cTM.Item("Metoda") = 1
                End If
            Else
                txtPrehodnost.Enabled = False
                pickPicture.Enabled = False
                pboxTip.Image = Nothing
                txtPrehodnost.MyText = ""
                If Not cTM Is Nothing Then cTM.Item("idKatalogTM") = System.DBNull.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the catalog picker filtered by the current type, passing -1 when no catalog entry is
    ''' chosen yet.
    ''' </summary>
    Private Sub pickPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickPicture.Click
        Dim p As pickKatalogTM = New pickKatalogTM

        p.parControl = Me
        p.idTipTM = cTM.Item("idTipTM")
        p.IdKatalogTMIn = IIf(IsDBNull(cTM.Item("idKatalogTM")), -1, cTM.Item("idKatalogTM"))
        p.Location = IzracunjaPozicijoZaPick(pboxTip)
        p.Width = txtTip.Width + pickTip.Width
        p.Show()
    End Sub

    ''' <summary>
    ''' Row 0 is the header, so only RowSel &gt; 0 is a data row. cTM is rebuilt from the key found
    ''' in column 0. If that construction throws, the message is shown and cTM keeps its previous
    ''' value. A selection of the header or no row hides Uredi and Brisi.
    ''' </summary>
    Private Sub gridTM_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridTM.AfterSelChange
        If pgridEventEnabled Then
            If gridTM.RowSel > 0 Then
                If Not selectedData Then
                    selectedData = True
                    SkrijPrikaziVsebino()
                End If
                Try
                    cTM = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, CInt(pToplotniMostovi.Rows.Find(gridTM.Rows(gridTM.RowSel)(0)).Item(0)))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                PolniPodatkeOTM()
                If Not btnUredi.Visible Then
                    SkrijPrikaziGumbe(True)
                End If
            Else
                selectedData = False
                If btnUredi.Visible Then
                    SkrijPrikaziGumbe(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' True shows the browse buttons; False shows only Potrdi and Preklici for input.
    ''' </summary>
    Private Sub SkrijGumbeAkcija(ByVal prikazi As Boolean)
        btnNov.Visible = prikazi
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi

        btnPotrdi.Visible = Not prikazi
        btnPreklici.Visible = Not prikazi
    End Sub

    ''' <summary>
    ''' Records the current row and switches to create mode with a blank record. Clearing the grid
    ''' selection afterwards fires AfterSelChange with RowSel -1, which only hides Uredi and Brisi,
    ''' so the new cTM is kept.
    ''' </summary>
    Private Sub nmuNova_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmuNova.Click

        If Not selectedData Then
            selectedData = True
            SkrijPrikaziVsebino()
        End If

        oldRowSel = gridTM.RowSel
        pNacin = 1

        cTM = New ToplotniMost(skupni.izbraniProjekt, skupni.izbranaCona, True)

        PolniPodatkeOTM()
        OmogociVnosnaPolja(True)

        txtNaziv.Focus()

        gridTM.Select(-1, 1, True)

        setDefaultVrednosti()

    End Sub

    ''' <summary>
    ''' Rows.Count includes the header row. For example, with 3 bridges listed the default name is
    ''' "Toplotni most 4".
    ''' </summary>
    Private Sub setDefaultVrednosti()

        Dim naziv As String = "Toplotni most " & gridTM.Rows.Count
        txtNaziv.Focus()
        txtNaziv.MyText = naziv
        txtNaziv.TextBox1.SelectAll()

    End Sub

    ''' <summary>
    ''' Only a stored record (Id ≥ 1) can be duplicated. Kopija stores a copy named with " (Kopija)"
    ''' and returns its id, which DodajKopijoTM then opens for editing.
    ''' </summary>
    Private Sub mnuPodvoji_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPodvoji.Click
        Dim idIzbranTM As Integer

        idIzbranTM = cTM.Id

        If idIzbranTM < 1 Then
            Exit Sub
        End If

        Dim origName As String = cTM.Item("Naziv")
        Dim kopName As String = origName & " (Kopija)"
        Dim idKopijaDMS As Integer = cTM.Kopija(kopName)

        DodajKopijoTM(idKopijaDMS)

    End Sub

    Private Sub cmDodaj_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmDodaj.Popup
        ' Duplicating requires a data row to be selected.
        mnuPodvoji.Enabled = (gridTM.RowSel > 0)
    End Sub

    ''' <summary>
    ''' Reloads with the guard off, then finds the copy by its id in column 0 and selects it with
    ''' the guard on so that AfterSelChange loads it into cTM. It then enters edit mode as Uredi
    ''' does, so Potrdi patches that row in place.
    ''' </summary>
    Public Sub DodajKopijoTM(ByVal idIzbranTM As Integer)

        Dim row As Integer

        pgridEventEnabled = False
        pToplotniMostovi.Pridobi()
        pgridEventEnabled = True

        row = gridTM.FindRow(idIzbranTM, 0, 0, False)
        gridTM.Select(row, 1, False)

        btnUredi_Click(btnUredi, New EventArgs)

    End Sub

    ''' <summary>
    ''' Offers the thickness choices of the current record. The picker reports the chosen index back
    ''' through RefreshDebelinaCallBackFn.
    ''' </summary>
    Private Sub pickDebelina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pickDebelina.Click
        Dim p As pickDebeline = New pickDebeline
        p.DebelineIzbira = pDebeline
        p.RefreshPodatki = New skupni.RefreshPodatkiDelegate(AddressOf RefreshDebelinaCallBackFn)
        p.DebelinaIn = txtDebelina.MyText
        p.Location = IzracunjaPozicijoZaPick(txtDebelina)
        p.Width = txtDebelina.Width
        p.Show()
    End Sub

    ''' <summary>
    ''' The Id indexes both parallel arrays, so the chosen thickness brings its matching
    ''' transmittance, already converted to the culture's decimal separator.
    ''' </summary>
    Private Sub RefreshDebelinaCallBackFn(ByVal Id As Int32, ByVal naziv As String)

        txtDebelina.MyText = naziv
        txtPrehodnost.MyText = pPrehodnosti(Id)

    End Sub

    Private Sub gridTM_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridTM.DoubleClick
        ' Double-clicking edits only a data row, and only while browsing, since Uredi is hidden
        ' during input.
        If gridTM.RowSel > 0 AndAlso btnUredi.Visible Then
            btnUredi_Click(btnUredi, New EventArgs)
        End If
    End Sub
End Class
