' Gathers per-zone thermal analysis results into building totals and exposes derived indicators,
' their limits, pass/fail checks and formatted text. The pridobi method must run first: it resets
' every accumulator, loads the heated zones through cone, and runs a winter and a summer
' AnalizaCona for each zone. It then cross-corrects their twelve periodic values and adds areas,
' volumes, energies and losses into the private fields. Most read-only properties are recomputed
' on each read from those sums and from the project, dividing by the summed area or volume.
' PridobiZReferencnoKlimo reruns pridobi at a fixed location to store a reference heating value,
' then restores the project and runs pridobi again.
Imports C1.Win.C1FlexGrid

' Namen tega razreda je pridobivanje in drugo procesiranje podatkov o stavbi, tako vhodnih, kot izhodnih.
' Namen tega razreda je tudi obdelava v tem razredu pridobljenih podatkov in vračanje rezultatov

Public Class AnalizaStavba

    ''' <summary>
    ''' Selects which value getProperty formats. The values are explicit, and 57 is not assigned.
    ''' Members ending in BrezEnote return the number without unit text. Members ending in Ustreza
    ''' return "DA" or "NE".
    ''' </summary>
    Enum ePropertyType
        Ustreza = 1
        Um = 2
        UmDovoljen = 3
        UmUstreza = 4
        Ht = 5
        HtDovoljen = 6
        HtUstreza = 7
        ToplotnaObremenitev = 8
        ToplotnaObremenitevVolumen = 9
        ToplotnaObremenitevPovrsina = 10
        HladilnaObremenitev = 11
        HladilnaObremenitevVolumen = 12
        HladilnaObremenitevPovrsina = 13
        HladilnaObremenitevDovoljeno = 14
        HladilnaObremenitevUstreza = 15
        ToplotaZaGretje = 16
        ToplotaZaGretjeVolumen = 17
        ToplotaZaGretjePovrsina = 18
        ToplotaZaGretje2002 = 19
        ToplotaZaGretje2002Dovoljeno = 20
        ToplotaZaGretje2002Ustreza = 21
        HladilnaToplota = 22
        HladilnaToplotaVolumen = 23
        HladilnaToplotaPovrsina = 24
        TransmisijskeIzgube = 25
        TransmisijskeIzgubeDovoljeno = 26
        TransmisijskeIzgubeUstreza = 27
        PrezracevalneIzgube = 28
        PrezracevalneIzgubeDovoljeno = 29
        PrezracevalneIzgubeUstreza = 30
        SkupneToplotneIzgube = 31
        SkupneToplotneIzgubeDovoljeno = 32
        SkupneToplotneIzgubeUstreza = 33
        ToplotaSOlarnegaOgrevalnegaSistema2002 = 34
        ToplotaSOlarnegaOgrevalnegaSistema2002Volumen = 35
        ToplotaSOlarnegaOgrevalnegaSistema2002Povrsina = 36
        ToplotaZaGretje2002Solarni = 37
        ToplotaZaGretje2002SolarniUstreza = 38
        ToplotnaObremenitevDovoljeno = 39
        ToplotnaObremenitevUstreza = 40
        HladilnaObremenitevVolumenBrezEnote = 41
        HladilnaObremenitevDovoljenoBrezEnote = 42
        ToplotaZaGretjeBrezEnote = 43
        HladilnaToplotaBrezEnote = 44
        UmDovoljenBrezEnote = 45
        ToplotnaObremenitevVolumenBrezEnote = 46
        ToplotnaObremenitevDovoljenoBrezEnote = 47
        z = 48
        PotrebnaToplotaZaGretje = 49
        PotrebnaToplotaZaGretjeDovoljeno = 50
        PotrebnaToplotaZaGretjeUstreza = 51
        PotrebniHladZaHlajenje = 52
        PotrebniHladZaHlajenjeDovoljeno = 53
        PotrebniHladZaHlajenjeUstreza = 54
        PotrebnaToplotaZaGretjeBrezEnote = 55
        PotrebnaToplotaZaGretjeDovoljenoBrezEnote = 56
        PotrebniHladZaHlajenjeBrezEnote = 58
        PotrebniHladZaHlajenjeDovoljenoBrezEnote = 59

        SpecVentilacijskeIzgube = 60

        NacinGradnje = 61
        LegaStavbe = 62
        Zavetrovanost = 63
    End Enum
    ''' <summary>
    ''' Vrne string property vrednost.
    ''' </summary>
    ''' <param name="propertyType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getProperty(ByVal propertyType As ePropertyType) As String
        ' The format is an unfinished composite item. Each case appends the unit and the closing
        ' brace. Under Pravilnik2002 the one decimal place is dropped. For example,
        ' ToplotaZaGretjeVolumen 12.34 gives "12.3 kWh/m³a", or "12 kWh/m³a" under 2002 rules.
        Dim toStringFormat As String = "{0:#0.0"
        If skupni.izbraniProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then
            toStringFormat = "{0:#0"
        End If

        Select Case propertyType
            Case ePropertyType.Ustreza
                ' IIf returns an Object, so each Boolean flag becomes the text "DA" or "NE". The
                ' function's String return type converts it.
                Return IIf(Ustreza, "DA", "NE")
            Case ePropertyType.Um
                Return String.Format("{0:#0.000 W/m²K}", Um)
            Case ePropertyType.z
                Return String.Format("{0:#0.000}", z)
            Case ePropertyType.UmDovoljen
                Return String.Format("{0:#0.000 W/m²K}", UmDovoljen)
            Case ePropertyType.UmUstreza
                Return IIf(UmUstreza, "DA", "NE")
            Case ePropertyType.Ht
                Return String.Format("{0:#0.000 W/m²K}", Ht)
            Case ePropertyType.HtDovoljen
                Return String.Format("{0:#0.000 W/m²K}", HtDovoljen)
            Case ePropertyType.HtUstreza
                Return IIf(HtUstreza, "DA", "NE")
            Case ePropertyType.ToplotnaObremenitev
                ' Whole-building powers are shown without decimals. Per-volume and per-area values
                ' are shown with one decimal.
                Return String.Format("{0:#0 W}", ToplotnaObremenitev)
            Case ePropertyType.ToplotnaObremenitevVolumen
                Return String.Format("{0:#0.0 W/m³}", ToplotnaObremenitevVolumen)
            Case ePropertyType.ToplotnaObremenitevPovrsina
                Return String.Format("{0:#0.0 W/m²}", ToplotnaObremenitevPovrsina)
            Case ePropertyType.ToplotnaObremenitevDovoljeno
                Return String.Format("{0:#0.0 W/m³}", ToplotnaObremenitevDovoljeno)
            Case ePropertyType.ToplotnaObremenitevUstreza
                Return IIf(ToplotnaObremenitevUstreza, "DA", "NE")
            Case ePropertyType.HladilnaObremenitev
                Return String.Format("{0:#0 W}", HladilnaObremenitev)
            Case ePropertyType.HladilnaObremenitevVolumen
                Return String.Format("{0:#0.0 W/m³}", HladilnaObremenitevVolumen)
            Case ePropertyType.HladilnaObremenitevVolumenBrezEnote
                Return String.Format("{0:#0.0}", HladilnaObremenitevVolumen)
            Case ePropertyType.HladilnaObremenitevPovrsina
                Return String.Format("{0:#0.0 W/m²}", HladilnaObremenitevPovrsina)
            Case ePropertyType.HladilnaObremenitevDovoljeno
                Return String.Format("{0:#0 W/m³}", HladilnaObremenitevDovoljeno)
            Case ePropertyType.HladilnaObremenitevDovoljenoBrezEnote
                Return String.Format("{0:#0}", HladilnaObremenitevDovoljeno)
            Case ePropertyType.HladilnaObremenitevUstreza
                Return IIf(HladilnaObremenitevUstreza, "DA", "NE")
            Case ePropertyType.ToplotaZaGretje
                Return String.Format("{0:#0 kWh/a}", ToplotaZaGretje)
            Case ePropertyType.ToplotaZaGretjeBrezEnote
                ' This case and the two below share toStringFormat, so they follow the
                ' Pravilnik2002 rounding. ToplotaZaGretje itself is always shown without decimals.
                Return String.Format(toStringFormat + "}", ToplotaZaGretje)
            Case ePropertyType.ToplotaZaGretjeVolumen
                Return String.Format(toStringFormat + " kWh/m³a}", ToplotaZaGretjeVolumen)
            Case ePropertyType.ToplotaZaGretjePovrsina
                Return String.Format(toStringFormat + " kWh/m²a}", ToplotaZaGretjePovrsina)
            Case ePropertyType.ToplotaZaGretje2002
                ' The format string used here comes from PolniToplotoPoNamembnosti. pridobi calls
                ' that only when the project uses Pravilnik2002, so the unit depends on that
                ' earlier call.
                Return String.Format(pToplotaZaGretje2002Enota, ToplotaZaGretje2002)
            Case ePropertyType.ToplotaZaGretje2002Dovoljeno
                Return String.Format(pToplotaZaGretje2002Enota, ToplotaZaGretje2002Dovoljeno)
            Case ePropertyType.ToplotaZaGretje2002Ustreza
                Return IIf(ToplotaZaGretje2002Ustreza, "DA", "NE")
            Case ePropertyType.HladilnaToplota
                Return String.Format("{0:#0 kWh/a}", HladilnaToplota)
            Case ePropertyType.HladilnaToplotaBrezEnote
                Return String.Format("{0:#0}", HladilnaToplota)
            Case ePropertyType.HladilnaToplotaVolumen
                Return String.Format("{0:#0.0 kWh/m³a}", HladilnaToplotaVolumen)
            Case ePropertyType.HladilnaToplotaPovrsina
                Return String.Format("{0:#0.0 kWh/m²a}", HladilnaToplotaPovrsina)
            Case ePropertyType.TransmisijskeIzgube
                Return String.Format("{0:#0.00 W/m³}", TransmisijskeIzgube)
            Case ePropertyType.TransmisijskeIzgubeDovoljeno
                Return String.Format("{0:#0.00 W/m³}", TransmisijskeIzgubeDovoljeno)
            Case ePropertyType.TransmisijskeIzgubeUstreza
                Return IIf(TransmisijskeIzgubeUstreza, "DA", "NE")
            Case ePropertyType.PrezracevalneIzgube
                Return String.Format("{0:#0.00 W/m³}", PrezracevalneIzgube)
            Case ePropertyType.PrezracevalneIzgubeDovoljeno
                Return String.Format("{0:#0.00 W/m³}", PrezracevalneIzgubeDovoljeno)
            Case ePropertyType.PrezracevalneIzgubeUstreza
                Return IIf(PrezracevalneIzgubeUstreza, "DA", "NE")
            Case ePropertyType.SkupneToplotneIzgube
                Return String.Format("{0:#0.00 W/m³}", SkupneToplotneIzgube)
            Case ePropertyType.SkupneToplotneIzgubeDovoljeno
                Return String.Format("{0:#0.00 W/m³}", SkupneToplotneIzgubeDovoljeno)
            Case ePropertyType.SkupneToplotneIzgubeUstreza
                Return IIf(SkupneToplotneIzgubeUstreza, "DA", "NE")
            Case ePropertyType.ToplotaSOlarnegaOgrevalnegaSistema2002
                ' The Volumen and Povrsina cases below read the SolarniSistem instance that this
                ' property's getter creates. This case must be requested before them.
                Return String.Format(toStringFormat + " kWh/a}", ToplotaSOlarnegaOgrevalnegaSistema2002)
            Case ePropertyType.ToplotaSOlarnegaOgrevalnegaSistema2002Volumen
                Return String.Format(toStringFormat + " kWh/m³a}", ToplotaSOlarnegaOgrevalnegaSistema2002Volumen)
            Case ePropertyType.ToplotaSOlarnegaOgrevalnegaSistema2002Povrsina
                Return String.Format(toStringFormat + " kWh/m²a}", ToplotaSOlarnegaOgrevalnegaSistema2002Povrsina)
            Case ePropertyType.ToplotaZaGretje2002Solarni
                ' This value subtracts the solar gain per area or per volume. It reads the stored
                ' SolarniSistem instance, so the solar case above must have run first.
                Return String.Format(pToplotaZaGretje2002Enota, ToplotaZaGretje2002Solarni)
            Case ePropertyType.ToplotaZaGretje2002SolarniUstreza
                Return IIf(ToplotaZaGretje2002SolarniUstreza, "DA", "NE")
            Case ePropertyType.UmDovoljenBrezEnote
                Return String.Format("{0:#0.000}", UmDovoljen)
            Case ePropertyType.ToplotnaObremenitevVolumenBrezEnote
                Return String.Format("{0:#0.0}", ToplotnaObremenitevVolumen)
            Case ePropertyType.ToplotnaObremenitevDovoljenoBrezEnote
                Return String.Format("{0:#0}", ToplotnaObremenitevDovoljeno)

            Case ePropertyType.PotrebnaToplotaZaGretje
                ' The unit follows the same pNamembnost test that PotrebnaToplotaZaGretje uses:
                ' per m² for 1, per m³ for any other value.
                Return IIf(pNamembnost = 1, String.Format("{0:#0.0 kWh/m²a}", PotrebnaToplotaZaGretje), String.Format("{0:#0.0 kWh/m³a}", PotrebnaToplotaZaGretje))
            Case ePropertyType.PotrebnaToplotaZaGretjeDovoljeno
                Return IIf(pNamembnost = 1, String.Format("{0:#0.0 kWh/m²a}", PotrebnaToplotaZaGretjeDovoljeno), String.Format("{0:#0.0 kWh/m³a}", PotrebnaToplotaZaGretjeDovoljeno))
            Case ePropertyType.PotrebnaToplotaZaGretjeUstreza
                Return IIf(PotrebnaToplotaZaGretjeUstreza, "DA", "NE")
            Case ePropertyType.PotrebniHladZaHlajenje
                Return String.Format("{0:#0.0 kWh/m²a}", PotrebniHladZaHlajenje)
            Case ePropertyType.PotrebniHladZaHlajenjeDovoljeno
                ' Double.MaxValue is what PotrebniHladZaHlajenjeDovoljeno returns when pNamembnost
                ' is not 1. It is shown as "-" here and as 0 in the BrezEnote case.
                Return IIf(PotrebniHladZaHlajenjeDovoljeno = Double.MaxValue, "-", String.Format("{0:#0.0 kWh/m²a}", PotrebniHladZaHlajenjeDovoljeno))
            Case ePropertyType.PotrebniHladZaHlajenjeUstreza
                Return IIf(PotrebniHladZaHlajenjeUstreza, "DA", "NE")
            Case ePropertyType.PotrebnaToplotaZaGretjeBrezEnote
                ' These BrezEnote cases return the raw Double. It is converted implicitly to a
                ' String with default formatting, so it is not rounded like the formatted cases.
                Return PotrebnaToplotaZaGretje
            Case ePropertyType.PotrebnaToplotaZaGretjeDovoljenoBrezEnote
                Return PotrebnaToplotaZaGretjeDovoljeno
            Case ePropertyType.PotrebniHladZaHlajenjeBrezEnote
                Return PotrebniHladZaHlajenje
            Case ePropertyType.PotrebniHladZaHlajenjeDovoljenoBrezEnote
                Return IIf(PotrebniHladZaHlajenjeDovoljeno = Double.MaxValue, 0, PotrebniHladZaHlajenjeDovoljeno)
            Case ePropertyType.SpecVentilacijskeIzgube
                Return SpecVentilacijskeIzgube
            Case ePropertyType.NacinGradnje
                Return pNacinGradnje
            Case ePropertyType.LegaStavbe
                Return pLegaStavbe
            Case ePropertyType.Zavetrovanost
                Return pZavetrovanost
            ' Any enum value not listed above, and any integer outside the enum, yields an empty
            ' string.
            Case Else
                Return ""
        End Select
    End Function

#Region "Properties"
    ''' <summary>
    ''' Projekt na podlagi katerega je opravljen izračun fizikalnih lastnosti
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Projekt() As Projekt
        Get
            Projekt = pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    ''' <summary>
    ''' Pove ali je v stavbi prisotna več kot ena namembnost
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property RazlicneCone() As Boolean
        Get
            ' pRazlicneCone is set only in PolniToplotoPoNamembnosti, so it can become True only
            ' under Pravilnik2002 calculations.
            Return pRazlicneCone
        End Get
    End Property


    ''' <summary>
    ''' Vsebuje podatek ali je stavba ustrezna ali ne
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ustreza() As Boolean
        Get
            ' pUstreza is the logical AND of every zone's UstreznostKonstrukcij. With no heated
            ' zones it stays True.
            Ustreza = pUstreza
        End Get
    End Property

    ''' <summary>
    ''' Povprečna toplotna prehodnost stavbe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Um() As Double
        Get
            ' The sum of U·A over all zones is divided by the summed zone area. The area-weighted
            ' thermal-bridge addition is then added. For example, sumUA 300 over 1000 m² gives
            ' 0.3, and an addition of 0.05 gives 0.35. With zero area the Double division gives
            ' NaN or infinity.
            Um = (pSumUA / pPovrsina) + pDodatkiTM
        End Get
    End Property


    ''' <summary>
    ''' Vrne dovoljeno povprečno toplotno prehodnost stavbe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property UmDovoljen() As Double
        Get
            'vrne dovoljen Um
            UmDovoljen = 0.28 + (pProjekt.PovprecnaTemperatura) / 300 + 0.04 / Math.Max(Math.Min(1, fo), 0.2) + z / 4
        End Get
    End Property

    ''' <summary>
    ''' Pove ali je Um manjsi od dovoljnega (UmDovoljen)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property UmUstreza() As Boolean
        Get
            ' This is a strict comparison, unlike the inclusive HtUstreza. For UmDovoljen, fo is
            ' clamped to 0.2..1. With PovprecnaTemperatura 9, fo 0.5 and z 0.2 the limit is 0.28 +
            ' 0.03 + 0.08 + 0.05 = 0.44.
            If Um < UmDovoljen Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Povprecni toplotni pretok skozi toplotni ovoj, Ht = Um, 3.3.2009
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ht() As Double
        Get
            ' Ht is the same value as Um. HtUstreza therefore compares Um against the HtDovoljen
            ' formula.
            Return Um
        End Get
    End Property


    ''' <summary>
    ''' Vsebuje podatek ali je prišlo do povečanja toplotnih mostov
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PovecanjeTM() As Boolean
        Get
            ' This is true only if at least one zone reported a positive PovecanjeToplotniMost
            ' weighted by its area.
            PovecanjeTM = pDodatkiTM > 0
        End Get
    End Property


    ''' <summary>
    ''' Dovoljeni povprečnji toplotni pretok skozi toplotni ovoj v W/m2K
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HtDovoljen() As Double
        Get
            ' The 0.15 term is divided by fo in the limit below, so a smaller area-to-volume ratio
            ' gives a larger allowance.
            Dim KofTM As Double = 0.15

            Dim KofO As Double = (pPovrsinaOken / ((pPovrsina - pPovrsinaOken))) * 100
            ' For example, TPrimankljaj 3300 and fo 0.5 give 0.3 + 0 + 0.3 = 0.6. TPrimankljaj
            ' 2300 adds 0.05, giving 0.65. CDbl requires the project value to be convertible to a
            ' number.
            HtDovoljen = 0.3 + 0.1 * ((3300 - CDbl(pProjekt("TPrimankljaj"))) / 2000) + KofTM / fo
        End Get
    End Property

    ''' <summary>
    ''' Vsebuje podatek ali ali je povprečni toplotni pretok skozi toplotni ovoj dovoljen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HtUstreza() As Boolean
        Get
            ' This comparison is inclusive: equality counts as passing.
            If Ht <= HtDovoljen Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' This sets the tightness limit from the currently selected project rules: 2 under
    ''' Pravilnik2002, otherwise 3.5. Call it again after the project's Pravilnik changes, because
    ''' nothing else updates the field.
    ''' </summary>
    Public Sub NastaviPravilnik()
        If skupni.izbraniProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then
            pDovoljenoTesnost50pa = 2
        Else
            pDovoljenoTesnost50pa = 3.5
        End If
    End Sub

    ''' <summary>
    ''' Toplotna obremenitev stavbe v W
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotnaObremenitev() As Double
        Get
            Return pToplotnaObremenitev
        End Get
    End Property

    ''' <summary>
    ''' Toplotna obremenitev stavbe v W/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotnaObremenitevVolumen() As Double
        Get
            ' pVolumen is the sum of the zone volumes. A building with no heated zones gives a
            ' zero divisor.
            Return (pToplotnaObremenitev / pVolumen)
        End Get
    End Property

    ''' <summary>
    ''' Toplotna obremenitev stavbe v W/m2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotnaObremenitevPovrsina() As Double
        Get
            ' Per-area values here divide by pPovrsinaOrig, a separate sum from the pPovrsina used
            ' by Um and fo.
            Return pToplotnaObremenitev / pPovrsinaOrig
        End Get
    End Property

    ''' <summary>
    ''' Dovoljena toplotna obremenitev stavbe v W/m3, TransmisijskeIzgubeDovoljeno + PrezracevalneIzgubeDovoljeno
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotnaObremenitevDovoljeno() As Double
        Get
            ' This is the same sum that SkupneToplotneIzgubeDovoljeno returns. Both are in W/m³.
            Return TransmisijskeIzgubeDovoljeno + PrezracevalneIzgubeDovoljeno
        End Get
    End Property

    ''' <summary>
    ''' Vsebuje podatek ali je toplotna obremenitev stavbe dovoljena
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotnaObremenitevUstreza() As Boolean
        Get
            ' The per-volume load is compared inclusively with the W/m³ limit.
            Return ToplotnaObremenitevVolumen <= ToplotnaObremenitevDovoljeno
        End Get
    End Property

    ''' <summary>
    ''' Hladilna obremenitev stavbe v W
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaObremenitev() As Double
        Get
            Return pHladilnaObremenitev
        End Get
    End Property

    ''' <summary>
    ''' Hladilna obremenitev stavbe w/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaObremenitevVolumen() As Double
        Get
            Return (pHladilnaObremenitev / pVolumen)
        End Get
    End Property

    ''' <summary>
    ''' Hladilna obremenitev stavbe w/m2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaObremenitevPovrsina() As Double
        Get
            Return pHladilnaObremenitev / pPovrsinaOrig
        End Get
    End Property

    ''' <summary>
    ''' Dovoljena hladilna obremenitev stavbe w/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaObremenitevDovoljeno() As Double
        Get
            ' This is a fixed limit, independent of the project and the zones.
            Return 24
        End Get
    End Property

    ''' <summary>
    ''' Preveri, če je hladilna obremenitev manjša ali enaka dovoljeni
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaObremenitevUstreza() As Boolean
        Get
            ' This is inclusive. For example, 12000 W over 500 m³ is 24 W/m³, which passes.
            Return (HladilnaObremenitevVolumen <= HladilnaObremenitevDovoljeno)
        End Get
    End Property

    ''' <summary>
    ''' Potrebna toplota za gretje 4.3.2009
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PotrebnaToplotaZaGretje() As Double
        Get
            ' pNamembnost 1 uses the per-area value. Every other value, including 0 before any
            ' zone is read, uses the per-volume value.
            If pNamembnost = 1 Then
                Return ToplotaZaGretjePovrsina
            Else
                Return ToplotaZaGretjeVolumen
            End If
        End Get
    End Property

    ''' <summary>
    ''' Dovoljena potrebna toplota za gretje kWh/m2a
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PotrebnaToplotaZaGretjeDovoljeno() As Double
        Get
            ' pravilnik2014 is a numeric flag: -1 by default and 0 when the project's
            ' pravilnik2014 field is True.
            Dim temperaturaKoef, temperaturaDovoljeno As Double
            Dim pravilnik2014 As Double = -1
            If Me.Projekt("pravilnik2014") = True Then pravilnik2014 = 0

            ' The 2014 rules use 45 and 4.4, and the other rules use 56 and 4.5.
            temperaturaDovoljeno = IIf(pravilnik2014 <> 0, 56, 45)
            temperaturaKoef = IIf(pravilnik2014 <> 0, 4.5, 4.4)

            ' Types 2 and 3 scale the type-1 formula by 0.32 and 0.29. For example, fo 0.5 and
            ' PovprecnaTemperatura 10 under non-2014 rules give 56 + 30 − 45 = 41, and type 2
            ' gives 13.12.
            Select Case pNamembnost
                Case 1
                    'Stanovanjska
                    Return temperaturaDovoljeno + 60 * fo - temperaturaKoef * pProjekt.PovprecnaTemperatura
                Case 2
                    'Nestanovanjska
                    Return 0.32 * (temperaturaDovoljeno + 60 * fo - temperaturaKoef * pProjekt.PovprecnaTemperatura)
                Case 3
                    'Industrijska
                    Return 0.29 * (temperaturaDovoljeno + 60 * fo - temperaturaKoef * pProjekt.PovprecnaTemperatura)
                Case Else
                    ' An undetermined type (0) or any value outside 1..3 gives a limit of 0.
                    Return 0
            End Select

        End Get
    End Property

    ReadOnly Property PrimarnaEnergijaDovoljeno() As Double
        Get
            ' For example, fo 0.5 and PovprecnaTemperatura 10 give 275 + 1.1 × (30 − 44) = 259.6.
            Return 275 + 1.1 * (60 * fo - 4.4 * pProjekt.PovprecnaTemperatura)
        End Get
    End Property

    ''' <summary>
    ''' Vsebuje podatek ali je potrebna toplota za gretje ustrezna
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PotrebnaToplotaZaGretjeUstreza() As Boolean
        Get
            ' Both sides pick their unit from pNamembnost, so the comparison is in kWh/m²a for
            ' type 1 and in kWh/m³a otherwise. It is inclusive.
            Return PotrebnaToplotaZaGretje <= PotrebnaToplotaZaGretjeDovoljeno
        End Get
    End Property


    ''' <summary>
    ''' Potrebni hlad za hlajenje, hladilna topota stavbe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PotrebniHladZaHlajenje() As Double
        Get
            ' This always divides by pPovrsinaOrig, whatever the building type.
            Return HladilnaToplotaPovrsina
        End Get
    End Property


    ''' <summary>
    ''' Dovoljeni potrebni hlad za hlajenje, dovoljeni hladilna topota stavbe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PotrebniHladZaHlajenjeDovoljeno() As Double
        Get
            Dim temperaturaDovoljeno, pravilnik2014 As Double
            pravilnik2014 = -1
            ' This uses the same flag pattern as the heating limit: 50 under 2014 rules and 70
            ' otherwise.
            If Me.Projekt("pravilnik2014") = True Then pravilnik2014 = 0
            temperaturaDovoljeno = IIf(pravilnik2014 <> 0, 70, 50)
            If pNamembnost = 1 Then

                Return temperaturaDovoljeno
            Else
                ' For non-type-1 buildings no limit applies, and MaxValue stands for that.
                ' getProperty shows it as "-" or 0.
                Return Double.MaxValue
            End If
        End Get
    End Property

    ''' <summary>
    ''' Vsebuje podatek ali je potrebni hlad za hlajenje, hladilna toplota ustrezna
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PotrebniHladZaHlajenjeUstreza() As Boolean
        Get
            ' This is a strict comparison. With the MaxValue limit, any finite cooling demand
            ' passes.
            Return PotrebniHladZaHlajenje < PotrebniHladZaHlajenjeDovoljeno
        End Get
    End Property

    ''' <summary>
    ''' Toplota za gretje stavbe v kWh/a (rabaEnergije iz cone)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotaZaGretje() As Double
        Get
            ' This is the sum of each zone's winter RabaEnergije.
            Return pToplotaZaGretje
        End Get
    End Property
    ReadOnly Property ReferencnaKlima() As Double
        Get
            ' This is set only by PridobiZReferencnoKlimo and stays 0 otherwise.
            Return pReferencnaKlima
        End Get
    End Property

    ''' <summary>
    ''' Toplota za gretje stavbe v kWh/m3a
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotaZaGretjeVolumen() As Double
        Get
            ' This is the annual heating energy divided by the summed zone volume.
            Return (pToplotaZaGretje / pVolumen)
        End Get
    End Property

    ''' <summary>
    ''' Toplota za gretje stavbe v kWh/m2a
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotaZaGretjePovrsina() As Double
        Get
            Return pToplotaZaGretje / pPovrsinaOrig
        End Get
    End Property

    ''' <summary>
    ''' Pravilnik 2002 ima za stanovanske stavbe toploto za gretje v kWh/m2 in za nestanovanske v kWh/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotaZaGretje2002() As Double
        Get
            ' This gives the same result as PotrebnaToplotaZaGretje.
            If pNamembnost = 1 Then
                Return ToplotaZaGretjePovrsina
            Else
                Return ToplotaZaGretjeVolumen
            End If
        End Get
    End Property

    ''' <summary>
    ''' Vrne dovoljeno toploto za gretje in sicer za stanovanske stavbe v kWh/m2 in za nestanovanske v kWh/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotaZaGretje2002Dovoljeno() As Double
        Get
            ' For example, fo 0.5 gives 45 + 20 = 65 per m² for type 1, and 14.4 + 6.4 = 20.8 per
            ' m³ otherwise.
            If pNamembnost = 1 Then
                Return 45 + 40 * fo
            Else
                Return 14.4 + 12.8 * fo
            End If
        End Get
    End Property

    ''' <summary>
    ''' Zadovoljuje po 2002 pravilniku pogoje za toploto za gretje
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property ToplotaZaGretje2002Ustreza() As Boolean
        Get
            ' This is inclusive, and both sides use the unit chosen by pNamembnost.
            Return ToplotaZaGretje2002 <= ToplotaZaGretje2002Dovoljeno
        End Get
    End Property

    ReadOnly Property ToplotaSOlarnegaOgrevalnegaSistema2002() As Double
        Get
            ' Every read builds a new SolarniSistem, runs its Pridobi and replaces pOve2002. The
            ' Volumen and Povrsina variants and ToplotaZaGretje2002Solarni only read that stored
            ' instance, so this getter must have run at least once before them.
            pOve2002 = New SolarniSistem(pProjekt)
            pOve2002.Pridobi()
            Return pOve2002("ToplotniDobitki")
        End Get
    End Property

    ReadOnly Property ToplotaSOlarnegaOgrevalnegaSistema2002Volumen() As Double
        Get
            ' This divides the gains held by the instance that the property above stored.
            Return pOve2002("ToplotniDobitki") / pVolumen
        End Get
    End Property

    ReadOnly Property ToplotaSOlarnegaOgrevalnegaSistema2002Povrsina() As Double
        Get
            Return pOve2002("ToplotniDobitki") / pPovrsinaOrig
        End Get
    End Property

    ''' <summary>
    ''' Hladilna toplota
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaToplota() As Double
        Get
            Return pHladilnaToplota
        End Get
    End Property

    ''' <summary>
    ''' Hladilna toplota na volumen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaToplotaVolumen() As Double
        Get
            ' This divides the summed summer RabaEnergije by the summed volume.
            Return pHladilnaToplota / pVolumen
        End Get
    End Property

    ''' <summary>
    ''' Hladilna toplota na povrsino
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property HladilnaToplotaPovrsina() As Double
        Get
            Return pHladilnaToplota / pPovrsinaOrig
        End Get
    End Property

    ''' <summary>
    ''' Transmisijska izguba stavbe v W/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property TransmisijskeIzgube() As Double

        Get
            ' pTransmisijskeSum adds each zone's Ht·DeltaT. Dividing by the total volume gives
            ' W/m³.
            Return pTransmisijskeSum / pVolumen
        End Get

    End Property


    ''' <summary>
    ''' Dovoljena transmisijska izguba stavbe v W/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property TransmisijskeIzgubeDovoljeno() As Double
        Get
            ' For example, fo 0.5 gives 2 + 5 = 7 W/m³.
            Return 2 + 10 * fo
        End Get
    End Property

    ''' <summary>
    ''' Vsebuje podatek ali je transmisijska izguba stavbe ustrezna
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property TransmisijskeIzgubeUstreza() As Boolean
        Get
            ' This is inclusive.
            Return TransmisijskeIzgube <= TransmisijskeIzgubeDovoljeno
        End Get
    End Property


    ''' <summary>
    ''' Prezracevalna izguba stavbe v W/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PrezracevalneIzgube() As Double
        Get
            ' pPrezracIzgubeSum adds 0.34·air quantity·(1 − recovery efficiency)·ΔT per zone.
            Return pPrezracIzgubeSum / pVolumen
        End Get
    End Property
    ReadOnly Property SpecVentilacijskeIzgube() As Double
        Get
            ' This is the sum of each zone's Hv. It is not divided by volume, unlike the loss
            ' values around it.
            Return pSpecVentilacijskeIzgube
        End Get
    End Property
    ''' <summary>
    ''' Dovoljena prezracevalna izguba stavbe v W/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PrezracevalneIzgubeDovoljeno() As Double
        Get
            ' This is 0.1 times the summed air quantity·ΔT, per m³. For example, 10000 over 500 m³
            ' gives 2.
            Return 0.1 * (pKolZrakaDeltaT) / pVolumen
        End Get
    End Property

    ''' <summary>
    ''' Vsebuje podatek ali je prezracevalna izguba stavbe ustrezna
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PrezracevalneIzgubeUstreza() As Boolean
        Get
            ' This is inclusive. The actual loss uses the 0.34 factor and heat recovery, while the
            ' limit uses 0.1 without recovery.
            Return PrezracevalneIzgube <= PrezracevalneIzgubeDovoljeno
        End Get
    End Property
    ''' <summary>
    ''' Skupne toplotne izgube stavbe v W/m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property SkupneToplotneIzgube() As Double
        Get
            ' Both terms are per m³ of the same summed volume.
            Return TransmisijskeIzgube + PrezracevalneIzgube
        End Get
    End Property


    Public ReadOnly Property SkupneToplotneIzgubeDovoljeno() As Double
        Get
            ' This is identical to ToplotnaObremenitevDovoljeno.
            Return TransmisijskeIzgubeDovoljeno + PrezracevalneIzgubeDovoljeno
        End Get
    End Property

    Public ReadOnly Property SkupneToplotneIzgubeUstreza() As Boolean
        Get
            ' This is inclusive.
            Return SkupneToplotneIzgube <= SkupneToplotneIzgubeDovoljeno
        End Get
    End Property

    ''' <summary>
    ''' Povrsina stavbe v m2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Povrsina() As Double
        Get
            ' This is the sum of AnalizaCona.Povrsina over zones. It is used by Um, fo and z.
            ' PovrsinaOrig is kept as a separate sum.
            Povrsina = pPovrsina
        End Get
    End Property

    ''' <summary>
    ''' Pove skupno povrsino stavbe v m2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PovrsinaOrig() As Double
        Get
            Return pPovrsinaOrig
        End Get
    End Property


    ''' <summary>
    ''' Volumen stavbe v m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Volumen() As Double
        Get
            Volumen = pVolumen
        End Get
    End Property

    ''' <summary>
    ''' Neto volumen stavbe v m3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property NetoVolumen() As Double
        Get
            Return pNetoVolumen
        End Get
    End Property


    ''' <summary>
    ''' Povrsina/Volumen stavbe v 1/m
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property fo() As Double
        Get
            ' This divides the summed area by the summed volume. For example, 1000 m² over 2000 m³
            ' gives 0.5. Most limit formulas in this class depend on it.
            Dim foFaktor As Double
            foFaktor = (pPovrsina / pVolumen)
            Return foFaktor
        End Get
    End Property


    ''' <summary>
    ''' Število ogrevanih con v stavbi
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SteviloCon() As Integer
        Get
            ' The field is a Double holding the count of heated-zone rows. It is converted to
            ' Integer on return.
            Return pSteviloCon
        End Get
    End Property


    ''' <summary>
    ''' Povprecna notranja temperatura stavbe v stopinjah celzija
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private ReadOnly Property NotranjaTemperatura() As Double
        Get
            ' This averages the zone interior temperatures over the number of heated zones. With
            ' no zones the Double division is 0/0.
            Dim RetValue As Double
            RetValue = pSumNTP / pSteviloCon
            Return RetValue
        End Get
    End Property

    Private ReadOnly Property DeltaT() As Double
        Get
            Dim RetVal As Double
            ' This subtracts the project's TProjektna from the averaged interior temperature.
            RetVal = (NotranjaTemperatura - pProjekt("TProjektna"))
            Return RetVal
        End Get
    End Property

#End Region


    Public ReadOnly Property ToplotaZaGretje2002Solarni() As Double
        Get
            ' The solar gain is subtracted in the same unit as ToplotaZaGretje2002. It reads the
            ' stored SolarniSistem, which ToplotaSOlarnegaOgrevalnegaSistema2002 must have created
            ' first.
            If pNamembnost = 1 Then
                Return ToplotaZaGretjePovrsina - ToplotaSOlarnegaOgrevalnegaSistema2002Povrsina
            Else
                Return ToplotaZaGretjeVolumen - ToplotaSOlarnegaOgrevalnegaSistema2002Volumen
            End If
        End Get
    End Property

    Public ReadOnly Property ToplotaZaGretje2002SolarniUstreza() As Boolean
        Get
            ' This is compared inclusively against the same limit as the value without solar gain.
            Return ToplotaZaGretje2002Solarni <= ToplotaZaGretje2002Dovoljeno
        End Get
    End Property


    ''' <summary>
    ''' Dobitki notranjih virov na neto povrsino
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property DobitkiNotranjihVirov() As Double
        Get
            ' This is a net-area-weighted average of NotranjiViri. For example, 100 m² at 5 and
            ' 300 m² at 3 give (500 + 900) / 400 = 3.5.
            Return pSumDobitkiNotVirov / pSumNetoPovrsina
        End Get
    End Property

    ''' <summary>
    ''' Notranja temperatura stavbe v (°C) za zimo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property TiPozimi() As Double
        Get
            ' This holds the sum over zones of column 13 in the first row of each winter table. It
            ' is not divided by the zone count.
            Return pTiPozimi
        End Get
    End Property

    ''' <summary>
    ''' Notranja temperatura stavbe v (°C) za poletje
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property TiPoleti() As Double
        Get
            Return pTiPoleti
        End Get
    End Property

    ''' <summary>
    ''' Pi pozimi
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PiPozimi() As Double
        Get
            ' This holds the sum over zones of column 13 in the second row of each winter table.
            Return pPiPozimi
        End Get
    End Property


    ''' <summary>
    ''' Pi poleti
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property PiPoleti() As Double
        Get
            Return pPiPoleti
        End Get
    End Property

    ReadOnly Property VrstaStavbe() As String
        Get
            ' Any pNamembnost other than 1, including 0, is reported as "nestanovanjska".
            If pNamembnost = 1 Then Return "stanovanjska"
            Return "nestanovanjska"
        End Get
    End Property
    Public Sub New(ByVal Projekt As Projekt)
        ' Only the project is stored here. Totals, coneCollection and pNamembnostArray stay unset
        ' until pridobi runs.
        pProjekt = Projekt
    End Sub


    Public Sub pridobi()
        ' The reset lets repeated calls, such as those in PridobiZReferencnoKlimo, start from
        ' zero. pNamembnost, pRazlicneCone and the 2002 unit format are not reset here, so they
        ' keep the values from earlier runs.
        PocistiVrednosti()
        Dim cCone As cone
        Dim Tz, ioMax As Double
        ' The winter analysis uses the project's rules, either 2002 or 2010 by default. The summer
        ' analysis below always uses 2010.
        Dim pravilnikZaIzracun As skupni.PravilnikEnum = skupni.PravilnikEnum.Pravilnik2010
        Tz = 0

        pSumDobitkiNotVirov = 0
        pSumNetoPovrsina = 0

        If skupni.izbraniProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then
            pravilnikZaIzracun = skupni.PravilnikEnum.Pravilnik2002
        End If

        cCone = New cone(pProjekt)
        ' Only heated zones are loaded. Their row count becomes pSteviloCon and bounds the loop.
        cCone.PridobiSamoOgrevane()
        pSteviloCon = cCone.Rows.Count

        ioMax = Double.MinValue
        ' ioArea tracks the largest NetoPovrsina seen so far. The strict comparison below keeps
        ' the earlier zone on ties.
        Dim ioArea As Double = 0

        Dim izracunT As Short
        Dim ac, ap As AnalizaCona
        Dim cona As Cona
        Dim ch() As Double
        Dim izracunP As Integer
        Dim izracunM As Short

        For izracunT = 0 To cCone.Rows.Count - 1
            ' Each zone is built from the id in the first column of its row.
            cona = New Cona(pProjekt, CInt(cCone.Rows(izracunT).Item(0)))
            ' zapExport gets a 1-based position in load order.
            cona("zapExport") = izracunT + 1

            ' samo za container
            coneCollection.Add(cona.Id, cona)

            ' The type is taken only from the first zone while it is still 0. Codes 111 and 112
            ' give 1, 126 gives 3, and anything else gives 2. Later zones do not change it here.
            If pNamembnost = 0 Then
                If (cona("SifraN") = "111" Or cona("SifraN") = "112") Then
                    pNamembnost = 1
                ElseIf cona("SifraN") = "126" Then
                    pNamembnost = 3
                Else
                    pNamembnost = 2
                End If
            End If

            If cona("NetoPovrsina") > ioArea Then
                ioArea = cona("NetoPovrsina")
                pNacinGradnje = cona("SifraG")
                ' Location and wind-exposure values that are DBNull leave the defaults set by
                ' PocistiVrednosti, or the value from an earlier larger zone.
                If Not IsDBNull(cona("LegaStavbe")) Then
                    pLegaStavbe = cona("LegaStavbe")
                End If
                If Not IsDBNull(cona("Zavetrovanost")) Then
                    pZavetrovanost = cona("Zavetrovanost")
                End If
            End If

            ' The Sifra2010 code plus the name is added once per distinct text, in the order first
            ' seen.
            pNamembnostString = cona("Sifra2010") & " " & cona("NazivN")
            If Not pNamembnostArray.Contains(pNamembnostString) Then
                pNamembnostArray.Add(pNamembnostString)
            End If

            ' The winter analysis runs first because the summer analysis takes its
            ' IndeksiPrenosaZaHlajenje before calling Pridobi.
            ap = New AnalizaCona(pProjekt, cona, skupni.eSezonaTip.Zima, pravilnikZaIzracun)
            ap.Pridobi()

            ac = New AnalizaCona(pProjekt, cona, skupni.eSezonaTip.Poletje, skupni.PravilnikEnum.Pravilnik2010)
            ac.IndeksiPrenosaZaHlajenje = ap.IndeksiPrenosaZaHlajenje
            ac.Pridobi()

            ' For each of the twelve indices 0..11, each analysis is corrected with the other's
            ' value. The ac correction reads ap after ap's own correction for that index.
            For izracunP = 0 To 11
                ap.PopraviQn(izracunP, ac(izracunP))
                ac.PopraviQn(izracunP, ap(izracunP))
            Next

            ' Totals are summed only after every index is corrected. The per-zone results read
            ' below depend on this order.
            ap.sestejQn()
            ac.sestejQn()

            ' The winter results are written back into the zone record under the ie-prefixed
            ' fields.
            cona("iePovrsina") = ap.Povrsina
            cona("ieTM") = ap.PovecanjeToplotniMost
            cona("ieQNH") = ap.RabaEnergije
            cona("ieNotranjiViri") = ap.DobitkiNotranjiViri
            cona("ieSoncnoSevanje") = ap.DobitkiSoncnoSevanje

            'povecanje toplotnih mostov 
            pDodatkiTM += ap.PovecanjeToplotniMost * ap.Povrsina

            ' U·A, areas, window area, volumes and zone compliance are accumulated across zones.
            ' The bridge term above is divided by the total area after the loop.
            pSumUA += ap.sumUA
            pPovrsina += ap.Povrsina
            pPovrsinaOrig += ap.PovrsinaOrig
            pPovrsinaOken += ap.PovrsinaOken

            pVolumen += ap.Volumen
            pNetoVolumen += ap.NetoVolumen
            pUstreza = pUstreza And ap.UstreznostKonstrukcij
            'vracunavanje notranje temperature cone
            pSumNTP += ap.NotranjaTemperatua

            pToplotnaObremenitev += ap.MocOgrevanja
            pToplotaZaGretje += ap.RabaEnergije

            ' The numerator and denominator of DobitkiNotranjihVirov are kept separately so the
            ' average is weighted by net area.
            pSumDobitkiNotVirov += cona("NetoPovrsina") * cona("NotranjiViri")
            pSumNetoPovrsina += 1 * cona("NetoPovrsina")


            pVc += ap.Vc
            pVcBrez += ap.VcBrez
            ' This air·ΔT sum feeds PrezracevalneIzgubeDovoljeno.
            pKolZrakaDeltaT += ap.KolicinaZraka * ap.DeltaT

            ' For example, air quantity 500, recovery 0.5 and ΔT 20 add 0.34·500·0.5·20 = 1700.
            pPrezracIzgubeSum += 0.34 * ap.KolicinaZraka * (1 - ap.IzkoristekVracanjaTopl) * ap.DeltaT

            pSpecVentilacijskeIzgube += ap.Hv
            pTransmisijskeSum += ap.Ht * ap.DeltaT
            ' Runs after pNamembnost is already set above, so inside PolniToplotoPoNamembnosti
            ' only the mixed-use comparison and the unit format apply.
            If pravilnikZaIzracun = skupni.PravilnikEnum.Pravilnik2002 Then PolniToplotoPoNamembnosti(cona)
            ' The loop runs over the length of pMocPoUrah, which is declared with one element, so
            ' only ch(0) is added per zone.
            ch = ac.HladilnaObremenitev
            For izracunM = 0 To pMocPoUrah.Length - 1
                pMocPoUrah(izracunM) += ch(izracunM)
            Next


            ' The summer analysis supplies cooling energy and cooling power.
            pHladilnaToplota += ac.RabaEnergije
            pHladilnaObremenitev += ac.MocHlajenja

            ' Column 13 of the first two rows of each seasonal table is added across zones into
            ' the Ti and Pi fields.
            pTiPozimi += ap.AsEnumerable()(0)(13)
            pPiPozimi += ap.AsEnumerable()(1)(13)
            pTiPoleti += ac.AsEnumerable()(0)(13)
            pPiPoleti += ac.AsEnumerable()(1)(13)

        Next

        ' This turns the sum of bridge·area into an area-weighted average. For example, 100 m² at
        ' 0.05 and 300 m² at 0.1 give (5 + 30) / 400 = 0.0875. With no zones this is 0/0.
        pDodatkiTM = pDodatkiTM / pPovrsina
    End Sub

    ''' <summary>
    ''' Izracun toplote za gretje pri referencni klimi
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PridobiZReferencnoKlimo()
        ' The project's own location and climate id are saved so they can be restored after the
        ' reference run.
        Dim lx, ly, i As Integer
        lx = pProjekt("LokacijaX")
        ly = pProjekt("LokacijaY")
        i = pProjekt("idPodnebje")
        ' The project is switched to a fixed location and climate id for the reference
        ' calculation.
        pProjekt("LokacijaX") = 462650
        pProjekt("LokacijaY") = 102480
        pProjekt("idPodnebje") = 2
        ' The meteorological data must be reloaded before pridobi, or the zones would be computed
        ' with the previous climate.
        pProjekt.PridobiMeteoroloskePodatke()
        pridobi()
        ' Only the heating total of the reference run is kept.
        pReferencnaKlima = pToplotaZaGretje
        pProjekt("LokacijaX") = lx
        pProjekt("LokacijaY") = ly
        pProjekt("idPodnebje") = i
        ' The original values are restored and everything is recomputed, so all other properties
        ' describe the real location again.
        pProjekt.PridobiMeteoroloskePodatke()
        pridobi()

    End Sub

    Private Sub PocistiVrednosti()
        ' A new list per run keeps descriptions from earlier runs out of NamembnostiString.
        pNamembnostArray = New List(Of String)
        pDodatkiTM = 0           'povrsinsko utezeno povecanje toplotnih mostov
        pSumUA = 0              'suma vseh U*A
        pPovrsina = 0           'suma vseh povrsin
        pPovrsinaOrig = 0       'suma vseh originalnih povrsin
        pPovrsinaOken = 0       'skupna povrsina oken
        pVolumen = 0            'suma vseh volumnov
        pNetoVolumen = 0        'suma vseh neto volumnov

        ' This starts as True so the AND across zones can only clear it.
        pUstreza = True            'konstrukcije so ustrezne

        pSumNTP = 0             'suma vseh Ti
        pToplotnaObremenitev = 0

        pToplotaZaGretje = 0

        pSumDobitkiNotVirov = 0
        pSumNetoPovrsina = 0
        pVc = 0
        pVcBrez = 0

        pKolZrakaDeltaT = 0    'skupna kolicina zraka
        pPrezracIzgubeSum = 0
        pTransmisijskeSum = 0

        pSpecVentilacijskeIzgube = 0
        ' The hourly cooling power array is cleared in place, keeping its length.
        For i As Short = 0 To pMocPoUrah.Length - 1
            pMocPoUrah(i) = 0
        Next

        pHladilnaToplota = 0 'sestevek vseh
        pHladilnaObremenitev = 0
        pTiPozimi = 0
        pPiPozimi = 0
        pTiPoleti = 0
        pPiPoleti = 0
        ' These defaults remain when no zone provides construction type, location or wind
        ' exposure.
        pNacinGradnje = "1"
        pLegaStavbe = "A"
        pZavetrovanost = "1"

        ' An existing collection is cleared rather than replaced, so outside references to it stay
        ' valid. It is created here on the first run after construction.
        If coneCollection IsNot Nothing Then
            coneCollection.Clear()
        Else
            coneCollection = New SortedList
        End If

    End Sub

#Region "Private variables"

    Private pDovoljenoStIzmenjav As Double = 0.7
    Private pDovoljenoUcinkovitostRekuperatorja As Double = 50
    ''' <summary>
    ''' NastaviPravilnik changes this to 2 or 3.5.
    ''' </summary>
    Private pDovoljenoTesnost50pa As Double = 3.5

    Private pUstreza As Boolean = True

    Private pProjekt As Projekt
    Private pPovrsina As Double = 0
    Private pPovrsinaOken As Double = 0
    Private pPovrsinaOrig As Double = 0
    Private pVolumen As Double = 0
    Private pNetoVolumen As Double = 0

    Private pSumUA As Double = 0
    Private pSumNTP As Double = 0
    ''' <summary>
    ''' This is declared as Double and returned through the Integer SteviloCon property.
    ''' </summary>
    Private pSteviloCon As Double = 0
    Private pVc As Double = 0
    Private pVcBrez As Double = 0

    Private pToplotnaObremenitev As Double = 0
    Private pToplotaZaGretje As Double = 0
    Private pToplotaZaGretje2002Ustreza As Boolean = True
    ''' <summary>
    ''' This is set by PolniToplotoPoNamembnosti and passed to String.Format in getProperty.
    ''' </summary>
    Private pToplotaZaGretje2002Enota As String = ""
    ''' <summary>
    ''' This is sized at one element. pridobi adds into each element over this length.
    ''' </summary>
    Private pMocPoUrah() As Double = New Double(0) {}
    Private pHladilnaToplota As Double = 0
    Private pHladilnaObremenitev As Double = 0

    Private pKolZrakaDeltaT As Double = 0

    Private pOve2002 As SolarniSistem

    Private pRazlicneCone As Boolean = False
    ''' <summary>
    ''' 0 means not yet determined, and pridobi sets it to 1, 2 or 3.
    ''' </summary>
    Private pNamembnost As Byte = 0

    Private pPrezracIzgubeSum As Double = 0
    Private pSpecVentilacijskeIzgube As Double = 0
    Private pTransmisijskeSum As Double = 0

    Private pDodatkiTM As Double = 0

    Private pNamembnostString As String
    Private pSumDobitkiNotVirov As Double = 0
    Private pSumNetoPovrsina As Double = 0
    Private pPiPozimi As Double = 0

    Private pPiPoleti As Double = 0
    Private pTiPozimi As Double = 0
    Private pTiPoleti As Double = 0


    Private pReferencnaKlima As Double = 0

    Private pNamembnostArray As List(Of String)
    Private pLegaStavbe As String
    Private pNacinGradnje As String
    Private pZavetrovanost As String

#End Region
#Region "Container"
    ''' <summary>
    ''' This holds the Cona objects from the last pridobi run, keyed by Id and kept sorted by key.
    ''' </summary>
    Public coneCollection As SortedList

    ReadOnly Property z As Double
        Get
            ' This divides the summed window area by the summed zone area. For example, 150 over
            ' 1000 gives 0.15. It is used by UmDovoljen.
            Return pPovrsinaOken / pPovrsina
        End Get

    End Property

    Public ReadOnly Property Namembnost As Integer
        Get
            Return pNamembnost
        End Get
    End Property
    Public ReadOnly Property NamembnostiString() As String
        Get
            Dim str As String = ""

            ' Each entry is joined with ", ". TrimEnd then strips trailing commas and spaces. For
            ' example, "A", "B" gives "A, B". TrimEnd would also strip such characters if they
            ' ended the last description itself.
            For i As Integer = 0 To pNamembnostArray.Count - 1
                str &= pNamembnostArray(i) & ", "
            Next
            str = str.TrimEnd(New Char() {",", " "})
            Return str
        End Get
    End Property

    Public ReadOnly Property NamembnostiStringNewLine() As String
        Get
            Dim str As String = ""

            ' Before pridobi has run, or with no descriptions, an empty string is returned.
            If pNamembnostArray Is Nothing OrElse pNamembnostArray.Count = 0 Then Return str
            ' A newline plus a space goes after every entry except the last, which is appended
            ' without a separator.
            For i As Integer = 0 To pNamembnostArray.Count - 2
                str &= pNamembnostArray(i) & vbNewLine & " "
            Next
            str &= pNamembnostArray(pNamembnostArray.Count - 1)
            Return str
        End Get
    End Property

    Private Sub PolniToplotoPoNamembnosti(ByVal cCona As Cona)
        ' Once a mix of types has been detected, further calls return at once and the unit format
        ' stays as last set. Since this flag is not reset between runs, it persists across pridobi
        ' calls.
        If pRazlicneCone Then Exit Sub
        Dim namembnostInt As Byte = 0
        ' As in pridobi, 111 and 112 map to 1, 126 maps to 3 and every other code maps to 2.
        If (cCona("SifraN") = "111" Or cCona("SifraN") = "112") Then
            namembnostInt = 1
        ElseIf cCona("SifraN") = "126" Then
            namembnostInt = 3
        Else
            namembnostInt = 2 'ostale
        End If

        ' A zone whose class differs from the stored type only marks the building as mixed.
        ' pNamembnost itself keeps the first zone's class.
        If pNamembnost <> 0 Then
            If namembnostInt <> pNamembnost Then
                pRazlicneCone = True
            End If
        Else
            pNamembnost = namembnostInt
        End If
        ' Type 1 gets a per-m² format and any other type a per-m³ format, matching the unit chosen
        ' by ToplotaZaGretje2002.
        If pNamembnost = 1 Then
            pToplotaZaGretje2002Enota = "{0:#0 kWh/m²a}"
        Else
            pToplotaZaGretje2002Enota = "{0:#0 kWh/m³a}"
        End If

    End Sub

#End Region

End Class
