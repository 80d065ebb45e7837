''' <summary>
''' U-value and the monthly condensation and vapour-diffusion analysis of a construction (Glaser
''' method month by month, as in SIST EN ISO 13788). Temperatures fall linearly with the thermal
''' resistance, vapour pressure with the diffusion-equivalent thickness sd = d·µ. Interfaces where
''' the pressure would exceed saturation are condensation planes; condensate accumulates there and
''' evaporates in the months that let it.
''' </summary>
Partial Public Class Konstrukcija

    ''' <summary>Vapour permeability of still air, kg/(m·s·Pa).</summary>
    Private Const Delta0 As Double = 0.0000000002
    ''' <summary>Smallest sd of a layer, m, so interfaces never share a position.</summary>
    Private Const MinSd As Double = 0.000001

    Private pAnalizirano As Boolean = False
    Private pSlojiAnaliza As SlojiAnaliza
    Private pKonstrukcijaAnaliza As KonstrukcijaAnaliza

    ' rezultati po mesecih 1..12 (indeks 0 je neuporabljen)
    Private pTsi(12) As Double
    Private pFRsi(12) As Double
    Private pFRsiMin(12) As Double
    Private pMa(12) As Double
    Private pKondPovrsina(12) As Boolean

    Private pFRsiLetni As Double
    Private pMaxKondenzat As Double
    Private pDovoljenKondenzat As Double
    Private pImaKondenzacijo As Boolean
    Private pIzsusi As Boolean
    Private pLesUstreza As Boolean

    Private pProperU As Integer
    Private pProperKondenzacija As Integer
    Private pProperKondezacijaVKonstr As Integer
    Private pProperFaktorPovrsine As Integer

#Region "U"
    ''' <summary>
    ''' U = 1 / (Rai + sum of the layers' R + Rae), stored in Ucalc with Status 1 when it does not
    ''' exceed Udov and 2 otherwise. The values change only in memory until Shrani.
    ''' </summary>
    Public Function IzracunajU() As Double
        Dim r As Double = Stevilo(pKonstrukcija("Rai")) + Stevilo(pKonstrukcija("Rae"))
        For m As Integer = 0 To pSloji.DefaultView.Count - 1
            r += Me.RSloja(pSloji.DefaultView.Item(m))
        Next

        Dim unov As Double = 1 / r
        pKonstrukcija("Ucalc") = unov
        pKonstrukcija("Status") = IIf(Me.UstrezaU, 1, 2)
        pAnalizirano = False
        Return unov
    End Function

    ''' <summary>Ucalc within Udov; a type without a limit (Udov empty) always passes.</summary>
    Private Function UstrezaU() As Boolean
        Return Not IsNumeric(pKonstrukcija("Udov")) OrElse pKonstrukcija("Ucalc") <= pKonstrukcija("Udov")
    End Function

    ''' <summary>
    ''' Debelina is in cm. A closed air layer takes its resistance from the table of closed air
    ''' layers by construction type and thickness in mm; any other layer d / λ.
    ''' </summary>
    Private Function RSloja(ByVal sloj As DataRowView) As Double
        Dim d As Double = Stevilo(sloj("Debelina"))
        If Stevilo(sloj("idSkupinaMat")) = skupni.idSkupinaMatZracniSloj Then
            Dim rZrak As Double = skupni.RZaprtZracniSloj(CInt(pKonstrukcija("idTipKonstrukcije")), d * 10)
            If rZrak > 0 Then Return rZrak
        End If
        Return d / 100 / Stevilo(sloj("lamb"))
    End Function
#End Region

#Region "Rezultati analize"
    Public ReadOnly Property SlojiAnaliza() As SlojiAnaliza
        Get
            Me.ZagotoviAnalizo()
            Return pSlojiAnaliza
        End Get
    End Property

    Public ReadOnly Property tKonstrukcijaAnaliza() As KonstrukcijaAnaliza
        Get
            Me.ZagotoviAnalizo()
            Return pKonstrukcijaAnaliza
        End Get
    End Property

    ''' <summary>
    ''' Temperature factor of the inner surface, (θsi − θe) / (θi − θe). It does not depend on the
    ''' month (it equals 1 − U·Rsi); mesec 0 gives that value.
    ''' </summary>
    Public ReadOnly Property PovrsinskiFaktor(ByVal mesec As Integer) As Double
        Get
            Me.ZagotoviAnalizo()
            If mesec = 0 Then Return pFRsiLetni
            Return pFRsi(mesec)
        End Get
    End Property

    ''' <summary>
    ''' The least surface factor that keeps the relative humidity on the surface at 80 % or less
    ''' (mould criterion); 0 in months without heat flow outwards. Mesec 0 gives the largest of the
    ''' year.
    ''' </summary>
    Public ReadOnly Property MinimalniPovrsinskiFaktor(ByVal mesec As Integer) As Double
        Get
            Me.ZagotoviAnalizo()
            If mesec = 0 Then Return pFRsiMin.Max
            Return pFRsiMin(mesec)
        End Get
    End Property

    Public ReadOnly Property TempPovrsinaNotri(ByVal mesec As Integer) As Double
        Get
            Me.ZagotoviAnalizo()
            Return pTsi(mesec)
        End Get
    End Property

    ''' <summary>Condensate present in the construction at the end of the month, kg/m².</summary>
    Public ReadOnly Property MaMesec(ByVal mesec As Integer) As Double
        Get
            Me.ZagotoviAnalizo()
            Return pMa(mesec)
        End Get
    End Property

    ''' <summary>Condensate on the outer face of the layer at pozicija at the end of the month.</summary>
    Public ReadOnly Property MaMesecSloj(ByVal pozicija As Integer, ByVal mesec As Integer) As Double
        Get
            Me.ZagotoviAnalizo()
            For Each r As DataRow In pSlojiAnaliza.Rows
                If r("Pozicija") = pozicija Then Return r(String.Format("Qm{0:00}", mesec))
            Next
            Return 0
        End Get
    End Property

    ''' <summary>Largest amount of condensate in the construction during the year, kg/m².</summary>
    Public ReadOnly Property MaxKondenzat() As Double
        Get
            Me.ZagotoviAnalizo()
            Return pMaxKondenzat
        End Get
    End Property

    ''' <summary>
    ''' 1 kg/m², or 0.5 kg/m² where condensate forms next to a layer that cannot absorb water
    ''' capillarily (dopkon False).
    ''' </summary>
    Public ReadOnly Property DovoljenKondenzat() As Double
        Get
            Me.ZagotoviAnalizo()
            Return pDovoljenKondenzat
        End Get
    End Property

    Public ReadOnly Property KondenzacijaNaPovrsisniStr() As String
        Get
            Me.ZagotoviAnalizo()
            If pKondPovrsina.Contains(True) Then
                Return "Nastopi"
            Else
                Return "Ne nastopi"
            End If
        End Get
    End Property

    Public ReadOnly Property KondenzacijaVKonstrukcijiStr() As String
        Get
            Me.ZagotoviAnalizo()
            If Not pImaKondenzacijo Then
                Return "Ne nastopi"
            ElseIf pIzsusi Then
                Return "Nastopi, se izsuši"
            Else
                Return "Nastopi, se ne izsuši"
            End If
        End Get
    End Property

    ''' <summary>
    ''' "Ustreza" when no condensate forms on the inner surface and the condensate inside, if any,
    ''' dries out within the year, stays within DovoljenKondenzat and within the allowed moisture
    ''' increase of wooden layers.
    ''' </summary>
    Public ReadOnly Property UstreznostDifuzije() As String
        Get
            Me.PreveriKonstrukcijo()
            If pProperKondenzacija = 1 AndAlso pProperKondezacijaVKonstr = 1 Then
                Return "Ustreza"
            Else
                Return "Ne ustreza"
            End If
        End Get
    End Property

    ' Statusi so indeksi slik: 1 ustreza, 2 ne ustreza.
    Public ReadOnly Property ProperU() As Integer
        Get
            Return pProperU
        End Get
    End Property

    Public ReadOnly Property ProperKondenzacija() As Integer
        Get
            Return pProperKondenzacija
        End Get
    End Property

    Public ReadOnly Property ProperKondezacijaVKonstr() As Integer
        Get
            Return pProperKondezacijaVKonstr
        End Get
    End Property

    Public ReadOnly Property ProperFaktorPovrsine() As Integer
        Get
            Return pProperFaktorPovrsine
        End Get
    End Property

    ''' <summary>
    ''' Sets the four Proper statuses from Ucalc, Udov and the analysis.
    ''' </summary>
    Public Sub PreveriKonstrukcijo()
        Me.ZagotoviAnalizo()
        pProperU = IIf(Me.UstrezaU, 1, 2)
        pProperKondenzacija = IIf(pKondPovrsina.Contains(True), 2, 1)
        pProperKondezacijaVKonstr = IIf(Not pImaKondenzacijo OrElse (pIzsusi AndAlso pMaxKondenzat <= pDovoljenKondenzat AndAlso pLesUstreza), 1, 2)
        pProperFaktorPovrsine = IIf(pFRsiLetni >= pFRsiMin.Max, 1, 2)
    End Sub

    ''' <summary>
    ''' Stores the diffusion verdict with the row. If the analysis cannot run (a layer without λ or
    ''' µ), AnalizaOK stays False and the envelope analysis runs it again later.
    ''' </summary>
    Private Sub PripraviDifuzijo()
        Try
            pKonstrukcija("Difuzija") = Me.UstreznostDifuzije
            pKonstrukcija("AnalizaOK") = True
        Catch ex As Exception
            pKonstrukcija("AnalizaOK") = False
        End Try
    End Sub

    Private Sub ZagotoviAnalizo()
        If Not pAnalizirano Then Me.AnalizirajKonstrukcije()
    End Sub
#End Region

#Region "Analiza"
    Public Sub AnalizirajKonstrukcije()
        Dim dv As DataView = pSloji.DefaultView
        Dim n As Integer = dv.Count
        Dim x(n), rKum(n) As Double
        Dim rsi As Double = Stevilo(pKonstrukcija("Rai"))
        Dim rse As Double = Stevilo(pKonstrukcija("Rae"))

        ' meje slojev 0..n: 0 notranja površina, n zunanja površina
        rKum(0) = rsi
        For j As Integer = 1 To n
            rKum(j) = rKum(j - 1) + Me.RSloja(dv(j - 1))
            x(j) = x(j - 1) + Math.Max(Stevilo(dv(j - 1)("Debelina")) / 100 * Stevilo(dv(j - 1)("mi")), MinSd)
        Next
        Dim rT As Double = rKum(n) + rse
        pFRsiLetni = 1 - rsi / rT

        Me.PripraviTabeliAnalize(dv)

        Dim te(12), ti(12), pe(12), pi(12) As Double
        For m As Integer = 1 To 12
            te(m) = Stevilo(pProjekt.MesecniPodatki.Rows(m - 1)("Temp"))
            ti(m) = Stevilo(pMesecniPodatki.Rows(m - 1)("Temp"))
            If ti(m) = 0 Then ti(m) = pCona.TempZaAnalizo()
            Dim fe As Double = Stevilo(pProjekt.MesecniPodatki.Rows(m - 1)("Vlaznost"))
            Dim fi As Double = Stevilo(pMesecniPodatki.Rows(m - 1)("Vlaznost"))
            If fi = 0 Then fi = pCona.Vlaznost()
            pe(m) = fe / 100 * Psat(te(m))
            pi(m) = fi / 100 * Psat(ti(m))

            With pKonstrukcijaAnaliza
                .Rows(0)(m) = te(m)
                .Rows(1)(m) = fe
                .Rows(2)(m) = ti(m)
                .Rows(3)(m) = fi
            End With
        Next

        ' Začetni mesec: prvi, v katerem se ob suhi konstrukciji pojavi kondenzacija, v prejšnjem pa
        ' ne; ob več obdobjih kondenzacije tisti za najdaljšim obdobjem brez nje (konstrukcija je
        ' takrat najbolj suha). Če kondenzira vse leto, se začne z januarjem.
        Dim suha(n) As Boolean
        Dim kondenzira(12) As Boolean
        For m As Integer = 1 To 12
            Dim vezana(n) As Boolean
            Me.TlakPare(x, Me.Nasicenje(rKum, rT, ti(m), te(m)), pi(m), pe(m), suha, vezana)
            kondenzira(m) = Array.IndexOf(vezana, True, 1, Math.Max(n - 1, 0)) >= 0
        Next
        pImaKondenzacijo = kondenzira.Contains(True)
        Dim zacetek As Integer = 1
        Dim najdaljse As Integer = -1
        For m As Integer = 1 To 12
            If kondenzira(m) AndAlso Not kondenzira(If(m = 1, 12, m - 1)) Then
                Dim suhih As Integer = 0
                While suhih < 11 AndAlso Not kondenzira((m + 10 - suhih) Mod 12 + 1)
                    suhih += 1
                End While
                If suhih > najdaljse Then
                    zacetek = m
                    najdaljse = suhih
                End If
            End If
        Next

        Dim ma(n), maxMeja(n) As Double
        For i As Integer = 0 To 11
            Dim m As Integer = (zacetek - 1 + i) Mod 12 + 1
            Dim t(n) As Double
            For k As Integer = 0 To n
                t(k) = ti(m) - (ti(m) - te(m)) * rKum(k) / rT
            Next
            Dim ps() As Double = Me.Nasicenje(rKum, rT, ti(m), te(m))
            Dim mokra(n), vezana(n) As Boolean
            For k As Integer = 1 To n - 1
                mokra(k) = ma(k) > 0
            Next
            Dim p() As Double = Me.TlakPare(x, ps, pi(m), pe(m), mokra, vezana)

            ' kondenzat na vezanih mejah: razlika med dotokom in odtokom pare
            Dim gc(n) As Double
            Dim sekund As Double = skupni.stDniMesec(m - 1) * 86400.0
            Dim kPrej As Integer = 0
            For k As Integer = 1 To n - 1
                If vezana(k) Then
                    Dim kNasl As Integer = Array.IndexOf(vezana, True, k + 1)
                    Dim gNot As Double = Delta0 * (p(kPrej) - p(k)) / (x(k) - x(kPrej))
                    Dim gVen As Double = Delta0 * (p(k) - p(kNasl)) / (x(kNasl) - x(k))
                    gc(k) = Math.Max((gNot - gVen) * sekund, -ma(k))
                    ma(k) += gc(k)
                    maxMeja(k) = Math.Max(maxMeja(k), ma(k))
                    kPrej = k
                End If
            Next

            Me.VpisiMesec(m, t, p, ps, ma, gc, ti(m), te(m), pi(m), pe(m))

            pTsi(m) = t(0)
            pKondPovrsina(m) = Psat(t(0)) < pi(m)
            If ti(m) <> te(m) Then
                pFRsi(m) = (t(0) - te(m)) / (ti(m) - te(m))
            Else
                pFRsi(m) = pFRsiLetni
            End If
            If ti(m) > te(m) Then
                pFRsiMin(m) = (TRosisca(pi(m) / 0.8) - te(m)) / (ti(m) - te(m))
            Else
                pFRsiMin(m) = 0
            End If
            pMa(m) = ma.Sum
            With pKonstrukcijaAnaliza
                .Rows(4)(m) = pTsi(m)
                .Rows(5)(m) = pFRsi(m)
                .Rows(6)(m) = pFRsiMin(m)
                .Rows(7)(m) = pMa(m)
                .Rows(8)(m) = gc.Sum
            End With
        Next

        pMaxKondenzat = pMa.Max
        pIzsusi = ma.Sum <= 0

        ' Dovoljena količina in les: sloja j in j+1 (v dv indeksa j-1 in j) mejita na mejo j.
        pDovoljenKondenzat = 1
        pLesUstreza = True
        For k As Integer = 1 To n - 1
            If maxMeja(k) > 0 Then
                For Each sloj As DataRowView In New DataRowView() {dv(k - 1), dv(k)}
                    If Not Logicno(sloj("dopkon")) Then pDovoljenKondenzat = 0.5
                    If Logicno(sloj("kontrolavl")) AndAlso Stevilo(sloj("Xosn")) > 0 Then
                        ' povečanje vlažnosti lesa v masnih % na globini dr (največ debelina sloja)
                        Dim globina As Double = Stevilo(sloj("Debelina")) / 100
                        If Stevilo(sloj("dr")) > 0 Then globina = Math.Min(globina, Stevilo(sloj("dr")))
                        If maxMeja(k) * 100 / (Stevilo(sloj("ro")) * globina) > Stevilo(sloj("Xosn")) Then pLesUstreza = False
                    End If
                Next
            End If
        Next

        pAnalizirano = True
        Me.PreveriKonstrukcijo()
    End Sub

    ''' <summary>
    ''' Saturation pressure at every interface for the month's temperatures.
    ''' </summary>
    Private Function Nasicenje(ByVal rKum() As Double, ByVal rT As Double, ByVal ti As Double, ByVal te As Double) As Double()
        Dim ps(rKum.Length - 1) As Double
        For k As Integer = 0 To rKum.Length - 1
            ps(k) = Psat(ti - (ti - te) * rKum(k) / rT)
        Next
        Return ps
    End Function

    ''' <summary>
    ''' Vapour pressure at the interfaces: pi at the inner surface, pe at the outer one, the
    ''' saturation pressure at wet interfaces (mokra), and between them the lower convex envelope of
    ''' the saturation pressures, so the pressure nowhere exceeds saturation. Interfaces where the
    ''' pressure is pinned (ends, wet ones and the envelope's corners) are marked in vezana.
    ''' </summary>
    Private Function TlakPare(ByVal x() As Double, ByVal ps() As Double, ByVal pi As Double, ByVal pe As Double, ByVal mokra() As Boolean, ByVal vezana() As Boolean) As Double()
        Dim n As Integer = x.Length - 1
        Dim v(n), p(n) As Double
        For k As Integer = 0 To n
            v(k) = ps(k)
        Next
        v(0) = pi
        v(n) = pe
        vezana(n) = True

        Dim a As Integer = 0
        For b As Integer = 1 To n
            If b = n OrElse mokra(b) Then
                Dim sklad As New List(Of Integer)
                For k As Integer = a To b
                    While sklad.Count >= 2
                        Dim o As Integer = sklad(sklad.Count - 2), q As Integer = sklad(sklad.Count - 1)
                        If (x(q) - x(o)) * (v(k) - v(o)) - (v(q) - v(o)) * (x(k) - x(o)) > 0 Then Exit While
                        sklad.RemoveAt(sklad.Count - 1)
                    End While
                    sklad.Add(k)
                Next
                For h As Integer = 0 To sklad.Count - 2
                    Dim k1 As Integer = sklad(h), k2 As Integer = sklad(h + 1)
                    vezana(k1) = True
                    For k As Integer = k1 To k2
                        p(k) = v(k1) + (v(k2) - v(k1)) * (x(k) - x(k1)) / (x(k2) - x(k1))
                    Next
                Next
                a = b
            End If
        Next
        Return p
    End Function

    ''' <summary>
    ''' Rows of SlojiAnaliza: inner air, inner surface, one row per layer (values at its outer
    ''' face), outer air. KonstrukcijaAnaliza keeps its nine rows and gets zeroed month values.
    ''' </summary>
    Private Sub PripraviTabeliAnalize(ByVal dv As DataView)
        pSlojiAnaliza = New SlojiAnaliza(Me)
        pKonstrukcijaAnaliza = New KonstrukcijaAnaliza(Me)

        Me.DodajVrsticoAnalize(-2, "Notranji zrak", Nothing)
        Me.DodajVrsticoAnalize(-1, "Notranja površina", Nothing)
        For j As Integer = 0 To dv.Count - 1
            Me.DodajVrsticoAnalize(dv(j)("Pozicija"), dv(j)("Ime"), dv(j))
        Next
        Me.DodajVrsticoAnalize(Integer.MaxValue, "Zunanji zrak", Nothing)
    End Sub

    Private Sub DodajVrsticoAnalize(ByVal pozicija As Integer, ByVal ime As String, ByVal sloj As DataRowView)
        Dim r As DataRow = pSlojiAnaliza.NewRow
        r("Pozicija") = pozicija
        r("Ime") = ime
        If sloj Is Nothing Then
            r("d") = 0
            r("r") = 0
            r("lamb") = 0
            r("idSkupinaMat") = 0
            r("mvl") = 0
        Else
            r("d") = Stevilo(sloj("Debelina"))
            r("r") = Stevilo(sloj("r"))
            r("lamb") = Stevilo(sloj("lamb"))
            r("idSkupinaMat") = Stevilo(sloj("idSkupinaMat"))
            r("mvl") = Stevilo(sloj("Xosn"))
        End If
        For m As Integer = 1 To 12
            r(String.Format("Qm{0:00}", m)) = 0
            r(String.Format("Qt{0:00}", m)) = 0
            r(String.Format("Pod{0:00}", m)) = ""
        Next
        pSlojiAnaliza.Rows.Add(r)
    End Sub

    ''' <summary>
    ''' Writes the month's T, Pdej (vapour pressure), Pnas (saturation), Qm (condensate present)
    ''' and Qt (condensed, negative when evaporating) and Pod ("K" condensing, "I" evaporating).
    ''' Table row k + 1 holds interface k.
    ''' </summary>
    Private Sub VpisiMesec(ByVal m As Integer, ByVal t() As Double, ByVal p() As Double, ByVal ps() As Double, ByVal ma() As Double, ByVal gc() As Double, ByVal ti As Double, ByVal te As Double, ByVal pi As Double, ByVal pe As Double)
        Dim s As String = String.Format("{0:00}", m)
        Dim zadnja As Integer = pSlojiAnaliza.Rows.Count - 1
        For i As Integer = 0 To zadnja
            Dim r As DataRow = pSlojiAnaliza.Rows(i)
            If i = 0 Then
                r("T" & s) = ti
                r("Pdej" & s) = pi
                r("Pnas" & s) = Psat(ti)
            ElseIf i = zadnja Then
                r("T" & s) = te
                r("Pdej" & s) = pe
                r("Pnas" & s) = Psat(te)
            Else
                r("T" & s) = t(i - 1)
                r("Pdej" & s) = p(i - 1)
                r("Pnas" & s) = ps(i - 1)
                r("Qm" & s) = ma(i - 1)
                r("Qt" & s) = gc(i - 1)
                r("Pod" & s) = IIf(gc(i - 1) > 0, "K", IIf(gc(i - 1) < 0, "I", ""))
            End If
        Next
    End Sub

    ''' <summary>Saturation pressure of water vapour in Pa (SIST EN ISO 13788).</summary>
    Private Shared Function Psat(ByVal t As Double) As Double
        If t >= 0 Then
            Return 610.5 * Math.Exp(17.269 * t / (237.3 + t))
        Else
            Return 610.5 * Math.Exp(21.875 * t / (265.5 + t))
        End If
    End Function

    ''' <summary>Temperature at which the saturation pressure equals p (inverse of Psat).</summary>
    Private Shared Function TRosisca(ByVal p As Double) As Double
        Dim l As Double = Math.Log(p / 610.5)
        If l >= 0 Then
            Return 237.3 * l / (17.269 - l)
        Else
            Return 265.5 * l / (21.875 - l)
        End If
    End Function

    Private Shared Function Stevilo(ByVal o As Object) As Double
        If o Is Nothing OrElse IsDBNull(o) Then Return 0
        Return CDbl(o)
    End Function

    Private Shared Function Logicno(ByVal o As Object) As Boolean
        If o Is Nothing OrElse IsDBNull(o) Then Return False
        Return CBool(o)
    End Function
#End Region

End Class
