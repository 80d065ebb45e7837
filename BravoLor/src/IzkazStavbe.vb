''' <summary>
''' The building's energy-performance figures for the statement panel, its print, the certificate
''' with its register export and the report: the building analysis (AnalizaStavba) for the areas,
''' the needs and their limits, every system of the project for the delivered energy by month, and
''' the energy carriers (Energenti) for primary energy and CO2. Everything is computed once, for the
''' project selected when the object is made.
''' </summary>
Partial Public Class IzkazStavbe

    ''' <summary>
    ''' Renewable sources that can meet the renewable requirement on their own. The indexer gives
    ''' each one's energy in kWh/a, the IzjemeOVE properties its share and whether it suffices.
    ''' </summary>
    Public Enum eIzjemeOVE
        SoncnoObsevanje = 0
        TrdnaBiomasa = 1
        GeotermalnaEnergija = 2
        ToplotaOkolja = 3
        DaljinskoOgrHla = 4
        KoncnaEnergija = 5
    End Enum

    ''' <summary>
    ''' Rows of ToplotaElektrika; rows 0 and 9 are section titles.
    ''' </summary>
    Private Const vrQnh As Integer = 1, vrQnc As Integer = 2, vrQw As Integer = 3, vrQfh As Integer = 4, vrQfw As Integer = 5, vrQfc As Integer = 6, vrQf As Integer = 7, vrQove As Integer = 8
    Private Const vrWh As Integer = 10, vrWw As Integer = 11, vrWc As Integer = 12, vrWv As Integer = 13, vrWl As Integer = 14, vrWf As Integer = 15, vrWove As Integer = 16
    ''' <summary>
    ''' Energenti id of electricity; the heat pumps' and electric heaters' carrier.
    ''' </summary>
    Private Const idElektrika As Integer = MEI.eEnergenti.ElektricnaEnergija

    Private pProjekt As Projekt
    Private pAnaliza As AnalizaStavba
    Private pToplotaElektrika As DataTable
    Private pKazalniki As DataTable
    Private pOstalo As DataTable
    Private pIzkazOkna As IzkazOkna
    Private pIzkazZunanje As DataTable

    Private pKazalnikiSistemov As New SortedList
    Private pKazalnikiElektrika As New KazalnikiSistema
    ''' <summary>
    ''' Energy of each eIzjemeOVE source in kWh/a; KoncnaEnergija holds the generators' heat output.
    ''' </summary>
    Private pIzjeme(5) As Double
    Private pVnosGeneratorjev As Double
    Private pToplotaOkoljaTV As Double
    Private pElektrikaOVE As Double
    Private pQp, pCO2 As Double
    ''' <summary>
    ''' Ids of the zones the cooling systems serve.
    ''' </summary>
    Private pHlajeneCone As New List(Of String)

    ''' <summary>
    ''' Monthly solar figures of all systems, index 12 the year: collector output, distribution loss
    ''' of the solar loop, heat returned by its pump.
    ''' </summary>
    Public Qoutwsol(12) As Double
    Public Qdsoll(12) As Double
    Public Qdrhhsol(12) As Double

    Public ogrevalniSistemi As New ArrayList
    Public oveSistemi As New ArrayList
    Public GeneratorjiToplote As New ArrayList
    Public GeneratorjiTV As New ArrayList
    ''' <summary>
    ''' Heating tanks (HranilnikToplote) and hot-water tanks (HranilnikToploteTV), each numbered
    ''' within its system and linked with its generators as the system's analysis links them.
    ''' </summary>
    Public hranilniki As New ArrayList
    Public razvodOgr As New ArrayList
    ''' <summary>
    ''' Hot-water distribution of the combined heating systems (RazvodniSistem) and of the
    ''' hot-water systems (RazvodniSistemTV).
    ''' </summary>
    Public razvodTV As New ArrayList

    Public Sub New()
        pProjekt = skupni.izbraniProjekt
        pAnaliza = New AnalizaStavba(pProjekt)
        pAnaliza.NastaviPravilnik()
        ' The reference climate first; it leaves the analysis at the project's own climate.
        pAnaliza.PridobiZReferencnoKlimo()

        PripraviToplotaElektrika()
        PotrebaCon()
        PridobiOgrevanje()
        PridobiTV()
        PridobiMojeSisteme()
        PridobiHlajenje()
        PridobiPrezracevanje()
        PridobiRazsvetljavo()
        PridobiOVE()
        SestejToplotaElektrika()
        IzracunajEnergente()
        PripraviKazalnike()
        PripraviOstalo()
    End Sub

#Region "Sistemi"

    ''' <summary>
    ''' Monthly heating and cooling need of the heated zones, each month given to the season with
    ''' the larger need, as AnalizaStavba adds them up.
    ''' </summary>
    Private Sub PotrebaCon()
        Dim pravilnik As skupni.PravilnikEnum = skupni.PravilnikEnum.Pravilnik2010
        If pProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then pravilnik = skupni.PravilnikEnum.Pravilnik2002
        For Each vnos As DictionaryEntry In pAnaliza.coneCollection
            Dim zima As New AnalizaCona(pProjekt, vnos.Value, skupni.eSezonaTip.Zima, pravilnik)
            zima.Pridobi()
            Dim poletje As New AnalizaCona(pProjekt, vnos.Value, skupni.eSezonaTip.Poletje, skupni.PravilnikEnum.Pravilnik2010)
            poletje.IndeksiPrenosaZaHlajenje = zima.IndeksiPrenosaZaHlajenje
            poletje.Pridobi()
            For m As Integer = 0 To 11
                zima.PopraviQn(m, poletje(m))
                poletje.PopraviQn(m, zima(m))
                Pristej(vrQnh, m, zima(m))
                Pristej(vrQnc, m, poletje(m))
            Next
        Next
    End Sub

    Private Sub PridobiOgrevanje()
        Dim seznam As New SistemiOgrevanja(pProjekt)
        seznam.Pridobi()
        For Each vnos As DictionaryEntry In pAnaliza.coneCollection
            CType(vnos.Value, Cona).ogrevalaCollection = New ArrayList
        Next
        For Each r As DataRow In seznam.Rows
            Dim s As New SistemOgrevanja(pProjekt, CInt(r("idSistem")))
            s.AnalizirajSistem()
            ogrevalniSistemi.Add(s)
            Dim t As DataTable = s.AnalizaSistema
            Pristej(vrQw, t, "Qw")
            Pristej(vrQfh, t, "Qf,h")
            Pristej(vrQfw, t, "Qf,w")
            Pristej(vrQove, t, "Qove")
            Pristej(vrWh, t, "Wf,h")
            Pristej(vrWw, t, "Wf,w")
            SoncniSistemi(t)

            Dim generatorji As ArrayList = s.GT(False).ToObjectCollection()
            For Each g As GeneratorToplote In generatorji
                GeneratorjiToplote.Add(g)
                Select Case CInt(g("idVirEnergije"))
                    Case 6
                        ' Solar heat is read from the Qsol rows.
                    Case 4
                        ' Electricity: electric heaters and heat pumps' drive energy are in Wf,h.
                        If g.JeToplotnaCrpalka Then
                            ToplotaCrpalke(g("idVrstaTC"), g.OddajaToplote - g.VnesenaEnergija, g.OddajaToploteTV - g.VnesenaEnergijaTV)
                        End If
                    Case Else
                        KazalnikEnergenta(EnergentVira(g("idVirEnergije"), g("idVrstaGT"))).DovedenaEnergija += g.VnesenaEnergija
                        If g("idVirEnergije") = 3 Then pIzjeme(eIzjemeOVE.TrdnaBiomasa) += g.VnesenaEnergija
                        If g("idVirEnergije") = 5 AndAlso (g("idVrstaGT") = 20 OrElse g("idVrstaGT") = 21) Then
                            pIzjeme(eIzjemeOVE.DaljinskoOgrHla) += g.OddajaToplote
                        End If
                End Select
                If g("idVirEnergije") <> 6 Then
                    pIzjeme(eIzjemeOVE.KoncnaEnergija) += g.OddajaToplote
                    pVnosGeneratorjev += g.VnesenaEnergija
                End If
            Next

            Dim h As ArrayList = s.HT(False).ToObjectCollection()
            For i As Integer = 0 To h.Count - 1
                Dim ht As HranilnikToplote = h(i)
                ht.zaporedna = i + 1
                For Each g As GeneratorToplote In generatorji
                    If g.Id = ht("idGT") Then ht.PovezaniGeneratorji.Add(g)
                Next
                hranilniki.Add(ht)
            Next
            razvodOgr.AddRange(s.RS(False).ToObjectCollection())
            If s.ToplaVoda Then razvodTV.AddRange(s.RStv(False).ToObjectCollection())

            ' The emitters, in the zones they serve, with the year's heat handed to them (the zone's
            ' need and the emitters' loss) and their auxiliary energy, as the register reads them.
            For Each o As Ogrevalo In s.Ogrevala(False).ToObjectCollection()
                For Each id As String In CStr(o("idCona")).Split(","c)
                    If id = "" OrElse Not pAnaliza.coneCollection.ContainsKey(CInt(id)) OrElse Not s.coneCollection.ContainsKey(CInt(id)) Then Continue For
                    Dim og As New genericData(o.Id)
                    og("idVrstaOgreval") = o("idVrstaOgreval")
                    og("idRegulacijaTemp") = o("idRegulacijaTemp")
                    og("Qhemin") = s.coneCollection(CInt(id))("QNH") + s.LetnaVr("Qh,em,l")
                    og("Whem") = s.LetnaVr("Wh,em")
                    CType(pAnaliza.coneCollection(CInt(id)), Cona).ogrevalaCollection.Add(og)
                Next
            Next
        Next
    End Sub

    Private Sub PridobiTV()
        Dim seznam As New SistemiTV(pProjekt)
        seznam.Pridobi()
        For Each s As SistemTV In seznam.ToObjectCollection()
            s.AnalizirajSistem()
            Dim t As DataTable = s.AnalizaSistema
            Pristej(vrQw, t, "Qw")
            Pristej(vrQfw, t, "Qf,w")
            Pristej(vrQove, t, "Qove")
            Pristej(vrWw, t, "Wf,w")
            SoncniSistemi(t)

            Dim generatorji As ArrayList = s.GT(False).ToObjectCollection()
            For Each g As GeneratorTV In generatorji
                GeneratorjiTV.Add(g)
                Select Case CInt(g("idVirEnergije"))
                    Case 6
                    Case 4
                        ' Electricity: electric water heaters and heat pumps' drive energy are in Wf,w.
                        If g.JeToplotnaCrpalka Then
                            Dim okolje As Double = g.OddajaToplote - g.VnesenaEnergija
                            ToplotaCrpalke(g("idVrstaTC"), okolje, okolje)
                        End If
                    Case Else
                        KazalnikEnergenta(EnergentVira(g("idVirEnergije"), g("idVrstaGTV"))).DovedenaEnergija += g.VnesenaEnergija
                        If g("idVirEnergije") = 3 Then pIzjeme(eIzjemeOVE.TrdnaBiomasa) += g.VnesenaEnergija
                        If g("idVirEnergije") = 5 AndAlso (g("idVrstaGTV") = 20 OrElse g("idVrstaGTV") = 21) Then
                            pIzjeme(eIzjemeOVE.DaljinskoOgrHla) += g.OddajaToplote
                        End If
                End Select
                If g("idVirEnergije") <> 6 Then
                    pIzjeme(eIzjemeOVE.KoncnaEnergija) += g.OddajaToplote
                    pVnosGeneratorjev += g.VnesenaEnergija
                End If
            Next

            Dim h As ArrayList = s.HT(False).ToObjectCollection()
            For i As Integer = 0 To h.Count - 1
                Dim ht As HranilnikToploteTV = h(i)
                ht.zaporedna = i + 1
                If ht("idGTV") <> "" Then
                    For Each sid As String In CStr(ht("idGTV")).Split(","c)
                        For Each g As GeneratorTV In generatorji
                            If g.Id = CInt(sid) Then ht.PovezaniGeneratorji.Add(g)
                        Next
                    Next
                End If
                hranilniki.Add(ht)
            Next
            razvodTV.AddRange(s.RS(False).ToObjectCollection())
        Next
    End Sub

    ''' <summary>
    ''' Ambient heat of a heat pump, all of it and the hot-water part; a brine/water pump
    ''' (VrstaTC 2) draws it from the ground.
    ''' </summary>
    Private Sub ToplotaCrpalke(ByVal idVrstaTC As Object, ByVal okolje As Double, ByVal okoljeTV As Double)
        If CInt(idVrstaTC) = 2 Then
            pIzjeme(eIzjemeOVE.GeotermalnaEnergija) += okolje
        Else
            pIzjeme(eIzjemeOVE.ToplotaOkolja) += okolje
        End If
        pToplotaOkoljaTV += okoljeTV
    End Sub

    ''' <summary>
    ''' Solar collectors of an analysed system: their output, loop loss and returned pump heat by
    ''' month, and their net heat (the Qsol rows).
    ''' </summary>
    Private Sub SoncniSistemi(ByVal t As DataTable)
        For Each r As DataRow In t.Rows
            Dim ime As String = CStr(r(0))
            Dim tabela() As Double = Nothing
            If ime.StartsWith("Qout,") AndAlso ime.Contains(",sol") Then
                tabela = Qoutwsol
            ElseIf ime.StartsWith("Qd,sol,l") Then
                tabela = Qdsoll
            ElseIf ime.StartsWith("Qd,rh") AndAlso ime.Contains("sol") Then
                tabela = Qdrhhsol
            ElseIf ime.StartsWith("Qsol,") Then
                pIzjeme(eIzjemeOVE.SoncnoObsevanje) += CDbl(r(13))
            End If
            If tabela IsNot Nothing Then
                For m As Integer = 1 To 12
                    tabela(m - 1) += CDbl(r(m))
                    tabela(12) += CDbl(r(m))
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Own systems: monthly heat of their own carrier (heating, or hot water for VrstaSistema 2)
    ''' with their own factors and renewable share, and electricity.
    ''' </summary>
    Private Sub PridobiMojeSisteme()
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM SistemMoj WHERE idProjekt = ? ORDER BY idSistem", skupni.con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Dim t As New DataTable
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            rs = cmd.ExecuteReader()
            t.Load(rs)
        Catch ex As Exception
            Throw New Exception("<Pridobi moje sisteme>" & vbLf & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
        End Try

        For Each r As DataRow In t.Rows
            Dim k As New KazalnikiSistema
            k.VirEnergije = Stevilo(r("Naziv"), "")
            k.FaktorPretvorbeEnergija = Stevilo(r("faktorPretvorbe"))
            k.FaktorPretvorbeCo2 = Stevilo(r("emisijeCO2"))
            pKazalnikiSistemov.Add("M" & CStr(r("idSistem")), k)
            Dim tv As Boolean = Stevilo(r("idVrsta")) = 2
            For m As Integer = 0 To 11
                Dim toplota As Double = Stevilo(r("toplota" & Format(m + 1, "00")))
                Dim toplotaOVE As Double = toplota * Stevilo(r("delezOVE")) / 100
                k.DovedenaEnergija += toplota
                pIzjeme(eIzjemeOVE.TrdnaBiomasa) += toplotaOVE
                Pristej(If(tv, vrQfw, vrQfh), m, toplota)
                Pristej(vrQove, m, toplotaOVE)
                Pristej(If(tv, vrWw, vrWh), m, Stevilo(r("energija" & Format(m + 1, "00"))))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Cooling: the delivered energy for cooling (Qf,c) is electricity unless the system runs on gas
    ''' or district heat (HlaVirEnergije 2, 3); its auxiliary energy always is.
    ''' </summary>
    Private Sub PridobiHlajenje()
        Dim seznam As New SistemiHlajenja(pProjekt)
        seznam.Pridobi()
        For Each r As DataRow In seznam.Rows
            Dim s As New SistemHlajenja(pProjekt, CInt(r("idSistem")))
            s.AnalizirajSistem()
            Dim t As DataTable = s.AnalizaSistema
            Select Case CInt(s("idVirEnergije"))
                Case 2, 3
                    Pristej(vrQfc, t, "Qf,c")
                    KazalnikEnergenta(If(CInt(s("idVirEnergije")) = 2, MEI.eEnergenti.ZemeljskiPlin, MEI.eEnergenti.DaljinskaToplota)).DovedenaEnergija += CDbl(Vrstica(t, "Qf,c")(13))
                Case Else
                    Pristej(vrWc, t, "Qf,c")
            End Select
            Pristej(vrWc, t, "Wc,aux")
            If s("idCona") <> "" Then
                For Each idCona As String In CStr(s("idCona")).Split(","c)
                    If Not pHlajeneCone.Contains(idCona) Then pHlajeneCone.Add(idCona)
                Next
            End If
        Next
    End Sub

    Private Sub PridobiPrezracevanje()
        Dim seznam As New SistemiPrezrac(pProjekt)
        seznam.Pridobi()
        For Each r As DataRow In seznam.Rows
            Dim s As New SistemPrezrac(pProjekt, CInt(r("idSistem")))
            s.AnalizirajSistem()
            Pristej(vrWv, s.AnalizaSistema, "Energija naprav")
            Pristej(vrWv, s.AnalizaSistema, "Energija ventilatorjev")
        Next
    End Sub

    ''' <summary>
    ''' Lighting has a yearly energy only; it is spread over the months by their days.
    ''' </summary>
    Private Sub PridobiRazsvetljavo()
        Dim seznam As New SistemiRazsvet(pProjekt)
        seznam.Pridobi()
        For Each r As DataRow In seznam.Rows
            Dim s As New SistemRazsvet(pProjekt, CInt(r("idSistem")))
            s.PovrsinaStavbe = Stevilo(r(2))
            Dim energija As Double = s.Energija
            For m As Integer = 0 To 11
                Pristej(vrWl, m, energija * skupni.stDniMesec(m) / 365)
            Next
        Next
    End Sub

    Private Sub PridobiOVE()
        Dim seznam As New SistemiOVE(pProjekt)
        seznam.Pridobi()
        For Each r As DataRow In seznam.Rows
            Dim s As New SistemOve(pProjekt, CInt(r("idSistem")))
            s.AnalizirajSistem()
            oveSistemi.Add(s)
            Pristej(vrWove, s.AnalizaSistema, "QPV")
        Next
    End Sub

#End Region

#Region "Energenti"

    ''' <summary>
    ''' The Energenti carrier of a generator's VirEnergije (1 gas, 2 oil, 3 wood biomass, 5 district
    ''' heat, by its kind 20 from renewables, 21 from cogeneration).
    ''' </summary>
    Private Shared Function EnergentVira(ByVal idVir As Integer, ByVal idVrsta As Integer) As Integer
        Select Case idVir
            Case 1 : Return MEI.eEnergenti.ZemeljskiPlin
            Case 2 : Return MEI.eEnergenti.ELKO
            Case 3 : Return MEI.eEnergenti.LesnaBiomasa
            Case Else
                If idVrsta = 20 Then Return MEI.eEnergenti.DaljinskaToplotaBiomasa
                If idVrsta = 21 Then Return MEI.eEnergenti.DaljinskaToplotaKogeneracija
                Return MEI.eEnergenti.DaljinskaToplota
        End Select
    End Function

    ''' <summary>
    ''' The indicators of an Energenti carrier, made with its factors on first use.
    ''' </summary>
    Private Function KazalnikEnergenta(ByVal id As Integer) As KazalnikiSistema
        Dim kljuc As String = CStr(id)
        If Not pKazalnikiSistemov.ContainsKey(kljuc) Then
            pKazalnikiSistemov.Add(kljuc, NovEnergent(id))
        End If
        Return pKazalnikiSistemov(kljuc)
    End Function

    Private Shared Function NovEnergent(ByVal id As Integer) As KazalnikiSistema
        Dim k As New KazalnikiSistema
        Dim e As Hashtable = TipEnergent.Energent(id)
        If e IsNot Nothing Then
            k.VirEnergije = Stevilo(e("Energent"), "")
            k.FaktorPretvorbeEnergija = Stevilo(e("FaktorPrimarna"))
            k.FaktorPretvorbeCo2 = Stevilo(e("FaktorCO2"))
        End If
        Return k
    End Function

    ''' <summary>
    ''' Primary energy and CO2 of every carrier. Electricity is what the building uses (Wf) less
    ''' what its photovoltaics give, up to that use.
    ''' </summary>
    Private Sub IzracunajEnergente()
        pKazalnikiElektrika = NovEnergent(idElektrika)
        Dim elektrika As Double = Letno(vrWf)
        pElektrikaOVE = Math.Min(elektrika, Letno(vrWove))
        pKazalnikiElektrika.DovedenaEnergija = elektrika - pElektrikaOVE

        pQp = 0
        pCO2 = 0
        For Each vnos As DictionaryEntry In pKazalnikiSistemov
            Izracunaj(vnos.Value)
        Next
        Izracunaj(pKazalnikiElektrika)
    End Sub

    Private Sub Izracunaj(ByVal k As KazalnikiSistema)
        k.PrimarnaEnergija = k.DovedenaEnergija * k.FaktorPretvorbeEnergija
        k.Emisije = k.DovedenaEnergija * k.FaktorPretvorbeCo2
        pQp += k.PrimarnaEnergija
        pCO2 += k.Emisije
    End Sub

    ''' <summary>
    ''' Delivered energy by the register's energy codes (Sifra, the key): fuels, district heat,
    ''' electricity from the grid, and solar, ambient and geothermal heat.
    ''' </summary>
    Public Function IzvozEIEnergenti() As DataTable
        Dim t As New DataTable("Energenti")
        t.Columns.Add("Sifra", GetType(Integer))
        t.Columns.Add("Naziv", GetType(String))
        t.Columns.Add("Vrednost", GetType(Double))
        t.PrimaryKey = New DataColumn() {t.Columns("Sifra")}
        ' Energenti id (MEI.eEnergenti) to register code: 1 natural gas (zp), 2/3 LPG (UNP), 4 oil (elko),
        ' 5 coal (P), 6-8 district heat (DT), 9 wood biomass (LB).
        Dim sifre As New Hashtable From {{"1", 1}, {"2", 7}, {"3", 7}, {"4", 2}, {"5", 4}, {"6", 5}, {"7", 5}, {"8", 5}, {"9", 3}}
        For Each vnos As DictionaryEntry In pKazalnikiSistemov
            If sifre.ContainsKey(vnos.Key) Then
                Dim k As KazalnikiSistema = vnos.Value
                DodajEnergent(t, sifre(vnos.Key), k.VirEnergije, k.DovedenaEnergija)
            End If
        Next
        DodajEnergent(t, 9, pKazalnikiElektrika.VirEnergije, pKazalnikiElektrika.DovedenaEnergija)
        DodajEnergent(t, 10, "Sončna energija", pIzjeme(eIzjemeOVE.SoncnoObsevanje))
        DodajEnergent(t, 12, "Toplota okolja", pIzjeme(eIzjemeOVE.ToplotaOkolja))
        DodajEnergent(t, 13, "Geotermalna energija", pIzjeme(eIzjemeOVE.GeotermalnaEnergija))
        Return t
    End Function

    Private Shared Sub DodajEnergent(ByVal t As DataTable, ByVal sifra As Integer, ByVal naziv As String, ByVal vrednost As Double)
        If vrednost <= 0 Then Return
        Dim r As DataRow = t.Rows.Find(sifra)
        If r Is Nothing Then
            t.Rows.Add(sifra, naziv, vrednost)
        Else
            r("Vrednost") += vrednost
        End If
    End Sub

#End Region

#Region "Pomozne"

    ''' <summary>
    ''' The row of an analysis table whose label (column 0) is ime, or Nothing.
    ''' </summary>
    Private Shared Function Vrstica(ByVal analiza As DataTable, ByVal ime As String) As DataRow
        If analiza Is Nothing Then Return Nothing
        For Each r As DataRow In analiza.Rows
            If CStr(r(0)) = ime Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds the months of row ime of a system's analysis (columns 1 to 12) to a row of
    ''' ToplotaElektrika; a system without that row adds nothing.
    ''' </summary>
    Private Sub Pristej(ByVal vrstica As Integer, ByVal analiza As DataTable, ByVal ime As String)
        Dim r As DataRow = IzkazStavbe.Vrstica(analiza, ime)
        If r Is Nothing Then Return
        For m As Integer = 0 To 11
            Pristej(vrstica, m, CDbl(r(m + 1)))
        Next
    End Sub

    Private Sub Pristej(ByVal vrstica As Integer, ByVal mesec As Integer, ByVal vrednost As Double)
        pToplotaElektrika.Rows(vrstica)(mesec + 1) += vrednost
    End Sub

    ''' <summary>
    ''' A database value as a number (or as the given default for DBNull and Nothing).
    ''' </summary>
    Private Shared Function Stevilo(ByVal o As Object, Optional ByVal privzeto As Object = 0) As Object
        If o Is Nothing OrElse IsDBNull(o) Then Return privzeto
        Return o
    End Function

#End Region

End Class
