Imports System.Data.OleDb

''' <summary>
''' Seasonal heat balance of one zone by the monthly method. Column 0 names the row, columns 1 to
''' 12 are the months (Jan to Dec) and column 13 the season's total. The rows, all in kWh except
''' row 4: 0 transmission losses, 1 ventilation losses, 2 internal gains, 3 solar gains through the
''' windows, 4 utilisation factor (of the gains in winter, of the losses in summer), 5 the need
''' (heating in winter, cooling in summer). A winter (Zima) analysis counts the part of each month
''' inside the project's heating season, a summer (Poletje) one the part that the winter analysis
''' hands over in IndeksiPrenosaZaHlajenje; without them it counts nothing.
''' </summary>
Partial Public Class AnalizaCona
    Inherits DataTable

    Public Const vrTransmisija As Integer = 0
    Public Const vrPrezracevanje As Integer = 1
    Public Const vrNotranjiViri As Integer = 2
    Public Const vrSoncnoSevanje As Integer = 3
    Public Const vrIzkoristek As Integer = 4
    Public Const vrQn As Integer = 5
    ''' <summary>
    ''' Index of the column with the season's total.
    ''' </summary>
    Public Const stSkupaj As Integer = 13

    Private pProjekt As Projekt
    Private pCona As Cona
    Private pSezona As skupni.eSezonaTip
    Private pPravilnik As skupni.PravilnikEnum
    ''' <summary>
    ''' Set only by the five-argument constructor. Otherwise the temperature follows the season.
    ''' </summary>
    Private pServis As skupni.eServisTemperatura
    Private pServisPodan As Boolean = False
    Private pIndeksiPrenosa() As Double = Nothing

    Private pTi As Double
    Private pSumUA As Double
    Private pPovrsina As Double
    Private pPovrsinaOken As Double
    Private pDodatekTM As Double
    Private pSumPsiL As Double
    Private pHv As Double
    Private pVc As Double
    Private pKolicinaZraka As Double
    Private pIzkoristekVracanja As Double
    Private pUstreznost As Boolean = True
    Private pHladilnaObremenitev(23) As Double
    Private pMocHlajenja As Double

#Region " Inicializacija "

    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal sezona As skupni.eSezonaTip, ByVal pravilnik As skupni.PravilnikEnum)
        pProjekt = projekt
        pCona = cona
        pSezona = sezona
        pPravilnik = pravilnik
        PripraviTabelo()
    End Sub

    ''' <summary>
    ''' servis picks the inside temperature for both seasons: Ogrevanje the heating one
    ''' (NotranjaTemp), any other value the cooling one (NotranjaTempP).
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal sezona As skupni.eSezonaTip, ByVal servis As skupni.eServisTemperatura, ByVal pravilnik As skupni.PravilnikEnum)
        Me.New(projekt, cona, sezona, pravilnik)
        pServis = servis
        pServisPodan = True
    End Sub

    Private Sub PripraviTabelo()
        Columns.Add("Naziv", Type.GetType("System.String"))
        For i As Integer = 0 To 11
            Columns.Add(skupni.Meseci(i), Type.GetType("System.Double"))
        Next
        Columns.Add("Skupaj", Type.GetType("System.Double"))

        Dim nazivi() As String
        If pSezona = skupni.eSezonaTip.Zima Then
            nazivi = New String() {"Transmisijske izgube", "Prezračevalne izgube", "Notranji viri", "Sončno sevanje", "Izkoristek dobitkov", "Potrebna toplota"}
        Else
            nazivi = New String() {"Transmisijske izgube", "Prezračevalne izgube", "Notranji viri", "Sončno sevanje", "Izkoristek izgub", "Potrebni hlad"}
        End If
        For Each n As String In nazivi
            Dim r As DataRow = NewRow()
            r(0) = n
            Rows.Add(r)
        Next
        PocistiVrednosti()
    End Sub

    Private Sub PocistiVrednosti()
        For Each r As DataRow In Rows
            For j As Integer = 1 To stSkupaj
                r(j) = 0.0
            Next
        Next
        pSumUA = 0
        pPovrsina = 0
        pPovrsinaOken = 0
        pDodatekTM = 0
        pSumPsiL = 0
        pUstreznost = True
        pMocHlajenja = 0
        For i As Integer = 0 To 23
            pHladilnaObremenitev(i) = 0
        Next
    End Sub

#End Region

#Region " Lastnosti "

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Public Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal value As Cona)
            pCona = value
        End Set
    End Property

    Public Property Pravilnik() As skupni.PravilnikEnum
        Get
            Return pPravilnik
        End Get
        Set(ByVal value As skupni.PravilnikEnum)
            pPravilnik = value
        End Set
    End Property

    ''' <summary>
    ''' The need of month mesec (0 = January) in kWh, the same as Qn(mesec).
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal mesec As Integer) As Double
        Get
            Return Qn(mesec)
        End Get
    End Property

    Public ReadOnly Property Qn(ByVal mesec As Integer) As Double
        Get
            Return CDbl(Rows(vrQn)(mesec + 1))
        End Get
    End Property

    ''' <summary>
    ''' For each month (0 = January) the share handed to the cooling season: the part outside the
    ''' heating season, and the whole month when the winter balance needs no heat. A winter
    ''' analysis sets it in Pridobi; a summer one must be given it before its Pridobi.
    ''' </summary>
    Public Property IndeksiPrenosaZaHlajenje() As Double()
        Get
            Return pIndeksiPrenosa
        End Get
        Set(ByVal value As Double())
            pIndeksiPrenosa = value
        End Set
    End Property

    ''' <summary>
    ''' The season's need in kWh/a, the total of row 5 as sestejQn last left it.
    ''' </summary>
    Public ReadOnly Property RabaEnergije() As Double
        Get
            Return CDbl(Rows(vrQn)(stSkupaj))
        End Get
    End Property

    Public ReadOnly Property DobitkiNotranjiViri() As Double
        Get
            Return CDbl(Rows(vrNotranjiViri)(stSkupaj))
        End Get
    End Property

    Public ReadOnly Property DobitkiSoncnoSevanje() As Double
        Get
            Return CDbl(Rows(vrSoncnoSevanje)(stSkupaj))
        End Get
    End Property

    ''' <summary>
    ''' Inside temperature of the analysis in °C.
    ''' </summary>
    Public ReadOnly Property NotranjaTemperatua() As Double
        Get
            Return pTi
        End Get
    End Property

    ''' <summary>
    ''' Inside temperature less the project's design temperature, in K.
    ''' </summary>
    Public ReadOnly Property DeltaT() As Double
        Get
            Return pTi - CDbl(pProjekt("TProjektna"))
        End Get
    End Property

    ''' <summary>
    ''' Heat transfer by transmission in W/K: constructions, ground, windows and thermal bridges.
    ''' </summary>
    Public ReadOnly Property Ht() As Double
        Get
            Return pSumUA + pSumPsiL + pDodatekTM * pPovrsina
        End Get
    End Property

    Public ReadOnly Property TransmisijskeIzgube() As Double
        Get
            Return Ht
        End Get
    End Property

    ''' <summary>
    ''' Heat transfer by ventilation in W/K, 0.34 Wh/m³K times the season's air flow Vc.
    ''' </summary>
    Public ReadOnly Property Hv() As Double
        Get
            Return pHv
        End Get
    End Property

    ''' <summary>
    ''' Sum of A × U × b of the envelope in W/K, thermal bridges left out.
    ''' </summary>
    Public ReadOnly Property sumUA() As Double
        Get
            Return pSumUA
        End Get
    End Property

    ''' <summary>
    ''' Envelope area in m², windows included.
    ''' </summary>
    Public ReadOnly Property Povrsina() As Double
        Get
            Return pPovrsina
        End Get
    End Property

    Public ReadOnly Property PovrsinaOken() As Double
        Get
            Return pPovrsinaOken
        End Get
    End Property

    ''' <summary>
    ''' The zone's net floor area in m², the base of the per-m² figures.
    ''' </summary>
    Public ReadOnly Property PovrsinaOrig() As Double
        Get
            Return Stevilo(pCona("NetoPovrsina"))
        End Get
    End Property

    ''' <summary>
    ''' Gross (heated) volume in m³.
    ''' </summary>
    Public ReadOnly Property Volumen() As Double
        Get
            Return Stevilo(pCona("BrutoVolumen"))
        End Get
    End Property

    Public ReadOnly Property NetoVolumen() As Double
        Get
            Return Stevilo(pCona("NetoVolumen"))
        End Get
    End Property

    ''' <summary>
    ''' Shape factor, envelope area over volume in 1/m.
    ''' </summary>
    Public ReadOnly Property fo() As Double
        Get
            Return pPovrsina / Volumen
        End Get
    End Property

    ''' <summary>
    ''' Window share of the envelope.
    ''' </summary>
    Public ReadOnly Property z() As Double
        Get
            Return pPovrsinaOken / pPovrsina
        End Get
    End Property

    ''' <summary>
    ''' Mean U of the envelope without thermal bridges, sumUA / Povrsina, in W/m²K.
    ''' </summary>
    Public ReadOnly Property splosniU() As Double
        Get
            Return pSumUA / pPovrsina
        End Get
    End Property

    ''' <summary>
    ''' What the thermal bridges add to the mean U in W/m²K: the increase entered for the whole
    ''' envelope (Metoda 0) and the linear bridges spread over the envelope area.
    ''' </summary>
    Public ReadOnly Property PovecanjeToplotniMost() As Double
        Get
            If pPovrsina = 0 Then Return pDodatekTM
            Return pDodatekTM + pSumPsiL / pPovrsina
        End Get
    End Property

    ''' <summary>
    ''' Heating load in W, (Ht + Hv) × DeltaT.
    ''' </summary>
    Public ReadOnly Property MocOgrevanja() As Double
        Get
            Return (Ht + pHv) * DeltaT
        End Get
    End Property

    ''' <summary>
    ''' Cooling load in W, the largest hourly load of a summer analysis (0 in winter).
    ''' </summary>
    Public ReadOnly Property MocHlajenja() As Double
        Get
            Return pMocHlajenja
        End Get
    End Property

    ''' <summary>
    ''' Hourly cooling load in W, index 0 = hour 1, of a summer analysis.
    ''' </summary>
    Public ReadOnly Property HladilnaObremenitev() As Double()
        Get
            Return pHladilnaObremenitev
        End Get
    End Property

    ''' <summary>
    ''' Supply air flow of the season in m³/h, without infiltration.
    ''' </summary>
    Public ReadOnly Property KolicinaZraka() As Double
        Get
            Return pKolicinaZraka
        End Get
    End Property

    ''' <summary>
    ''' Heat recovery efficiency (0 to 1); only mechanical ventilation with recovery in winter has
    ''' one.
    ''' </summary>
    Public ReadOnly Property IzkoristekVracanjaTopl() As Double
        Get
            Return pIzkoristekVracanja
        End Get
    End Property

    ''' <summary>
    ''' Effective air flow of the season in m³/h as the zone stores it (infiltration added, heat
    ''' recovery taken off).
    ''' </summary>
    Public ReadOnly Property Vc() As Double
        Get
            Return pVc
        End Get
    End Property

    ''' <summary>
    ''' Vc without the heat recovery.
    ''' </summary>
    Public ReadOnly Property VcBrez() As Double
        Get
            Return pVc + pKolicinaZraka * pIzkoristekVracanja
        End Get
    End Property

    ''' <summary>
    ''' True when every opaque envelope construction has a U below its type's limit Udov.
    ''' </summary>
    Public ReadOnly Property UstreznostKonstrukcij() As Boolean
        Get
            Return pUstreznost
        End Get
    End Property

#End Region

#Region " Popravki "

    ''' <summary>
    ''' A month counts for the season with the larger need: this analysis's need of month mesec
    ''' becomes 0 when drugaQn, the other season's need of the same month, is larger. The result
    ''' is the same whether drugaQn is read before or after the other analysis is corrected.
    ''' sestejQn must follow.
    ''' </summary>
    Public Sub PopraviQn(ByVal mesec As Integer, ByVal drugaQn As Double)
        If drugaQn > Qn(mesec) Then Rows(vrQn)(mesec + 1) = 0.0
    End Sub

    ''' <summary>
    ''' Recomputes column 13. The utilisation factor's total is taken over the months with a need.
    ''' </summary>
    Public Sub sestejQn()
        Dim vsota As Double
        For i As Integer = 0 To Rows.Count - 1
            If i <> vrIzkoristek Then
                vsota = 0
                For m As Integer = 1 To 12
                    vsota += CDbl(Rows(i)(m))
                Next
                Rows(i)(stSkupaj) = vsota
            End If
        Next

        Dim izgube, dobitki, potreba As Double
        For m As Integer = 1 To 12
            If CDbl(Rows(vrQn)(m)) > 0 Then
                izgube += CDbl(Rows(vrTransmisija)(m)) + CDbl(Rows(vrPrezracevanje)(m))
                dobitki += CDbl(Rows(vrNotranjiViri)(m)) + CDbl(Rows(vrSoncnoSevanje)(m))
                potreba += CDbl(Rows(vrQn)(m))
            End If
        Next
        If pSezona = skupni.eSezonaTip.Zima Then
            Rows(vrIzkoristek)(stSkupaj) = IIf(dobitki > 0, (izgube - potreba) / dobitki, 0.0)
        Else
            Rows(vrIzkoristek)(stSkupaj) = IIf(izgube > 0, (dobitki - potreba) / izgube, 0.0)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A DBNull or Nothing field counts as privzeto.
    ''' </summary>
    Private Shared Function Stevilo(ByVal o As Object, Optional ByVal privzeto As Double = 0) As Double
        If o Is Nothing OrElse IsDBNull(o) OrElse o.ToString = "" Then Return privzeto
        Return CDbl(o)
    End Function

End Class
