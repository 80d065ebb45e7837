' Lists the records of a KonstrukcijeTla collection for the selected zone in a C1FlexGrid, and
' shows the details and layers of the chosen row in a panel beside it. Setting Cona calls
' PrikaziKonstrukcije. For zone code "000" that method hides the list; otherwise it loads and
' binds the collection and formats the grid. Selecting a data row builds a KonstrukcijaTla from
' the row key, and PolniPodatkeOKonstrukciji fills the text fields, U labels and layer grid.
' PrikaziPodatek shows or hides each type-specific field according to idTipKonstrukcije.
' pgridEventEnabled and pgridEventSlojiEnabled are cleared while a grid is rebound, so the
' selection events raised by rebinding are ignored.
Imports Syncfusion.Windows.Forms
Imports C1.Win.C1FlexGrid

Partial Public Class cKonstrukcijaTla
    Inherits System.Windows.Forms.UserControl

#Region "Lastnosti/Razredi"

    ''' <summary>
    ''' Every assignment reloads the list at once, even when the new value equals the old one. pCona
    ''' is checked only for being empty; the "000" test reads izbranaCona instead.
    ''' </summary>
    Public Property Cona() As String
        Get
            Return pCona
        End Get
        Set(ByVal value As String)
            pCona = value
            PrikaziKonstrukcije()
        End Set
    End Property

    ''' <summary>
    ''' Only changes the header label text and does not reload the list. PrikaziSeznam later writes
    ''' "Tla" into the same label whatever the value is here.
    ''' </summary>
    Public Property VrstaKonstrukcije() As eVrstaKonstrukcije
        Get
            Return pVrstaKonstrukcije
        End Get
        Set(ByVal value As eVrstaKonstrukcije)
            pVrstaKonstrukcije = value
            Select Case pVrstaKonstrukcije
                Case eVrstaKonstrukcije.Tla
                    lblKonstrukcija.LabelText = "Tla"
                Case Else
                    lblKonstrukcija.LabelText = ""
            End Select
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Does nothing when izbranaCona is Nothing or pCona is empty. The order matters: the content
    ''' panel is hidden first, then the existing collection object is reused with its three
    ''' properties updated. After that it is fetched, bound and formatted, and the detail area is
    ''' cleared.
    ''' </summary>
    Private Sub PrikaziKonstrukcijePrivate()
        If izbranaCona IsNot Nothing Then
            If pCona = "" Then
                Exit Sub
            End If
            selectedData = False
            SkrijPrikaziVsebino()

            If konstrukcije Is Nothing Then
                ' The collection is created only once; later calls just retarget it before Pridobi
                ' reloads the rows.
                konstrukcije = New KonstrukcijeTla(izbraniProjekt, izbranaCona, pVrstaKonstrukcije)
            Else
                konstrukcije.Projekt = izbraniProjekt
                konstrukcije.Cona = izbranaCona
                konstrukcije.VrstaKonstrukcije = pVrstaKonstrukcije
            End If


            ' Binding and the Select call inside formatiranjeSeznamaKonstrukcij raise
            ' AfterSelChange. With the flag off, the handler ignores those events, so no
            ' KonstrukcijaTla is built for a row the user did not pick.
            pgridEventEnabled = False
            konstrukcije.Pridobi()
            gridKonstrukcije.DataSource = konstrukcije
            formatiranjeSeznamaKonstrukcij()

            pgridEventEnabled = True
            ' Clearing the current record sends PolniPodatkeOKonstrukciji into its empty branch,
            ' which blanks the fields, hides the layer group and clears the U labels.
            cKonstrukcija = Nothing

            PolniPodatkeOKonstrukciji()

            PrikaziSeznam()
            ' Edit, delete and analysis buttons stay hidden until the user selects a row.
            SkrijPrikaziGumbe(False)
        End If
    End Sub

    ''' <summary>
    ''' Zone code in SifraN for which the list is hidden instead of loaded.
    ''' </summary>
    Private Const DolocenaConaPriZapiranju As String = "000"

    Public Sub PrikaziKonstrukcije()
        ' The title bar type is set on every call, whether or not the list is shown.
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.ConaPick
        If izbranaCona.Item("SifraN") <> DolocenaConaPriZapiranju Then
            PrikaziKonstrukcijePrivate()
        Else
            SkrijSeznam()
        End If
    End Sub

    ''' <summary>
    ''' Hides the data panel, grid and new button, and clears the header label. Action buttons are
    ''' hidden as well, so nothing can act on a stale selection.
    ''' </summary>
    Private Sub SkrijSeznam()
        pnlPodatki.Visible = False
        lblKonstrukcija.LabelText = ""
        gridKonstrukcije.Visible = False
        btnNov.Visible = False
        Me.SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' Shows the list part of the form but keeps the action buttons hidden; they reappear only
    ''' through the grid selection handler.
    ''' </summary>
    Private Sub PrikaziSeznam()
        pnlPodatki.Visible = True
        lblKonstrukcija.LabelText = "Tla"

        gridKonstrukcije.Visible = True
        btnNov.Visible = True
        Me.SkrijPrikaziGumbe(False)
    End Sub

    ''' <summary>
    ''' imgStatus is built only once and maps the string index to the image, e.g. key "2" to
    ''' imList.Images(2). Column 4 therefore shows the image whose key matches its cell value.
    ''' Column 0 is hidden but still carries the key that AfterSelChange looks up.
    ''' </summary>
    Private Sub formatiranjeSeznamaKonstrukcij()
        If imgStatus Is Nothing Then
            imgStatus = New System.Collections.Hashtable
            For i As Int16 = 0 To imList.Images.Count - 1
                imgStatus.Add(CStr(i), imList.Images(i))
            Next
        End If

        With gridKonstrukcije
            .Redraw = False
            ' The header row is made taller so that captions split with vbLf fit on two lines.
            .Rows(0).HeightDisplay = 30
            .Cols(0).Visible = False
            .Cols(1).Width = 135
            .Cols(2).Width = 65
            .Cols(2).Caption = "U" & vbLf & "(W/m²K)"
            .Cols(2).Format = "#0.000"
            .Cols(2).TextAlign = TextAlignEnum.CenterCenter
            .Cols(2).TextAlignFixed = TextAlignEnum.CenterCenter

            .Cols(3).Width = 64
            .Cols(3).Caption = "Površina" & vbLf & "(m²)"
            .Cols(3).TextAlign = TextAlignEnum.CenterCenter
            .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter

            ' ImageAndText = False draws only the image centred in the cell, with no text beside
            ' it.
            .Cols(4).Caption = ""
            .Cols(4).Width = 20
            .Cols(4).ImageMap = imgStatus
            .Cols(4).ImageAlign = ImageAlignEnum.CenterCenter
            .Cols(4).ImageAndText = False 'Centrira sliko
            .Redraw = True

            ' Row -1 leaves no row selected, so details load only when the user picks one. Because
            ' this runs while pgridEventEnabled is still False, the resulting event is ignored.
            .Select(-1, 1, True)

        End With
    End Sub

    ''' <summary>
    ''' The bound layer view must have at least 16 columns, since indexes up to 15 are addressed.
    ''' Visible columns are material, thickness, λ, µ, ρ and sd; 0, 1, 7–13 and 15 are hidden.
    ''' </summary>
    Private Sub FormatiranjeSeznamaSlojev()
        With gridSloji
            .Redraw = False

            .Cols(0).Visible = False
            .Cols(1).Visible = False

            .Cols(2).Width = 200
            .Cols(2).Caption = "Material"

            .Cols(3).Width = 74
            .Cols(3).Caption = "Debelina (cm)"
            .Cols(3).TextAlign = TextAlignEnum.CenterCenter
            .Cols(3).TextAlignFixed = TextAlignEnum.CenterCenter
            ' One Font instance is shared by the header styles of columns 4, 5, 6 and 14, which
            ' carry the symbol captions.
            Dim font As New Drawing.Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Cols(4).Width = 60
            .Cols(4).Caption = "λ (W/mK)"
            .Cols(4).StyleFixedNew.Font = font

            .Cols(4).TextAlign = TextAlignEnum.CenterCenter
            .Cols(4).TextAlignFixed = TextAlignEnum.CenterCenter

            .Cols(5).Width = 52
            .Cols(5).Caption = "µ"
            .Cols(5).StyleFixedNew.Font = font
            .Cols(5).TextAlign = TextAlignEnum.CenterCenter
            .Cols(5).TextAlignFixed = TextAlignEnum.CenterCenter

            .Cols(6).Width = 54
            .Cols(6).Caption = "ρ (kg/m³)"
            .Cols(6).StyleFixedNew.Font = font
            .Cols(6).TextAlign = TextAlignEnum.CenterCenter
            .Cols(6).TextAlignFixed = TextAlignEnum.CenterCenter
            For i As Int16 = 7 To 13
                .Cols(i).Visible = False
            Next

            .Cols(14).Width = 40
            .Cols(14).Caption = "sd (m)"
            .Cols(14).StyleFixedNew.Font = font
            .Cols(14).TextAlign = TextAlignEnum.CenterCenter
            .Cols(14).TextAlignFixed = TextAlignEnum.CenterCenter
            .Cols(14).Format = "#0.00"
            .Cols(15).Visible = False

            .Redraw = True
            ' Clears the layer selection; this is called while pgridEventSlojiEnabled is False, so
            ' the event it raises is ignored.
            .Select(-1, 1, True)
        End With

    End Sub

    ''' <summary>
    ''' Events are ignored while the list is being rebound. RowSel 0 is the header row, so only
    ''' values above 0 are data rows. The first real selection sets selectedData and reveals the
    ''' content panel.
    ''' </summary>
    Private Sub gridKonstrukcije_AfterSelChange(sender As Object, e As RangeEventArgs) Handles gridKonstrukcije.AfterSelChange
        If pgridEventEnabled Then
            If gridKonstrukcije.RowSel > 0 Then
                If selectedData = False Then
                    selectedData = True
                    SkrijPrikaziVsebino()
                End If
                Try
                    ' The hidden column 0 value of the grid row is found in the collection's rows
                    ' by primary key, and that row's column 0 becomes the id. A grid key of 42
                    ' yields id 42. If the key is not found, Find returns Nothing and indexing it
                    ' throws; the Catch reports that with a message box.
                    cKonstrukcija = New KonstrukcijaTla(izbraniProjekt, izbranaCona, CInt(konstrukcije.Rows.Find(gridKonstrukcije.Rows(gridKonstrukcije.RowSel).Item(0))(0)))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                PolniPodatkeOKonstrukciji()
                ' Buttons are switched only when their state actually changes.
                If btnUredi.Visible = False Then
                    Me.SkrijPrikaziGumbe(True)
                End If
            Else
                ' Selection moved to the header or to no row: only the flag and the action buttons
                ' change here.
                selectedData = False
                If btnUredi.Visible = True Then
                    Me.SkrijPrikaziGumbe(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit, delete and analysis buttons always share one visibility state.
    ''' </summary>
    Private Sub SkrijPrikaziGumbe(ByVal prikazi As Boolean)
        btnUredi.Visible = prikazi
        btnBrisi.Visible = prikazi
        btnAnaliza.Visible = prikazi
    End Sub

    ''' <summary>
    ''' Content panel visibility mirrors selectedData.
    ''' </summary>
    Private Sub SkrijPrikaziVsebino()
        If selectedData = True Then
            pnlVsebina.Visible = True
        Else
            pnlVsebina.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Three outcomes. A valid record fills all fields, the U labels and the layer grid. A new
    ''' record that is not yet valid gets blank text fields and hidden type fields, but its layers
    ''' and U values are still shown. Anything else, including Nothing, hides the layer group and
    ''' clears the U labels.
    ''' </summary>
    Private Sub PolniPodatkeOKonstrukciji()
        If cKonstrukcija IsNot Nothing AndAlso cKonstrukcija.Valid Then
            txtTip.MyText = cKonstrukcija("TipKonstrukcije")
            txtNaziv.MyText = cKonstrukcija("Naziv")
            txtPovrsina.MyText = cKonstrukcija("Povrsina")

            lblUmax.Text = formatU(cKonstrukcija("Udov"))
            lblU.Text = formatU(cKonstrukcija("Ucalc"))
            ' Also writes lblUmax again, from the same Udov value.
            PolniPodatkeOKonstrukcijiTip(True)

            ' Rebinding the layer grid raises selection events, so the layer handler is muted
            ' until formatting is done.
            pgridEventSlojiEnabled = False
            gridSloji.DataSource = cKonstrukcija.Sloji.DefaultView
            FormatiranjeSeznamaSlojev()
            pgridEventSlojiEnabled = True

            gbSloji.Visible = True
        Else
            txtTip.MyText = ""
            txtNaziv.MyText = ""
            txtPovrsina.MyText = ""
            PolniPodatkeOKonstrukcijiTip(False)
            If cKonstrukcija IsNot Nothing AndAlso cKonstrukcija.Nova Then
                gbSloji.Visible = True

                pgridEventSlojiEnabled = False
                gridSloji.DataSource = cKonstrukcija.Sloji.DefaultView
                FormatiranjeSeznamaSlojev()
                pgridEventSlojiEnabled = True

                lblUmax.Text = formatU(cKonstrukcija("Udov"))
                lblU.Text = formatU(cKonstrukcija("Ucalc"))
            Else
                gbSloji.Visible = False
                lblUmax.Text = ""
                lblU.Text = ""
            End If


        End If
    End Sub

    ''' <summary>
    ''' With polni True, idTipKonstrukcije decides which optional fields appear. Obseg, DebelinaZidu
    ''' and PrevodnostTal appear for every listed id except 19, 23, 27 and 30, which hide all of
    ''' them. An id not listed matches no Case, so fields and lblPovrsina stay as the previous call
    ''' left them.
    ''' </summary>
    Private Sub PolniPodatkeOKonstrukcijiTip(ByVal polni As Boolean)
        If polni Then
            Select Case CInt(cKonstrukcija("idTipKonstrukcije"))
                Case 8, 9
                    lblPovrsina.Text = "Površina tal"

                    PrikaziPodatek(True, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(True, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(True, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)

                    PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)

                    PrikaziPodatek(False, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")
                    PrikaziPodatek(False, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")
                    PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)

                ' lblEnota6 is shared by GlobinaIzolacije and GlobinaKleti, so the later call
                ' decides its visibility. Here GlobinaKleti hides it first and GlobinaIzolacije
                ' then shows it; case 18 does the reverse and also ends with it visible.
                Case 10, 17
                    lblPovrsina.Text = "Površina tal"
                    PrikaziPodatek(False, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")
                    PrikaziPodatek(False, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")
                    PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)

                    PrikaziPodatek(True, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(True, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(True, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)
                    PrikaziPodatek(True, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(True, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(True, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)

                    ' Ids 10 and 17 show the same fields and differ only in this caption.
                    If cKonstrukcija("idTipKonstrukcije") = 10 Then
                        lblGlobinaIzolacije.Text = "Širina izolacije"
                    Else
                        lblGlobinaIzolacije.Text = "Globina izolacije"
                    End If
                Case 18
                    lblPovrsina.Text = "Površina tal"

                    PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)
                    PrikaziPodatek(False, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")
                    PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)

                    PrikaziPodatek(True, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(True, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(True, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)

                    PrikaziPodatek(True, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")

                Case 19, 23, 27, 30
                    lblPovrsina.Text = "Površina tal"

                    PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)
                    PrikaziPodatek(False, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")
                    PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)
                    PrikaziPodatek(False, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(False, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(False, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)

                    PrikaziPodatek(False, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")

                ' The only type that relabels the area as wall area and offers the
                ' LinkKonstrukcija picker.
                Case 20
                    lblPovrsina.Text = "Površina stene"

                    PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)
                    PrikaziPodatek(False, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")

                    PrikaziPodatek(True, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(True, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(True, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)
                    PrikaziPodatek(True, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")
                    PrikaziPodatek(True, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)

                ' Same as the base three fields, plus TempMedij.
                Case 21
                    lblPovrsina.Text = "Površina tal"

                    PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)
                    PrikaziPodatek(False, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")
                    PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)

                    PrikaziPodatek(True, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(True, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(True, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)
                    PrikaziPodatek(True, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")
                ' Base three fields plus both GlobinaKleti and TempMedij.
                Case 22
                    lblPovrsina.Text = "Površina tal"
                    PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
                    PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
                    PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)
                    PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)

                    PrikaziPodatek(True, txtObseg, lblObseg, lblenota3, "Obseg")
                    PrikaziPodatek(True, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
                    PrikaziPodatek(True, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)
                    PrikaziPodatek(True, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")
                    PrikaziPodatek(True, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")

            End Select
            ' Udov is written here for every branch of the Select, including ids that match no
            ' Case.
            lblUmax.Text = formatU(cKonstrukcija("Udov"))

        Else
            ' With polni False, all nine optional fields are cleared and hidden; lblPovrsina keeps
            ' its last text.
            PrikaziPodatek(False, txtDebelinaIzolacije, lblDebelinaIzolacije, lblEnota5, "DebelinaIzolacije")
            PrikaziPodatek(False, txtGlobinaIzolacije, lblGlobinaIzolacije, lblEnota6, "GlobinaIzolacije")
            PrikaziPodatek(False, txtPrevodnostIzolacije, lblPrevodnostIzolacije, lblEnota7, "PrevodnostIzolacije", pickPrevodnostIzolacije)
            PrikaziPodatek(False, txtTempMedij, lblTempMedij, lblEnota8, "TempMedij")
            PrikaziPodatek(False, txtLinkKonstrukcija, lblLinkKonstrukcija, Nothing, "LinkKonstrukcija", pickLinkKonstrukcija)
            PrikaziPodatek(False, txtObseg, lblObseg, lblenota3, "Obseg")
            PrikaziPodatek(False, txtDebelinaZidu, lblDebelinaZid, lblEnota2, "DebelinaZidu")
            PrikaziPodatek(False, txtPrevodnostTal, lblPrevodnostTal, lblenota4, "PrevodnostTal", pickPrevodnostTal)

            PrikaziPodatek(False, txtGlobinaKleti, lblGlobinaKleti, lblEnota6, "GlobinaKleti")
            lblUmax.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' A shown numeric zero is displayed as empty, e.g. Obseg 0 gives "" while 12.5 gives "12.5".
    ''' Non-numeric values are shown as they are, because AndAlso skips the zero comparison. Hidden
    ''' fields are also emptied. The unit label is optional.
    ''' </summary>
    Private Sub PrikaziPodatek(ByVal prikazi As Boolean, ByVal txtPolje As cTextBox, ByVal labela As Windows.Forms.Label, ByVal enota As Windows.Forms.Label, ByVal podatek As String, Optional ByVal btnAdv As ButtonAdv = Nothing)
        If prikazi Then
            If IsNumeric(cKonstrukcija(podatek)) AndAlso cKonstrukcija(podatek) = 0 Then
                txtPolje.MyText = ""
            Else
                txtPolje.MyText = cKonstrukcija(podatek)
            End If
        Else
            txtPolje.MyText = ""
        End If
        txtPolje.Visible = prikazi
        labela.Visible = prikazi
        If enota IsNot Nothing Then
            enota.Visible = prikazi
        End If
        If btnAdv IsNot Nothing Then
            ' The picker button appears only for a shown field in edit mode. BringToFront keeps it
            ' drawn above the text box it overlaps.
            btnAdv.Visible = (prikazi AndAlso pEditMode)
            If btnAdv.Visible Then
                btnAdv.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverse of PrikaziPodatek: empty text is stored as 0, so a zero round-trips as "". Other
    ''' text goes through CDbl, which uses the current culture's decimal separator and throws on
    ''' text that is not a number.
    ''' </summary>
    Private Sub PolniPodatek(ByVal txtPolje As cTextBox, ByVal podatek As String)
        If txtPolje.MyText = "" Then
            cKonstrukcija(podatek) = 0
        Else
            cKonstrukcija(podatek) = CDbl(txtPolje.MyText)
        End If
    End Sub

    ''' <summary>
    ''' Returns the screen point at the text box's bottom-left corner. Location is converted through
    ''' the parent, then moved down by the height. A box at (10,40), height 20, in a parent whose
    ''' origin is at screen (300,200) gives (310,260). Offset changes the function's own return
    ''' variable, so the shift is kept.
    ''' </summary>
    Private Function IzracunjaPozicijoZaPick(ByVal txt As cTextBox, Optional ByVal dodObj As Object = Nothing) As Drawing.Point
        IzracunjaPozicijoZaPick = txt.Parent.PointToScreen(txt.Location)
        IzracunjaPozicijoZaPick.Offset(0, txt.Height)
    End Function

    ''' <summary>
    ''' Switches between edit and view mode: inputs and the layer group follow omogoci, while action
    ''' buttons and navigator get the opposite state. pEditMode is set before the calls that follow
    ''' and is the value PrikaziPodatek reads when deciding whether picker buttons show.
    ''' </summary>
    Private Sub OmogociVnosnaPolja(ByVal omogoci As Boolean)
        txtTip.Enabled = omogoci
        txtNaziv.Enabled = omogoci
        txtPovrsina.Enabled = omogoci
        txtDebelinaZidu.Enabled = omogoci
        txtObseg.Enabled = omogoci
        txtPrevodnostTal.Enabled = omogoci
        txtDebelinaIzolacije.Enabled = omogoci
        txtGlobinaIzolacije.Enabled = omogoci
        txtPrevodnostIzolacije.Enabled = omogoci
        txtLinkKonstrukcija.Enabled = omogoci
        txtGlobinaKleti.Enabled = omogoci
        txtTempMedij.Enabled = omogoci

        gbSloji.Enabled = omogoci

        pEditMode = omogoci
        OmogociGumbeSlojev()

        SkrijGumbeAkcija(Not omogoci)

        Navigator(Not omogoci)


        pickersVisible(omogoci)

    End Sub

End Class
