''' <summary>
''' Shows a heating system's monthly energy analysis in a grid and lets the user switch between that
''' table and a picture of the system. Load reads psistem, so the control has to be built with the
''' constructor that takes a SistemOgrevanja. Load creates the cell styles, then binds the grid to
''' the system's AnalizaSistema and formats it. FormatirajSeznam uses those styles and passes its
''' grid to formatColumn through the shared curGridForFormating field. The two label handlers flip
''' prikaziSliko, and btnNazaj puts the parent form's comOgrevanje back in place of this control.
''' </summary>
Public Class cAnalizaSistemOgrevanje
    Dim curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid
    Private s As C1.Win.C1FlexGrid.CellStyle
    Dim naslovOrange As C1.Win.C1FlexGrid.CellStyle
    Dim naslovBlue As C1.Win.C1FlexGrid.CellStyle
    Dim pisavaBlue As C1.Win.C1FlexGrid.CellStyle
    Dim pisavaOrange As C1.Win.C1FlexGrid.CellStyle
    Dim Meseci() As String = {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}
    Dim psistem As SistemOgrevanja
    ''' <summary>
    ''' True while the picture tab is active. Each click handler acts only from the opposite state,
    ''' so clicking the tab that is already active does nothing.
    ''' </summary>
    Dim prikaziSliko As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub New(ByVal sistem As SistemOgrevanja)
        ' Me.New() runs InitializeComponent first, so the designer controls exist before the
        ' system is stored.
        Me.New()
        psistem = sistem
    End Sub

#Region "Osnovne metode"
    Private Sub PrikaziAnalizoKonstrukcij()
        ' Redraw stays off while binding and formatting so the grid does not repaint for every
        ' change. FormatirajSeznam must follow the DataSource assignment because it addresses the
        ' rows and columns that the binding creates.
        gridAnaliza.Redraw = False
        gridAnaliza.DataSource = psistem.AnalizaSistema
        FormatirajSeznam()
        gridAnaliza.Redraw = True
    End Sub
#End Region

    Private Sub cAnalizaSistemOgrevanje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NaslovnaVrstica(Me) = eNaslovTip.Projekt
        ' The orange and blue pairs currently have identical settings. They are still separate
        ' style objects, so each can be changed without affecting the other.
        naslovOrange = gridAnaliza.Styles.Add("naslov")
        naslovOrange.ForeColor = Color.Black
        naslovOrange.Font = New Font("Tahoma", 8, FontStyle.Bold)
        naslovBlue = gridAnaliza.Styles.Add("naslovBlue")
        naslovBlue.ForeColor = Color.Black
        naslovBlue.Font = New Font("Tahoma", 8, FontStyle.Bold)

        pisavaOrange = gridAnaliza.Styles.Add("pisavaOrange")
        pisavaOrange.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaOrange.Font = New Font("Tahoma", 8, FontStyle.Regular)

        pisavaBlue = gridAnaliza.Styles.Add("pisavaBlue")
        pisavaBlue.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaBlue.Font = New Font("Tahoma", 8, FontStyle.Regular)

        PrikaziAnalizoKonstrukcij()
        'ce je daljinsko ogrevanje morem skriti Sliko od sistema
        If (psistem.Item("TipVnosa") = 0) Then
            lblSlika.Visible = False
        End If
    End Sub

    Private Sub formatColumn _
        (ByVal indeks As Short, _
         ByVal text1 As String, _
         ByVal text2 As String, _
         ByVal dolzina As Short, _
         Optional ByVal format As String = "", _
         Optional ByVal poravnava As C1.Win.C1FlexGrid.TextAlignEnum = C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)

        Dim c As C1.Win.C1FlexGrid.Column
        c = curGridForFormating.Cols(indeks)
        ' Chr(10) splits the caption into two header lines, which is why FormatirajSeznam raises
        ' the height of row 0 to 30.
        c.Caption = text1 & Chr(10) & text2
        c.TextAlignFixed = poravnava
        c.Width = dolzina
        c.Format = format
        c = Nothing

    End Sub

    Private Sub FormatirajSeznam()
        curGridForFormating = gridAnaliza
        With curGridForFormating
            .Rows(0).HeightDisplay = 30

            ' Column 0 holds the row labels, and cell (1,0) gets the bold heading style.
            formatColumn(0, "", "", 115, , C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)
            .SetCellStyle(1, 0, naslovOrange)

            For i As Short = 1 To 12
                ' Column i takes month name i-1, so column 1 shows skupni.Meseci(0). Columns 1 to
                ' 12 are months and column 13 is the yearly total, so the bound data needs at
                ' least 14 columns.
                formatColumn(i, skupni.Meseci(i - 1), "kWh/m", 52, "#0", C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
            Next

            formatColumn(13, "Skupaj", "kWh/a", 47, "#0", C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
            For row As Short = 1 To .Rows.Count - 1
                ' For rows whose label starts with "Delež", the month cells get the sTwoDecimal
                ' style and the yearly total cell is cleared.
                If CType(.Item(row, 0), String).StartsWith(("Delež")) Then
                    For col As Integer = 1 To 12
                        .SetCellStyle(row, col, .Styles("sTwoDecimal"))
                    Next
                    .Item(row, 13) = DBNull.Value

                End If

                ' These two labels mark section headings. Each gets a bold style, and all of its
                ' value cells in columns 1 to 13 are blanked.
                If .Item(row, 0) = ("Električna energija") Then
                    .Rows(row).Style = naslovBlue
                    For col As Integer = 1 To 13
                        .Item(row, col) = DBNull.Value
                    Next
                ElseIf .Item(row, 0) = ("Toplota") Then
                    .Rows(row).Style = naslovOrange
                    For col As Integer = 1 To 13
                        .Item(row, col) = DBNull.Value
                    Next
                ' Qf rows get the pisavaOrange style and Wf rows the pisavaBlue style. Any other
                ' label keeps the grid's default style.
                ElseIf .Item(row, 0) = ("Qf,h") OrElse .Item(row, 0) = ("Qf,w") Then
                    .Rows(row).Style = pisavaOrange
                ElseIf .Item(row, 0) = ("Wf,h") OrElse .Item(row, 0) = ("Wf,w") Then
                    .Rows(row).Style = pisavaBlue
                End If
            Next


        End With

    End Sub

    Private Sub SkrijPrikaziKoloneMesecev(ByVal prikazi As Boolean)
        For i As Short = 1 To 12
            ' Only the month columns are toggled, so the label column and the total column stay
            ' visible while the picture is shown.
            gridAnaliza.Cols(i).Visible = prikazi
        Next
    End Sub

    Private Sub lblslika_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSlika.Click
        If (prikaziSliko = False) Then
            'Doda wordu pod tabi
            lblSlika.Font = New Drawing.Font(lblSlika.Font, FontStyle.Bold)
            lblSlika.BackColor = Color.FromArgb(82, 138, 194)
            lblAnaliza.Font = New Drawing.Font(lblAnaliza.Font, FontStyle.Regular)
            lblAnaliza.BackColor = Color.White
            'Doda sliko
            If (pnlVsebina.Panel2.BackgroundImage Is Nothing) Then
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

    Private Sub lblAnaliza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAnaliza.Click
        If (prikaziSliko = True) Then
            'Doda wordu pod tabi
            lblSlika.Font = New Drawing.Font(lblSlika.Font, FontStyle.Regular)
            lblAnaliza.Font = New Drawing.Font(lblAnaliza.Font, FontStyle.Bold)
            lblSlika.BackColor = Color.White
            lblAnaliza.BackColor = Color.FromArgb(82, 138, 194)
            SkrijPrikaziKoloneMesecev(True)
            pnlVsebina.Panel2Collapsed = True
            prikaziSliko = False
        End If
    End Sub

    Private Sub btnNazaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        ' Assumes the control is hosted in an Osnovni form. It adds comOgrevanje to the body panel
        ' before removing itself.
        Dim form As Osnovni = CType(Me.ParentForm, Osnovni)
        form.pnlBody.Controls.Add(form.comOgrevanje)
        form.pnlBody.Controls.Remove(Me)
    End Sub


End Class
