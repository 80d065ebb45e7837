''' <summary>
''' Shows a ventilation system's analysis in a grid and lets the user switch views or return to the
''' previous screen. It is built with a SistemPrezrac. On Load, the title style is created, then
''' PrikaziAnalizo binds the system's analysis data and FormatirajSeznam lays out column 0 as the
''' label, columns 1 to 12 as months and column 13 as the yearly total. FormatirajSeznam sets
''' curGridForFormating before any formatColumn call.
''' </summary>
Public Class cAnalizaSistemPrezrac
    Private curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid
    Private s As C1.Win.C1FlexGrid.CellStyle
    Private naslov As C1.Win.C1FlexGrid.CellStyle
    Private Meseci() As String = New String() {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}
    Private psistem As SistemPrezrac
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Load reads psistem, so this constructor is the one that supplies the data; the parameterless
    ''' one leaves it unset.
    ''' </summary>
    Sub New(ByVal sistem As SistemPrezrac)
        Me.New()
        psistem = sistem

    End Sub

    Private Sub PrikaziAnalizo()

        ' Redraw is off while binding and formatting, so the grid repaints once at the end.
        gridAnaliza.Redraw = False
        gridAnaliza.DataSource = psistem.AnalizaSistema

        ' Formatting follows the binding because the columns being formatted come from the data
        ' source.
        FormatirajSeznam()
        gridAnaliza.Redraw = True

    End Sub

    Private Sub cAnalizaSistemHlajenja_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Naslovna vrstica
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt

        'NASLOVNA CELICA
        naslov = gridAnaliza.Styles.Add("naslov")
        naslov.ForeColor = Color.Black
        naslov.Font = New Font("Tahoma", 8, FontStyle.Regular)


        ' The naslov style is created above first because FormatirajSeznam applies it to cell
        ' (0,0).
        PrikaziAnalizo()
    End Sub

    Private Sub formatColumn(ByVal indeks As Short, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Short, Optional ByVal format As String = "", Optional ByVal poravnava As C1.Win.C1FlexGrid.TextAlignEnum = C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
        With curGridForFormating.Cols(indeks)
            ' The caption spans two lines, e.g. "Skupaj" and "kWh/a" joined by a line feed.
            .Caption = text1 & vbLf & text2
            .TextAlignFixed = poravnava
            .Width = dolzina
            .Format = format
        End With
    End Sub

    Private Sub FormatirajSeznam()
        curGridForFormating = gridAnaliza
        Dim i As Short
        Dim j As Short
        Dim days As Integer
        With curGridForFormating
            'NAPRAVIMO MANJŠO ŠIRINO VRSTIC , DA LAHKO VIDIMO VEČ NA 1 EKRANU
            .Rows(0).HeightDisplay = 30
            formatColumn(0, "Prezračevanje", "", 125, "", C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)
            .SetCellStyle(0, 0, naslov)


            For i = 1 To 12
                formatColumn(i, skupni.Meseci(i - 1), "kWh/m", 52, "#0.00")
            Next i

            formatColumn(13, "Skupaj", "kWh/a", 47, "#0")

            ' Starts at 1 to skip header row 0.
            For j = 1 To .Rows.Count - 1

                For days = 1 To 12
                    .SetCellStyle(j, days, .Styles.Item("sNonDecimal"))
                Next days
                ' Rows whose label ends in "temp." get their yearly total cleared.
                If CStr(.Item(j, 0)).EndsWith("temp.") Then
                    .Item(j, 13) = DBNull.Value
                End If

            Next j
        End With
    End Sub

    Dim prikaziSliko As Boolean = False
    Private Sub lblSwitch_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each click flips the state: month columns hidden with Panel2 shown, or the reverse.
        If prikaziSliko = False Then
            SkrijPrikaziKoloneMesecev(False)
            pnlVsebina.Panel2Collapsed = False
            prikaziSliko = True

        Else
            SkrijPrikaziKoloneMesecev(True)
            pnlVsebina.Panel2Collapsed = True
            prikaziSliko = False
        End If

    End Sub


    Private Sub SkrijPrikaziKoloneMesecev(ByVal prikazi As Boolean)
        For i As Short = 1 To 12
            gridAnaliza.Cols(i).Visible = prikazi
        Next
    End Sub

    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        Dim form As Osnovni = Me.ParentForm
        ' The previous control is added back before this one is removed from the parent's body
        ' panel.
        form.pnlBody.Controls.Add(form.comPrezracevanje)
        form.pnlBody.Controls.Remove(Me)
    End Sub

End Class
