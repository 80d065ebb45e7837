Partial Public Class IzkazStavbe

    ''' <summary>
    ''' Shares (in %, or the annual efficiency for KoncnaEnergija) at which a source meets the
    ''' renewable requirement alone, after the statement's notes: solar 0,25 Qp,ref, solid biomass
    ''' 0,22, heat pumps with the ground 0,14, ambient heat at least 50 % of the hot water, district
    ''' heating with at least 20 % renewable or cogenerated heat, devices at least 125 % efficient.
    ''' Without an exemption more than 25 % of the delivered energy must be renewable.
    ''' </summary>
    Private Const mejaSonce As Double = 25, mejaBiomasa As Double = 22, mejaGeotermalna As Double = 14
    Private Const mejaOkolje As Double = 50, mejaDaljinsko As Double = 20, mejaKoncna As Double = 125
    Private Const mejaOVE As Double = 25

    Private Shared ReadOnly NaziviToplotaElektrika() As String = {
        "Toplota",
        "QNH - potrebna toplota za ogrevanje",
        "QNC - potrebni hlad za hlajenje",
        "Qw - potrebna toplota za toplo vodo",
        "Qf,h - dovedena toplota za ogrevanje",
        "Qf,w - dovedena toplota za toplo vodo",
        "Qf,c - dovedena toplota za hlajenje",
        "Qf - dovedena toplota za delovanje stavbe",
        "Qove - toplota iz OVE v Qf",
        "Elektrika",
        "Wh,aux - potrebna energija za ogrevanje",
        "Ww,aux - potrebna energija za toplo vodo",
        "Wc,aux - potrebna energija za hlajenje",
        "Wv,aux - potrebna energija za prezračevanje",
        "Wl,aux - potrebna energija za razsvetljavo",
        "Wf - potrebna energija za delovanje stavbe",
        "Wove - elektrika iz OVE"}

#Region "Tabele"

    ''' <summary>
    ''' Naziv (the key), Mes1 to Mes12 in kWh and the yearly Vsota, one row per label above.
    ''' </summary>
    Private Sub PripraviToplotaElektrika()
        pToplotaElektrika = New DataTable("ToplotaElektrika")
        pToplotaElektrika.Columns.Add("Naziv", GetType(String))
        For i As Integer = 1 To 12
            pToplotaElektrika.Columns.Add("Mes" & i, GetType(Double)).DefaultValue = 0
        Next
        pToplotaElektrika.Columns.Add("Vsota", GetType(Double)).DefaultValue = 0
        pToplotaElektrika.PrimaryKey = New DataColumn() {pToplotaElektrika.Columns(0)}
        For Each naziv As String In NaziviToplotaElektrika
            pToplotaElektrika.Rows.Add(naziv)
        Next
    End Sub

    ''' <summary>
    ''' Qf is Qf,h + Qf,w + Qf,c and Wf the five electricity rows, month by month; then the years.
    ''' </summary>
    Private Sub SestejToplotaElektrika()
        With pToplotaElektrika
            For m As Integer = 1 To 12
                .Rows(vrQf)(m) = .Rows(vrQfh)(m) + .Rows(vrQfw)(m) + .Rows(vrQfc)(m)
                .Rows(vrWf)(m) = .Rows(vrWh)(m) + .Rows(vrWw)(m) + .Rows(vrWc)(m) + .Rows(vrWv)(m) + .Rows(vrWl)(m)
            Next
            For Each r As DataRow In .Rows
                Dim vsota As Double = 0
                For m As Integer = 1 To 12
                    vsota += r(m)
                Next
                r(13) = vsota
            Next
        End With
    End Sub

    Private Function Letno(ByVal vrstica As Integer) As Double
        Return pToplotaElektrika.Rows(vrstica)(13)
    End Function

    ''' <summary>
    ''' Naziv, Enota, Vrednost and Ustreza (DA/NE where the row is checked against a limit): H't
    ''' and its limit, QNH per area (per volume for non-residential buildings) and its limit, Qp,
    ''' Qp/Au and its limit, the renewable share and the yearly CO2.
    ''' </summary>
    Private Sub PripraviKazalnike()
        pKazalniki = New DataTable("Kazalniki")
        pKazalniki.Columns.Add("Naziv", GetType(String))
        pKazalniki.Columns.Add("Enota", GetType(String))
        pKazalniki.Columns.Add("Vrednost", GetType(Double))
        pKazalniki.Columns.Add("Ustreza", GetType(String)).DefaultValue = ""

        Dim enotaQnh As String = If(NamembnostStavbe = 1, "kWh/m²a", "kWh/m³a")
        Dim oznakaQnh As String = If(NamembnostStavbe = 1, "QNH/Au", "QNH/Ve")
        pKazalniki.Rows.Add("H't - koeficient specifičnih transmisijskih izgub", "W/m²K", Ht, DaNe(HtUstreza))
        pKazalniki.Rows.Add("H't dovoljeno", "W/m²K", HtMax)
        pKazalniki.Rows.Add(oznakaQnh, enotaQnh, pAnaliza.PotrebnaToplotaZaGretje, DaNe(QnhUstreza))
        pKazalniki.Rows.Add(oznakaQnh & " dovoljeno", enotaQnh, QnhDovoljenoNamembnost)
        pKazalniki.Rows.Add("Qp - potrebna primarna energija za delovanje stavbe", "kWh/a", Qp)
        pKazalniki.Rows.Add("Qp/Au", "kWh/m²a", QpAu, DaNe(QpAu <= pAnaliza.PrimarnaEnergijaDovoljeno))
        pKazalniki.Rows.Add("Qp/Au dovoljeno", "kWh/m²a", pAnaliza.PrimarnaEnergijaDovoljeno)
        pKazalniki.Rows.Add("fOVE - delež obnovljivih virov energije", "%", DelezOVE, DaNe(OVEUstreza))
        pKazalniki.Rows.Add("letni izpust CO2", "kg/a", CO2)
    End Sub

    ''' <summary>
    ''' Naziv, Vrednost, Enota: the useful and the cooled floor area, the conditioned volume and the
    ''' mean yearly outdoor temperature.
    ''' </summary>
    Private Sub PripraviOstalo()
        pOstalo = New DataTable("Ostalo")
        pOstalo.Columns.Add("Naziv", GetType(String))
        pOstalo.Columns.Add("Vrednost", GetType(Double))
        pOstalo.Columns.Add("Enota", GetType(String))
        Dim hlajena As Double = 0
        For Each idCona As String In pHlajeneCone
            Dim cona As New Cona(pProjekt, CInt(idCona))
            hlajena += Stevilo(cona("NetoPovrsina"))
        Next
        pOstalo.Rows.Add("Au - uporabna površina stavbe", Au, "m²")
        pOstalo.Rows.Add("Ac - hlajena površina stavbe", hlajena, "m²")
        pOstalo.Rows.Add("Ve - kondicionirana prostornina stavbe", Ve, "m³")
        pOstalo.Rows.Add("povprečna letna temperatura zunanjega zraka", pProjekt.PovprecnaTemperatura, "°C")
    End Sub

    Private Shared Function DaNe(ByVal ustreza As Boolean) As String
        Return If(ustreza, "DA", "NE")
    End Function

    ''' <summary>
    ''' The envelope's constructions (external walls, roofs, ground) of all zones: id, Naziv, Tip,
    ''' Povrsina, U and the type's limit Umax.
    ''' </summary>
    Public Sub pridobiKonstrukcije()
        pIzkazZunanje = New DataTable("IzkazZunanje")
        Dim stavki() As String = {
            "SELECT k.idKonstrukcija, k.Naziv, t.Naziv AS Tip, k.Povrsina, k.Ucalc AS U, t.Udov AS Umax " &
            "FROM Konstrukcija AS k INNER JOIN TipKonstrukcije AS t ON k.idTipKonstrukcije = t.idTipKonstrukcije " &
            "WHERE k.idProjekt = ? AND t.idVrstaKonstrukcije IN (1, 2) ORDER BY k.idKonstrukcija",
            "SELECT k.idKonstrukcijaTla, k.Naziv, t.Naziv AS Tip, k.Povrsina, k.Ucalc AS U, t.Udov AS Umax " &
            "FROM KonstrukcijaTla AS k INNER JOIN TipKonstrukcije AS t ON k.idTipKonstrukcije = t.idTipKonstrukcije " &
            "WHERE k.idProjekt = ? ORDER BY k.idKonstrukcijaTla"}
        For Each stavek As String In stavki
            Dim cmd As New OleDb.OleDbCommand(stavek, skupni.con)
            cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
            Dim rs As OleDb.OleDbDataReader = Nothing
            Try
                rs = cmd.ExecuteReader()
                While rs.Read()
                    If pIzkazZunanje.Columns.Count = 0 Then
                        For i As Integer = 0 To rs.FieldCount - 1
                            pIzkazZunanje.Columns.Add(rs.GetName(i), If(i = 1 OrElse i = 2, GetType(String), GetType(Double)))
                        Next
                    End If
                    Dim r As DataRow = pIzkazZunanje.NewRow
                    For i As Integer = 0 To rs.FieldCount - 1
                        r(i) = rs.GetValue(i)
                    Next
                    pIzkazZunanje.Rows.Add(r)
                End While
            Catch ex As Exception
                Throw New Exception("<Pridobi izkaz konstrukcij>" & vbLf & ex.Message)
            Finally
                If rs IsNot Nothing Then rs.Close()
            End Try
        Next
    End Sub

    Public Sub PridobiOkna()
        pIzkazOkna = New IzkazOkna(pProjekt)
        pIzkazOkna.Pridobi()
    End Sub

#End Region

#Region "Lastnosti"

    Public ReadOnly Property AnalizaStavbe() As AnalizaStavba
        Get
            Return pAnaliza
        End Get
    End Property

    Public ReadOnly Property ToplotaElektrika() As DataTable
        Get
            Return pToplotaElektrika
        End Get
    End Property

    ''' <summary>
    ''' The yearly value of a ToplotaElektrika row by its label; 0 for an unknown label.
    ''' </summary>
    Public Function LetnaVrToplotaElektrika(ByVal naziv As String) As Double
        Dim r As DataRow = pToplotaElektrika.Rows.Find(naziv)
        If r Is Nothing Then Return 0
        Return r(13)
    End Function

    Public ReadOnly Property Kazalniki() As DataTable
        Get
            Return pKazalniki
        End Get
    End Property

    Public ReadOnly Property Ostalo() As DataTable
        Get
            Return pOstalo
        End Get
    End Property

    Public ReadOnly Property IzkazZunanje() As DataTable
        Get
            Return pIzkazZunanje
        End Get
    End Property

    Public ReadOnly Property IzkazOkna() As IzkazOkna
        Get
            Return pIzkazOkna
        End Get
    End Property

    ''' <summary>
    ''' Delivered energy by carrier (fuels, district heat, own systems), keyed by the Energenti id or
    ''' "M" and the own system's id.
    ''' </summary>
    Public ReadOnly Property KazalnikiSistemov() As SortedList
        Get
            Return pKazalnikiSistemov
        End Get
    End Property

    Public ReadOnly Property KazalnikiElektrika() As KazalnikiSistema
        Get
            Return pKazalnikiElektrika
        End Get
    End Property

    Public ReadOnly Property NamembnostStavbe() As Integer
        Get
            Return pAnaliza.Namembnost
        End Get
    End Property

    Public ReadOnly Property NamembnostString() As String
        Get
            Return pAnaliza.NamembnostiString
        End Get
    End Property

    Public ReadOnly Property VrstaStavbe() As String
        Get
            Return pAnaliza.VrstaStavbe
        End Get
    End Property

    Public ReadOnly Property Au() As Double
        Get
            Return pAnaliza.PovrsinaOrig
        End Get
    End Property

    Public ReadOnly Property A() As Double
        Get
            Return pAnaliza.Povrsina
        End Get
    End Property

    Public ReadOnly Property Ve() As Double
        Get
            Return pAnaliza.Volumen
        End Get
    End Property

    Public ReadOnly Property VeNeto() As Double
        Get
            Return pAnaliza.NetoVolumen
        End Get
    End Property

    Public ReadOnly Property F0() As Double
        Get
            Return pAnaliza.fo
        End Get
    End Property

    Public ReadOnly Property z() As Double
        Get
            Return pAnaliza.z
        End Get
    End Property

    Public ReadOnly Property Hv() As Double
        Get
            Return pAnaliza.SpecVentilacijskeIzgube
        End Get
    End Property

    Private ReadOnly Property Pravilnik2002() As Boolean
        Get
            Return pProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002
        End Get
    End Property

    Public ReadOnly Property Ht() As Double
        Get
            Return pAnaliza.Ht
        End Get
    End Property

    ''' <summary>
    ''' The limit of H't: the 2002 rules' HtDovoljen, otherwise the later rules' UmDovoljen.
    ''' </summary>
    Public ReadOnly Property HtMax() As Double
        Get
            Return If(Pravilnik2002, pAnaliza.HtDovoljen, pAnaliza.UmDovoljen)
        End Get
    End Property

    Private ReadOnly Property HtUstreza() As Boolean
        Get
            Return If(Pravilnik2002, pAnaliza.HtUstreza, pAnaliza.UmUstreza)
        End Get
    End Property

    Public ReadOnly Property Qnh() As Double
        Get
            Return pAnaliza.ToplotaZaGretje
        End Get
    End Property

    ''' <summary>
    ''' The QNH limit of the project's rules, per m² of Au for residential buildings and per m³ of
    ''' Ve for the others.
    ''' </summary>
    Private ReadOnly Property QnhDovoljenoNamembnost() As Double
        Get
            Return If(Pravilnik2002, pAnaliza.ToplotaZaGretje2002Dovoljeno, pAnaliza.PotrebnaToplotaZaGretjeDovoljeno)
        End Get
    End Property

    Private ReadOnly Property QnhUstreza() As Boolean
        Get
            Return If(Pravilnik2002, pAnaliza.ToplotaZaGretje2002Ustreza, pAnaliza.PotrebnaToplotaZaGretjeUstreza)
        End Get
    End Property

    ''' <summary>
    ''' The allowed QNH in kWh/a.
    ''' </summary>
    Public ReadOnly Property QnhMax() As Double
        Get
            Return QnhDovoljenoNamembnost * If(NamembnostStavbe = 1, Au, Ve)
        End Get
    End Property

    Public ReadOnly Property QnhAu() As Double
        Get
            Return Qnh / Au
        End Get
    End Property

    Public ReadOnly Property QnhDovoljeno() As Double
        Get
            Return QnhMax / Au
        End Get
    End Property

    Public ReadOnly Property QnhVe() As Double
        Get
            Return Qnh / Ve
        End Get
    End Property

    Public ReadOnly Property QnhVeMax() As Double
        Get
            Return QnhMax / Ve
        End Get
    End Property

    Public ReadOnly Property Qnc() As Double
        Get
            Return pAnaliza.HladilnaToplota
        End Get
    End Property

    ''' <summary>
    ''' The allowed QNC in kWh/a; 0 where the rules set no limit (non-residential buildings).
    ''' </summary>
    Public ReadOnly Property QncMax() As Double
        Get
            If pAnaliza.PotrebniHladZaHlajenjeDovoljeno = Double.MaxValue Then Return 0
            Return pAnaliza.PotrebniHladZaHlajenjeDovoljeno * Au
        End Get
    End Property

    Public ReadOnly Property ReferencnaKlima() As Double
        Get
            Return pAnaliza.ReferencnaKlima
        End Get
    End Property

    Public ReadOnly Property ReferencnaKlimaAu() As Double
        Get
            Return ReferencnaKlima / Au
        End Get
    End Property

    ''' <summary>
    ''' Qf + Wf in kWh/a.
    ''' </summary>
    Public ReadOnly Property DovedenaEnergija() As Double
        Get
            Return Letno(vrQf) + Letno(vrWf)
        End Get
    End Property

    Public ReadOnly Property DovedenaEnergijaAu() As Double
        Get
            Return DovedenaEnergija / Au
        End Get
    End Property

    Public ReadOnly Property Qp() As Double
        Get
            Return pQp
        End Get
    End Property

    Public ReadOnly Property QpMax() As Double
        Get
            Return pAnaliza.PrimarnaEnergijaDovoljeno * Au
        End Get
    End Property

    Public ReadOnly Property QpAu() As Double
        Get
            Return Qp / Au
        End Get
    End Property

    Public ReadOnly Property QpVe() As Double
        Get
            Return Qp / Ve
        End Get
    End Property

    ''' <summary>
    ''' Yearly CO2 emissions in kg/a.
    ''' </summary>
    Public ReadOnly Property CO2() As Double
        Get
            Return pCO2
        End Get
    End Property

    Public ReadOnly Property CO2Au() As Double
        Get
            Return CO2 / Au
        End Get
    End Property

    Public ReadOnly Property CO2Ve() As Double
        Get
            Return CO2 / Ve
        End Get
    End Property

    ''' <summary>
    ''' Renewable heat in Qf and the photovoltaic electricity the building uses, in % of the
    ''' delivered energy.
    ''' </summary>
    Private ReadOnly Property DelezOVE() As Double
        Get
            Return Delez(Letno(vrQove) + pElektrikaOVE, DovedenaEnergija)
        End Get
    End Property

    Private ReadOnly Property OVEUstreza() As Boolean
        Get
            Return DelezOVE > mejaOVE OrElse IzjemeOVESoncnoObsevanjeUstreza OrElse IzjemeOVETrdnaBiomasaUstreza OrElse
                IzjemeOVEGeotermalnaEnergijaUstreza OrElse IzjemeOVEToplotaOkoljaUstreza OrElse
                IzjemeOVEDaljinskoOgrHlaUstreza OrElse IzjemeOVEKoncnaEnergijaUstreza
        End Get
    End Property

    ''' <summary>
    ''' DA when H't, QNH, Qp/Au and the renewable share all meet their requirements.
    ''' </summary>
    Public ReadOnly Property DosegaRaven() As String
        Get
            For Each i As Integer In New Integer() {0, 2, 5, 7}
                If pKazalniki.Rows(i)("Ustreza") <> "DA" Then Return "NE"
            Next
            Return "DA"
        End Get
    End Property

    ''' <summary>
    ''' The energy of a renewable source in kWh/a.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal izjema As eIzjemeOVE) As Double
        Get
            Return pIzjeme(izjema)
        End Get
    End Property

    Private Shared Function Delez(ByVal del As Double, ByVal celota As Double) As Double
        If celota <= 0 Then Return 0
        Return 100 * del / celota
    End Function

    Public ReadOnly Property IzjemeOVESoncnoObsevanje() As Double
        Get
            Return Delez(pIzjeme(eIzjemeOVE.SoncnoObsevanje), Letno(vrQf))
        End Get
    End Property

    Public ReadOnly Property IzjemeOVESoncnoObsevanjeUstreza() As Boolean
        Get
            Return IzjemeOVESoncnoObsevanje >= mejaSonce
        End Get
    End Property

    Public ReadOnly Property IzjemeOVETrdnaBiomasa() As Double
        Get
            Return Delez(pIzjeme(eIzjemeOVE.TrdnaBiomasa), Letno(vrQf))
        End Get
    End Property

    Public ReadOnly Property IzjemeOVETrdnaBiomasaUstreza() As Boolean
        Get
            Return IzjemeOVETrdnaBiomasa >= mejaBiomasa
        End Get
    End Property

    Public ReadOnly Property IzjemeOVEGeotermalnaEnergija() As Double
        Get
            Return Delez(pIzjeme(eIzjemeOVE.GeotermalnaEnergija), Letno(vrQf))
        End Get
    End Property

    Public ReadOnly Property IzjemeOVEGeotermalnaEnergijaUstreza() As Boolean
        Get
            Return IzjemeOVEGeotermalnaEnergija >= mejaGeotermalna
        End Get
    End Property

    ''' <summary>
    ''' Ambient heat of the heat pumps in % of the hot-water need.
    ''' </summary>
    Public ReadOnly Property IzjemeOVEToplotaOkolja() As Double
        Get
            Return Delez(pToplotaOkoljaTV, Letno(vrQw))
        End Get
    End Property

    Public ReadOnly Property IzjemeOVEToplotaOkoljaUstreza() As Boolean
        Get
            Return IzjemeOVEToplotaOkolja >= mejaOkolje
        End Get
    End Property

    Public ReadOnly Property IzjemeOVEDaljinskoOgrHla() As Double
        Get
            Return Delez(pIzjeme(eIzjemeOVE.DaljinskoOgrHla), Letno(vrQf))
        End Get
    End Property

    Public ReadOnly Property IzjemeOVEDaljinskoOgrHlaUstreza() As Boolean
        Get
            Return IzjemeOVEDaljinskoOgrHla >= mejaDaljinsko
        End Get
    End Property

    ''' <summary>
    ''' The generators' yearly heat output in % of their input.
    ''' </summary>
    Public ReadOnly Property IzjemeOVEKoncnaEnergija() As Double
        Get
            Return Delez(pIzjeme(eIzjemeOVE.KoncnaEnergija), pVnosGeneratorjev)
        End Get
    End Property

    Public ReadOnly Property IzjemeOVEKoncnaEnergijaUstreza() As Boolean
        Get
            Return IzjemeOVEKoncnaEnergija >= mejaKoncna
        End Get
    End Property

    ''' <summary>
    ''' Solar heat per m² of Au (kWh/m²a), shown for single-family houses; it meets the requirement
    ''' as the solar share does.
    ''' </summary>
    Public ReadOnly Property SSEVStanovansjskiStavbi() As Double
        Get
            Return pIzjeme(eIzjemeOVE.SoncnoObsevanje) / Au
        End Get
    End Property

    Public ReadOnly Property SSEVStanovansjskiStavbiUstreza() As Boolean
        Get
            Return IzjemeOVESoncnoObsevanjeUstreza
        End Get
    End Property

#End Region

End Class
