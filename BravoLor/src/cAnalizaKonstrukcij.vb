Imports System.Linq
Imports C1.Win.C1FlexGrid

''' <summary>
''' Hosts the structural analysis view for one zone. It fills the envelope grid from an
''' AnalizaKonstOvoj instance and keeps internal-structure and thermal-bridge results for the
''' printing forms.
''' </summary>
Public Class cAnalizaKonstrukcij
    ''' <summary>
    ''' The grid that formatColumn works on. It must be assigned before formatColumn is called,
    ''' because that method reads its columns through this field.
    ''' </summary>
    Private curGridForFormating As C1FlexGrid

    Public tKonstOvoj As AnalizaKonstOvoj
    Public tKonstNotranje As AnalizaKonstNotranje
    Private tToplotniMostovi As ToplotniMostovi
    ''' <summary>
    ''' Bold Tahoma style, added to the grid's styles in the Load handler. It is applied to column 0
    ''' of rows whose column 1 holds DBNull.
    ''' </summary>
    Private s As CellStyle
    Private sn As CellStyle

    ''' <summary>
    ''' Built on first formatting only. It maps the image index as a string ("0", "1", …) to the
    ''' image from imList, so a cell value of "1" in a mapped column shows the second image.
    ''' </summary>
    Private imgStatus As Hashtable


    'analiza cone
    Private pCona As String

    Public Property Cona() As String
        Get
            Return pCona
        End Get
        Set(ByVal Value As String)
            ' The value is stored first, but Cona_ValueChanged reads skupni.izbranaCona, not
            ' pCona, so the display follows the globally selected zone.
            pCona = Value
            Cona_ValueChanged()
        End Set
    End Property

    Public Sub NapolniAnalizo()
        LoadIzbranaCona()
    End Sub
    ''' <summary>
    ''' Does nothing when no zone is selected. Otherwise the analysis is rebuilt even if the zone
    ''' name has not changed, so edits within the same zone still refresh.
    ''' </summary>
    Public Sub LoadIzbranaCona()
        If Not skupni.izbranaCona Is Nothing Then
            If Not pCona = skupni.izbranaCona("Cona") Then
                pCona = skupni.izbranaCona("Cona")
            End If
            Cona_ValueChanged()
        End If
    End Sub

    Private Sub Cona_ValueChanged()
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.ConaPick
        ' A SifraN of "000" or an empty string hides the content panel and skips the analysis
        ' entirely.
        If skupni.izbranaCona("SifraN") = "000" Or skupni.izbranaCona("SifraN") = "" Then
            Me.pnlVsebina.Visible = False
            lblZunanjiOvoj.LabelText = "Neogrevana cona nima analize konstrukcij"
        Else
            lblZunanjiOvoj.LabelText = "Analiza konstrukcij"
            Me.pnlVsebina.Visible = True
            PrikaziAnalizoKonstrukcij()
        End If

    End Sub

    ''' <summary>
    ''' Each of the three analysis objects is created once and then reused, with Projekt and Cona
    ''' reassigned before Pridobi loads the data. Only the envelope result is bound to a grid here;
    ''' the other two are passed on when printing.
    ''' </summary>
    Private Sub PrikaziAnalizoKonstrukcij()
        'priprava
        If tKonstOvoj Is Nothing Then tKonstOvoj = New AnalizaKonstOvoj(skupni.izbraniProjekt, skupni.izbranaCona) Else : tKonstOvoj.Projekt = skupni.izbraniProjekt : tKonstOvoj.Cona = skupni.izbranaCona
        tKonstOvoj.Pridobi()

        ' Redraw stays off while binding and formatting, so the grid is painted once with its
        ' final column layout.
        gridKonstOvoj.Redraw = False
        gridKonstOvoj.DataSource = tKonstOvoj
        FormatirajSeznamKonstrukcijeNaOvoju()
        gridKonstOvoj.Redraw = True

        'priprava
        If tKonstNotranje Is Nothing Then tKonstNotranje = New AnalizaKonstNotranje(skupni.izbraniProjekt, skupni.izbranaCona) Else : tKonstNotranje.Projekt = skupni.izbraniProjekt : tKonstNotranje.Cona = skupni.izbranaCona
        tKonstNotranje.Pridobi()

        'priprava
        If tToplotniMostovi Is Nothing Then tToplotniMostovi = New ToplotniMostovi(skupni.izbraniProjekt, skupni.izbranaCona) Else : tToplotniMostovi.Projekt = skupni.izbraniProjekt : tToplotniMostovi.Cona = skupni.izbranaCona
        tToplotniMostovi.Pridobi()

    End Sub

    ''' <summary>
    ''' The bold style must exist before LoadIzbranaCona runs, because the formatting step applies
    ''' s.
    ''' </summary>
    Private Sub cZunanjiOvoj_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        s = gridKonstOvoj.Styles.Add("Bold")
        s.Font = New Font("Tahoma", 8, FontStyle.Bold)


        LoadIzbranaCona()
    End Sub

    ''' <summary>
    ''' The caption joins its two parts with a line feed. For example, "A" and "(m²)" show as two
    ''' lines in the 30-pixel-high header row.
    ''' </summary>
    Private Sub formatColumn(ByVal indeks As Int16, ByVal text1 As String, ByVal text2 As String, ByVal dolzina As Int16, _
    Optional ByVal format As String = "", Optional ByVal poravnava As TextAlignEnum = TextAlignEnum.CenterTop)
        Dim c As Column
        c = curGridForFormating.Cols(indeks)
        c.Caption = text1 & vbLf & text2
        c.TextAlignFixed = poravnava
        c.Width = dolzina
        c.Format = format
        c = Nothing
    End Sub

    Private Sub FormatirajSeznamKonstrukcijeNaOvoju()
        Dim b As Int16
        If imgStatus Is Nothing Then
            imgStatus = New Hashtable()

            For b = 0 To Me.imList.Images.Count - 1
                imgStatus.Add(CStr(b), imList.Images.Item(b))
            Next

        End If

        With Me.gridKonstOvoj
            curGridForFormating = gridKonstOvoj
            .Rows(0).HeightDisplay = 30

            formatColumn(0, "Naziv", "", 200, , TextAlignEnum.LeftTop)
            formatColumn(1, "Tip", "", 240, , TextAlignEnum.LeftTop)
            formatColumn(2, "Smer", "", 35, , TextAlignEnum.CenterCenter)
            .Cols(2).TextAlign = TextAlignEnum.CenterCenter
            formatColumn(3, "A", "(m²)", 60, "#0.0", TextAlignEnum.CenterTop)
            .Cols(4).Visible = False
            formatColumn(5, "U", "(W/m²K)", 60, "#0.000", TextAlignEnum.CenterTop)
            .Cols(6).Visible = False
            .Cols(7).Visible = False
            .Cols(8).Visible = False
            .Cols(9).Visible = False
            formatColumn(10, "Ht,Ls,Hu", "(W/K)", 60, "#0.0#", TextAlignEnum.CenterTop)
            formatColumn(11, "g.Fs.Fc", "", 60, "#0.00", TextAlignEnum.CenterTop)
            .Cols(12).Visible = False

            formatColumn(13, "U", "", 40, "", TextAlignEnum.CenterCenter)
            .Cols(13).ImageMap = imgStatus
            .Cols(13).ImageAlign = ImageAlignEnum.CenterCenter
            .Cols(13).ImageAndText = False

            formatColumn(14, "Difuzja/", "Senčenje", 40, "", TextAlignEnum.CenterCenter)
            .Cols(14).ImageMap = imgStatus
            .Cols(14).ImageAlign = ImageAlignEnum.CenterCenter
            .Cols(14).ImageAndText = False

            Dim cc As Int16

            ' Starts at row 1 to skip the fixed header row 0.
            For cc = 1 To gridKonstOvoj.Rows.Count - 1
                If IsDBNull(gridKonstOvoj.Item(cc, 1)) Then
                    .SetCellStyle(cc, 0, s)
                End If
            Next

            ' When povecanjeTM is above zero, grid row povecanjeTM + 1 is used; for example, 5
            ' gives row 6, offset by the header row. Merging is enabled on that row, and the text
            ' from column 0 is written across columns 0–1.
            If tKonstOvoj.povecanjeTM > 0 Then
                Dim prvaVrstica As String = CType(.Item(tKonstOvoj.povecanjeTM + 1, 0), String)
                .Rows(tKonstOvoj.povecanjeTM + 1).AllowMerging = True

                Dim rng As CellRange = .GetCellRange(tKonstOvoj.povecanjeTM + 1, 0, tKonstOvoj.povecanjeTM + 1, 1)
                rng.StyleDisplay.TextAlign = TextAlignEnum.LeftCenter
                rng.Data = prvaVrstica

            End If
        End With
    End Sub

    Private Sub btnTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTiskaj.Click
        Dim newFormTiskanje As New frmPrintKonst()

        newFormTiskanje.parentC = Me

        newFormTiskanje.Show()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Show is called before the analysis objects are assigned. DodajAnalizo runs only after
        ' all three are set.
        Dim newFormTiskanje As New frmPrintAnalizaKonst
        newFormTiskanje.parentC = Me
        newFormTiskanje.Show()
        newFormTiskanje.KonstOvoj = tKonstOvoj
        newFormTiskanje.KonstNotranje = tKonstNotranje
        newFormTiskanje.ToplotniMostovi = tToplotniMostovi
        newFormTiskanje.DodajAnalizo()
    End Sub

    Private Sub gridKonstOvoj_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridKonstOvoj.BeforeRowColChange
        ' Every row or column change is cancelled, so the selection in the grid never moves.
        e.Cancel = True
    End Sub

End Class
