''' <summary>
''' Builds the data tables of a building energy report from a new IzkazStavbe, and separately loads
''' the project's zones, paired winter and summer zone analyses, and zone constructions into lists
''' exposed as read-only properties. The constructor takes the project from skupni.izbraniProjekt
''' and runs u(), which creates the IzkazStavbe, builds each table's columns and labelled rows, and
''' then fills those rows from the IzkazStavbe data by fixed position. Each PripraviTabelo method
''' and its NapolniTabelo partner share a contract: the order in which rows are added is the row
''' index the fill writes to. The monthly tables keep Mes1 to Mes12 at column indices 2 to 13 and
''' Vsota at 14. The construction loaders walk pListCone, so they find nothing until PridobiCone has
''' filled it.
''' </summary>
Public Class ElaboratUre

    ''' <summary>
    ''' PripraviObjekteZaIzkaz creates this fresh. Every Napolni method and
    ''' PripraviTabelo_OgrKazalniki read from it, so it must exist before the tables are prepared.
    ''' </summary>
    Private pIzkazStavbe As IzkazStavbe
    Private pProjekt As Projekt
    ''' <summary>
    ''' Filled only by PridobiCone, one Cona per row of the zone table. Entries are appended and
    ''' never cleared here, so a second call lists each zone again. The three construction loaders
    ''' iterate this list, so it must be filled first for them to find anything.
    ''' </summary>
    Private pListCone As New List(Of Cona) 'seznam con
    ''' <summary>
    ''' PridobiKonstrukcijeVse and PridobiKonstrukcijeNotranje both append here. After both run, the
    ''' list holds both kinds, each grouped by zone in pListCone order.
    ''' </summary>
    Private pListKonstrukcije As New List(Of Konstrukcija) 'seznam konstrukcij
    Private pListKonstrukcijeTla As New List(Of KonstrukcijaTla) 'seznam konstrukcij terena

#Region "DataTable Deklaracija"

    ''' <summary>
    ''' tOgrToplota, tOgrElektrika, tOgrKazalniki and tOtvToplota are built and filled by their
    ''' PripraviTabelo and NapolniTabelo methods, and tOgrDodatno is pointed at an IzkazStavbe
    ''' table. Fields that no method of this class assigns stay Nothing, and so do their properties.
    ''' </summary>
    Private tOgrToplota As DataTable
    Private tOgrElektrika As DataTable
    Private tOgrKazalniki As DataTable
    Private tOgrDodatno As DataTable


    Private tOtvToplota As DataTable
    Private tOtvElektrika As DataTable
    Private tOtvKazalniki As DataTable
    Private tOtvDodatno As DataTable

    Private tTvToplota As DataTable
    Private tTvElektrika As DataTable
    Private tTvDodatno As DataTable

    Private tElElektrika As DataTable
    Private tElKazalniki As DataTable
    Private tElDodatno As DataTable
#End Region

    ''' <summary>
    ''' Both stay Nothing until PridobiCone replaces them with new lists on each call, while
    ''' pListCone is only appended to. Index k pairs the winter and summer analyses of the same
    ''' zone.
    ''' </summary>
    Private pListAnalizaCona As List(Of AnalizaCona)
    Private pListAnalizaConaP As List(Of AnalizaCona) 'tabela za hlajenje
#Region "New"
    ''' <summary>
    ''' pProjekt is what the Pridobi loaders pass to every zone, analysis and construction they
    ''' create. The report tables are fully built when the constructor returns.
    ''' </summary>
    Public Sub New()
        pProjekt = skupni.izbraniProjekt

        u()
    End Sub
#End Region

#Region "Properties OgrevanjeToplota"
    Public ReadOnly Property IzkazStavbe() As IzkazStavbe
        Get
            Return pIzkazStavbe
        End Get
    End Property

    ''' <summary>
    ''' Each property returns the live field reference, not a copy, so a caller that edits a
    ''' returned table changes the data held here.
    ''' </summary>
    Public ReadOnly Property OgrToplota() As DataTable
        Get
            Return tOgrToplota
        End Get
    End Property
    Public ReadOnly Property OgrElektrika() As DataTable
        Get
            Return tOgrElektrika
        End Get
    End Property
    Public ReadOnly Property OgrKazalniki() As DataTable
        Get
            Return tOgrKazalniki
        End Get
    End Property
    Public ReadOnly Property OgrDodatno() As DataTable
        Get
            Return tOgrDodatno
        End Get
    End Property


    Public ReadOnly Property OtvToplota() As DataTable
        Get
            Return tOtvToplota
        End Get
    End Property
    Public ReadOnly Property OtvElektrika() As DataTable
        Get
            Return tOtvElektrika
        End Get
    End Property
    Public ReadOnly Property OtvKazalniki() As DataTable
        Get
            Return tOtvKazalniki
        End Get
    End Property
    Public ReadOnly Property OtvDodatno() As DataTable
        Get
            Return tOtvDodatno
        End Get
    End Property

    Public ReadOnly Property TvToplota() As DataTable
        Get
            Return tTvToplota
        End Get
    End Property
    Public ReadOnly Property TvElektrika() As DataTable
        Get
            Return tTvElektrika
        End Get
    End Property
    Public ReadOnly Property TvDodatno() As DataTable
        Get
            Return tTvDodatno
        End Get
    End Property



    Public ReadOnly Property ElElektrika() As DataTable
        Get
            Return tElElektrika
        End Get
    End Property
    Public ReadOnly Property ElKazalniki() As DataTable
        Get
            Return tElKazalniki
        End Get
    End Property
    Public ReadOnly Property ElDodatno() As DataTable
        Get
            Return tElDodatno
        End Get
    End Property
#End Region

#Region "Properties Seznami Con in Konstrukcij"
    Public ReadOnly Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
    End Property
    ''' <summary>
    ''' Returned lists are the internal ones, so adding to or removing from them changes what this
    ''' object holds.
    ''' </summary>
    Public ReadOnly Property ListCone() As List(Of Cona)
        Get
            Return pListCone
        End Get
    End Property
    Public ReadOnly Property ListKonstrukcije() As List(Of Konstrukcija)
        Get
            Return pListKonstrukcije
        End Get
    End Property
    Public ReadOnly Property ListKonstrukcijeTla() As List(Of KonstrukcijaTla)
        Get
            Return pListKonstrukcijeTla
        End Get
    End Property


    Public ReadOnly Property ListAnalizaCona() As List(Of AnalizaCona)
        Get
            Return pListAnalizaCona
        End Get
    End Property

    Public ReadOnly Property ListAnalizaConaP() As List(Of AnalizaCona)
        Get
            Return pListAnalizaConaP
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The order is required. PripraviTabelo_OgrKazalniki reads pIzkazStavbe.NamembnostStavbe, so
    ''' the IzkazStavbe must exist first. The Napolni methods write into rows by index, so the
    ''' Pripravi methods must have added those rows.
    ''' </summary>
    Sub u()
        PripraviObjekteZaIzkaz()
        PripraviTabeleKeu()
        NapolniTabeleKeu()
    End Sub

    Sub PripraviObjekteZaIzkaz()
        ' Replaces any earlier report object. The later steps of u() rebuild the tables from this
        ' new one.
        pIzkazStavbe = New IzkazStavbe()

    End Sub

    Sub PridobiCone()
        'Analize con za ogrevanje
        Dim c As Cona
        Dim ac, ac1 As AnalizaCona

        pListAnalizaCona = New List(Of AnalizaCona) 'ogrevanje
        pListAnalizaConaP = New List(Of AnalizaCona) 'hlajenje

        'pridobi seznam con
        Dim tCone As New cone(pProjekt) 'tabela con v projektu
        ' Only the rows this call leaves in tCone become zones, and column 0 of each row is read
        ' as the zone id.
        tCone.PridobiSamoOgrevane()
        'oblikuj seznam con
        For i As Short = 0 To tCone.Rows.Count - 1
            'cona
            c = New Cona(pProjekt, CInt(tCone.Rows(i).Item(0)))
            ' The zone is loaded before it is handed to both analyses, which share this same Cona
            ' object.
            c.Pridobi()
            pListCone.Add(c)

            'pripravi analize zimske in letne
            ac = New AnalizaCona(pProjekt, c, skupni.eSezonaTip.Zima, skupni.PravilnikEnum.Pravilnik2010)
            ac.Pridobi()
            ac1 = New AnalizaCona(pProjekt, c, skupni.eSezonaTip.Poletje, skupni.PravilnikEnum.Pravilnik2010)

            ' This is copied after ac1 is constructed and before ac1.Pridobi, so the summer
            ' retrieval runs with the indices the winter analysis holds after its own retrieval.
            ac1.IndeksiPrenosaZaHlajenje = ac.IndeksiPrenosaZaHlajenje
            ac1.Pridobi()

            'uredi prenose po mesecih
            Dim pomK As Double
            ' For months 0 to 11, each analysis's value is corrected with the other season's value
            ' for the same month. pomK keeps the winter value read before ac is corrected, so ac1
            ' gets the original. For example, with ac(0)=500 and ac1(0)=20, ac is corrected with
            ' 20 and ac1 with 500, whatever PopraviQn does to ac(0).
            For j As Integer = 0 To 11
                pomK = ac(j)

                ac.PopraviQn(j, ac1(j))
                ac1.PopraviQn(j, pomK)
            Next
            ' Called once after the loop, so all twelve monthly corrections are in place before
            ' each analysis runs sestejQn.
            ac.sestejQn()
            ac1.sestejQn()

            'dodaj analizo v seznam
            pListAnalizaCona.Add(ac)
            pListAnalizaConaP.Add(ac1)
        Next

    End Sub

    ''' <summary>
    ''' For each zone in pListCone, appends one loaded Konstrukcija per row of the Zunanje table,
    ''' reading the construction id from column 0. This loader fetches with PridobiVseTipe, while
    ''' the internal one uses Pridobi.
    ''' </summary>
    Sub PridobiKonstrukcijeVse()
        Dim tKonstrukcije As Konstrukcije
        Dim k As Konstrukcija
        Dim i As Integer

        'prenosi zunanjih konstrukcij
        For Each c As Cona In pListCone
            tKonstrukcije = New Konstrukcije(pProjekt, c, cKonstrukcija.eVrstaKonstrukcije.Zunanje)
            tKonstrukcije.PridobiVseTipe()
            'oblikuj seznam konstrukcij
            For i = 0 To tKonstrukcije.Rows.Count - 1
                k = New Konstrukcija(pProjekt, c, CInt(tKonstrukcije.Rows(i).Item(0)))
                k.Pridobi()
                pListKonstrukcije.Add(k)
            Next i
        Next c
    End Sub

    ''' <summary>
    ''' Like PridobiKonstrukcijeVse but for the Notranje kind, appending to the same list. Nothing
    ''' is cleared, so repeated calls add duplicates.
    ''' </summary>
    Sub PridobiKonstrukcijeNotranje()
        Dim tKonstrukcije As Konstrukcije
        Dim k As Konstrukcija
        Dim i As Integer

        'prenosi notranjih loceno od con
        For Each c As Cona In pListCone
            tKonstrukcije = New Konstrukcije(pProjekt, c, cKonstrukcija.eVrstaKonstrukcije.Notranje)
            tKonstrukcije.Pridobi()
            'oblikuj seznam konstrukcij
            For i = 0 To tKonstrukcije.Rows.Count - 1
                k = New Konstrukcija(pProjekt, c, CInt(tKonstrukcije.Rows(i).Item(0)))
                k.Pridobi()
                pListKonstrukcije.Add(k)
            Next i
        Next c
    End Sub

    ''' <summary>
    ''' Fills the separate pListKonstrukcijeTla with one loaded KonstrukcijaTla per row of the Tla
    ''' table for each zone. It only appends, like the other loaders.
    ''' </summary>
    Sub PridobiKonstrukcijeTla()
        Dim tKonstrukcijeTla As KonstrukcijeTla
        Dim k As KonstrukcijaTla
        Dim i As Integer

        'tla (pozimi)
        For Each c As Cona In pListCone
            tKonstrukcijeTla = New KonstrukcijeTla(pProjekt, c, cKonstrukcijaTla.eVrstaKonstrukcije.Tla)
            tKonstrukcijeTla.Pridobi()
            'oblikuj seznam konstrukcij
            For i = 0 To tKonstrukcijeTla.Rows.Count - 1
                k = New KonstrukcijaTla(pProjekt, c, CInt(tKonstrukcijeTla.Rows(i).Item(0)))
                k.Pridobi()
                pListKonstrukcijeTla.Add(k)
            Next i
        Next c
    End Sub

#Region "Tabele KEU"
    ''' <summary>
    ''' OgrDodatno gets no preparation step because its fill takes over an existing table.
    ''' </summary>
    Private Sub PripraviTabeleKeu()
        'Ogrevanje Toplota
        PripraviTabelo_OgrToplota()
        PripraviTabelo_OgrElektrika()
        PripraviTabelo_OgrKazalniki()

        PripraviTabelo_OtvToplota()

    End Sub

    ''' <summary>
    ''' Must follow PripraviTabeleKeu, since each fill writes into rows by fixed position. This is
    ''' also where tOgrDodatno is first assigned.
    ''' </summary>
    Private Sub NapolniTabeleKeu()
        NapolniTabelo_OgrToplota()
        NapolniTabelo_OgrElektrika()
        NapolniTabelo_OgrKazalniki()
        NapolniTabelo_OgrDodatno()
        NapolniTabelo_OtvToplota()

    End Sub

    ''' <summary>
    ''' On the first call, creates the 15-column layout: Naziv and Enota as text, then Mes1 to Mes12
    ''' and Vsota as Double defaulting to 0. Later calls keep the columns and only clear the rows.
    ''' Either way, the four labelled rows are then re-added.
    ''' </summary>
    Private Sub PripraviTabelo_OgrToplota()
        Dim c As DataColumn
        Dim r As DataRow

        If tOgrToplota Is Nothing Then
            tOgrToplota = New DataTable("OgrToplota")
            r = tOgrToplota.NewRow()

            'stolpci
            c = tOgrToplota.Columns.Add("Naziv", System.Type.GetType("System.String"))
            c = tOgrToplota.Columns.Add("Enota", System.Type.GetType("System.String"))
            ' The names come out as Mes1 to Mes12, so month m sits at column index m+1.
            For i As Short = 1 To 12
                c = tOgrToplota.Columns.Add("Mes" & i, System.Type.GetType("System.Double"))
                c.DefaultValue = 0
            Next i
            c = tOgrToplota.Columns.Add("Vsota", System.Type.GetType("System.Double"))
            c.DefaultValue = 0

        Else
            tOgrToplota.Rows.Clear()
        End If

        'vrstice
        r = tOgrToplota.NewRow
        r(0) = "Qf,h - dovedena toplota za ogrevanje"
        r(1) = "kWh/m"
        tOgrToplota.Rows.Add(r)

        r = tOgrToplota.NewRow
        r(0) = "Qf,w - dovedena toplota za toplo vodo"
        r(1) = "kWh/m"
        tOgrToplota.Rows.Add(r)

        r = tOgrToplota.NewRow
        r(0) = "Qf - dovedena toplota za delovanje stavbe"
        r(1) = "kWh/m"
        tOgrToplota.Rows.Add(r)

        r = tOgrToplota.NewRow
        r(0) = "Qove - toplota iz OVE v Qf"
        r(1) = "kWh/m"
        tOgrToplota.Rows.Add(r)

    End Sub

    ''' <summary>
    ''' For i from 1 to 13, source column i goes to target column i+1. So i=1 fills Mes1, and i=13
    ''' fills Vsota from the source's column 13 rather than from a sum made here. ToplotaElektrika
    ''' rows 4, 5, 7 and 8 feed target rows 0 to 3. The #0 format rounds to whole numbers, so 1234.6
    ''' becomes 1235, and the Double column keeps that rounded number.
    ''' </summary>
    Private Sub NapolniTabelo_OgrToplota()
        'vrstice
        For i As Int32 = 1 To 13
            'ekwivalent QH
            tOgrToplota(0)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(4)(i), "#0")
            'ekwivalent Qf,w
            tOgrToplota(1)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(5)(i), "#0")
            'ekwivalent Qf
            tOgrToplota(2)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(7)(i), "#0")
            'ekwivalent Qove
            tOgrToplota(3)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(8)(i), "#0")
        Next

    End Sub

    ''' <summary>
    ''' Uses the same 15-column layout as OgrToplota, with five rows whose order fixes the indices
    ''' used by NapolniTabelo_OgrElektrika.
    ''' </summary>
    Private Sub PripraviTabelo_OgrElektrika()
        Dim c As DataColumn
        Dim r As DataRow

        If tOgrElektrika Is Nothing Then
            tOgrElektrika = New DataTable("OgrElektrika")
            r = tOgrElektrika.NewRow()

            'stolpci
            c = tOgrElektrika.Columns.Add("Naziv", System.Type.GetType("System.String"))
            c = tOgrElektrika.Columns.Add("Enota", System.Type.GetType("System.String"))
            For i As Short = 1 To 12
                c = tOgrElektrika.Columns.Add("Mes" & i, System.Type.GetType("System.Double"))
                c.DefaultValue = 0
            Next i
            c = tOgrElektrika.Columns.Add("Vsota", System.Type.GetType("System.Double"))
            c.DefaultValue = 0

        Else
            tOgrElektrika.Rows.Clear()
        End If

        'vrstice
        r = tOgrElektrika.NewRow
        r(0) = "Wh,aux + Ww,aux - potrebna el. energija za ogrevanje in toplo vodo"
        r(1) = "kWh/m"
        tOgrElektrika.Rows.Add(r)

        r = tOgrElektrika.NewRow
        r(0) = "Wc,aux - potrebna električna energija za hlajenje"
        r(1) = "kWh/m"
        tOgrElektrika.Rows.Add(r)

        r = tOgrElektrika.NewRow
        r(0) = "Wv,aux - potrebna električna energija za prezračevanje"
        r(1) = "kWh/m"
        tOgrElektrika.Rows.Add(r)

        r = tOgrElektrika.NewRow
        r(0) = "Wl,aux - potrebna električna energija za razsvetljavo"
        r(1) = "kWh/m"
        tOgrElektrika.Rows.Add(r)

        r = tOgrElektrika.NewRow
        r(0) = "Wf - potrebna električna energija za delovanje stavbe"
        r(1) = "kWh/m"
        tOgrElektrika.Rows.Add(r)

    End Sub

    ''' <summary>
    ''' Row 0 adds ToplotaElektrika rows 10 and 11 cell by cell before rounding, so 40.3 and 15.4
    ''' give 55.7 and store 56. Rows 1 to 4 copy source rows 12 to 15. The column shift matches
    ''' NapolniTabelo_OgrToplota, with source column 13 landing in Vsota.
    ''' </summary>
    Private Sub NapolniTabelo_OgrElektrika()
        'vrstice
        For i As Int32 = 1 To 13
            'ekwivalent Wf,el,aux
            tOgrElektrika(0)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(10)(i) + pIzkazStavbe.ToplotaElektrika(11)(i), "#0")
            'ekwivalent Wc,aux
            tOgrElektrika(1)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(12)(i), "#0")
            'ekwivalent Wv,aux
            tOgrElektrika(2)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(13)(i), "#0")
            'ekwivalent Wl,aux
            tOgrElektrika(3)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(14)(i), "#0")
            'ekwivalent Wf
            tOgrElektrika(4)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(15)(i), "#0")
        Next

    End Sub

    ''' <summary>
    ''' Column 0 holds the label, 1 the unit, 2 the numeric value and 3 (Ustreznost) text. The first
    ''' three are added with an empty name, which DataTable replaces with generated default names,
    ''' so they are reached by index only.
    ''' </summary>
    Private Sub PripraviTabelo_OgrKazalniki()
        Dim r As DataRow
        Dim c As DataColumn

        If tOgrKazalniki Is Nothing Then
            tOgrKazalniki = New DataTable("OgrKazalniki")
            r = tOgrKazalniki.NewRow()
            c = tOgrKazalniki.Columns.Add("", System.Type.GetType("System.String"))
            c = tOgrKazalniki.Columns.Add("", System.Type.GetType("System.String"))
            c.DefaultValue = 0
            c = tOgrKazalniki.Columns.Add("", System.Type.GetType("System.Double"))
            c.DefaultValue = 0
            c = tOgrKazalniki.Columns.Add("Ustreznost", System.Type.GetType("System.String"))
            c.DefaultValue = 0
        Else
            tOgrKazalniki.Rows.Clear()
        End If

        'vrstice
        r = tOgrKazalniki.NewRow()
        r(0) = "H't - koeficient specifičnih transmisijskih izgub"
        r(1) = "W/m²K"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "H't dovoljeno"
        r(1) = "W/m²K"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "QNH - potrebna toplota za ogrevanje stavbe"
        r(1) = "kWh/a"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        ' NamembnostStavbe equal to 1 labels the heating indicator per m² of Au, and any other
        ' value labels it per m³ of Ve. Rows 3 and 4 exist in both cases, so the fill indices stay
        ' the same.
        If pIzkazStavbe.NamembnostStavbe = 1 Then
            r(0) = "QNH/Au"
            r(1) = "kWh/m²a"
        Else
            r(0) = "QNH/Ve"
            r(1) = "kWh/m³a"
        End If

        tOgrKazalniki.Rows.Add(r)


        r = tOgrKazalniki.NewRow()
        If pIzkazStavbe.NamembnostStavbe = 1 Then
            r(0) = "QNH/Au dovoljeno"
            r(1) = "kWh/m²a"
        Else
            r(0) = "QNH/Ve dovoljeno"
            r(1) = "kWh/m³a"
        End If
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "Qf - potrebna toplota za delovanje stavbe"
        r(1) = "kWh/a"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "Wf - potrebna električna energija za delovanje stavbe"
        r(1) = "kWh/a"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "Qp - potrebna primarna energija za delovanje stavbe"
        r(1) = "kWh/a"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "Qp/Au"
        r(1) = "kWh/m²a"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "Qp/Au dovoljeno"
        r(1) = "kWh/m²a"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "fOVE - delež obnovljivih virov energije"
        r(1) = "%"
        tOgrKazalniki.Rows.Add(r)

        r = tOgrKazalniki.NewRow()
        r(0) = "letni izpust CO2"
        r(1) = "kg/a"
        tOgrKazalniki.Rows.Add(r)

    End Sub

    ''' <summary>
    ''' Only column 2 (value) and column 3 (Ustreznost) are filled. For i=2, each value gets its own
    ''' pattern, so 0.41237 with #0.### becomes 0.412. For i=3, the empty pattern gives the source's
    ''' general text. Rows 2, 5 and 6 get an empty string in column 3. Qf and Wf read
    ''' ToplotaElektrika column 13, the same cells that land in Vsota of OgrToplota row 2 and
    ''' OgrElektrika row 4, so these yearly values match those totals.
    ''' </summary>
    Private Sub NapolniTabelo_OgrKazalniki()
        'vrstice
        For i As Int32 = 2 To 3
            'H't
            tOgrKazalniki(0)(i) = Format(pIzkazStavbe.Kazalniki(0)(i), IIf(i = 2, "#0.###", ""))
            'H't dovoljeno
            tOgrKazalniki(1)(i) = Format(pIzkazStavbe.Kazalniki(1)(i), IIf(i = 2, "#0.###", ""))
            'QNH
            tOgrKazalniki(2)(i) = IIf(i = 2, Format(pIzkazStavbe.Qnh, "#0"), "")
            'QNH/Au
            tOgrKazalniki(3)(i) = Format(pIzkazStavbe.Kazalniki(2)(i), IIf(i = 2, "#0.#", ""))
            'QNH/Au dovoljeno
            tOgrKazalniki(4)(i) = Format(pIzkazStavbe.Kazalniki(3)(i), IIf(i = 2, "#0.#", ""))
            'Qf
            tOgrKazalniki(5)(i) = IIf(i = 2, Format(pIzkazStavbe.ToplotaElektrika(7)(13), "#0"), "")
            'Wf
            tOgrKazalniki(6)(i) = IIf(i = 2, Format(pIzkazStavbe.ToplotaElektrika(15)(13), "#0"), "")
            'Qp
            tOgrKazalniki(7)(i) = Format(pIzkazStavbe.Kazalniki(4)(i), IIf(i = 2, "#0", ""))
            'Qp/Au
            tOgrKazalniki(8)(i) = Format(pIzkazStavbe.Kazalniki(5)(i), IIf(i = 2, "#0.#", ""))
            'Qp/Au dovoljeno
            tOgrKazalniki(9)(i) = Format(pIzkazStavbe.Kazalniki(6)(i), IIf(i = 2, "#0.#", ""))
            'fOVE
            tOgrKazalniki(10)(i) = Format(pIzkazStavbe.Kazalniki(7)(i), IIf(i = 2, "#0", ""))
            'letni izpust CO2
            tOgrKazalniki(11)(i) = Format(pIzkazStavbe.Kazalniki(8)(i), IIf(i = 2, "#0", ""))
        Next

    End Sub

    Private Sub PripraviTabelo_OgrDodatno()
        'ni potrebno, daje se iz enega samega DT izpisuje

    End Sub

    ''' <summary>
    ''' DataTable is a reference type, so this takes the IzkazStavbe Ostalo table itself, and the
    ''' reformatting below also changes pIzkazStavbe.Ostalo. Column 1 is rounded to whole numbers in
    ''' rows 0 to 2 and to one decimal in row 3, so the table needs at least four rows and two
    ''' columns.
    ''' </summary>
    Private Sub NapolniTabelo_OgrDodatno()
        tOgrDodatno = pIzkazStavbe.Ostalo
        tOgrDodatno(0)(1) = Format(tOgrDodatno(0)(1), "#0")
        tOgrDodatno(1)(1) = Format(tOgrDodatno(1)(1), "#0")
        tOgrDodatno(2)(1) = Format(tOgrDodatno(2)(1), "#0")
        tOgrDodatno(3)(1) = Format(tOgrDodatno(3)(1), "#0.#")
    End Sub

    ''' <summary>
    ''' Uses the same 15-column layout as OgrToplota, followed by 25 labelled rows whose order
    ''' defines indices 0 to 24 in NapolniTabelo_OtvToplota. The last two rows, ßh and ßw, carry the
    ''' unit 1.
    ''' </summary>
    Private Sub PripraviTabelo_OtvToplota()
        Dim c As DataColumn
        Dim r As DataRow

        If tOtvToplota Is Nothing Then
            tOtvToplota = New DataTable("OtvToplota")
            r = tOtvToplota.NewRow()

            'stolpci
            c = tOtvToplota.Columns.Add("Naziv", System.Type.GetType("System.String"))
            c = tOtvToplota.Columns.Add("Enota", System.Type.GetType("System.String"))
            For i As Short = 1 To 12
                c = tOtvToplota.Columns.Add("Mes" & i, System.Type.GetType("System.Double"))
                c.DefaultValue = 0
            Next i
            c = tOtvToplota.Columns.Add("Vsota", System.Type.GetType("System.Double"))
            c.DefaultValue = 0
        Else
            tOtvToplota.Rows.Clear()
        End If

        'vrstice
        r = tOtvToplota.NewRow
        r(0) = "QNH - potrebna topota za ogrevanje stavbe"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qw - potrebna toplota za ogrvanje tople vode"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qg - proizvedena toplota generatorja toplote"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qg,h - toplota generatorja za ogrevanje"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qg,w - toplota generatorja za toplo vodo"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qwout,w,sol - toplota proizvedena s sprejemniki sončne energije"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qd,sol,l - toplotne izgube razvoda solarnega sistema"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qd,rhh,sol - vrnjena toplota obtočne črpalke solarnega sistema"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qs,sol,l - izgube hranilnika toplote"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qsol - toplota prenesena v hranilnik iz solarnega sistema iz SSE"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qw,d,l - toplotne izgube razvodnega sistema tople vode"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qw,g,l - toplotne izgube generatorja toplote (poleti)"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qw,out,g - vnesena toplota v razvodni sistem za toplo vodo"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qrwh,d - vrnjene toplotne izgube razvodnega sistema tople vode"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qrwh,s - vrnjene toplotne izgube hranilnika toplote"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qh,f - vnesena toplota v razvodni sistem ogrevalnega sistema"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qh,in,em - v ogrevala dovedena toplota"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qh,em,l - dodatne toplotne izgube ogreval"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qh,d,l - toplotne izgube razvodnega sistema ogrevanja"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qrhh,d - vrnjene toplotne izgube razvodnega sistema ogrevanja"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qd,rhh - vrnjena toplota obtočne črpalke 1,2 sistema ogrevanja"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qh,g,l - toplotne izgube generatorja toplote (pozimi)"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "Qrhh,g - vrnjene toplotne izgube generatorja toplote"
        r(1) = "kWh/m"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "ßh"
        r(1) = "1"
        tOtvToplota.Rows.Add(r)

        r = tOtvToplota.NewRow
        r(0) = "ßw"
        r(1) = "1"
        tOtvToplota.Rows.Add(r)


    End Sub

    ''' <summary>
    ''' Rows 0 and 1 copy ToplotaElektrika rows 1 and 3 with the usual shift of one column. Rows 5
    ''' to 7 read the solar arrays at index i-1, so i=1 puts element 0 into Mes1 and i=13 puts
    ''' element 12 into Vsota, which requires 13 elements in each array. Every other row is set to 0
    ''' for all months and the total.
    ''' </summary>
    Private Sub NapolniTabelo_OtvToplota()

        For i As Int32 = 1 To 13
            'QNH
            tOtvToplota(0)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(1)(i), "#0")
            'Qw,in
            tOtvToplota(1)(i + 1) = Format(pIzkazStavbe.ToplotaElektrika(3)(i), "#0")
            'Qg
            tOtvToplota(2)(i + 1) = 0
            'Qg,h
            tOtvToplota(3)(i + 1) = 0
            'Qg,w
            tOtvToplota(4)(i + 1) = 0
            'Qwout,w,sol
            tOtvToplota(5)(i + 1) = Format(pIzkazStavbe.Qoutwsol(i - 1), "#0")
            'Qd,sol,l
            tOtvToplota(6)(i + 1) = Format(pIzkazStavbe.Qdsoll(i - 1), "#0")
            'Qd,rhh,sol
            tOtvToplota(7)(i + 1) = Format(pIzkazStavbe.Qdrhhsol(i - 1), "#0")
            'Qs,sol,l
            tOtvToplota(8)(i + 1) = 0
            'Qsol
            tOtvToplota(9)(i + 1) = 0
            'Qw,d,l
            tOtvToplota(10)(i + 1) = 0
            'Qw,g,l
            tOtvToplota(11)(i + 1) = 0
            'Qw,out,g
            tOtvToplota(12)(i + 1) = 0
            'Qrwh,d
            tOtvToplota(13)(i + 1) = 0
            'Qrwh,s
            tOtvToplota(14)(i + 1) = 0
            'Qh,f
            tOtvToplota(15)(i + 1) = 0
            'Qh,in,em
            tOtvToplota(16)(i + 1) = 0
            'Qh,em,l
            tOtvToplota(17)(i + 1) = 0
            'Qh,d,l
            tOtvToplota(18)(i + 1) = 0
            'Qrhh,d
            tOtvToplota(19)(i + 1) = 0
            'Qd,rhh
            tOtvToplota(20)(i + 1) = 0
            'Qh,g,l
            tOtvToplota(21)(i + 1) = 0
            'Qrhh,g
            tOtvToplota(22)(i + 1) = 0
            'ßh
            tOtvToplota(23)(i + 1) = 0
            'ßw
            tOtvToplota(24)(i + 1) = 0
        Next
    End Sub

#End Region

End Class
