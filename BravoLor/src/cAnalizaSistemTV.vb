' Shows the analysis table of the given SistemTV in a C1FlexGrid, with a label column, twelve
' monthly columns and an annual total, and styles its section rows. Two labels switch between the
' full monthly table and a compact view that hides the months and opens an image panel. The system
' must be passed through the parameterised constructor before Load runs, because Load, the image
' view and the styling all read psistem. Load creates the cell styles before binding the grid,
' because FormatirajSeznam assigns them to rows.
Imports C1.Win.C1FlexGrid
Public Class cAnalizaSistemTV
    Private psistem As SistemTV
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Chains to the parameterless constructor so the designer controls exist before psistem is
    ''' stored.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV)
        Me.new
        psistem = sistem
    End Sub
    ''' <summary>
    ''' Redraw is off while the grid binds and is formatted, so it repaints once. Formatting must
    ''' follow the DataSource assignment because the columns come from the bound table.
    ''' </summary>
    Private Sub PrikaziAnalizoKonstrukcij()
        With gridAnaliza
            .Redraw = False
            .DataSource = psistem.AnalizaSistema
            FormatirajSeznam()
            .Redraw = True
        End With
    End Sub 
    Private Sub cAnalizaSistemOgrevanje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt
        s = gridAnaliza.Styles.Add("Rdeca")
        s.ForeColor = System.Drawing.Color.Red
        naslovOrange = gridAnaliza.Styles.Add("naslov")
        naslovOrange.ForeColor = Color.Black
        naslovOrange.Font = New Drawing.Font("Tahoma", 8, FontStyle.Bold)
        naslovBlue = gridAnaliza.Styles.Add("naslovBlue")
        naslovBlue.ForeColor = Color.Black
        naslovBlue.Font = New Drawing.Font("Tahoma", 8, FontStyle.Bold)
        pisavaOrange = gridAnaliza.Styles.Add("pisavaOrange")
        pisavaOrange.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaOrange.Font = New Drawing.Font("Tahoma", 8, FontStyle.Regular)
        pisavaBlue = gridAnaliza.Styles.Add("pisavaBlue")
        pisavaBlue.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaBlue.Font = New Drawing.Font("Tahoma", 8, FontStyle.Regular)
        PrikaziAnalizoKonstrukcij()

        ' When TipVnosa is 0 the image label is hidden, so only the table view can be reached.
        If psistem.Item("TipVnosa") = 0 Then lblSlika.Visible = False
    End Sub
    ''' <summary>
    ''' Works on curGridForFormating, so that field must be set first. The caption is two lines
    ''' joined by a line feed, for example a month name above "kWh/m".
    ''' </summary>
    Private Sub formatColumn(ByVal indeks As Short, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Short, Optional ByVal format As String = "", Optional ByVal poravnava As C1.Win.C1FlexGrid.TextAlignEnum = C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
        With curGridForFormating.Cols(indeks)
            .Caption = text1 & vbLf & text2
            .TextAlignFixed = poravnava ' C1.Win.C1FlexGrid.TextAlignEnum 
            .Width = dolzina
            .Format = format
        End With
    End Sub
    Private s As CellStyle
    Private naslovOrange, naslovBlue, pisavaBlue, pisavaOrange As CellStyle, curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Column 0 holds the row labels, columns 1–12 take their captions from skupni.Meseci(j - 1),
    ''' so column 1 gets entry 0, and column 13 is the annual total.
    ''' </summary>
    Private Sub FormatirajSeznam()
        Dim i, j As Short
        curGridForFormating = gridAnaliza
        With curGridForFormating
            .Rows(0).HeightDisplay = 30
            formatColumn(0, "", "", 115, poravnava:=C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)
            .SetCellStyle(1, 0, naslovOrange)

            For j = 1 To 12
                formatColumn(j, skupni.Meseci(j - 1), "kWh/m", 52, "#0")
            Next
            formatColumn(13, "Skupaj", "kWh/a", 47, "#0")
            ' Row 0 is the header, so the scan starts at 1. Heading rows are matched by the exact
            ' text in column 0, and their value cells are set to DBNull so they show only as
            ' titles.
            For j = 1 To .Rows.Count - 1
                If .Item(j, 0) = "Električna energija" Then
                    .Rows(j).Style = naslovBlue
                    For i = 1 To 13
                        .Item(j, i) = DBNull.Value
                    Next
                ElseIf .Item(j, 0) = "Toplota" Then
                    .Rows(j).Style = naslovOrange
                    For i = 1 To 13
                        .Item(j, i) = DBNull.Value
                    Next
                ElseIf .Item(j, 0) = "Qf,w" Then
                    .Rows(j).Style = pisavaOrange
                ElseIf .Item(j, 0) = "Wf,w" Then
                    .Rows(j).Style = pisavaBlue
                End If
            Next


        End With
    End Sub

    ''' <summary>
    ''' Changes only the month columns. The label column and the total column stay visible.
    ''' </summary>
    Private Sub SkrijPrikaziKoloneMesecev(ByVal prikazi As Boolean)
        For i As Short = 1 To 12
            gridAnaliza.Cols(i).Visible = prikazi
        Next
    End Sub
    Private prikaziSliko As Boolean = False
    ''' <summary>
    ''' Acts only while the image view is shown, so clicking again in table view does nothing.
    ''' </summary>
    Private Sub lblAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAnaliza.Click
        If prikaziSliko Then
            lblSlika.Font = New Font(lblSlika.Font, FontStyle.Regular)
            lblAnaliza.Font = New Font(lblAnaliza.Font, FontStyle.Bold)
            lblSlika.BackColor = Color.White
            lblAnaliza.BackColor = Color.FromArgb(82, 138, 194)
            SkrijPrikaziKoloneMesecev(True)
            pnlVsebina.Panel2Collapsed = True
            prikaziSliko = False
        End If
    End Sub

    Private Sub lblSlika_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSlika.Click
        If prikaziSliko = False Then
            lblSlika.Font = New Font(lblSlika.Font, FontStyle.Bold)
            lblSlika.BackColor = Color.FromArgb(82, 138, 194)
            lblAnaliza.Font = New Font(lblAnaliza.Font, FontStyle.Regular)
            lblAnaliza.BackColor = Color.White

            ' The image is loaded only on the first switch. If loading fails, the exception is
            ' swallowed and the view still switches with an empty panel.
            If pnlVsebina.Panel2.BackgroundImage Is Nothing Then
                Try
                    pnlVsebina.Panel2.BackgroundImage = Image.FromFile(psistem.PridobiPotSlikeAnaliza)
                    pnlVsebina.Panel2.BackgroundImageLayout = ImageLayout.Zoom
                Catch ex As Exception

                End Try

            End If
            SkrijPrikaziKoloneMesecev(False)
            pnlVsebina.Panel2Collapsed = False
            prikaziSliko = True
        End If

    End Sub

    ''' <summary>
    ''' The parent form must be Osnovni, otherwise the CType throws. comToplaVoda is added to
    ''' pnlBody before this control is removed.
    ''' </summary>
    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        Dim osnMask As Osnovni = CType(Me.ParentForm, Osnovni)
        osnMask.pnlBody.Controls.Add(osnMask.comToplaVoda)
        osnMask.pnlBody.Controls.Remove(Me)
    End Sub
End Class
