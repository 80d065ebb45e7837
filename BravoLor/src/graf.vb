''' <summary>
''' A user control that draws a layered wall chart into an off-screen bitmap and shows it in
''' pictureMain, with a tooltip naming the layer under the mouse. DrawGraph stores the month and
''' rebuilds the sheet through initializeGraphSheet when needed. That method recreates the bitmap
''' and drawing objects, then draws either temperature (grafType 0) or vapour pressure (grafType 1)
''' through RisiGraf. RisiGraf also fills pTT with layer edge positions, which the mouse-move
''' handler reads to find the layer under the cursor. Paint shows the bitmap, or a placeholder label
''' when none exists yet.
''' </summary>
Public Class graf
    Private oG As Graphics
    Private oGraph As Bitmap
    ''' <summary>
    ''' Maps the pixel x of each layer's left edge, and of the outer side, to its row index.
    ''' SortedList keeps the keys ascending, which the mouse-move scan relies on.
    ''' </summary>
    Private pTT As SortedList

    Private oPen As Pen
    Private oFont As Font
    Private oSolidBrush As SolidBrush
    Private bInitializedSheet As Boolean
    Private MarginIn As Integer = 10
    Public showBorder As Boolean = False
    'pozicije risanja
    Public MarginXLeft As Integer = 30
    Public MarginYBottom As Integer = 30
    Public MarginXY As Integer = 10
    Public MarginXInside As Integer = 20

    Public Property isInit() As Boolean
        Get
            isInit = bInitializedSheet
        End Get
        Set(ByVal Value As Boolean)
            bInitializedSheet = Value
        End Set
    End Property
    ''' <summary>
    ''' Sum of d (or r) over the layer rows; the divisor that turns a layer's d or r into a pixel
    ''' width.
    ''' </summary>
    Private dolzinaSloja As Double
    Private pravaDolzinaSloja As Double

    ''' <summary>
    ''' Paint only swaps the finished bitmap into pictureMain; the drawing itself happens in
    ''' initializeGraphSheet.
    ''' </summary>
    Private Sub graf_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If (Not IsNothing(oGraph)) Then
            lblDesc.Visible = False
            pictureMain.Image = oGraph
            pictureMain.Visible = True
        Else
            lblDesc.Left = 0
            lblDesc.Top = 0
            lblDesc.Width = Me.Width
            lblDesc.Height = Me.Height
            lblDesc.Text = "Kontrola za graf - " + vbNewLine + vbNewLine + "Ni določena (ali) Ni grafa za prikaz"
            lblDesc.TextAlign = ContentAlignment.MiddleCenter
            lblDesc.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns False if any step throws; bInitializedSheet then keeps its previous value. The
    ''' bitmap takes the control's size at call time, so a later resize shows up only after a
    ''' rebuild.
    ''' </summary>
    Private Function initializeGraphSheet() As Boolean
        Try
            ' A fresh list is needed on each rebuild because SortedList.Add throws on a key that
            ' already exists.
            pTT = New SortedList

            If (Not IsNothing(oG)) Then oG.Dispose()
            If (Not IsNothing(oGraph)) Then
                ' The picture box is detached first so it never paints a bitmap that has been
                ' disposed.
                pictureMain.Image = Nothing
                oGraph.Dispose()
                oGraph = Nothing
            End If
            If (Not IsNothing(oPen)) Then oPen.Dispose()
            If (Not IsNothing(oFont)) Then oFont.Dispose()
            If (Not IsNothing(oSolidBrush)) Then oSolidBrush.Dispose()
            oGraph = New Bitmap(Me.Width, Me.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            oG = Graphics.FromImage(oGraph)

            oG.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit

            oPen = New Pen(Color.Black)
            oFont = New Font("Tahoma", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
            oSolidBrush = New SolidBrush(Color.Black)

            pictureMain.Left = 0
            pictureMain.Top = 0
            pictureMain.Width = Me.Width
            pictureMain.Height = Me.Height
            If (showBorder) Then
                pictureMain.BorderStyle = BorderStyle.FixedSingle
            End If

            ' Any other grafType leaves a blank sheet and an empty pTT.
            If (grafType = 0) Then
                DrawScale()
            ElseIf (grafType = 1) Then
                DrawScaleKond()
            End If

            oG.Flush()
            ' Invalidate raises Paint, which hands the new bitmap to pictureMain.
            Me.Invalidate()
        Catch ex As Exception
            Return False

        End Try
        bInitializedSheet = True
        Return True
    End Function

    Public grafType As Byte = 0


    ''' <summary>
    ''' The sheet is redrawn only when uninitialized or when the month differs from the last call.
    ''' Example: DrawGraph(3) twice sets sMesec to "03"; the second call only invalidates. To redraw
    ''' after changing podatki or grafType for the same month, set isInit to False first.
    ''' </summary>
    Public Function DrawGraph(ByVal mesec As Integer) As Boolean

        Dim posodobljeno As Boolean = (pMesec <> mesec)
        pMesec = mesec
        sMesec = String.Format("{0:00}", mesec)

        Try
            If (bInitializedSheet = False Or posodobljeno = True) Then
                If (Not initializeGraphSheet()) Then Return False
            End If

            Me.Invalidate()

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public podatki As SlojiAnaliza
    Public barveSlojev As SkupineMat

    ''' <summary>
    ''' Only rows 2 to Count-2 are layers; rows 0, 1 and the last row are the boundary points. With
    ''' 5 rows, only rows 2 and 3 are summed.
    ''' </summary>
    Private Sub IzracunajDolzinoSloja(ByVal celotnadolzina As Integer)

        Dim idx As Int16

        dolzinaSloja = 0

        If (grafType = 0) Then
            For idx = 2 To podatki.Rows.Count - 2
                dolzinaSloja = dolzinaSloja + podatki.Rows(idx)("d")
            Next
        Else
            Dim tmpDolzina As Double = 0
            For idx = 2 To podatki.Rows.Count - 2
                tmpDolzina = tmpDolzina + podatki.Rows(idx)("r")
            Next
            dolzinaSloja = tmpDolzina
            pravaDolzinaSloja = tmpDolzina
        End If

    End Sub

    'vrne dolzino posameznega sloja teoreticno
    Private Function IzracunajDolzinoZaDebelino(ByVal celotnadolzina As Integer, ByVal debelina As Double) As Integer

        ' Example: width 520, d 10, total 40 gives 130 px. With a zero total, the division gives
        ' infinity or NaN and the Integer conversion throws, which initializeGraphSheet catches.
        Dim dTemp As Integer = celotnadolzina * debelina / dolzinaSloja
        ' The minimum of 1 px keeps xs strictly increasing, so every pTT key is distinct.
        If (dTemp < 1) Then dTemp = 1

        Return dTemp
    End Function

    Private Function IzracunajPozijoY(ByVal celotniY As Integer, ByVal temperatura As Double) As Integer
        ' Example: height 400 and 5 °C gives 400 * 25 / 50 = 200 px above the axis.
        Dim dTemp As Integer = celotniY * (temperatura + 20) / 50
        'Max vrednost posameznega sloja je temp = 30 C
        'Min vrednost reference osi y na grafu je temp = -20 C

        Return dTemp
    End Function

    Private Function IzracunajPozicijoYPa(ByVal celotniY As Integer, ByVal tlak As Double) As Integer
        ' The scale runs from 0 to 4000 Pa; with height 400, 2000 Pa lands 200 px up.
        Return celotniY * tlak / 4000

    End Function

    ' Temperature through the construction for month sMesec.
    Private Sub DrawScale()
        RisiGraf(New String() {"T"}, New Color() {Color.Red}, -20, 30, 10, "T [°C]")
    End Sub

    ' Saturation (Pnas) and partial (Pdej) vapour pressure over the layers' r for month sMesec, in
    ' the colours of cAnalizaKonstrukcije's legend (saturation dark blue, partial red).
    Private Sub DrawScaleKond()
        RisiGraf(New String() {"Pnas", "Pdej"}, New Color() {Color.DarkBlue, Color.Red}, 0, 4000, 1000, "p [Pa]")
    End Sub

    ' Layers (rows 2 to Count-2) side by side, as wide as d (or r), with the inner and outer side
    ' MarginXInside wide each; pTT gets the left edge of every layer and of the outer side. Each
    ' column is drawn as a line through its row values: row 0 at the left edge, row 1 at the inner
    ' surface, a layer's row at its outer face and the last row at the right edge.
    Private Sub RisiGraf(ByVal stolpci() As String, ByVal barve() As Color, ByVal min As Integer, ByVal max As Integer, ByVal korak As Integer, ByVal enota As String)
        Dim n As Integer = podatki.Rows.Count
        Dim y0 As Integer = Me.Height - MarginYBottom
        Dim visina As Integer = y0 - MarginXY
        ' Example: Width 600 gives 600 - 10 - 30 - 40 = 520 px shared among the layers.
        Dim sirina As Integer = Me.Width - MarginXY - MarginXLeft - 2 * MarginXInside
        Dim xs(n - 1) As Integer
        Dim i, k As Integer

        IzracunajDolzinoSloja(sirina)
        xs(0) = MarginXLeft
        xs(1) = MarginXLeft + MarginXInside
        For i = 2 To n - 2
            ' Each layer's key is the x of its left edge, and its value is its row index.
            pTT.Add(xs(i - 1), i)
            xs(i) = xs(i - 1) + IzracunajDolzinoZaDebelino(sirina, podatki.Rows(i)(If(grafType = 0, "d", "r")))
            oG.FillRectangle(If(i Mod 2 = 0, Brushes.Gainsboro, Brushes.WhiteSmoke), xs(i - 1), MarginXY, xs(i) - xs(i - 1), visina)
            oG.DrawRectangle(Pens.Gray, xs(i - 1), MarginXY, xs(i) - xs(i - 1), visina)
        Next
        ' The last key marks where the outer side strip starts.
        pTT.Add(xs(n - 2), n - 1)
        xs(n - 1) = xs(n - 2) + MarginXInside

        oG.DrawLine(oPen, MarginXLeft, MarginXY, MarginXLeft, y0)
        oG.DrawLine(oPen, MarginXLeft, y0, xs(n - 1), y0)
        ' Ticks are placed at min, min+korak, and so on up to max. Each label sits 7 px higher
        ' than its tick so it lines up roughly centred on it.
        For i = min To max Step korak
            Dim y As Integer = y0 - PozicijaY(visina, i)
            oG.DrawLine(oPen, MarginXLeft - 3, y, MarginXLeft, y)
            oG.DrawString(CStr(i), oFont, oSolidBrush, 0, y - 7)
        Next
        oG.DrawString(enota, oFont, oSolidBrush, MarginXLeft, y0 + 8)

        For k = 0 To stolpci.Length - 1
            Dim pero As New Pen(barve(k), 2)
            ' Legend entries sit 50 px apart, starting 60 px right of the axis.
            oG.DrawString(stolpci(k), oFont, New SolidBrush(barve(k)), MarginXLeft + 60 + 50 * k, y0 + 8)
            For i = 1 To n - 1
                ' The column name is the series name plus the two-digit month. For example, "T"
                ' with month 3 reads column "T03".
                oG.DrawLine(pero, xs(i - 1), y0 - PozicijaY(visina, podatki.Rows(i - 1)(stolpci(k) & sMesec)), xs(i), y0 - PozicijaY(visina, podatki.Rows(i)(stolpci(k) & sMesec)))
            Next
        Next
    End Sub

    Private Function PozicijaY(ByVal celotniY As Integer, ByVal vrednost As Double) As Integer
        If grafType = 0 Then Return IzracunajPozijoY(celotniY, vrednost)
        Return IzracunajPozicijoYPa(celotniY, vrednost)
    End Function

    Private Sub pictureMain_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureMain.MouseMove
        ' Outside the plot area the tooltip is cleared and no layer lookup is done.
        If (e.X < MarginXLeft Or _
            e.X > pictureMain.Width - MarginXY Or _
            e.Y < MarginXY Or _
            e.Y > pictureMain.Height - MarginYBottom) Then
            ToolTip1.RemoveAll()
            Return
        End If

        Dim idx As Int16 = -1
        Dim dItem As DictionaryEntry
        ' idx ends as the number of keys at or left of e.X, minus one. Example: keys 50, 175, 300
        ' with e.X 200 give idx 1, which is row 3.
        For Each dItem In pTT

            If (e.X < dItem.Key) Then
                Exit For
            Else
                idx = idx + 1
            End If
        Next

        'lociranje
        Dim sTooLTipText As String
        If (idx < 0) Then
            sTooLTipText = "Notranji prostor"
        ElseIf (idx > podatki.Rows.Count - 4) Then
            sTooLTipText = "Zunanji prostor"
        Else
            If (grafType = 0) Then
                sTooLTipText = "Material:" + podatki.Rows(idx + 2)("ime") + Chr(10) + "Debelina:" + CStr(podatki.Rows(idx + 2)("d")) + "cm" + Chr(10) + "λ:" + CStr(podatki.Rows(idx + 2)("lamb")) + "W/mK"
            Else
                sTooLTipText = "Material:" + podatki.Rows(idx + 2)("ime") + Chr(10) + "r:" + CStr(podatki.Rows(idx + 2)("r")) + "m" + Chr(10) + "λ:" + CStr(podatki.Rows(idx + 2)("lamb")) + "W/mK"
            End If


        End If
        ToolTip1.SetToolTip(pictureMain, sTooLTipText)
    End Sub

    Private Sub pictureMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictureMain.MouseLeave
        ToolTip1.RemoveAll()
    End Sub
    Dim sMesec As String
    Dim pMesec As Integer
    ''' <summary>
    ''' Must be called after a successful draw, since it reads oGraph's size. The copy fills
    ''' transparent pixels with white. The border is drawn first, so opaque graph pixels cover it.
    ''' </summary>
    Public Function Image() As Drawing.Image
        Dim mImage As Bitmap = New Bitmap(oGraph.Size.Width, oGraph.Size.Height)
        Dim otg As Graphics = Graphics.FromImage(mImage)

        otg.Clear(Color.White)
        otg.DrawRectangle(Pens.Black, New Rectangle(0, 0, mImage.Width - 1, mImage.Height - 1))
        otg.DrawImage(oGraph, 0, 0)
        otg.Dispose()

        Return mImage
    End Function
End Class
