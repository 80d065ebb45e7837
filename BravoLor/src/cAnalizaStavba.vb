''' <summary>
''' A view that shows an energy analysis of the building in the currently selected project. It
''' builds an AnalizaStavba from skupni.izbraniProjekt, sets its rule set and loads its results,
''' then copies the results into labels as text. Pass/fail results arrive as "DA" or "NE" and pick
''' image 1 or 2 from imList. The cbPravilnik2014 check box writes its state back to the project,
''' saves the project, and refreshes only the heating and cooling rows. Its handler is attached in
''' Load, so loading data changes the check box without saving anything until Load has run.
''' </summary>
Public Class cAnalizaStavba

    ''' <summary>
    ''' Holds the analysis built by the last load; every label fill and the check-box handler read
    ''' it, so they need a load to have run first.
    ''' </summary>
    Private pAnalizaStavba As AnalizaStavba

    Private currentRow As Int16 = 0


    Private curGridForFormating As C1.Win.C1FlexGrid.C1FlexGrid
    Private analizaHeader As C1.Win.C1FlexGrid.CellStyle
    Private analizaHeaderOrange As C1.Win.C1FlexGrid.CellStyle
    Private analizaHeaderSredina As C1.Win.C1FlexGrid.CellStyle
    Private analizaData As C1.Win.C1FlexGrid.CellStyle
    Private analizaDataGreen As C1.Win.C1FlexGrid.CellStyle
    Private analizaDataRed As C1.Win.C1FlexGrid.CellStyle
    Private Enum GridPodatkiEnum As Int16
        Normal = 0
        Valid = 1
        Invalid = 2
    End Enum
    Private pStavba As String

    Private pPovecanjeTM As Boolean

    ''' <summary>
    ''' Setting this property stores the value and at once rebuilds the whole analysis and refills
    ''' every label.
    ''' </summary>
    Public Property Stavba() As String
        Get
            Return pStavba
        End Get

        Set(ByVal vNewValue As String)
            pStavba = vNewValue
            PridobiAnalizoStavbe()
        End Set
    End Property

    Public Sub NapolniAnalizo()
        ' Sets the title-bar type to project before loading the data.
        skupni.NaslovnaVrstica(Me) = skupni.eNaslovTip.Projekt

        LoadIzbranaStavba()
    End Sub

    Public Sub LoadIzbranaStavba()
        PridobiAnalizoStavbe()

    End Sub

    Private Sub PridobiAnalizoStavbe()
        PridobiAnalizoStavbe2009()

    End Sub

    Private Sub PridobiAnalizoStavbe2009()

        currentRow = 0
        ' A new analysis object is created on each load, so no results carry over.
        ' NastaviPravilnik must run before pridobi, because pridobi gathers the results the
        ' getProperty calls read next.
        pAnalizaStavba = New AnalizaStavba(skupni.izbraniProjekt)
        pAnalizaStavba.NastaviPravilnik()
        pAnalizaStavba.pridobi()

        'Splošni podatki
        txtBivalnaPovrsina.LabelText = pAnalizaStavba.PovrsinaOrig.ToString & " m²"
        txtNetoVolumen.LabelText = pAnalizaStavba.NetoVolumen.ToString & " m³"
        ' Fixed two decimals, so an fo of 0.4567 shows as "0.46 mˉ¹".
        txtFo.LabelText = String.Format("{0:#0.00} mˉ¹", pAnalizaStavba.fo)
        ' Rounded to a whole number, so 1234.6 shows as "1235 m²".
        txtPovrsinaOvoja.LabelText = Format(pAnalizaStavba.Povrsina, "#0") & " m²"
        txtz.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.z)
        txtNamembnost.LabelText = pAnalizaStavba.NamembnostiString

        'Transmisijske toplotne izgube
        txtUSrednjiKorigiran.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.Um)

        'Letna potrebna toplota za ogrevanje/hlajenje
        txtMocO.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitev)
        txtMocO3.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevVolumen)
        txtMocO2.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.ToplotnaObremenitevPovrsina)

        txtMocH.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitev)
        txtMocH3.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevVolumen)
        txtMocH2.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.HladilnaObremenitevPovrsina)

        txtRabaO.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretje)
        txtRabaO3.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretjeVolumen)
        txtRabaO2.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.ToplotaZaGretjePovrsina)

        txtRabaH.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.HladilnaToplota)
        txtRabaH3.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.HladilnaToplotaVolumen)
        txtRabaH2.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.HladilnaToplotaPovrsina)

        ' Only "DA" or "NE" change the image. Any other value leaves the image from the previous
        ' load, or none, in place. The same rule holds for every check below.
        If pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.Ustreza) = "DA" Then
            lblCheckKonstrukcije.LabelImage = imList.Images(1)
        ElseIf pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.Ustreza) = "NE" Then
            lblCheckKonstrukcije.LabelImage = imList.Images(2)
        End If

        'Transmisijske toplotne izgube
        lblUTM_P.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.Um)
        lblUTM_D.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.UmDovoljen)
        If pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.UmUstreza) = "DA" Then
            lblCheckU.LabelImage = imList.Images(1)
        ElseIf pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.UmUstreza) = "NE" Then
            lblCheckU.LabelImage = imList.Images(2)
        End If
        
        'Letna potrebna toplota za ogrevanje
        lblST_P.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretje)
        lblST_D.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeDovoljeno)
        If pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeUstreza) = "DA" Then
            lblCheckToplota.LabelImage = imList.Images(1)
        ElseIf pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeUstreza) = "NE" Then
            lblCheckToplota.LabelImage = imList.Images(2)
        End If

        'Specifični letni potrebni hlad za hlajenje
        lblSH_P.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenje)
        lblSH_D.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeDovoljeno)
        If pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeUstreza) = "DA" Then
            lblCheckHlad.LabelImage = imList.Images(1)
        ElseIf pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeUstreza) = "NE" Then
            lblCheckHlad.LabelImage = imList.Images(2)
        End If
        ' The project's pravilnik2014 item must convert to Boolean. If this assignment changes
        ' Checked after Load has attached the handler, the change fires
        ' cbPravilnik2014_CheckedChanged, which saves the project and refreshes the heating and
        ' cooling rows.
        cbPravilnik2014.Checked = CBool(pAnalizaStavba.Projekt.item("pravilnik2014"))
    End Sub

    Private Sub btnIzpis_Click(sender As Object, e As EventArgs) Handles btnIzpis.Click
        ' Opens the print form without waiting for it to close. The form gets this view through
        ' parentC, so it can read the loaded analysis.
        Dim form As New frmPrintStavba
        form.parentC = Me
        form.Show()
    End Sub
    Dim rowToplota As Integer
    Dim rowHlajanje As Integer

    ''' <summary>
    ''' Refills only the heating and cooling rows from the existing pAnalizaStavba. No new analysis
    ''' is built here, so these rows show whatever that object reports at this moment.
    ''' </summary>
    Private Sub NapolniToplotoInHlad()
        'Letna potrebna toplota za ogrevanje
        lblST_P.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretje)
        lblST_D.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeDovoljeno)
        If pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeUstreza) = "DA" Then
            lblCheckToplota.LabelImage = imList.Images(1)
        ElseIf pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebnaToplotaZaGretjeUstreza) = "NE" Then
            lblCheckToplota.LabelImage = imList.Images(2)
        End If

        'Specifični letni potrebni hlad za hlajenje
        lblSH_P.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenje)
        lblSH_D.LabelText = pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeDovoljeno)
        If pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeUstreza) = "DA" Then
            lblCheckHlad.LabelImage = imList.Images(1)
        ElseIf pAnalizaStavba.getProperty(AnalizaStavba.ePropertyType.PotrebniHladZaHlajenjeUstreza) = "NE" Then
            lblCheckHlad.LabelImage = imList.Images(2)
        End If
    End Sub

    Private Sub cbPravilnik2014_CheckedChanged(sender As Object, e As EventArgs)
        ' Stores the new check-box state in the project and saves it before the labels are
        ' refilled. The refresh below therefore runs after the project already holds the new
        ' setting.
        pAnalizaStavba.Projekt.item("pravilnik2014") = cbPravilnik2014.Checked
        pAnalizaStavba.Projekt.Shrani()
        NapolniToplotoInHlad()

    End Sub

    Private Sub cAnalizaStavba_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The handler is attached here rather than with Handles. Check-box changes made before
        ' Load, such as during an earlier data load, therefore neither save the project nor
        ' refresh anything.
        AddHandler cbPravilnik2014.CheckedChanged, AddressOf cbPravilnik2014_CheckedChanged
    End Sub
End Class
