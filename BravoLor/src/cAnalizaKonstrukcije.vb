' Shows the thermal and vapour-diffusion analysis of one Konstrukcija. The constructor keeps the
' construction. Load binds its SlojiAnaliza table to the grid, then lays out the columns, then
' fills the status images and the result labels. Month radio buttons on two tabs fill the monthly
' values and draw Graf1 or Graf2, and each graph gets its data the first time it is used.
' Checkboxes show or hide one kind of value across all twelve months.
Imports System.Windows.Forms
Imports TXTextControl
Imports C1.Win.C1FlexGrid
Public Class cAnalizaKonstrukcije
    ''' <summary>
    ''' Set only by the second constructor, so the parameterless constructor leaves it Nothing, and
    ''' Load would then fail on its first use.
    ''' </summary>
    Private pKonstrukcija As Konstrukcija
    ' graf.grafType values.
    Private Enum eGrafTip As Byte
        Temperatura = 0
        Difuzija = 1
    End Enum

    Public Sub New()

        InitializeComponent()

    End Sub

    Public Sub New(ByVal konstrukcija As Konstrukcija)

        Me.New()
        pKonstrukcija = konstrukcija
        'dodaj ime konstrukcije v naslov
        lblControlHeader.LabelText += ": " + pKonstrukcija("Naziv")

    End Sub

    ''' <summary>
    ''' The row of checks runs before the values because NapolniVrednostiAnalize also branches on
    ''' ProperKondenzacija. The checkbox handlers are attached only after the grid is bound and
    ''' formatted, since they index its month columns.
    ''' </summary>
    Private Sub cAnalizaKonstrukcije_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Cona
        gridAnaliza.DataSource = pKonstrukcija.SlojiAnaliza

        FormatirajTabeloAnaliza()
        NapolniVrednostiChk()
        NapolniVrednostiAnalize()

        AddHandler cbTemp.CheckedChanged, AddressOf cbTemp_CheckedChanged
        AddHandler cbPDej.CheckedChanged, AddressOf cbTemp_CheckedChanged
        AddHandler cbPNas.CheckedChanged, AddressOf cbTemp_CheckedChanged
        AddHandler cbKondenzat.CheckedChanged, AddressOf cbTemp_CheckedChanged
        AddHandler cbQt.CheckedChanged, AddressOf cbTemp_CheckedChanged

    End Sub

    ''' <summary>
    ''' Lays out the bound grid. From column 6 on, each month owns six columns in a fixed order: T,
    ''' Pdej, Pnas, Ma, gc, Pod. For example, month index 2 uses columns 18 to 23, with Ma at 21.
    ''' Month 11 ends at column 77, so the bound table must supply at least 78 columns.
    ''' </summary>
    Private Sub FormatirajTabeloAnaliza()

        Dim tStartTime As Short
        Dim tMesecCount As Integer
        Dim tCol As C1.Win.C1FlexGrid.Column

        tStartTime = 6

        With gridAnaliza

            'naredi možen skupinski naslov - mesec
            .Redraw = False
            .Rows(0).AllowMerging = True

            ' Only Ma (offset 3) is left visible. The other five start hidden until a checkbox
            ' shows them.
            For tMesecCount = 0 To 11

                'določi širine stolpcev:
                tCol = .Cols(tStartTime + tMesecCount * 6)
                tCol.Width = 46
                tCol.Format = "#0.#"
                tCol.Visible = False
                tCol = .Cols(tStartTime + tMesecCount * 6 + 1)
                tCol.Width = 46
                tCol.Format = "#0.#"
                tCol.Visible = False
                tCol = .Cols(tStartTime + tMesecCount * 6 + 2)
                tCol.Width = 46
                tCol.Format = "#.#"
                tCol.Visible = False
                tCol = .Cols(tStartTime + tMesecCount * 6 + 3)
                tCol.Width = 46
                tCol.Format = "#0.####"
                tCol = .Cols(tStartTime + tMesecCount * 6 + 4)
                tCol.Width = 46
                tCol.Format = "#0.####"
                tCol.Visible = False
                .Cols(tStartTime + tMesecCount * 6 + 5).Visible = False

                'pozdénaslovi
                With .GetCellRange(0, tStartTime + tMesecCount * 6, 0, tStartTime + tMesecCount * 6 + 5)
                    .Data = skupni.Meseci(tMesecCount)
                    .StyleDisplay.TextAlign = TextAlignEnum.CenterCenter
                End With

                'vstavi enote:
                .Item(1, tStartTime + tMesecCount * 6) = "T"
                .Item(1, tStartTime + tMesecCount * 6 + 1) = "Pdej"
                .Item(1, tStartTime + tMesecCount * 6 + 2) = "Pnas"
                .Item(1, tStartTime + tMesecCount * 6 + 3) = "Ma"
                .Item(1, tStartTime + tMesecCount * 6 + 4) = "gc"
                .Item(1, tStartTime + tMesecCount * 6 + 5) = "Pod"

            Next

            With .Cols
                .Item(0).Visible = False
                .Item(1).Width = 200
                .Item(2).Visible = False
                .Item(3).Visible = True
                .Item(3).Caption = ""
                .Item(3).Width = 54
                .Item(3).Format = "#0.000"
                .Item(4).Visible = False
                .Item(5).Visible = False
                .Item("mvl").Visible = False
            End With

            ' Column 3 is the only column before the month groups that stays visible, and here it
            ' gets its row-1 label.
            .Item(1, 3) = "sd"

            .Redraw = True

        End With

    End Sub

    Private Sub NapolniVrednostiAnalize()

        ' Runs after Load has set the title row to Cona, so after loading the title row ends as
        ' Projekt.
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt
        txtU.LabelText = Format(pKonstrukcija("Ucalc"), "#0.000")
        txtUmax.LabelText = Format(pKonstrukcija("Udov"), "#0.000")
        txtTopVpojnost.LabelText = Format(pKonstrukcija.PovrsinskiFaktor(0), "#0.00")
        txtKondenzacijaPovrsina.LabelText = pKonstrukcija.KondenzacijaNaPovrsisniStr
        txtKondenzacijaPovrsinaChk.LabelText = pKonstrukcija.KondenzacijaNaPovrsisniStr

        ' When ProperKondenzacija is 2, the fields about condensation inside the construction are
        ' blanked instead of filled.
        If pKonstrukcija.ProperKondenzacija = 2 Then
            txtKondenzacijaKonstrukcija.LabelText = ""
            txtKondenzacijaKonstrukcijaChk.LabelText = ""
            txtMaxKondenzat.LabelText = ""
            txtFaktorPovrsine.LabelText = ""
        Else
            txtKondenzacijaKonstrukcija.LabelText = pKonstrukcija.KondenzacijaVKonstrukcijiStr
            txtKondenzacijaKonstrukcijaChk.LabelText = pKonstrukcija.KondenzacijaVKonstrukcijiStr
            txtMaxKondenzat.LabelText = Format(pKonstrukcija.MaxKondenzat, "#0.###")
            txtFaktorPovrsine.LabelText = Format(pKonstrukcija.PovrsinskiFaktor(0), "#0.00")

        End If

    End Sub

    Private Sub NapolniVrednostiChk()

        ' Called first so that the Proper values read below come after the check has run.
        pKonstrukcija.PreveriKonstrukcijo()

        ' Each Proper value is used directly as an index into the ImStatus image list.
        lblUenota.LabelImage = ImStatus.Images(pKonstrukcija.ProperU)
        txtKondenzacijaPovrsinaChk.LabelImage = ImStatus.Images(pKonstrukcija.ProperKondenzacija)
        ' Uses the same case 2 as NapolniVrednostiAnalize and clears the matching images, so the
        ' labels and the images stay consistent.
        If pKonstrukcija.ProperKondenzacija = 2 Then
            txtKondenzacijaKonstrukcijaChk.LabelImage = Nothing
            lblFaktorPovrsineChk.LabelImage = Nothing
            lblKondenzatEnota.LabelImage = Nothing
        Else
            txtKondenzacijaKonstrukcijaChk.LabelImage = ImStatus.Images(pKonstrukcija.ProperKondezacijaVKonstr)
            lblFaktorPovrsineChk.LabelImage = ImStatus.Images(pKonstrukcija.ProperFaktorPovrsine)
            lblKondenzatEnota.LabelImage = ImStatus.Images(pKonstrukcija.ProperKondezacijaVKonstr)

        End If

    End Sub

    ''' <summary>
    ''' Handles rb1 to rb12. Each button's Tag is the month index passed to the construction's
    ''' methods and to DrawGraph.
    ''' </summary>
    Private Sub rbk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb12.CheckedChanged, rb11.CheckedChanged, rb10.CheckedChanged, rb9.CheckedChanged, _
        rb8.CheckedChanged, rb7.CheckedChanged, rb6.CheckedChanged, rb5.CheckedChanged, rb4.CheckedChanged, rb3.CheckedChanged, rb2.CheckedChanged, rb1.CheckedChanged

        Dim lRadioButton As RadioButton

        lRadioButton = sender

        ' CheckedChanged is raised for the button being cleared as well as the one being set, so
        ' only the newly checked button does the work.
        If lRadioButton.Checked Then
            txtTempPovrsina.LabelText = Format(pKonstrukcija.TempPovrsinaNotri(lRadioButton.Tag), "#0.0")
            txtFaktorPovrsineMesec.LabelText = Format(pKonstrukcija.PovrsinskiFaktor(lRadioButton.Tag), "#0.0##")
            txtMinFaktorPovrsineMesec.LabelText = Format(pKonstrukcija.MinimalniPovrsinskiFaktor(lRadioButton.Tag), "#0.0##")

            ' The graph is given its data and type only once, on the first month drawn.
            If Not Graf1.isInit Then
                'nalij podatke
                Graf1.podatki = pKonstrukcija.SlojiAnaliza
                Graf1.grafType = eGrafTip.Temperatura
            End If
            Graf1.DrawGraph(lRadioButton.Tag)
        End If

    End Sub
    ''' <summary>
    ''' Works like the handler above, but for rbk01 to rbk12. It shows the monthly condensate and
    ''' draws the diffusion graph in Graf2.
    ''' </summary>
    Private Sub rb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbk12.CheckedChanged, rbk11.CheckedChanged, rbk10.CheckedChanged, rbk09.CheckedChanged, _
        rbk08.CheckedChanged, rbk07.CheckedChanged, rbk06.CheckedChanged, rbk05.CheckedChanged, rbk04.CheckedChanged, rbk03.CheckedChanged, rbk02.CheckedChanged, rbk01.CheckedChanged

        Dim lRadioButton As RadioButton

        lRadioButton = sender

        If lRadioButton.Checked Then
            txtKondenzat.LabelText = Format(pKonstrukcija.MaMesec(lRadioButton.Tag), "#0.###")

            If Not Graf2.isInit Then
                'nalij podatke
                Graf2.podatki = pKonstrukcija.SlojiAnaliza
                Graf2.grafType = eGrafTip.Difuzija

            End If

            Graf2.DrawGraph(lRadioButton.Tag)

        End If


    End Sub

    Private Sub tabAnaliza_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabAnaliza.SelectedIndexChanged

        ' Checking the first month draws a graph when the tab is shown. If that button is already
        ' checked, no CheckedChanged is raised, so the graph is not redrawn.
        If tabAnaliza.SelectedIndex = 1 Then
            rb1.Checked = True
        ElseIf tabAnaliza.SelectedIndex = 2 Then
            rbk01.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Shared by the five checkboxes. The Tag is a starting column, and the six-column step repeats
    ''' it for every month. For example, Tag 9 toggles columns 9, 15, and so on up to 75.
    ''' </summary>
    Private Sub cbTemp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim pCheckBox As CheckBox
        Dim tMesecCount As Integer

        pCheckBox = sender

        For tMesecCount = 0 To 11

            gridAnaliza.Cols(CInt(pCheckBox.Tag) + tMesecCount * 6).Visible = pCheckBox.Checked

        Next

    End Sub

    ''' <summary>
    ''' Puts the constructions control back into the parent's body panel and takes this control out,
    ''' without disposing it.
    ''' </summary>
    Private Sub CNaziv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With CType(Me.ParentForm, Osnovni)
            .pnlBody.Controls.Add(.comKonstrukcije)
            .pnlBody.Controls.Remove(Me)
        End With

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A new print form is opened on each click and given the same construction.
        Dim f As New frmPrint
        f.konstrukcija = pKonstrukcija
        f.Show()

    End Sub

    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        ' The parent form is resolved once at the start of the With block, before this control is
        ' removed from the panel, so the Remove call still reaches the right panel.
        With CType(Me.ParentForm, Osnovni)
            .pnlBody.Controls.Add(.comKonstrukcije)
            .pnlBody.Controls.Remove(Me)
        End With
        ' Disposed only after it is out of the panel, because the control is not shown again.
        Me.Dispose()
    End Sub
End Class
