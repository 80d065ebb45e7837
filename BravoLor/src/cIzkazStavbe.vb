' A user control that shows a building's energy report from one IzkazStavbe instance and opens
' print forms for it. On load it adds four named cell styles to gridToplotaElektrika and then
' calls NapolniIzkaz. NapolniIzkaz binds the ToplotaElektrika table to the grid and runs
' FormatirajSeznam, which uses those styles, so the styles must exist first. It then fills labels
' from the Ostalo and Kazalniki rows by fixed index and picks a check image from each row's
' "DA"/"NE" value. Two of the three print buttons hand the same pIzkaz to their form.
Imports C1.Win.C1FlexGrid
Public Class cIzkazStavbe
    Private curGridForFormating As C1FlexGrid
    Private s As CellStyle
    Dim naslovOrange As CellStyle
    Dim naslovBlue As CellStyle

    Dim pisavaBlue As CellStyle
    Dim pisavaOrange As CellStyle

    Dim Meseci() As String = {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}

    ''' <summary>
    ''' Created together with the control and kept for its lifetime. NapolniIzkaz reads it, and the
    ''' Izkaz and Izkaznica print forms receive this same instance.
    ''' </summary>
    Dim pIzkaz As New IzkazStavbe
    '----------------------------------------------------------------------------
    ' Naloži podatke o energetski izkaznici
    Public Sub NapolniIzkaz()
        '   Just od layouta v LabelText nastavi vrednosti

        izbraniProjekt.item("IzpisKraj") = izbraniProjekt.item("Kraj")
        ' Stores the current date as two-digit day, two-digit month and four-digit year, separated
        ' by dots.
        izbraniProjekt.item("IzpisDatum") = Now.ToString("dd.MM.yyyy")

        ' Painting is switched off while the grid is rebound and reformatted, so it redraws once
        ' when Redraw is set back to True.
        gridToplotaElektrika.Redraw = False
        gridToplotaElektrika.DataSource = pIzkaz.ToplotaElektrika
        FormatirajSeznam()
        gridToplotaElektrika.Redraw = True

        ' Splošni podatki
        txtBivalnaPovrsina.LabelText = String.Format("{0:#0} {1}", pIzkaz.Ostalo(0).Item(1), pIzkaz.Ostalo(0).Item(2))
        lblHlajenaPovrsina.LabelText = String.Format("{0:#0} {1}", pIzkaz.Ostalo(1).Item(1), pIzkaz.Ostalo(1).Item(2))

        ' H't
        lblHT_P.LabelText = String.Format("{0:#0.000} {1}", pIzkaz.Kazalniki(0).Item(2), pIzkaz.Kazalniki(0).Item(1))
        lblHT_D.LabelText = String.Format("{0:#0.000} {1}", pIzkaz.Kazalniki(1).Item(2), pIzkaz.Kazalniki(1).Item(1))

        ' Item(3) chooses image 1 for "DA" and image 2 for "NE". Any other value leaves the
        ' current image in place.
        If pIzkaz.Kazalniki(0).Item(3) = "DA" Then
            lblHT_Check.LabelImage = imList.Images(1)
        ElseIf pIzkaz.Kazalniki(0).Item(3) = "NE" Then
            lblHT_Check.LabelImage = imList.Images(2)
        End If

        ' QNH'
        lblQNH.LabelText = String.Format("{0:#0} kWh/a", pIzkaz.Qnh)
        lblQNHAu_P.LabelText = String.Format("{0:#0.0} {1}", pIzkaz.Kazalniki(2).Item(2), pIzkaz.Kazalniki(2).Item(1))
        lblQNHAu_D.LabelText = String.Format("{0:#0.0} {1}", pIzkaz.Kazalniki(3).Item(2), pIzkaz.Kazalniki(3).Item(1))

        If pIzkaz.Kazalniki(2).Item(3) = "DA" Then
            lblQNHAu_Check.LabelImage = imList.Images(1)
        ElseIf pIzkaz.Kazalniki(2).Item(3) = "NE" Then
            lblQNHAu_Check.LabelImage = imList.Images(2)
        End If

        ' Qnp
        lblQp.LabelText = String.Format("{0:#0} {1}", pIzkaz.Kazalniki(4).Item(2), pIzkaz.Kazalniki(4).Item(1))
        lblQpAu_P.LabelText = String.Format("{0:#0.0} {1}", pIzkaz.Kazalniki(5).Item(2), pIzkaz.Kazalniki(5).Item(1))
        lblQpAu_D.LabelText = String.Format("{0:#0.0} {1}", pIzkaz.Kazalniki(6).Item(2), pIzkaz.Kazalniki(6).Item(1))
        If pIzkaz.Kazalniki(5).Item(3) = "DA" Then
            lblQpAu_Check.LabelImage = imList.Images(1)
        ElseIf pIzkaz.Kazalniki(5).Item(3) = "NE" Then
            lblQpAu_Check.LabelImage = imList.Images(2)
        End If

        ' OVE
        lblOVE_P.LabelText = String.Format("{0:#0} {1}", pIzkaz.Kazalniki(7).Item(2), pIzkaz.Kazalniki(7).Item(1))
        ' This indicator has only the first value, so the second label is cleared.
        lblOVE_D.LabelText = ""

        If pIzkaz.Kazalniki(7).Item(3) = "DA" Then
            lblOVE_Check.LabelImage = imList.Images(1)
        ElseIf pIzkaz.Kazalniki(7).Item(3) = "NE" Then
            lblOVE_Check.LabelImage = imList.Images(2)
        End If

        ' CO2
        lblCO2_P.LabelText = String.Format("{0:#0} {1}", pIzkaz.Kazalniki(8).Item(2), pIzkaz.Kazalniki(8).Item(1))
        lblCO2_D.LabelText = ""

        ' Moči
        txtMocO.LabelText = pIzkaz.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitev)
        txtMocO3.LabelText = pIzkaz.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevVolumen)
        txtMocO2.LabelText = pIzkaz.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevPovrsina)

        txtMocH.LabelText = pIzkaz.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitev)
        txtMocH3.LabelText = pIzkaz.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevVolumen)
        txtMocH2.LabelText = pIzkaz.AnalizaStavbe.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevPovrsina)

    End Sub

    '--------------------------------------------
    ' Naloži User control
    Private Sub cIzkazStavbe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        skupni.NaslovnaVrstica(Me) = eNaslovTip.Projekt

        ' These styles are looked up when FormatirajSeznam runs during NapolniIzkaz below. Adding
        ' them after that call would leave rows and cells without them.
        naslovOrange = gridToplotaElektrika.Styles.Add("naslov")
        naslovOrange.ForeColor = Color.Black
        naslovOrange.Font = New Font("Tahoma", 8, FontStyle.Bold)

        naslovBlue = gridToplotaElektrika.Styles.Add("naslovBlue")
        naslovBlue.ForeColor = Color.Black
        naslovBlue.Font = New Font("Tahoma", 8, FontStyle.Bold)

        pisavaOrange = gridToplotaElektrika.Styles.Add("pisavaOrange")
        pisavaOrange.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaOrange.Font = New Font("Tahoma", 8, FontStyle.Regular)

        pisavaBlue = gridToplotaElektrika.Styles.Add("pisavaBlue")
        pisavaBlue.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaBlue.Font = New Font("Tahoma", 8, FontStyle.Regular)


        NapolniIzkaz()
    End Sub

    '--------------------------------------------
    ' Format column 
    Private Sub formatColumn(ByVal indeks As Short, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Short, _
                             Optional ByVal format As String = "", Optional ByVal poravnava As TextAlignEnum = TextAlignEnum.CenterTop)

        ' Works on curGridForFormating, so FormatirajSeznam must set that field before calling
        ' this.
        With curGridForFormating.Cols(indeks)
            ' Chr(10) splits the caption into two lines. Row 0 is made 30 pixels tall to fit them.
            .Caption = text1 & Chr(10) & text2
            .TextAlignFixed = poravnava
            .Width = dolzina
            .Format = format
        End With
    End Sub

    Private Sub FormatirajSeznam()

        curGridForFormating = Me.gridToplotaElektrika
        With curGridForFormating
            ' first row
            .Rows(0).HeightDisplay = 30
            formatColumn(0, "", "", 225, "", TextAlignEnum.LeftTop)
            .SetCellStyle(1, 0, Me.naslovOrange)
            .SetCellStyle(10, 0, Me.naslovBlue)

            ' Column i takes month i-1 from skupni.Meseci. For example, column 1 uses element 0
            ' and column 12 uses element 11.
            For i As Short = 1 To 12
                formatColumn(i, skupni.Meseci(i - 1), "kWh/m", 44, "#0")
            Next

            formatColumn(13, "Skupaj", "kWh/a", 47, "#0")
            ' end first row
            For r As Short = 1 To .Rows.Count - 1
                ' row style
                If .Item(r, 0) = "Qf - dovedena toplota za delovanje stavbe" Then
                    CType(.Rows(r), RowCol).Style = Me.pisavaOrange
                ElseIf .Item(r, 0) = "Wf - potrebna energija za delovanje stavbe" Then
                    CType(.Rows(r), RowCol).Style = Me.pisavaBlue
                ElseIf .Item(r, 0) = "Wl,aux - potrebna energija za razsvetljavo" Then
                    ' Only the twelve monthly cells are cleared, so column 13 keeps the yearly
                    ' total.
                    For c As Integer = 1 To 12
                        .Rows(r).Item(c) = DBNull.Value
                    Next
                End If

                For c As Integer = 1 To 13
                    ' Rows 1 and 10 have all thirteen value cells emptied; these are the rows
                    ' whose first cell got the naslov styles. Every other row gets the
                    ' "sNonDecimal" style, looked up by name in the grid's styles.
                    If r = 1 Then
                        .Rows(1).Item(c) = DBNull.Value
                    ElseIf r = 10 Then
                        .Rows(10).Item(c) = DBNull.Value
                    Else
                        .SetCellStyle(r, c, .Styles("sNonDecimal"))
                    End If
                Next

            Next
            .Rows(10).Item(13) = DBNull.Value

        End With

    End Sub

    Private Sub btnIzpis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzkaz.Click
        ' The form receives the already loaded pIzkaz rather than building its own.
        Dim frm As New frmPrintIzkazStavbe(pIzkaz)
        frm.Show()
    End Sub

    Private Sub btnElaborat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElaborat.Click
        Dim frm As New frmPrintElaborat()
        frm.Show()
        ' NapolniElaborat and then Zacetek are called after Show, in this order.
        frm.NapolniElaborat()
        frm.Zacetek()
    End Sub

    Private Sub btnIzkaznica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzkaznica.Click
        Dim frm As New frmPrintIzkaznica(pIzkaz)
        frm.Show()
    End Sub

End Class
