''' <summary>
''' Shows a system's monthly energy analysis in a grid. The constructor that takes a SistemOve
''' stores it. On Load the control creates two cell styles, binds AnalizaSistema to gridAnaliza and
''' formats the columns: a name column, twelve monthly kWh/m columns and a kWh/a total. The back
''' button returns the parent form's body panel to comOVE.
''' </summary>
Public Class cAnalizaSistemOVE
    Private curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid
    Private s, naslov As C1.Win.C1FlexGrid.CellStyle
    Private pSistem As SistemOve
    Private Meseci() As String = {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal sistem As SistemOve)
        Me.New
        pSistem = sistem
    End Sub

    Private Sub PrikaziAnalizo()
        ' Redraw stays off while binding and formatting, so the grid paints once at the end.
        gridAnaliza.Redraw = False
        gridAnaliza.DataSource = pSistem.AnalizaSistema
        FormatirajSeznam()
        ' The legend is visible only when the system's OddajaVOmrezje item is True.
        If pSistem.Item("OddajaVOmrezje") = True Then
            lblLegenda.Visible = True
        Else
            lblLegenda.Visible = False
        End If
        gridAnaliza.Redraw = True
    End Sub
   

    Private Sub cAnalizaSistemOgrevanje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt
        ' The styles must exist before PrikaziAnalizo runs, because FormatirajSeznam applies
        ' naslov to cell (0, 0).
        s = gridAnaliza.Styles.Add("Rdeca")
        s.ForeColor = Color.Red
        naslov = gridAnaliza.Styles.Add("naslov")
        naslov.ForeColor = Color.Black
        naslov.Font = New Font("Tahoma", 8.0, FontStyle.Bold)
        PrikaziAnalizo()
    End Sub
    Private Sub formatColumn(ByVal indeks As Short, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Short, Optional ByVal format As String = "", Optional ByVal poravnava As C1.Win.C1FlexGrid.TextAlignEnum = C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
        With curGridForFormating.Cols(indeks)
            ' The caption joins both texts with a line feed to give a two-line heading, and row 0
            ' is set to height 30 to fit it.
            .Caption = text1 & vbLf & text2
            .TextAlignFixed = poravnava
            .Width = dolzina
            .Format = format
        End With
    End Sub

    Private Sub FormatirajSeznam()
        With gridAnaliza
            curGridForFormating = gridAnaliza
            .Rows(0).HeightDisplay = 30
            formatColumn(0, "Naziv", "", 125, , C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)
            gridAnaliza.SetCellStyle(0, 0, naslov)
            ' Column i takes month Meseci(i - 1), so column 1 is "Jan" and column 12 is "Dec".
            For i As Short = 1 To 12
                formatColumn(i, Meseci(i - 1), "kWh/m", 52, "#0", C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
            Next
            formatColumn(13, "Skupaj", "kWh/a", 47, "#0", C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
            ' Row 1 of columns 1–13 uses "sNonDecimal", which is read from the grid's styles
            ' rather than created here.
            For i As Short = 1 To 13
                curGridForFormating.SetCellStyle(1, i, gridAnaliza.Styles("sNonDecimal"))
            Next
        End With
    End Sub

    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        Dim fOs As Osnovni = Me.ParentForm
        fOs.pnlBody.Controls.Add(fOs.comOVE)
        fOs.pnlBody.Controls.Remove(Me)
    End Sub
End Class
