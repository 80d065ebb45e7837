' Turns the values in the shared pPodatki collection into primary energy, CO2, a renewable amount,
' and exemption amounts added to a caller's array. Each figure is picked by the source id
' idVirEnergije, and for some sources by idVrstaGT, idVrstaTC or JeToplotnaCrpalka. Every
' calculation has a plain form based on Qhf alone and a Komb form based on Qhf plus Qwf, with Etcw
' added to Etc for heat pumps. The Komb forms first store 0 in pPodatki for a missing Qhf or Qwf,
' so they change state that later calls read. Option Strict Off lets the untyped collection values
' be multiplied and compared directly, resolved at run time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class GeneratorToplote

    ''' <summary>
    ''' Returns Qhf times a factor chosen by source, e.g. source 1 with Qhf 1000 gives 1100 and
    ''' source 3 gives 100. A missing idVirEnergije converts through CInt to 0 and falls to Case
    ''' Else, so the result is 0.
    ''' </summary>
    Public Function PrimarnaEnergija() As Double
        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
                Return pPodatki.Item("Qhf") * 1.1
            Case 2 'utekočinjen plin
                Return pPodatki.Item("Qhf") * 1.1
            Case 3 'elektrika
                Return pPodatki.Item("Qhf") * 0.1
            Case 4 'odpadna toplota EG
                Dim energija As Double = 0
                ' Source 4 ignores Qhf and uses Etc when JeToplotnaCrpalka is true, otherwise Eeg,
                ' so Etc 400 gives 1000.
                If JeToplotnaCrpalka Then energija = pPodatki.Item("Etc") Else energija = pPodatki.Item("Eeg")
                Return energija * 2.5 '2,5 = 0,4 (obratovalni čas) * 6,25 (povprečje dobave in odjeme)
            Case 5 'odpadna toplota Geo
                ' Geo splits on idVrstaGT: 20 uses 0.1, 21 passes Qhf through unchanged, and any
                ' other value uses 1.2, so Qhf 500 gives 50, 500 or 600.
                If pPodatki.Item("idVrstaGT") = 20 Then
                    Return pPodatki.Item("Qhf") * 0.1
                ElseIf pPodatki.Item("idVrstaGT") = 21 Then
                    Return pPodatki.Item("Qhf") * 1
                Else
                    Return pPodatki.Item("Qhf") * 1.2
                End If

            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Same factors as PrimarnaEnergija applied to Qhf plus Qwf, e.g. source 2 with Qhf 800 and Qwf
    ''' 200 gives 1100.
    ''' </summary>
    Public Function PrimarnaEnergijaKomb() As Double

        ' A missing value is written back as 0 before the sums, so the additions never meet
        ' Nothing and the zeros stay in the collection for every later method.
        If pPodatki.Item("Qhf") Is Nothing Then pPodatki.Item("Qhf") = 0
        If pPodatki.Item("Qwf") Is Nothing Then pPodatki.Item("Qwf") = 0

        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
                Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 1.1
            Case 2 'utekočinjen plin
                Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 1.1
            Case 3 'elektrika
                Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 0.1
            Case 4 'odpadna toplota EG
                Dim energija As Double = 0
                ' Heat pumps add Etcw to Etc, while the other branch still uses Eeg alone. If the
                ' stored values are strings, multiplying by 1 makes + add numbers instead of
                ' joining text.
                If JeToplotnaCrpalka Then energija = (1 * pPodatki.Item("Etc")) + (1 * pPodatki.Item("Etcw")) Else energija = pPodatki.Item("Eeg")
                Return energija * 2.5 '2,5 = 0,4 (obratovalni čas) * 6,25 (povprečje dobave in odjeme)
            Case 5 'odpadna toplota Geo
                If pPodatki.Item("idVrstaGT") = 20 Then
                    Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 0.1
                ElseIf pPodatki.Item("idVrstaGT") = 21 Then
                    Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 1
                Else
                    Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 1.2
                End If

            Case Else
                Return 0
        End Select

    End Function


    ''' <summary>
    ''' Applies per-source emission factors to Qhf. Electricity and geo type 20 give 0. Source 4
    ''' uses the same Etc/Eeg base as PrimarnaEnergija at 0.53, so Etc 400 gives 212.
    ''' </summary>
    Public Function Co2() As Double
        'zaenkrat vsi enako, kasneje v config
        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
                Return pPodatki.Item("Qhf") * 0.2
            Case 2 'utekočinjen plin
                Return pPodatki.Item("Qhf") * 0.265
            Case 3 'elektrika
                Return 0 ' elektrika nima CO2
            Case 4 'odpadna toplota EG
                Dim energija As Double = 0
                If JeToplotnaCrpalka Then energija = pPodatki.Item("Etc") Else energija = pPodatki.Item("Eeg")
                Return energija * 0.53
            Case 5 'odpadna toplota Geo
                If pPodatki.Item("idVrstaGT") = 20 Then
                    Return 0 'elektro geo nima CO2
                Else
                    Return pPodatki.Item("Qhf") * 0.33 '0,30 je bilo, s spremembo na Elesplus narejen popravek pri elektriki
                End If

            Case Else
                Return 0
        End Select

    End Function


    ''' <summary>
    ''' Komb form of Co2 on Qhf plus Qwf, with the same zeros written into pPodatki, e.g. source 1
    ''' with Qhf 800 and Qwf 200 gives 200.
    ''' </summary>
    Public Function Co2Komb() As Double
        If pPodatki.Item("Qhf") Is Nothing Then pPodatki.Item("Qhf") = 0
        If pPodatki.Item("Qwf") Is Nothing Then pPodatki.Item("Qwf") = 0

        'zaenkrat vsi enako, kasneje v config
        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
                Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 0.2
            Case 2 'utekočinjen plin
                Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 0.265
            Case 3 'elektrika
                Return 0 ' elektrika nima CO2
            Case 4 'odpadna toplota EG
                Dim energija As Double = 0
                If JeToplotnaCrpalka Then energija = (1 * pPodatki.Item("Etc")) + (1 * pPodatki.Item("Etcw")) Else energija = pPodatki.Item("Eeg")
                Return energija * 0.53
            Case 5 'odpadna toplota Geo
                If pPodatki.Item("idVrstaGT") = 20 Then
                    Return 0 'elektro geo nima CO2
                Else
                    Return (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) * 0.33 '0,30 je bilo, s spremembo na Elesplus narejen popravek pri elektriki
                End If

            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Returns the whole Qhf for electricity and for geo types 20 and 21, Qhf minus Etc for a heat
    ''' pump on source 4, and 0 otherwise. Qhf 1000 with Etc 400 gives 600; nothing bounds it, so
    ''' Etc above Qhf gives a negative result.
    ''' </summary>
    Public Function OVE() As Double
        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
                Return 0
            Case 2 'utekočinjen plin
                Return 0
            Case 3 'elektrika
                Return pPodatki.Item("Qhf")
            Case 4 'odpadna toplota EG
                Dim energija As Double = 0
                If JeToplotnaCrpalka Then energija = pPodatki.Item("Qhf") - pPodatki.Item("Etc") Else energija = 0
                Return energija

            Case 5 'odpadna toplota Geo
                If pPodatki.Item("idVrstaGT") = 20 OrElse pPodatki.Item("idVrstaGT") = 21 Then
                    Return pPodatki.Item("Qhf")
                Else
                    Return 0
                End If
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' For a heat pump on source 4 this is Qhf plus Qwf minus Etc plus Etcw, e.g. 800 + 200 - (300
    ''' + 100) = 600.
    ''' </summary>
    Public Function OVEKomb() As Double
        If pPodatki.Item("Qhf") Is Nothing Then pPodatki.Item("Qhf") = 0
        If pPodatki.Item("Qwf") Is Nothing Then pPodatki.Item("Qwf") = 0

        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
                Return 0
            Case 2 'utekočinjen plin
                Return 0
            Case 3 'elektrika
                Return pPodatki.Item("Qhf") + pPodatki.Item("Qwf")
            Case 4 'odpadna toplota EG
                Dim energija As Double = 0
                If JeToplotnaCrpalka Then energija = (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) - ((1 * pPodatki.Item("Etc")) + (1 * pPodatki.Item("Etcw"))) Else energija = 0
                Return energija

            Case 5 'odpadna toplota Geo
                If pPodatki.Item("idVrstaGT") = 20 OrElse pPodatki.Item("idVrstaGT") = 21 Then
                    Return pPodatki.Item("Qhf") + pPodatki.Item("Qwf")
                Else
                    Return 0
                End If
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Adds this generator's amount into one slot of the caller's array, so calls for several
    ''' generators build totals. Slots 0 to 4 are used, so the array needs at least five elements.
    ''' Sources 1 and 2 and any unmatched id leave it unchanged.
    ''' </summary>
    Public Sub IzracunajIzjeme(ByRef tabIzjeme As Double())
        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
            Case 2 'plin
            Case 3 'elektrika
                tabIzjeme(1) += pPodatki.Item("Qhf") 'elektro tretirano kot gorivna celica
            Case 4 'EG
                ' Source 4 contributes only when idVrstaGT is 13, regardless of JeToplotnaCrpalka.
                ' idVrstaTC 4 goes to slot 2 and every other value to slot 3, each receiving Qhf
                ' minus Etc.
                If pPodatki.Item("idVrstaGT") = 13 Then 'toplotna crpalka EG
                    If pPodatki.Item("idVrstaTC") = 4 Then 'tc topotne crpalke
                        tabIzjeme(2) += pPodatki.Item("Qhf") - pPodatki.Item("Etc")
                    Else
                        tabIzjeme(3) += pPodatki.Item("Qhf") - pPodatki.Item("Etc")
                    End If
                End If
            Case 5 'GEO
                If pPodatki.Item("idVrstaGT") = 20 Then
                    tabIzjeme(1) += pPodatki.Item("Qhf") 'elektro tretirano kot gorivna celica
                ElseIf pPodatki.Item("idVrstaGT") = 21 Then
                    tabIzjeme(4) += pPodatki.Item("Qhf") 'vse ostalo kot OVE
                End If
            Case 6 'Termosolarne panelike
                ' Source 6 reads its own keys instead of Qhf: Qoutsol minus Qdsoll plus Qdrhhsol,
                ' e.g. 500 - 50 + 20 = 470 into slot 0.
                tabIzjeme(0) += pPodatki.Item("Qoutsol") - pPodatki.Item("Qdsoll") + pPodatki.Item("Qdrhhsol")

        End Select
    End Sub

    ''' <summary>
    ''' Komb form with the same slot layout, adding Qwf to Qhf and, for heat pumps, Etcw to Etc.
    ''' </summary>
    Public Sub IzracunajIzjemeKomb(ByRef tabIzjeme As Double())
        If pPodatki.Item("Qhf") Is Nothing Then pPodatki.Item("Qhf") = 0
        If pPodatki.Item("Qwf") Is Nothing Then pPodatki.Item("Qwf") = 0

        Select Case CInt(pPodatki.Item("idVirEnergije"))
            Case 1 'nafta
            Case 2 'plin
            Case 3 'elektrika
                tabIzjeme(1) += pPodatki.Item("Qhf") + pPodatki.Item("Qwf") 'elektro tretirano kot gorivna celica
            Case 4 'EG
                If pPodatki.Item("idVrstaGT") = 13 Then 'toplotna crpalka EG
                    If pPodatki.Item("idVrstaTC") = 4 Then 'tc topotne crpalke
                        tabIzjeme(2) += (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) - ((1 * pPodatki.Item("Etc")) + (1 * pPodatki.Item("Etcw")))
                    Else
                        tabIzjeme(3) += (pPodatki.Item("Qhf") + pPodatki.Item("Qwf")) - ((1 * pPodatki.Item("Etc")) + (1 * pPodatki.Item("Etcw")))
                    End If
                End If
            Case 5 'GEO
                If pPodatki.Item("idVrstaGT") = 20 Then
                    tabIzjeme(1) += pPodatki.Item("Qhf") + pPodatki.Item("Qwf") 'elektro tretirano kot gorivna celica
                ElseIf pPodatki.Item("idVrstaGT") = 21 Then
                    tabIzjeme(4) += pPodatki.Item("Qhf") + pPodatki.Item("Qwf") 'vse ostalo kot OVE
                End If

            Case 6 'Termosolarne panelike
                ' Sums two triples with separate keys, one ending in h and one ending in w, each
                ' taken as first minus second plus third, e.g. (300 - 30 + 10) + (200 - 20 + 5) =
                ' 465.
                tabIzjeme(0) += ((1 * pPodatki.Item("Qouthsol")) - (1 * pPodatki.Item("Qdsollh")) + (1 * pPodatki.Item("Qdrhhsolh"))) +
                                ((1 * pPodatki.Item("Qoutsolw")) - (1 * pPodatki.Item("Qdsollw")) + (1 * pPodatki.Item("Qdrhhsolw")))

        End Select
    End Sub

End Class
