''' <summary>
''' Shows the winter heating and summer cooling analysis of the zone currently selected in skupni,
''' filling two grids and a set of labels. NapolniAnalizo or the Load handler calls LoadIzbranaCona,
''' then Cona_ValueChanged, then PrikaziAnalizoKonstrukcij. PrikaziAnalizoKonstrukcij refreshes two
''' AnalizaCona objects, exchanges their monthly Qn values, binds them to the grids and formats
''' them. The analizaNarejena flag keeps Load from recomputing a control that is already filled. The
''' print button hands this control to frmPrintCona.
''' </summary>
Public Class cAnalizaCona

    ''' <summary>
    ''' Target grid for formatColumn. FormatirajSeznam must point it at a grid before calling
    ''' formatColumn for that grid.
    ''' </summary>
    Private curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' Winter (Zima) analysis. It is created on first use and reused afterwards, with only its
    ''' project, zone and rule reassigned.
    ''' </summary>
    Public tAnalizaCona As AnalizaCona
    ''' <summary>
    ''' Summer (Poletje) counterpart of tAnalizaCona, handled the same way.
    ''' </summary>
    Public tAnalizaConaP As AnalizaCona


    Private s As C1.Win.C1FlexGrid.CellStyle
    Private naslov As C1.Win.C1FlexGrid.CellStyle

    ''' <summary>
    ''' Indexes 0 to 11 label grid columns 1 to 12.
    ''' </summary>
    Private Meseci() As String = {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}

    Private pCona As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Stays False while loading and becomes True only after LoadIzbranaCona returns, so the Load
    ''' handler can tell whether the data is already shown.
    ''' </summary>
    Private analizaNarejena As Boolean = False
    Public Sub NapolniAnalizo()
        analizaNarejena = False
        LoadIzbranaCona()
        analizaNarejena = True
    End Sub

    Public Sub LoadIzbranaCona()
        If Not skupni.izbranaCona Is Nothing Then

            ' The zone is reassigned only when it differs, but Cona_ValueChanged runs in either
            ' case.
            If Not pCona = skupni.izbranaCona("Cona") Then pCona = skupni.izbranaCona("Cona")

            Me.Cona_ValueChanged()

            gridAnaliza.Visible = True
            btnIzpis.Visible = True

            ' if pravilnik 2010 then try to show grid for hlajenje
            gridHlajenje.Visible = (skupni.izbraniProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2010)

        Else

            btnIzpis.Visible = False
            gridAnaliza.Visible = False

            gridHlajenje.Visible = False

        End If
    End Sub

    Private Sub Cona_ValueChanged()

        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.ConaPick

        ' A zone whose SifraN is "000" or empty has no analysis, so the panel is hidden and
        ' nothing is calculated.
        If skupni.izbranaCona("SifraN") = "000" Or skupni.izbranaCona("SifraN") = "" Then
            Me.pnlVsebina.Visible = False
            lblZunanjiOvoj.LabelText = "Izbrana cona nima analize"
        Else
            lblZunanjiOvoj.LabelText = "Analiza cone"
            Me.pnlVsebina.Visible = True

            PrikaziAnalizoKonstrukcij()
        End If

    End Sub

    ''' <summary>
    ''' The setter always recomputes, even for an unchanged value. The calculation itself reads
    ''' skupni.izbranaCona, not pCona.
    ''' </summary>
    Public Property Cona() As String
        Get
            Return pCona
        End Get
        Set(ByVal value As String)
            pCona = value
            Me.Cona_ValueChanged()
        End Set
    End Property

    Private Sub PrikaziAnalizoKonstrukcij()
        ' Both analyses are forced to the 2010 rules whatever the project's own Pravilnik is.
        Dim pr As skupni.PravilnikEnum = skupni.PravilnikEnum.Pravilnik2010
        If tAnalizaCona Is Nothing Then
            tAnalizaCona = New AnalizaCona(skupni.izbraniProjekt, skupni.izbranaCona, skupni.eSezonaTip.Zima, pr)
        Else
            tAnalizaCona.Projekt = skupni.izbraniProjekt
            tAnalizaCona.Cona = skupni.izbranaCona
            tAnalizaCona.Pravilnik = pr
        End If
        tAnalizaCona.Pridobi()

        If tAnalizaConaP Is Nothing Then
            tAnalizaConaP = New AnalizaCona(skupni.izbraniProjekt, skupni.izbranaCona, skupni.eSezonaTip.Poletje, skupni.PravilnikEnum.Pravilnik2010)

        Else
            tAnalizaConaP.Projekt = skupni.izbraniProjekt
            tAnalizaConaP.Cona = skupni.izbranaCona
            tAnalizaConaP.Pravilnik = skupni.PravilnikEnum.Pravilnik2010
        End If
        ' The summer object takes the winter object's IndeksiPrenosaZaHlajenje after the winter
        ' Pridobi has run, so winter must always be calculated first.
        tAnalizaConaP.IndeksiPrenosaZaHlajenje = tAnalizaCona.IndeksiPrenosaZaHlajenje
        tAnalizaConaP.Pridobi()


        ' vklopimo QnP - ker se nam QnP za poletno sezono zamenja z QnH, ki je le takrat enak QnP - ker se enačita ...
        For i As Integer = 0 To 11
            Dim t As Double = tAnalizaCona.Qn(i)
            tAnalizaCona.PopraviQn(i, tAnalizaConaP.Qn(i))
            tAnalizaConaP.PopraviQn(i, t)
        Next
        tAnalizaCona.sestejQn()
        tAnalizaConaP.sestejQn()


        ' Repainting is suspended while the data is bound and columns are restyled, then enabled
        ' again once formatting is done.
        gridAnaliza.Redraw = False

        gridAnaliza.DataSource = tAnalizaCona
        gridHlajenje.DataSource = tAnalizaConaP
        FormatirajSeznam()

        gridAnaliza.Redraw = True

        txtPovrsina.LabelText = Format(tAnalizaCona.Povrsina, "#0")
        txtUSrednji.LabelText = Format(tAnalizaCona.splosniU, "#0.000")
        ' The corrected mean U is the general U plus the thermal-bridge increase; for example,
        ' 0.350 + 0.050 is shown as 0.400.
        txtUSrednjiKorigiran.LabelText = Format(tAnalizaCona.splosniU + tAnalizaCona.PovecanjeToplotniMost, "#0.000")
        txtfo.LabelText = Format(tAnalizaCona.fo, "#0.00")
        txtz.LabelText = Format(tAnalizaCona.z, "#0.000")

        txtTransmisijskeIzgube.LabelText = Format(tAnalizaCona.TransmisijskeIzgube, "#0.0")
        txtVentilacijskeIzgube.LabelText = Format(tAnalizaCona.Hv, "#0.0")
        txtMocO.LabelText = Format(tAnalizaCona.MocOgrevanja, "#0")
        ' The per-volume and per-area figures divide the same total by Volumen and by
        ' PovrsinaOrig.
        txtMocO3.LabelText = Format(tAnalizaCona.MocOgrevanja / tAnalizaCona.Volumen, "#0.0")
        txtMocO2.LabelText = Format(tAnalizaCona.MocOgrevanja / tAnalizaCona.PovrsinaOrig, "#0.0")
        txtRabaO.LabelText = Format(tAnalizaCona.RabaEnergije, "#0")
        txtRabaO3.LabelText = Format(tAnalizaCona.RabaEnergije / tAnalizaCona.Volumen, "#0.0")
        txtRabaO2.LabelText = Format(tAnalizaCona.RabaEnergije / tAnalizaCona.PovrsinaOrig, "#0.0")

        txtMocH.LabelText = Format(tAnalizaConaP.MocHlajenja, "#0")
        txtMocH3.LabelText = Format(tAnalizaConaP.MocHlajenja / tAnalizaConaP.Volumen, "#0.0")
        txtMocH2.LabelText = Format(tAnalizaConaP.MocHlajenja / tAnalizaConaP.PovrsinaOrig, "#0.0")
        txtRabaH.LabelText = Format(tAnalizaConaP.RabaEnergije, "#0")
        txtRabaH3.LabelText = Format(tAnalizaConaP.RabaEnergije / tAnalizaCona.Volumen, "#0.0")
        txtRabaH2.LabelText = Format(tAnalizaConaP.RabaEnergije / tAnalizaCona.PovrsinaOrig, "#0.0")

    End Sub

    ''' <summary>
    ''' The styles are created here, so a NapolniAnalizo that ran before Load applied naslov while
    ''' it was still Nothing. In that case only the header cells are restyled. Otherwise the full
    ''' load runs.
    ''' </summary>
    Private Sub cZunanjiOvoj_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        s = gridAnaliza.Styles.Add("Rdeca")
        s.ForeColor = Color.Red

        ''''''''''''''STILI UPORABLJENI PRI FORMATIRANJU PODATKOV''''''''

        naslov = gridAnaliza.Styles.Add("naslov")
        naslov.ForeColor = Drawing.Color.FromArgb(&HEA, &H83, 0)

        naslov.Font = New Font("Tahoma", 8, FontStyle.Bold)

        If Not analizaNarejena Then
            LoadIzbranaCona()
        Else
            gridAnaliza.SetCellStyle(0, 0, naslov)
            gridHlajenje.SetCellStyle(0, 0, naslov)
        End If

    End Sub

    ''' <summary>
    ''' Builds a two-line caption joined by vbLf, sets the fixed-row alignment and sets the width on
    ''' column indeks of curGridForFormating.
    ''' </summary>
    Private Sub formatColumn(ByVal indeks As Short, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Short, Optional ByVal format As String = "", Optional ByVal poravnava As C1.Win.C1FlexGrid.TextAlignEnum = C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
        With Me.curGridForFormating.Cols.Item(indeks)
            .Caption = text1 & vbLf & text2
            .TextAlignFixed = poravnava
            .Width = dolzina
        End With
    End Sub


    Private Sub FormatirajSeznam()
        Dim iVr, k As Short


        ''''''''''''''FORMATIRANJE PODATKOV V GRIDU IN STIL STOLPCEV '''''''''''''

        With Me.gridAnaliza
            curGridForFormating = gridAnaliza

            ' Row 0 is made taller to fit the two-line captions.
            .Rows(0).HeightDisplay = 30
            Me.formatColumn(0, "Ogrevanje", "", 125, , C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)


            Me.gridAnaliza.SetCellStyle(0, 0, naslov)

            ' Columns 1 to 12 are months and column 13 is the annual total.
            For k = 1 To 12
                Me.formatColumn(k, Meseci(k - 1), "kWh/m", 52, "#0.0")
            Next
            Me.formatColumn(13, "Skupaj", "kWh/a", 47, "#0")

            ' For columns 1 to 13, rows 1 to 4 and row 6 get the whole-number style and row 5 gets
            ' the two-decimal style. Both styles are looked up by name and must already exist in
            ' the grid.
            For iVr = 1 To 13
                For k = 1 To 4
                    curGridForFormating.SetCellStyle(k, iVr, Me.gridAnaliza.Styles("sNonDecimal"))
                Next
                curGridForFormating.SetCellStyle(5, iVr, Me.gridAnaliza.Styles("sTwoDecimal"))
                curGridForFormating.SetCellStyle(6, iVr, Me.gridAnaliza.Styles("sNonDecimal"))
            Next

        End With

        With Me.gridHlajenje
            ' Retargeted before the cooling grid's columns are formatted with the same layout.
            curGridForFormating = gridHlajenje

            .Rows(0).HeightDisplay = 30
            gridHlajenje.SetCellStyle(0, 0, naslov)


            Me.formatColumn(0, "Hlajenje", "", 125, , C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)

            For k = 1 To 12
                Me.formatColumn(k, Meseci(k - 1), "kWh/m", 52, "#0")
            Next
            Me.formatColumn(13, "Skupaj", "kWh/a", 47, "#0.0")

            For iVr = 1 To 13
                For k = 1 To 4
                    curGridForFormating.SetCellStyle(k, iVr, Me.gridHlajenje.Styles("sNonDecimal"))
                Next
                curGridForFormating.SetCellStyle(5, iVr, Me.gridHlajenje.Styles("sTwoDecimal"))
                curGridForFormating.SetCellStyle(6, iVr, Me.gridHlajenje.Styles("sNonDecimal"))
            Next
        End With

    End Sub


    Private Sub btnIzpis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzpis.Click
        ' The print form reads the analysis through parentC and is opened non-modally.
        Dim vf As New frmPrintCona

        vf.parentC = Me
        vf.Show()
    End Sub
End Class
