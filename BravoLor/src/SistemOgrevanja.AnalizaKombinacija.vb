' Works out one month of the heat balance for a system whose generators serve both space heating
' and hot water (TV), then writes the results into the monthly analysis table. Demand first has
' distribution and storage losses added and recoverable heat removed. It is then split between
' heating and hot water with the weight Qhc and offered to the solar generators (pObjSol). The
' first generator in pObjG takes its part next, with a special path when it is a heat pump, and
' the remaining generators cover the rest by their delezdelovanja shares. Results are stored in
' each object's Item dictionary, in pPodatki and in class-level monthly arrays and running sums,
' and are then copied into tAnaliza rows in a fixed sequence.
Imports TXTextControl

Partial Public Class SistemOgrevanja

#Region "Metode"

#Region "Pomozni modul za analize"
    ''' <summary>
    ''' To je pomozna funkcija, ki sluzi za izracun mesecnih potreb objekta po toploti
    ''' </summary>
    ''' <param name="mesec">tekoci mesec</param>
    ''' <param name="Qnh">potrebna toplota v objektu</param>
    ''' <param name="qwm">Potrebna toplota za pripravo tople vode</param>
    ''' <remarks>Uporablja se v primerih, ko imamo kombinacijo razlicnih nacinov vezave</remarks>
    Private Sub AnalizaZaMesecKombinacija(ByVal mesec As Integer, ByVal Qnh As Double, ByVal qwm As Double)

        ' On entry mesec is zero-based. The hot-water demand is scaled by the month's share, e.g.
        ' a share of 0.5 turns qwm = 400 into 200.
        qwm = DolociDelezZaQwm(mesec) * qwm

        Dim SF As Double = Qnh          'mesecna potreba objekta po toploti ki ostane za krit
        Dim SFW As Double = qwm         'mesecna potreba objekta po toploti za pripravo tople vode, ki ostane za krit
        ' Qhc is the heating share of the combined demand, e.g. SF = 800 and SFW = 200 give 0.8,
        ' so hot-water terms are weighted by 1 - Qhc = 0.2.
        Dim Qhc As Double = SF / (SF + SFW)           'Dolocitev utezi
        Dim pDcombined As Double = 0, pDAuxcombined As Double = 0
        Dim Gmmin As GeneratorToplote = Nothing, Gmmin2 As GeneratorToplote = Nothing
        Dim SFAux As Double = 0
        Dim pWtotal As Double = 0
        Dim pWAuxtotal As Double = 0
        Dim pQrwhTV As Double = 0

        ' Each hot-water system is analysed for the 1-based month, and its recoverable heat Qrwh
        ' is summed, only when there is heating demand and the month is flagged for calculation.
        If Qnh > 0 AndAlso meseciZaIzracun(mesec) Then
            For Each t As SistemTV In pObjSistemiTV
                t.AnalizaZaMesec(mesec + 1)
                pQrwhTV += t.Item("Qrwh")
            Next
        End If

        Dim pH, pW, pD As Double
        Dim pDtotal, pDAuxtotal As Double
        Dim pWAux As Double

        Dim pHcombined, pCcombined, pWcombined As Double

        ' These combined terms are computed from the raw heating demand, before any loss or
        ' storage adjustment.
        pHcombined = Qheml(mesec, SF)
        pCcombined = Qrhhem(mesec, SF)

        pPodatki.Item("Whem") = Whem(mesec, SF)

        pWcombined = Qhdrhhaux(mesec, SF)

        'Do practical heat
        For i As Short = 1 To 1
            ' sumQhsl is reset here, so after the call it holds only this month's heating storage
            ' losses.
            sumQhsl = 0

            pDtotal = 0
            pDAuxtotal = 0

            '-----------CH--------
            If SF > 0 Then
                ' Heating-side methods receive the zero-based month, while the hot-water methods
                ' below receive mesec + 1.
                pH = Qhdl(mesec, SF)
                pD = Qrhhd(mesec, SF)

                For Each h As HranilnikToplote In pObjH
                    If h.ZaOgrevanje Then
                        If meseciZaIzracun(mesec) Then
                            ' Each heating storage adds its losses and recoverable heat, weighted
                            ' by the current heating share Qhc.
                            pDtotal += h.Qhsl(mesec, Qhc)
                            pDAuxtotal += h.Qrhhs(mesec, Qhc)
                        Else
                            ' In a month that is not calculated, the storage items are still set
                            ' to 0, so the table rows written later hold no stale values.
                            h.Item("Qhsl") = 0
                            h.Item("Qrhhs") = 0
                        End If

                    End If
                Next
                sumQhsl += pDtotal

                ' Remaining heating load is demand plus losses minus every recoverable term,
                ' clamped at 0. For example, Qnh 1000, losses 100, recoverable 150 gives SF = 950.
                SF = Math.Max(0, Qnh + pHcombined + pH + pDtotal - pCcombined - pWcombined - pD - pDAuxtotal - pQrwhTV)

            Else
                ' With no heating load, the distribution and storage results are zeroed rather
                ' than computed.
                pPodatki.Item("Qhdl") = 0
                pPodatki.Item("Qrhhd") = 0

                For Each h As HranilnikToplote In pObjH
                    h.Item("Qhsl") = 0
                    h.Item("Qrhhs") = 0
                Next

            End If


            '------W--------
            sumQwsl = 0
            ' The hot-water load starts from the distribution losses, and the losses of hot-water
            ' storages are added to it.
            pW = Qwdl(mesec + 1, SFW)
            pWtotal = pW

            For Each h As HranilnikToplote In pObjH
                If h.ZaTV Then
                    If meseciZaIzracunW(mesec) Then
                        ' Storage losses for hot water use the water share 1 - Qhc and are written
                        ' to the item before being summed.
                        h.Item("Qwsl") = h.Qwsl(mesec + 1, 1 - Qhc)
                        pWtotal += h.Item("Qwsl")
                        sumQwsl += h.Item("Qwsl")
                    Else
                        h.Item("Qwsl") = 0
                    End If
                End If
            Next
            pWAux = Qrwwdaux(mesec + 1)
            pWAuxtotal = pWAux


            ' Hot-water load is demand plus losses minus recoverable auxiliary heat, never below
            ' 0.
            SFW = Math.Max(0, qwm + pWtotal - pWAuxtotal)


            '----------------
            SF = Math.Max(0, SF - Qrwhd(mesec) - Qrwhs(mesec))
            If i = 1 Then
                ' Qhc is recomputed from the adjusted loads so that the solar split below uses
                ' them.
                Qhc = SF / (SF + SFW)
            End If
        Next
        ' Yearly totals of the loads handed to the solar stage.
        sumQloadhsol += SF
        sumQloadwsol += SFW


        Dim dG, dW As Double
        dG = 0
        dW = 0

        If pObjSol.Count > 0 Then
            For Each g As GeneratorToplote In pObjSol

                If g.ZaOgrevanje Then
                    ' Solar output is computed in mode 1 for heating and mode 2 for hot water,
                    ' each weighted by its share. dG and dW keep only the last generator's values.
                    g.Item("Qouthsol") = g.Qoutwsol(mesec, SF, 1, Qhc)
                    g.Item("Qdsollh") = g.Qdsoll(g.Item("Qouthsol"))
                    dG = g.Item("Qouthsol")
                End If

                If g.ZaTV Then
                    g.Item("Qoutsolw") = g.Qoutwsol(mesec, SFW, 2, 1 - Qhc)
                    g.Item("Qdsollw") = g.Qdsoll(g.Item("Qoutsolw"))
                    dW = g.Item("Qoutsolw")
                End If
            Next
        End If

        ' When any solar output exists, the split is re-weighted by solar output. For example, dG
        ' = 300 and dW = 100 give Qhc = 0.75.
        If dG <> 0 OrElse dW <> 0 Then
            Qhc = dG / (dG + dW)
        End If

        If pObjSol.Count > 0 Then
            pDcombined = 0
            pDAuxcombined = 0

            Dim hGreater, wGreater As Boolean
            hGreater = False
            wGreater = False

            For Each g As GeneratorToplote In pObjSol
                If g.ZaOgrevanje Then
                    g.Item("Qdrhhsolh") = g.Qdrhhsol(mesec, Qhc)
                    ' What solar does not cover passes on. For example, SF = 1000 with output 300,
                    ' loss 50 and recoverable 20 delivers 270 and leaves 730 for the other
                    ' generators.
                    pDcombined += Math.Max(0, SF - (g.Item("Qouthsol") - g.Item("Qdsollh") + g.Item("Qdrhhsolh")))

                    hGreater = True
                End If
                If g.ZaTV Then
                    g.Item("Qdrhhsolw") = g.Qdrhhsolw(mesec, 1 - Qhc)
                    pDAuxcombined += Math.Max(0, SFW - (g.Item("Qoutsolw") - g.Item("Qdsollw") + g.Item("Qdrhhsolw")))

                    wGreater = True
                End If
            Next

            ' With no solar generator serving a side, that side's whole load passes on unchanged.
            If Not hGreater Then pDcombined = SF
            If Not wGreater Then pDAuxcombined = SFW
        Else
            pDcombined = SF
            pDAuxcombined = SFW
        End If

        Dim pE, pW1 As Double
        ' pE and pW1 keep the loads from before the first generator reduces pDcombined and
        ' pDAuxcombined. They are used later for the heat-pump work and for the second generator's
        ' real share.
        pE = pDcombined
        pW1 = pDAuxcombined

        ' The heat-pump and cogeneration accumulators are per-month and start at 0 on each call.
        Eeg = 0
        pEtc = 0
        pEtcw = 0
        pWtc = 0

        If pObjG.Count > 0 Then
            ' The first generator in pObjG is treated as the leading one. When it is a heat pump
            ' it is handled here and skipped in the general loop below.
            Gmmin = CType(pObjG.Item(0), GeneratorToplote)
            If Gmmin.JeToplotnaCrpalka Then

                If CBool(Gmmin.Item("avtomaticnoDelovanje")) = True Then
                    If Gmmin.ZaOgrevanje Then
                        ' pbutc returns the part left for other generators, so the heat pump
                        ' itself covers the difference. For example, load 1000 and pbutc 300 give
                        ' the heat pump Qhf 700 and leave 300.
                        Dim Qhf As Double = Gmmin.pbutc(mesec, pDcombined, "")
                        Gmmin.Item("Qhf") = pDcombined - Qhf


                        pEtc += Gmmin.Etc(mesec, pDcombined, "")


                        pDcombined = Qhf

                    End If
                    If Gmmin.ZaTV Then

                        Dim Qwf As Double = Gmmin.pbutcw(mesec, pDAuxcombined)
                        Gmmin.Item("Qwf") = pDAuxcombined - Qwf

                        pEtcw += Gmmin.Etcw(mesec, pDAuxcombined, "TV")

                        pDAuxcombined = Qwf
                    End If

                    pWtc += Gmmin.WtcKomb(mesec, pE, pW1)
                Else
                    'non automatic work
                    If Gmmin.ZaOgrevanje Then
                        ' The month's operating percentage comes from keys such as "del03" for
                        ' mesec = 2. A value of 60 gives a share of 0.6, so the heat pump delivers
                        ' 60% and 40% is left.
                        Gmmin.Item("delezdelovanja") = Gmmin.Item(String.Format("del{0:00}", mesec + 1)) / 100

                        Gmmin.Item("Qhf") = pDcombined * Gmmin.Item("delezdelovanja")

                        ' The automatic-mode part results are cleared so that a manually driven
                        ' month keeps no values from an automatic calculation.
                        For j As Integer = 0 To 4
                            Gmmin.Item("pbutc" & CStr(j)) = 0
                        Next
                        Gmmin.Item("pbutc") = 0

                        pEtc += Gmmin.Etc(mesec, pDcombined * Gmmin.Item("delezdelovanja"), "")

                        pDcombined *= (1 - Gmmin.Item("delezdelovanja"))
                    End If

                    If Gmmin.ZaTV Then
                        Gmmin.Item("delezdelovanja") = Gmmin.Item(String.Format("del{0:00}", mesec + 1)) / 100

                        Gmmin.Item("Qwf") = pDAuxcombined * Gmmin.Item("delezdelovanja")

                        Gmmin.Item("pbutcw") = 0

                        pEtcw += Gmmin.Etcw(mesec, pDAuxcombined * Gmmin.Item("delezdelovanja"), "")

                        pDAuxcombined *= (1 - Gmmin.Item("delezdelovanja"))
                    End If

                    ' In manual mode, the heat-pump electricity is based on the pre-reduction
                    ' loads scaled by the share last stored in delezdelovanja.
                    pWtc += Gmmin.WtcKomb(mesec, pE * Gmmin.Item("delezdelovanja"), pW1 * Gmmin.Item("delezdelovanja"))

                End If

                ' Setting AnalizaTC makes the general generator loop below skip this heat pump.
                Gmmin.AnalizaTC = True

                If pObjG.Count > 1 Then
                    Gmmin2 = CType(pObjG.Item(1), GeneratorToplote)
                    ' The second generator starts with a share of 1. praviDelez records the
                    ' fraction of load actually left to it and later replaces delezdelovanja.
                    Gmmin2.Item("delezdelovanja") = 1
                    Select Case CInt(Gmmin2.Item("idNacinDelovanja"))
                        Case 2  ' solo srednja
                            If pW1 = 0 Then
                                Gmmin2.Item("praviDelez") = 0
                            Else
                                ' Ratio of hot-water load left after the heat pump to the load
                                ' before it. For example, 50 of 200 gives 0.25. A zero base gives
                                ' 0 instead of dividing.
                                Gmmin2.Item("praviDelez") = pDAuxcombined / pW1
                            End If

                        Case 3  'VZ
                            If pE + pW1 = 0 Then
                                Gmmin2.Item("praviDelez") = 0
                            Else
                                ' Ratio of the combined remainder to the combined load. For
                                ' example, (300 + 50) / (1000 + 200) is about 0.29.
                                Gmmin2.Item("praviDelez") = (pDcombined + pDAuxcombined) / (pE + pW1)
                            End If
                    End Select

                End If

            Else
                'doloci delez obremenitve
                If pObjG.Count > 1 Then
                    Gmmin2 = CType(pObjG.Item(1), GeneratorToplote)
                    If Gmmin.Item("avtomaticnoDelovanje") Then
                        ' With delovanjeGT set and a month that is not a heating month, the first
                        ' generator is switched off and the second takes everything.
                        If Gmmin.Item("delovanjeGT") AndAlso Not Projekt.JeMesecZaOgrevanje(mesec + 1, Qnh) Then
                            Gmmin.Item("delezdelovanja") = 0
                            Gmmin2.Item("delezdelovanja") = 1
                        Else
                            If pPodatki.Item("Vezava") = 1 Then 'vzporedna vezava, prioriteta
                                Dim s As Double
                                ' In parallel priority connection, PbuGKomb returns the second
                                ' generator's share s, and the first gets 1 - s.
                                s = Gmmin.PbuGKomb(mesec, pDcombined, Gmmin2.Item("idNacinDelovanja"))
                                Gmmin.Item("delezdelovanja") = 1 - s
                                Gmmin2.Item("delezdelovanja") = s

                            ElseIf Gmmin2.Item("idNacinDelovanja") = 2 Then    'gmmin2 - je solo kotel

                                ' With a solo second boiler, the first generator takes all the
                                ' load whenever there is any, and the second takes it only when
                                ' pDcombined is 0.
                                If pDcombined = 0 Then
                                    Gmmin.Item("delezdelovanja") = 0
                                    Gmmin2.Item("delezdelovanja") = 1
                                Else
                                    Gmmin.Item("delezdelovanja") = 1
                                    Gmmin2.Item("delezdelovanja") = 0

                                End If
                            Else    ' kombinacija vzp+ser
                                ' Otherwise the shares follow the generators' powers. For example,
                                ' 20 and 30 give 0.4 and 0.6.
                                Gmmin.Item("delezdelovanja") = Gmmin.MocKotla("") / (Gmmin.MocKotla("") + Gmmin2.MocKotla(""))
                                Gmmin2.Item("delezdelovanja") = 1 - Gmmin.Item("delezdelovanja")
                            End If
                        End If
                    Else
                        ' Manual operation reads each generator's monthly percentage and divides
                        ' it by 100.
                        Gmmin.Item("delezdelovanja") = Gmmin.Item(String.Format("del{0:00}", mesec + 1)) / 100

                        Gmmin2.Item("delezdelovanja") = Gmmin2.Item(String.Format("del{0:00}", mesec + 1)) / 100

                    End If

                Else
                    If Gmmin.Item("avtomaticnoDelovanje") Then
                        If Gmmin.Item("delovanjeGT") AndAlso Not Projekt.JeMesecZaOgrevanje(mesec + 1, Qnh) Then
                            Gmmin.Item("delezdelovanja") = 0
                        Else
                            Gmmin.Item("delezdelovanja") = 1
                        End If
                    Else
                        Gmmin.Item("delezdelovanja") = Gmmin.Item(String.Format("del{0:00}", mesec + 1)) / 100
                    End If
                End If
            End If
        End If


        ' The load left after the first generator is divided by X200 for the month. The result,
        ' plus the first generator's InformativnaMocKotla, is stored through SetX300.
        Dim pQcombined As Double = pDcombined / X200(mesec, False)
        If Gmmin IsNot Nothing Then
            SetX300(mesec, pQcombined + Gmmin.InformativnaMocKotla)
        End If

        Dim EegNgrijayh As Double = 0
        ' Recovered heating heat starts with the combined, distribution, storage and hot-water
        ' recoverable terms, and each generator's recoverable terms are added below.
        Dim pWAuxR1total As Double = pCcombined + pWcombined + pD + pDAuxtotal + pQrwhTV
        Dim EegNgrijayaw As Double = 0
        Dim pWAuxR2total As Double = 0

        For Each G As GeneratorToplote In pObjG
            If Not G.AnalizaTC Then


                ' Generators in operating mode 3 with remaining heating load take the heating
                ' path. All others take the hot-water-only path in the Else branch.
                If G.Item("idNacinDelovanja") = 3 AndAlso pDcombined > 0 Then        'VZ
                    G.Item("Qhgl") = G.Qhgl(mesec, pDcombined * G.Item("delezdelovanja"), pDAuxcombined)
                    G.Item("Qrhhg") = G.Qrhhg(mesec, pDcombined * G.Item("delezdelovanja"), pDAuxcombined)
                    G.Item("Qrhhsaux") = G.Qrhhsaux(mesec, pDcombined * G.Item("delezdelovanja"))

                    ' When the stored monthly demand pQnh is already 0 or less, this generator's
                    ' heating losses and recoveries are zeroed.
                    If pQnh(mesec) <= 0 Then
                        G.Item("Qhgl") = 0
                        G.Item("Qrhhg") = 0
                        G.Item("Qrhhsaux") = 0
                        G.Item("Whsaux") = 0
                    End If

                    EegNgrijayh += G.Item("Qhgl")
                    pWAuxR1total += G.Item("Qrhhg")
                    pWAuxR1total += G.Item("Qrhhsaux")

                    If G.Item("idVrstaGT") = 13 Then
                        G.Item("Qhf") = pDcombined * G.Item("delezdelovanja")
                        ' For type 13 the pbutc and pbutcw calls still run for their effect on the
                        ' item, but their return values are not used further.
                        Dim Qhf As Double = G.pbutc(mesec, pDcombined, "")
                        pEtc += G.Etc(mesec, pDcombined * G.Item("delezdelovanja"), "")

                        G.Item("Qwf") = pDAuxcombined * G.Item("delezdelovanja")
                        Qhf = G.pbutcw(mesec, pDAuxcombined)
                        pEtcw += G.Etcw(mesec, pDAuxcombined, "TV")


                        pWtc += G.WtcKomb(mesec, pDcombined, pDAuxcombined)

                    ElseIf G.Item("idVrstaGT") = 18 Then
                        'kogeneracija,trigeneracija
                        If G.Item("prioriteta") = 2 _
                            And Gmmin.Item("idVrstaGT") = 13 Then

                            G.Item("Qhf") = pDcombined * G.Item("delezdelovanja")
                            G.Item("Qwf") = pDAuxcombined * G.Item("delezdelovanja")
                        Else
                            G.Item("Qhf") = pDcombined * G.Item("delezdelovanja")
                            G.Item("Qwf") = pDAuxcombined * G.Item("delezdelovanja")
                        End If

                        ' For type 18, the generator's Eeg is the combined heating and hot-water
                        ' load times its share, and it is added to the monthly Eeg.
                        G.Item("Eeg") = (pDcombined + pDAuxcombined) * G.Item("delezdelovanja")
                        Eeg += G.Item("Eeg")

                    End If

                    ' EegNgrijayh accumulates across generators. Hot-water losses are computed
                    ' here only while no heating losses have been booked so far.
                    If EegNgrijayh = 0 Then
                        If Not G.Item("delovanjeGT") Then
                            G.Item("Qwgl") = G.Qwgl(mesec + 1, pDAuxcombined * G.Item("delezdelovanja"))

                            EegNgrijayaw += G.Item("Qwgl")
                            G.Item("Qrwwgaux") = G.Qrwwgaux(mesec + 1, pDAuxcombined * G.Item("delezdelovanja"))

                            pWAuxR2total += G.Item("Qrwwgaux")

                            G.Item("Qrwws") = G.Qrwws(mesec + 1, pDAuxcombined)

                            pWAuxR2total += G.Item("Qrwws")

                        Else
                            G.Item("Qwgl") = 0
                            G.Item("Qrwwgaux") = 0
                            G.Item("Qrwws") = 0
                            G.Item("Wgaux") = 0
                            G.Item("Wsaux") = 0

                            ' With delovanjeGT set, the hot-water terms are zeroed and, when a
                            ' second generator exists, the load moves entirely to it.
                            If Not Gmmin2 Is Nothing Then
                                Gmmin2.Item("delezdelovanja") = 1
                                G.Item("delezdelovanja") = 0
                            End If

                        End If
                    Else
                        G.Item("Qwgl") = 0
                        G.Item("Qrwwgaux") = 0
                        G.Item("Wgaux") = 0

                        ' Hot-water storage recovery is computed only when no auxiliary heating
                        ' recovery was booked, the month is flagged for hot water and the
                        ' generator has a share.
                        If G.Item("Qrhhsaux") = 0 AndAlso meseciZaIzracunW(mesec) AndAlso G.Item("delezdelovanja") > 0 Then
                            G.Item("Qrwws") = G.Qrwws(mesec + 1, pDAuxcombined)
                        Else
                            G.Item("Qrwws") = 0
                            G.Item("Wsaux") = 0
                        End If

                    End If
                Else
                    ' Hot-water-only path: losses and auxiliary recoveries use this generator's
                    ' share of the hot-water load.
                    G.Item("Qwgl") = G.Qwgl(mesec + 1, pDAuxcombined * G.Item("delezdelovanja"))

                    EegNgrijayaw += G.Item("Qwgl")
                    G.Item("Qrwwgaux") = G.Qrwwgaux(mesec + 1, pDAuxcombined * G.Item("delezdelovanja"))
                    pWAuxR2total += G.Item("Qrwwgaux")


                    ' A generator with a zero share gets no storage recovery or auxiliary
                    ' electricity.
                    If G.Item("delezdelovanja") = 0 Then
                        G.Item("Qrwws") = 0
                        G.Item("Wsaux") = 0
                    Else
                        G.Item("Qrwws") = G.Qrwws(mesec + 1, pDAuxcombined)
                    End If

                    pWAuxR2total += G.Item("Qrwws")


                    If G.Item("idVrstaGT") = 13 Then
                        G.Item("Qwf") = pDAuxcombined * G.Item("delezdelovanja")

                        pEtcw += G.Etcw(mesec, pDAuxcombined * G.Item("delezdelovanja"), "")
                        pWtc += G.Wtc(mesec, (pDAuxcombined * G.Item("delezdelovanja")), "TV")

                    ElseIf G.Item("idVrstaGT") = 18 Then
                        'kogeneracija,trigeneracija

                        G.Item("Qwf") = pDAuxcombined * G.Item("delezdelovanja")
                        ' A type 18 generator in the hot-water-only path books Eeg only from hot
                        ' water and delivers no heating.
                        G.Item("Eeg") = pDAuxcombined * G.Item("delezdelovanja")
                        G.Item("Qhf") = 0
                        Eeg += G.Item("Eeg")


                    End If

                    ' Heating results are zeroed because this path covers hot water only.
                    G.Item("Qhgl") = 0
                    G.Item("Qrhhg") = 0
                    G.Item("Qrhhsaux") = 0
                    G.Item("Whsaux") = 0

                End If
            End If
        Next

        sumQhgl += EegNgrijayh
        sumQwgl += EegNgrijayaw

        pPodatki.Item("Qrhh") = pWAuxR1total

        ' Losses and gains are added to class-level totals that span all months analysed.
        Izgube += pHcombined + pH + pDtotal + EegNgrijayh
        IzgubeW += EegNgrijayaw + pWtotal

        Dobitki += pWAuxR1total


        Dim pRwm As Double = 0

        ' Recoverable hot-water heat counts only in months with heating demand that are flagged
        ' for calculation.
        If Qnh > 0 AndAlso meseciZaIzracun(mesec) Then pRwm = Qrwh(mesec + 1)

        DobitkiW += pRwm

        pQrwhTV += pRwm
        pWAuxR1total += pRwm
        ' The stored monthly demand is reduced by everything recovered and clamped at 0. The
        ' generator loop above checks this value in later calls.
        pQnh(mesec) -= pWAuxR1total
        If pQnh(mesec) < 0 Then pQnh(mesec) = 0


        For Each G As GeneratorToplote In pObjG
            If Not G.JeToplotnaCrpalka AndAlso G.Item("idVrstaGT") <> 18 Then
                If G.ZaOgrevanje AndAlso EegNgrijayh > 0 Then
                    ' Final heating output for ordinary generators is share of load plus losses
                    ' minus recoveries minus their share of Qrwhg, never negative. For example,
                    ' 0.6 × 1000 + 40 - 10 - 5 - 0.6 × 50 = 595.
                    G.Item("Qhf") = Math.Max(0, ((pDcombined * G.Item("delezdelovanja")) + G.Item("Qhgl") - G.Item("Qrhhg") - G.Item("Qrhhsaux")) - pPodatki.Item("Qrwhg") * G.Item("delezdelovanja"))
                    G.Item("Qwf") = pDAuxcombined * G.Item("delezdelovanja")
                Else
                    ' Generators without heating losses deliver only hot water: share of load plus
                    ' losses minus both recoveries.
                    G.Item("Qwf") = ((pDAuxcombined * G.Item("delezdelovanja")) + G.Item("Qwgl") - G.Item("Qrwwgaux")) - G.Item("Qrwws")
                    G.Item("Qhf") = 0
                End If
            End If

            ' When the item holds a value, the real share computed for the second generator
            ' replaces the share used in the calculation, so it is this share that is written to
            ' the table.
            If Not G.Item("praviDelez") Is Nothing Then
                G.Item("delezdelovanja") = G.Item("praviDelez")
            End If
        Next

        Dim prow As Integer = 1
        ' From here mesec is 1-based: it is the tAnaliza column, and the monthly arrays are
        ' indexed with mesec - 1.
        mesec += 1

        tAnaliza(prow).Item(mesec) = Qnh
        prow += 1

        tAnaliza(prow).Item(mesec) = qwm

        ' Rows 3 to 5 are reserved for totals filled at the end, so per-generator rows start at
        ' row 6.
        prow += 4

        ' Each heating generator gets one row. The row numbers of everything that follows
        ' therefore shift with the number of generators and storages.
        For Each G As GeneratorToplote In pObjG
            If G.ZaOgrevanje Then
                tAnaliza(prow).Item(mesec) = G.Item("Qhf")
                Toplota(mesec - 1) += G.Item("Qhf")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaTV Then
                tAnaliza(prow).Item(mesec) = G.Item("Qwf")
                ToplotaW(mesec - 1) += G.Item("Qwf")
                prow += 1
            End If
        Next

        ' Rows 3 and 4 hold the heating and hot-water totals. The solar net yield is added to them
        ' below.
        tAnaliza(3).Item(mesec) = Toplota(mesec - 1)
        tAnaliza(4).Item(mesec) = ToplotaW(mesec - 1)

        If Not Gmmin2 Is Nothing Then
            ' The second generator's share row exists only when there is a second generator.
            tAnaliza(prow).Item(mesec) = Gmmin2.Item("delezdelovanja")

            prow += 1
        End If


        tAnaliza(prow).Item(mesec) = pHcombined
        prow += 1
        tAnaliza(prow).Item(mesec) = pH
        prow += 1
        tAnaliza(prow).Item(mesec) = pW
        prow += 1
        For Each H As HranilnikToplote In pObjH
            If H.ZaOgrevanje Then
                tAnaliza(prow).Item(mesec) = H.Item("Qhsl")
                prow += 1
            End If
        Next

        For Each H As HranilnikToplote In pObjH
            If H.ZaTV Then
                tAnaliza(prow).Item(mesec) = H.Item("Qwsl")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaOgrevanje Then
                ' Missing items are set to 0 before being written, so the table and the later sums
                ' receive numbers.
                If G.Item("Qhgl") Is Nothing Then G.Item("Qhgl") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Qhgl")
                prow += 1
            End If
        Next
        For Each G As GeneratorToplote In pObjG
            If G.ZaTV Then
                If G.Item("Qwgl") Is Nothing Then G.Item("Qwgl") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Qwgl")
                prow += 1
            End If
        Next

        tAnaliza(prow).Item(mesec) = pCcombined
        prow += 1
        tAnaliza(prow).Item(mesec) = pWcombined
        prow += 1
        tAnaliza(prow).Item(mesec) = pD
        prow += 1
        tAnaliza(prow).Item(mesec) = pQrwhTV
        prow += 1
        tAnaliza(prow).Item(mesec) = pWAux
        prow += 1
        For Each H As HranilnikToplote In pObjH
            If H.ZaOgrevanje Then
                If H.Item("Qrhhs") Is Nothing Then H.Item("Qrhhs") = 0
                tAnaliza(prow).Item(mesec) = H.Item("Qrhhs")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaOgrevanje Then
                If G.Item("Qrhhsaux") Is Nothing Then G.Item("Qrhhsaux") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Qrhhsaux")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaTV Then
                If G.Item("Qrwws") Is Nothing Then G.Item("Qrwws") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Qrwws")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaOgrevanje Then
                If G.Item("Qrhhg") Is Nothing Then G.Item("Qrhhg") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Qrhhg")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaTV Then
                If G.Item("Qrwwgaux") Is Nothing Then G.Item("Qrwwgaux") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Qrwwgaux")
                prow += 1
            End If
        Next

        Dim pD1, pD2 As Double
        pD1 = 0
        pD2 = 0

        For Each G As GeneratorToplote In pObjSol
            If G.ZaOgrevanje Then
                tAnaliza(prow).Item(mesec) = G.Item("Qouthsol")
                prow += 1
            End If
        Next
        For Each G As GeneratorToplote In pObjSol
            If G.ZaTV Then
                tAnaliza(prow).Item(mesec) = G.Item("Qoutsolw")
                prow += 1
                ' Solar results are also added to per-month arrays alongside the table.
                Qoutsolw(mesec - 1) += G.Item("Qoutsolw")

            End If
        Next
        For Each G As GeneratorToplote In pObjSol
            If G.ZaOgrevanje Then
                tAnaliza(prow).Item(mesec) = G.Item("Qdsollh")
                prow += 1
                Qdsoll(mesec - 1) += G.Item("Qdsollh")
            End If
        Next
        For Each G As GeneratorToplote In pObjSol
            If G.ZaTV Then
                tAnaliza(prow).Item(mesec) = G.Item("Qdsollw")
                prow += 1
                QdsollW(mesec - 1) += G.Item("Qdsollw")
            End If
        Next

        For Each G As GeneratorToplote In pObjSol
            If G.ZaOgrevanje Then
                tAnaliza(prow).Item(mesec) = G.Item("Qdrhhsolh")
                Qdrhhsol(mesec - 1) += G.Item("Qdrhhsolh")
                prow += 1
            End If
        Next
        For Each G As GeneratorToplote In pObjSol
            If G.ZaTV Then
                tAnaliza(prow).Item(mesec) = G.Item("Qdrhhsolw")
                QdrhhsolW(mesec - 1) += G.Item("Qdrhhsolw")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjSol
            If G.ZaOgrevanje Then
                ' Net solar heat is output minus losses plus recoverable heat, and it is added to
                ' the heating total in row 3 and in Toplota.
                pD1 = G.Item("Qouthsol") - G.Item("Qdsollh") + G.Item("Qdrhhsolh")
                tAnaliza(prow).Item(mesec) = pD1
                prow += 1
                tAnaliza(3).Item(mesec) += pD1
                Toplota(mesec - 1) += pD1
            End If
        Next

        ' A month with no heat delivered is unflagged, so later calls for that month skip the
        ' storage and hot-water-system work guarded by this flag.
        If Toplota(mesec - 1) = 0 Then meseciZaIzracun(mesec - 1) = False

        For Each G As GeneratorToplote In pObjSol
            If G.ZaTV Then
                pD2 = G.Item("Qoutsolw") - G.Item("Qdsollw") + G.Item("Qdrhhsolw")
                tAnaliza(prow).Item(mesec) = pD2
                prow += 1
                tAnaliza(4).Item(mesec) += pD2
                ToplotaW(mesec - 1) += pD2
            End If
        Next

        ' The same rule applies to hot water with meseciZaIzracunW.
        If ToplotaW(mesec - 1) = 0 Then meseciZaIzracunW(mesec - 1) = False


        tAnaliza(prow).Item(mesec) = pPodatki.Item("Qrhh")
        prow += 1


        Dim pE1m, pW1m As Double

        pE1m = 0
        pW1m = 0

        ' Three rows are reserved: the first is left unwritten here, and the next two collect the
        ' running electricity totals for heating and for hot water.
        prow += 3

        Dim prowETCH As Integer = prow - 2
        Dim prowETCW As Integer = prow - 1

        tAnaliza(prowETCH).Item(mesec) = 0
        tAnaliza(prowETCW).Item(mesec) = 0

        ' Heat-pump rows exist only when their show flags are set, which shifts every later row.
        If showETC Then
            tAnaliza(prow).Item(mesec) = pEtc
            pE1m += pEtc
            sumTCEGLeto += pEtc
            tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)
            prow += 1
        End If

        If showETCTV Then
            tAnaliza(prow).Item(mesec) = pEtcw
            pW1m += pEtcw
            sumTCEGLeto += pEtcw
            tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)
            prow += 1
        End If

        If showETC OrElse showETCTV Then

            tAnaliza(prow).Item(mesec) = pWtc
            ' Heat-pump and cogeneration electricity goes to the heating total when heating load
            ' remains after the first generator, and to the hot-water total otherwise.
            If pDcombined > 0 Then
                pE1m += pWtc
                tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)
            Else
                pW1m += pWtc
                tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)

            End If

            prow += 1
        End If

        If showEEG OrElse showEEGTV Then
            tAnaliza(prow).Item(mesec) = Eeg
            sumTCEGLeto += Eeg
            If pDcombined > 0 Then
                pE1m += Eeg
                tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)
            Else
                pW1m += Eeg
                tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)
            End If
            prow += 1
        End If


        ' Whem may be unset, so it defaults to 0 before being written and summed.
        If pPodatki.Item("Whem") Is Nothing Then pPodatki.Item("Whem") = 0

        tAnaliza(prow).Item(mesec) = pPodatki.Item("Whem")
        pE1m += pPodatki.Item("Whem")
        tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)

        prow += 1

        ' Electricity of all heating distribution systems is summed into one heating row.
        Dim pWr As Double = 0
        For Each r As RazvodniSistem In pObjRS
            pWr += r.Item("Whde")
        Next
        tAnaliza(prow).Item(mesec) = pWr

        pE1m += pWr
        tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)

        prow += 1

        Dim pWrtv As Double = 0
        ' Electricity of all hot-water distribution systems is summed into one hot-water row.
        For Each r As RazvodniSistem In pObjRSTV
            pWrtv += r.Item("Wdaux")
        Next
        tAnaliza(prow).Item(mesec) = pWrtv
        pW1m += pWrtv

        tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)

        prow += 1

        For Each G As GeneratorToplote In pObjG
            If G.ZaOgrevanje Then
                If G.Item("Whsaux") Is Nothing Then G.Item("Whsaux") = 0

                tAnaliza(prow).Item(mesec) = G.Item("Whsaux")
                pE1m += G.Item("Whsaux")
                tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaTV Then
                If G.Item("Wsaux") Is Nothing Then G.Item("Wsaux") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Wsaux")
                tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)

                pW1m += G.Item("Wsaux")
                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaOgrevanje Then
                If G.Item("Whgrhh") Is Nothing Then G.Item("Whgrhh") = 0
                ' A generator that delivered no heat is given no Whgrhh electricity.
                If G.Item("Qhf") = 0 Then G.Item("Whgrhh") = 0

                tAnaliza(prow).Item(mesec) = G.Item("Whgrhh")
                pE1m += G.Item("Whgrhh")
                tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)

                prow += 1
            End If
        Next

        For Each G As GeneratorToplote In pObjG
            If G.ZaTV Then
                If G.Item("Wgaux") Is Nothing Then G.Item("Wgaux") = 0
                tAnaliza(prow).Item(mesec) = G.Item("Wgaux")
                tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)

                pW1m += G.Item("Wgaux")
                prow += 1
            End If
        Next

        Dim pWst As Double = 0
        ' Solar pump electricity for both sides is also collected in pWst for the primary-energy
        ' sum.
        For Each G As GeneratorToplote In pObjSol
            If G.ZaOgrevanje Then
                tAnaliza(prow).Item(mesec) = G.Item("Wpsol")
                pE1m += G.Item("Wpsol")

                pWst += G.Item("Wpsol")
                tAnaliza(prowETCH).Item(mesec) += tAnaliza(prow).Item(mesec)
                prow += 1
            End If
        Next
        For Each G As GeneratorToplote In pObjSol
            If G.ZaTV Then
                tAnaliza(prow).Item(mesec) = G.Item("Wpsolw")
                pW1m += G.Item("Wpsolw")

                pWst += G.Item("Wpsolw")
                tAnaliza(prowETCW).Item(mesec) += tAnaliza(prow).Item(mesec)
                prow += 1
            End If
        Next

        ' Monthly electricity for heating and for hot water, as summed row by row above.
        ElektricnaEnergija(mesec - 1) = pE1m
        ElektricnaEnergijaW(mesec - 1) = pW1m

        sumOVE = 0

        Dim pWhsaux As Double = 0, pWh As Double = 0, pWt As Double = 0
        Dim pWsaux As Double = 0, pWgaux As Double = 0

        ' Each generator adds its own primary energy, CO2 and OVE and reports exceptions into
        ' Izjeme. Its auxiliary electricity items are collected for the total below.
        For Each G As GeneratorToplote In pObjG
            primarnaEnergija += G.PrimarnaEnergijaKomb()

            pWhsaux += G.Item("Whsaux")
            pWh += G.Item("Whgrhh")
            pWsaux += G.Item("Wsaux")
            pWgaux += G.Item("Wgaux")
            pWt += G.Item("Wtc")
            sumco2 += G.Co2Komb()

            sumOVE += G.OVEKomb()

            G.IzracunajIzjemeKomb(Izjeme)
        Next

        For Each G As GeneratorToplote In pObjSol
            G.IzracunajIzjemeKomb(Izjeme)
        Next

        Dim pWs As Double
        ' The auxiliary electricity total is multiplied by 2.5 and added to primary energy, and
        ' the same total multiplied by 0.53 is added to CO2.
        pWs = (pWhsaux + pWh + pPodatki.Item("Whem") + pWt + pWr + pWst + pPodatki.Item("Wdaux") + pWsaux + pWgaux) * 2.5
        primarnaEnergija += pWs

        sumco2 += (pWhsaux + pWh + pPodatki.Item("Whem") + pWt + pWr + pWst + pPodatki.Item("Wdaux") + pWsaux + pWgaux) * 0.53

        ' pD1 and pD2 hold the net yield of the last heating and the last hot-water solar
        ' generator, because each loop overwrites them. They are added to the generators' OVE, and
        ' the result goes to the OVE array and row 5.
        sumOVE = pD1 + pD2 + sumOVE
        OVE(mesec - 1) = sumOVE
        tAnaliza(5).Item(mesec) = sumOVE

    End Sub

#End Region

#End Region

End Class
