Imports System.Data.OleDb

Partial Public Class AnalizaCona

    ''' <summary>
    ''' An opaque construction as the hourly cooling load needs it.
    ''' </summary>
    Private Structure Element
        Dim HA As Double
        Dim Smer As Object
        Dim Prezracevana As Boolean
    End Structure

    Private Structure OknoAnalize
        Dim A As Double
        Dim U As Double
        ''' <summary>
        ''' The window's stored solar area As (area × shading × g × 0.9).
        ''' </summary>
        Dim Aso As Double
        Dim FcOgrevanje As Double
        Dim FcHlajenje As Double
        Dim Smer As String
        Dim Naklon As Integer
        Dim ZunanjeSencilo As Boolean
    End Structure

    Private pStene As List(Of Element)
    Private pStrehe As List(Of Element)
    Private pOkna As List(Of OknoAnalize)
    ''' <summary>
    ''' A × U × b of the walls and windows towards linked unheated zones.
    ''' </summary>
    Private pHNeogrevane As Double

    ''' <summary>
    ''' Computes the whole analysis from the zone and project as they stand. A winter analysis also
    ''' sets IndeksiPrenosaZaHlajenje; a summer one reads them.
    ''' </summary>
    Public Sub Pridobi()
        PocistiVrednosti()
        Dim ogrevanje As Boolean
        If pServisPodan Then
            ogrevanje = (pServis = skupni.eServisTemperatura.Ogrevanje)
        Else
            ogrevanje = (pSezona = skupni.eSezonaTip.Zima)
        End If
        pTi = If(ogrevanje, pCona.TempZaAnalizo(), pCona.TempZaAnalizoPoleti())

        PridobiOvoj()
        PridobiToplotneMostove()
        PridobiPrezracevanje()
        IzracunajMesece()
        If pSezona = skupni.eSezonaTip.Poletje Then IzracunajHladilnoObremenitev()
        sestejQn()
    End Sub

#Region " Ovoj "

    Private Sub PridobiOvoj()
        pStene = New List(Of Element)
        pStrehe = New List(Of Element)
        pOkna = New List(Of OknoAnalize)
        pHNeogrevane = 0

        ' Walls and roofs, with those of other zones that name this zone as their linked zone,
        ' as AnalizaKonstOvoj takes them.
        For Each v As Object() In Preberi("SELECT a.Povrsina, a.Ucalc, a.b, a.Smer, a.Prezracevana, b.idVrstaKonstrukcije, b.Udov " & _
                "FROM (Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije = b.idTipKonstrukcije) " & _
                "WHERE (a.idProjekt = ?) AND (a.idCona = ? OR a.idPovezanaCona = ?) AND (b.idVrstaKonstrukcije IN (1, 2))", _
                "Pridobi konstrukcije za analizo cone", pProjekt.Id, pCona.Id, pCona.Id)
            Dim e As New Element
            e.HA = DodajKonstrukcijo(v(0), v(1), Stevilo(v(2), 1), v(6))
            e.Smer = v(3)
            e.Prezracevana = (Stevilo(v(4)) = skupni.ePrezracevanje.Prezracevana)
            If CInt(v(5)) = 1 Then pStene.Add(e) Else pStrehe.Add(e)
        Next

        For Each v As Object() In Preberi("SELECT a.Povrsina, a.Ucalc, a.b, b.Udov FROM (KonstrukcijaTla a INNER JOIN TipKonstrukcije b " & _
                "ON a.idTipKonstrukcije = b.idTipKonstrukcije) WHERE (a.idProjekt = ?) AND (a.idCona = ?)", _
                "Pridobi konstrukcije tal za analizo cone", pProjekt.Id, pCona.Id)
            DodajKonstrukcijo(v(0), v(1), Stevilo(v(2), 1), v(3))
        Next

        For Each v As Object() In Preberi("SELECT a.Povrsina, a.TopPrehOkna, a.As, a.FcOgrevanje, a.FcHlajenje, a.Smer, a.Naklon, a.idSencilaZunaj " & _
                "FROM Okno a WHERE a.idProjekt = ? AND a.idCona = ?", "Pridobi okna za analizo cone", pProjekt.Id, pCona.Id)
            Dim o As New OknoAnalize
            o.A = Stevilo(v(0))
            o.U = Stevilo(v(1))
            o.Aso = Stevilo(v(2))
            o.FcOgrevanje = Stevilo(v(3), 1)
            o.FcHlajenje = Stevilo(v(4), 1)
            o.Smer = If(IsDBNull(v(5)), "", CStr(v(5)))
            o.Naklon = CInt(Stevilo(v(6), 90))
            ' Sencilo 1 is "Okno brez senčila".
            o.ZunanjeSencilo = Stevilo(v(7), 1) > 1
            pOkna.Add(o)
            pSumUA += o.A * o.U
            pPovrsina += o.A
            pPovrsinaOken += o.A
        Next

        ' Unheated zones linked to this one: their partition walls (kind 7) and the windows in
        ' them, reduced by the unheated zone's factor b.
        For Each idc As Object() In Preberi("SELECT a.idCona FROM Cona a WHERE a.idProjekt = ? AND a.idPovezanaCona = ?", _
                "Pridobi povezane cone za analizo cone", pProjekt.Id, pCona.Id)
            Dim b As Double = New Cona(pProjekt, CInt(idc(0))).Izracunajb()
            For Each v As Object() In Preberi("SELECT a.Povrsina, a.Ucalc, b.Udov FROM (Konstrukcija a INNER JOIN TipKonstrukcije b " & _
                    "ON a.idTipKonstrukcije = b.idTipKonstrukcije) WHERE (a.idProjekt = ?) AND (a.idCona = ?) AND (b.idVrstaKonstrukcije IN (7))", _
                    "Pridobi predelne zidove za analizo cone", pProjekt.Id, CInt(idc(0)))
                pHNeogrevane += DodajKonstrukcijo(v(0), v(1), b, v(2))
            Next
            For Each v As Object() In Preberi("SELECT a.Povrsina, a.TopPrehOkna FROM Okno a WHERE a.idProjekt = ? AND a.idCona = ?", _
                    "Pridobi okna povezane cone za analizo cone", pProjekt.Id, CInt(idc(0)))
                pHNeogrevane += DodajKonstrukcijo(v(0), v(1), b, DBNull.Value)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds an opaque element to the envelope sums and the compliance check, and gives its A × U × b.
    ''' </summary>
    Private Function DodajKonstrukcijo(ByVal povrsina As Object, ByVal u As Object, ByVal b As Double, ByVal udov As Object) As Double
        Dim a As Double = Stevilo(povrsina)
        Dim uc As Double = Stevilo(u)
        If Not IsDBNull(udov) AndAlso uc >= CDbl(udov) Then pUstreznost = False
        pSumUA += a * uc * b
        pPovrsina += a
        Return a * uc * b
    End Function

    ''' <summary>
    ''' A bridge with Metoda 0 is the increase of U for the whole envelope (length 1); the others are
    ''' linear bridges, length × ψ.
    ''' </summary>
    Private Sub PridobiToplotneMostove()
        For Each v As Object() In Preberi("SELECT a.Dolzina, a.Prehodnost, a.Metoda FROM ToplotniMost a WHERE a.idProjekt = ? AND a.idCona = ?", _
                "Pridobi toplotne mostove za analizo cone", pProjekt.Id, pCona.Id)
            If Stevilo(v(2)) = 0 Then
                pDodatekTM += Stevilo(v(0)) * Stevilo(v(1))
            Else
                pSumPsiL += Stevilo(v(0)) * Stevilo(v(1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The air flows the zone stores for the season (Vc, VcP with infiltration, as the zone editor
    ''' computes them). Only ventilation with heat recovery (3) in winter has a recovery factor.
    ''' </summary>
    Private Sub PridobiPrezracevanje()
        Dim poleti As Boolean = (pSezona = skupni.eSezonaTip.Poletje)
        pVc = Stevilo(pCona(If(poleti, "VcP", "Vc")))
        pKolicinaZraka = Stevilo(pCona(If(poleti, "KolZrakaP", "KolZraka")))
        pIzkoristekVracanja = 0
        If Not poleti AndAlso Stevilo(pCona("idPrezracevanje")) = 3 Then pIzkoristekVracanja = Stevilo(pCona("IzkVracTop")) / 100
        pHv = 0.34 * pVc
    End Sub

#End Region

#Region " Mesečni izračun "

    ''' <summary>
    ''' Losses and gains of each month at the project's monthly temperature, the utilisation factor
    ''' with a = 1 + τ/τ0 (τ0 15 h, 16 h under the 2002 rules) and the need, all scaled to the part of
    ''' the month that belongs to this season.
    ''' </summary>
    Private Sub IzracunajMesece()
        Dim zima As Boolean = (pSezona = skupni.eSezonaTip.Zima)
        Dim delez() As Double = skupni.TabelaOgrevanjeHlajenje(pProjekt.ZacetekOgrevanja, pProjekt.KonecOgrevanja, pSezona, If(zima, Nothing, pIndeksiPrenosa))
        Dim h As Double = Ht
        Dim tau As Double = KapacitetaCone() / 3600 / (h + pHv)
        Dim a As Double = 1 + tau / If(pPravilnik = skupni.PravilnikEnum.Pravilnik2002, 16, 15)
        Dim notranji As Double = Stevilo(pCona(If(zima, "NotranjiViri", "NotranjiViriP"))) * PovrsinaOrig
        Dim sevanje() As Double = SoncniDobitki(zima)
        If zima Then pIndeksiPrenosa = New Double(11) {}

        For m As Integer = 0 To 11
            ' kWh per W of a month
            Dim ure As Double = 24 * skupni.stDniMesec(m) / 1000
            Dim te As Double = pProjekt.MesecnaTemperatura(m + 1)
            Dim qt As Double = h * (pTi - te) * ure
            Dim qv As Double = pHv * (pTi - TemperaturaDovoda(m, te, zima)) * ure
            Dim qi As Double = notranji * ure
            Dim qs As Double = sevanje(m)
            Dim izgube As Double = qt + qv
            Dim dobitki As Double = qi + qs
            Dim eta As Double = 0
            Dim potreba As Double = 0
            If zima Then
                If izgube > 0 Then
                    eta = Izkoristek(dobitki / izgube, a)
                    potreba = Math.Max(0, izgube - eta * dobitki)
                End If
                pIndeksiPrenosa(m) = 1 - delez(m)
                If delez(m) > 0 AndAlso potreba = 0 Then pIndeksiPrenosa(m) = 1
            ElseIf dobitki > 0 Then
                eta = Izkoristek(izgube / dobitki, a)
                potreba = Math.Max(0, dobitki - eta * izgube)
            End If

            Dim f As Double = delez(m)
            Rows(vrTransmisija)(m + 1) = f * qt
            Rows(vrPrezracevanje)(m + 1) = f * qv
            Rows(vrNotranjiViri)(m + 1) = f * qi
            Rows(vrSoncnoSevanje)(m + 1) = f * qs
            Rows(vrIzkoristek)(m + 1) = If(f > 0, eta, 0.0)
            Rows(vrQn)(m + 1) = f * potreba
        Next
    End Sub

    ''' <summary>
    ''' Utilisation factor (1 − γ^a) / (1 − γ^(a+1)) of the ratio γ, a / (a + 1) at γ = 1 and 1 for
    ''' γ ≤ 0. In winter γ is gains over losses, in summer losses over gains.
    ''' </summary>
    Private Shared Function Izkoristek(ByVal gama As Double, ByVal a As Double) As Double
        If gama <= 0 Then Return 1
        If Math.Abs(gama - 1) < 0.000001 Then Return a / (a + 1)
        Return (1 - gama ^ a) / (1 - gama ^ (a + 1))
    End Function

    ''' <summary>
    ''' Internal heat capacity in J/K, the net area times the factor of the way of building that
    ''' Cona.Kapaciteta shows (0.18, 0.324, 0.468 MJ/m²K).
    ''' </summary>
    Private Function KapacitetaCone() As Double
        Dim faktor As Double
        Select Case NacinGradnje()
            Case skupni.eNacinGradnje.LahkaGradnja
                faktor = 180000
            Case skupni.eNacinGradnje.TezkaGradnja
                faktor = 468000
            Case Else
                faktor = 324000
        End Select
        Return faktor * PovrsinaOrig
    End Function

    Private Function NacinGradnje() As skupni.eNacinGradnje
        Dim s As Integer = CInt(Stevilo(pCona("SifraG"), 2))
        If s < 1 OrElse s > 3 Then s = 2
        Return CType(s, skupni.eNacinGradnje)
    End Function

    ''' <summary>
    ''' Supply air temperature: outside air, raised in winter or lowered in summer by the zone's
    ''' monthly rise or drop (frmPredgrevanje's grid) times its share when the zone has pre-conditioning.
    ''' </summary>
    Private Function TemperaturaDovoda(ByVal m As Integer, ByVal te As Double, ByVal zima As Boolean) As Double
        If Not pCona.PredOgrevanje Then Return te
        If zima Then Return te + pCona.DelezZaOgrevanje * pCona.MesecnaTemperaturaPredgrevanja(m + 1)
        Return te - pCona.DelezZaHlajenje * pCona.MesecnaTemperaturaPredhlajenja(m + 1)
    End Function

    ''' <summary>
    ''' Solar gains of the zone's windows per month in kWh: As × Fc of the season × the month's
    ''' irradiation on the window's tilt (rounded to 15°) and direction.
    ''' </summary>
    Private Function SoncniDobitki(ByVal zima As Boolean) As Double()
        Dim dobitki(11) As Double
        Dim obsevanja As New Hashtable
        For Each o As OknoAnalize In pOkna
            Dim naklon As Integer = Math.Min(90, Math.Max(0, CInt(Math.Round(o.Naklon / 15)) * 15))
            Dim smer As String = If(naklon = 0 OrElse o.Smer = "", "NI", o.Smer)
            Dim kljuc As String = naklon & smer
            If Not obsevanja.ContainsKey(kljuc) Then
                Dim mesecno(11) As Double
                For Each v As Object() In Preberi("SELECT a.Jan, a.Feb, a.Mar, a.Apr, a.Maj, a.Jun, a.Jul, a.Avg, a.Sep, a.Okt, a.Nov, a.Dec " & _
                        "FROM SoncnoObsevanje AS a WHERE a.ConaSoncnoSevanje = ? AND a.Naklon = ? AND a.Smer = ?", _
                        "Pridobi sončno obsevanje za analizo cone", pProjekt.ConaSoncnegaObsevanja, naklon, smer)
                    ' Daily irradiation in Wh/m² over the month's days gives kWh/m².
                    For m As Integer = 0 To 11
                        mesecno(m) = Stevilo(v(m)) * skupni.stDniMesec(m) / 1000
                    Next
                Next
                obsevanja(kljuc) = mesecno
            End If
            Dim fc As Double = If(zima, o.FcOgrevanje, o.FcHlajenje)
            For m As Integer = 0 To 11
                dobitki(m) += o.Aso * fc * CType(obsevanja(kljuc), Double())(m)
            Next
        Next
        Return dobitki
    End Function

#End Region

#Region " Hladilna obremenitev "

    ''' <summary>
    ''' Hourly cooling load on the design summer day of the project's climate (UrParametri,
    ''' UrSmerParametri): walls and roofs by their equivalent temperature difference, windows by
    ''' transmission and by their peak irradiation times the storage factor Sa, air, bridges and
    ''' unheated neighbours by the hour's outside temperature, internal gains by the storage factor
    ''' Si. Ground constructions are left out.
    ''' </summary>
    Private Sub IzracunajHladilnoObremenitev()
        Dim ur As UrParametri = skupni.UrParametri
        Dim urs As UrSmerParametri = skupni.UrSmerParametri
        Dim podnebje As Integer = CInt(Stevilo(pProjekt("idPodnebje"), 1))
        Dim gradnja As skupni.eNacinGradnje = NacinGradnje()
        ' Fasada 2 is a ventilated facade.
        Dim fasada As skupni.ePrezracevanje = If(Stevilo(pCona("idFasada"), 1) = 2, skupni.ePrezracevanje.Prezracevana, skupni.ePrezracevanje.Neprezracevana)
        Dim notranji As Double = Stevilo(pCona("NotranjiViriP")) * PovrsinaOrig
        Dim hZrak As Double = pHNeogrevane + pSumPsiL + pDodatekTM * pPovrsina + pHv

        Dim n As Integer = pOkna.Count - 1
        Dim smerOkna(n) As String
        Dim sevanjeOkna(n) As Double
        For i As Integer = 0 To n
            Dim razred As skupni.eNaklonIok
            If pOkna(i).Naklon < 30 Then
                razred = skupni.eNaklonIok.Horizontalno
            ElseIf pOkna(i).Naklon < 60 Then
                razred = skupni.eNaklonIok.Posevno
            Else
                razred = skupni.eNaklonIok.Vertikalno
            End If
            smerOkna(i) = SmerUr(urs, If(razred = skupni.eNaklonIok.Horizontalno, "NI", pOkna(i).Smer))
            If razred = skupni.eNaklonIok.Vertikalno Then
                sevanjeOkna(i) = urs.Lmax(CShort(podnebje), smerOkna(i))
            Else
                For h As Short = 1 To 24
                    sevanjeOkna(i) = Math.Max(sevanjeOkna(i), urs.Iok(h, smerOkna(i), razred))
                Next
            End If
        Next

        pMocHlajenja = 0
        For h As Short = 1 To 24
            Dim dt As Double = ur.T(h, podnebje) - pTi
            Dim q As Double = hZrak * dt + notranji * ur(h, gradnja)
            For Each s As Element In pStene
                q += s.HA * urs.DtStena(h, SmerUr(urs, s.Smer), gradnja, fasada)
            Next
            For Each s As Element In pStrehe
                q += s.HA * ur.DtStreha(h, gradnja, If(s.Prezracevana, skupni.ePrezracevanje.Prezracevana, skupni.ePrezracevanje.Neprezracevana))
            Next
            For i As Integer = 0 To n
                Dim sencila As skupni.eSencila = If(pOkna(i).ZunanjeSencilo, skupni.eSencila.Zunanja, skupni.eSencila.Notranja)
                q += pOkna(i).A * pOkna(i).U * dt
                q += pOkna(i).Aso * pOkna(i).FcHlajenje * sevanjeOkna(i) * urs(h, smerOkna(i), gradnja, sencila)
            Next
            pHladilnaObremenitev(h - 1) = q
            pMocHlajenja = Math.Max(pMocHlajenja, q)
        Next
    End Sub

    ''' <summary>
    ''' The direction as the hourly tables know it; an empty or unknown one is taken as "NI".
    ''' </summary>
    Private Shared Function SmerUr(ByVal urs As UrSmerParametri, ByVal smer As Object) As String
        Dim s As String = If(smer Is Nothing OrElse IsDBNull(smer), "", CStr(smer))
        If s <> "" AndAlso urs.Rows.Find(New Object() {1, s}) IsNot Nothing Then Return s
        Return "NI"
    End Function

#End Region

    ''' <summary>
    ''' Runs a query with positional parameters (String or Integer) and gives its rows.
    ''' </summary>
    Private Shared Function Preberi(ByVal sql As String, ByVal opis As String, ByVal ParamArray vrednosti() As Object) As List(Of Object())
        Dim cmd As New OleDbCommand(sql, skupni.con)
        For i As Integer = 0 To vrednosti.Length - 1
            Dim p As OleDbParameter = cmd.Parameters.Add("p" & i.ToString, If(TypeOf vrednosti(i) Is String, OleDbType.VarChar, OleDbType.Integer))
            p.Value = vrednosti(i)
        Next
        Dim vrstice As New List(Of Object())
        Dim rdr As OleDbDataReader = Nothing
        Try
            rdr = cmd.ExecuteReader()
            While rdr.Read()
                Dim v(rdr.FieldCount - 1) As Object
                For i As Integer = 0 To rdr.FieldCount - 1
                    v(i) = rdr.GetValue(i)
                Next
                vrstice.Add(v)
            End While
        Catch ex As Exception
            Throw New Exception("<" & opis & ">" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
        Return vrstice
    End Function

End Class
