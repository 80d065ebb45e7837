' Shows the monthly cooling-system analysis table for the SistemHlajenja passed to the
' constructor, and can switch to a picture view. On Load it adds the named cell styles and then
' calls PrikaziAnalizo, which binds psistem.AnalizaSistema to gridAnaliza and lets
' FormatirajSeznam style columns and rows according to the label in column 0. lblAnaliza and
' lblSlika act as two tabs. The picture tab hides the month columns and opens the second split
' panel, and the analysis tab reverses this, with prikaziSliko recording which view is active. The
' back button puts the parent form's comHlajenje back into pnlBody and removes this control.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports BravoLor.skupni

Public Class cAnalizaSistemHlajenja
    Inherits System.Windows.Forms.UserControl

    ' TipVnosa 0: no system type chosen, values are entered by hand.
    Private Enum eTipVnosa
        ''' <summary>
        ''' When psistem("TipVnosa") equals this value, Load hides the picture tab.
        ''' </summary>
        ManualColdar = 0
    End Enum
    ''' <summary>
    ''' The grid that formatColumn works on; FormatirajSeznam sets it before making any formatColumn
    ''' call.
    ''' </summary>
    Private curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid
    Private s, naslovOrange, naslovBlue, pisavaBlue, pisavaOrange As C1.Win.C1FlexGrid.CellStyle
    Private Meseci() As String = {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}
  
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private psistem As SistemHlajenja
    ''' <summary>
    ''' Load reads psistem, so this constructor must be used; the parameterless one leaves psistem
    ''' as Nothing.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemHlajenja) 'Ta ustvari sistem hlajenja
        Me.New()
        psistem = sistem
    End Sub


    Private Sub PrikaziAnalizo()
        ' Redraw is off while rebinding and formatting, so the grid repaints once at the end.
        gridAnaliza.Redraw = False
        'naredimo refresh podatke
        gridAnaliza.DataSource = psistem.AnalizaSistema
        FormatirajSeznam()
        gridAnaliza.Redraw = True
    End Sub

    Private Sub cAnalizaSistemHlajenja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt
        ' FormatirajSeznam looks this style up by name for share rows; for example, 1234.5
        ' displays as 1,234.50.
        s = gridAnaliza.Styles.Add("sTwoDecimal")
        s.Format = "#,##0.00"
        s.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter


        naslovOrange = gridAnaliza.Styles.Add("naslovOrange")
        naslovOrange.ForeColor = Color.Black
        naslovOrange.Font = New Font("Tahoma", 8, FontStyle.Bold)

        naslovBlue = gridAnaliza.Styles.Add("naslovBlue")
        naslovBlue.ForeColor = Color.Black
        naslovBlue.Font = New Font("Tahoma", 8, FontStyle.Bold)

        ' The orange and blue styles have the same colour and font and differ only by name.
        pisavaOrange = gridAnaliza.Styles.Add("pisavaOrange")
        pisavaOrange.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaOrange.Font = New Font("Tahoma", 8, FontStyle.Regular)



        pisavaBlue = gridAnaliza.Styles.Add("pisavaBlue")
        pisavaBlue.ForeColor = Color.FromArgb(82, 138, 194)
        pisavaBlue.Font = New Font("Tahoma", 8, FontStyle.Regular)
    
        PrikaziAnalizo()

        If psistem("TipVnosa") = eTipVnosa.ManualColdar Then
            Me.lblSlika.Visible = False
        End If
    End Sub

   
    ''' <summary>
    ''' The caption is two lines joined by a line feed, which is why FormatirajSeznam raises header
    ''' row 0 to a height of 30.
    ''' </summary>
    Private Sub formatColumn(ByVal indeks As Short, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Short, Optional ByVal format As String = "", Optional ByVal poravnava As C1.Win.C1FlexGrid.TextAlignEnum = C1.Win.C1FlexGrid.TextAlignEnum.CenterTop)
        Dim c As C1.Win.C1FlexGrid.Column
        c = curGridForFormating.Cols(indeks)
        c.Caption = text1 & vbLf & text2
        c.TextAlignFixed = poravnava
        c.Width = dolzina
        c.Format = format
        c = Nothing
    End Sub

    Private Sub FormatirajSeznam()
        curGridForFormating = Me.gridAnaliza
        With curGridForFormating
            .Rows(0).HeightDisplay = 30 'visja vrstica
            'formatiramo vse stolpce
            formatColumn(0, "", "", 125, "", C1.Win.C1FlexGrid.TextAlignEnum.LeftTop)
            .SetCellStyle(0, 0, naslovOrange)


            ' Month names are zero-based, so column 1 takes Meseci(0) and column 12 takes
            ' Meseci(11).
            For zaporedje As Short = 1 To 12
                formatColumn(zaporedje, skupni.Meseci(zaporedje - 1), "kWh/m", 52, "#0")
            Next

            ' Column 13 holds the annual total.
            formatColumn(13, "Skupaj", "kWh/a", 47, "#0")


            Dim i As Short
            ' Row 0 is the header, so data rows start at 1; each row's label in column 0 selects
            ' its styling.
            For i = 1 To .Rows.Count - 1
                ' Share rows show two decimals in the month cells, and their annual cell is
                ' cleared.
                If CStr(.Item(i, 0)).StartsWith("Delež") Then
                    For j As Integer = 1 To 12
                        .SetCellStyle(i, j, .Styles.Item("sTwoDecimal"))
                    Next
                    .Item(i, 13) = DBNull.Value
                ElseIf .Item(i, 0) = "Qf,c" Then
                    .Rows(i).Style = pisavaOrange
                ElseIf .Item(i, 0) = "Wc,aux" Then
                    .Rows(i).Style = pisavaBlue
                ' Section heading rows keep only their label; all 13 value cells are cleared.
                ElseIf .Item(i, 0) = "Toplota" Then
                    .Rows(i).Style = naslovOrange
                    For k As Integer = 1 To 13
                        .Item(i, k) = DBNull.Value
                    Next
                ElseIf .Item(i, 0) = "Električna energija" Then
                    .Rows(i).Style = naslovBlue
                    For k As Integer = 1 To 13
                        .Item(i, k) = DBNull.Value
                    Next
                End If
            Next i

            ' Rows 11 and 12 are fixed positions in AnalizaSistema. They show when
            ' idHladilniSistem is 2 or more and hide when it is 1 or less.
            If psistem("idHladilniSistem") > 1 Then
                .Rows(11).Visible = True
                .Rows(12).Visible = True
            Else
                .Rows(11).Visible = False
                .Rows(12).Visible = False
            End If

        End With
    End Sub


    ''' <summary>
    ''' Performs the same steps as btnNazaj_Click: comHlajenje is added back to pnlBody and this
    ''' control is removed.
    ''' </summary>
    Private Sub lblSpisek_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        'zapremo trenutni tab in se vrnemo na prejšni registrski listek
        With CType(Me.ParentForm, Osnovni)
            .pnlBody.Controls.Add(.comHlajenje)
            .pnlBody.Controls.Remove(Me)
        End With
    End Sub


    ''' <summary>
    ''' Only columns 1 to 12 change, so the label column and annual totals stay visible in both
    ''' views.
    ''' </summary>
    Private Sub SkrijPrikaziKoloneMesecev(ByVal prikazi As Boolean)

        For i As Int16 = 1 To 12
            Me.gridAnaliza.Cols(i).Visible = prikazi
        Next

    End Sub

    ''' <summary>
    ''' Starts False, so the analysis view is active; each click handler acts only when switching,
    ''' and a repeated click does nothing.
    ''' </summary>
    Dim prikaziSliko As Boolean = False

    Private Sub lblAnaliza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAnaliza.Click
        If prikaziSliko Then 'if the picture is currently shown

            Me.lblSlika.Font = New Font(Me.lblSlika.Font, FontStyle.Regular)
            Me.lblAnaliza.Font = New Font(Me.lblAnaliza.Font, FontStyle.Bold)

            Me.lblSlika.BackColor = Color.White
            Me.lblAnaliza.BackColor = Color.FromArgb(82, 138, 194)

            SkrijPrikaziKoloneMesecev(True)

            Me.pnlVsebina.Panel2Collapsed = True


            prikaziSliko = False
        End If
    End Sub

    Private Sub lblSlika_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSlika.Click
        If prikaziSliko = False Then
            'regular font for analiza
            'bold Font for slika
            'change color for analiza
            'change color for slika
            'show splitpanel2
            'hide columns with months

            Me.lblSlika.Font = New Font(Me.lblSlika.Font, FontStyle.Bold)
            Me.lblSlika.BackColor = Color.FromArgb(82, 138, 194)

            Me.lblAnaliza.Font = New Font(Me.lblAnaliza.Font, FontStyle.Regular)
            Me.lblAnaliza.BackColor = Color.White


            ' The image is loaded on the first switch only. Any exception from the path lookup or
            ' the file load is swallowed, and the background stays Nothing, so the load is tried
            ' again on the next switch.
            If Me.pnlVsebina.Panel2.BackgroundImage Is Nothing Then
                Try
                    Me.pnlVsebina.Panel2.BackgroundImage = Image.FromFile(psistem.PridobiPotSlikeAnaliza())
                    Me.pnlVsebina.Panel2.BackgroundImageLayout = ImageLayout.Zoom
                Catch ex As Exception

                End Try
            End If

            ' Month columns are hidden so the collapsed grid and the picture panel share the
            ' space.
            SkrijPrikaziKoloneMesecev(False)


            Me.pnlVsebina.Panel2Collapsed = False
            prikaziSliko = True
        End If
    End Sub

    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        'zapremo trenutni tab in se vrnemo na prejšni registrski listek
        With CType(Me.ParentForm, Osnovni)
            .pnlBody.Controls.Add(.comHlajenje)
            .pnlBody.Controls.Remove(Me)
        End With

    End Sub
End Class
