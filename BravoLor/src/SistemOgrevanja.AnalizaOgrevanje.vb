' Computes one month's heating balance for the system and writes it into tAnaliza and into yearly
' accumulators shared across the partial class. The routine first balances the input load against
' losses and recoverable gains from hot-water systems, tanks, emission and distribution, giving
' the net load Qrwh. Solar collectors then take a part of that load, and the generators in pObjG
' share what remains. Last, it records heat, losses and auxiliary electricity for the month. Each
' call adds to the Sum* totals, Izgube, Dobitki, PrimarnaEnergija and SumCO2, and it can switch
' the month off in meseciZaIzracun. tAnaliza rows are reached through a running index, so the
' order of writes must match the table's row layout.
Partial Public Class SistemOgrevanja

    ''' <summary>
    ''' mesec is a zero-based month index: mesec + 1 gives the one-based month used for del01…del12
    ''' and for the table column. Qnh is the load that losses and recoverable gains are balanced
    ''' against.
    ''' </summary>
    Private Sub AnalizaZaMesecOgrevanje(ByVal mesec As Integer, ByVal Qnh As Double)
        ' Qrwh starts at the gross load so the emission and distribution functions below are
        ' evaluated on it; further down it is replaced by the net load.
        Dim Qrwh As Double = Qnh
        Dim Pobrs As Double
        Pobrs = 0
        Dim g1 As GeneratorToplote = Nothing
        Dim g2 As GeneratorToplote = Nothing
        Dim pbuc As Double = 0
        ' Eeg is reset each month because it is summed from photovoltaic generators further down
        ' and written to its own row.
        Eeg = 0

        Dim Qhemslo As Double = 0
        Dim Qhdlslo As Double = 0
        Dim Qrhhems As Double = 0
        Dim Qrhhdrhhaux As Double = 0
        Dim Qrhhds As Double = 0
        Dim QrwhTotal As Double = 0

        If Qnh > 0 Then
            ' Hot-water systems are analysed only when there is load and the month is enabled.
            ' They take a one-based month, and their recoverable losses are summed in QrwhTotal,
            ' which is later subtracted from the load.
            If meseciZaIzracun(mesec) Then
                'Vracam Qrwh oz. toplotne izgube iz toplovodnega sistema za topla sanitarna voda
                For Each sistemTV As SistemTV In pObjSistemiTV
                    sistemTV.AnalizaZaMesec(mesec + 1)
                    QrwhTotal += sistemTV.Item("Qrwh")
                Next
            End If
        End If
        'Dolocanje energije za topla sanitarna voda
        Qhemslo = Qheml(mesec, Qrwh)
        Qhdlslo = Qhdl(mesec, Qrwh)
        Dim Qhsl As Double = 0
        Dim QrhhsauxHS As Double = 0

        For Each hranilnik As HranilnikToplote In pObjH
            ' Tanks in a disabled month get Qhsl and Qrhhs set to zero, so the rows written below
            ' show zero instead of whatever was stored before.
            If meseciZaIzracun(mesec) Then
                Qhsl = Qhsl + hranilnik.Qhsl(mesec, 1)
                QrhhsauxHS = QrhhsauxHS + hranilnik.Qrhhs(mesec, 1)
            Else
                hranilnik.Item("Qhsl") = 0
                hranilnik.Item("Qrhhs") = 0
            End If
        Next
        SumQhsl += Qhsl
        Qrhhems = Qrhhem(mesec, Qrwh)
        pPodatki("Whem") = Whem(mesec, Qrwh)
        Qrhhdrhhaux = Qhdrhhaux(mesec, Qrwh)
        Qrhhds = Qrhhd(mesec, Qrwh)
        ' Example: Qnh 1000 plus losses 50 + 30 + 20, minus gains 30 + 10 + 5 + 5 + 10, gives
        ' 1040. The floor at zero keeps gains that exceed the load from producing a negative load.
        Qrwh = Math.Max(0, Qnh + Qhemslo + Qhdlslo + Qhsl - Qrhhems - Qrhhdrhhaux - Qrhhds - QrhhsauxHS - QrwhTotal)

        If Qrwh < 0 Then Qrwh = 0
        SumQloadhsol += Qrwh

        ' Pcbu Solarnih kolektorjev
        If pObjSol.Count > 0 Then
            pbuc = Qrwh
            For Each solarniKolektor As GeneratorToplote In pObjSol
                Dim OutputLoad As Double = 0
                solarniKolektor.Item("Qoutsol") = solarniKolektor.Qoutwsol(mesec, Qrwh, 1, 1)
                solarniKolektor.Item("Qdsoll") = solarniKolektor.Qdsoll(solarniKolektor.Item("Qoutsol"))
                solarniKolektor.Item("Qdrhhsol") = solarniKolektor.Qdrhhsol(mesec, 1)
                ' Each collector's net yield is taken from what the earlier collectors left.
                pbuc = Math.Max(0, pbuc - (solarniKolektor.Item("Qoutsol") - solarniKolektor.Item("Qdsoll") + solarniKolektor.Item("Qdrhhsol")))
            Next
        Else
            pbuc = Qrwh
        End If

        ' Pobrs keeps the load after solar and before any generator takes a part. It is the
        ' denominator for praviDelez.
        Pobrs = pbuc
        If pObjG.Count > 0 Then
            g1 = CType(pObjG(0), GeneratorToplote)
            'Generator je preko TC povezan na TV
            If g1.JeToplotnaCrpalka Then
                If g1.Item("avtomaticnoDelovanje") Then
                    ' tbuc is treated as the load the heat pump leaves: its Qhf is the difference,
                    ' Etc and Wtc are evaluated on the full pbuc, and only tbuc goes on to the
                    ' next generator.
                    Dim tbuc As Double = g1.pbutc(mesec, pbuc, "")
                    g1.Item("Qhf") = pbuc - tbuc
                    g1.Etc(mesec, pbuc, "")
                    g1.Wtc(mesec, pbuc, "")
                    pbuc = tbuc
                Else
                    ' Manual mode uses the monthly percentage. Example: del03 = 60 with pbuc 500
                    ' gives a share of 0.6, Qhf 300, Etc and Wtc on 300, and 200 left in pbuc. The
                    ' pbutc fields are cleared so no automatic-mode results stay on the generator.
                    g1.Item("delezdelovanja") = g1.Item(String.Format("del{0:00}", mesec + 1)) / 100
                    g1.Item("Qhf") = pbuc * g1.Item("delezdelovanja")
                    For i As Integer = 0 To 4
                        g1.Item("pbutc" & i) = 0
                    Next
                    g1.Item("pbutc") = 0
                    g1.Etc(mesec, pbuc * g1.Item("delezdelovanja"), "")
                    g1.Wtc(mesec, pbuc * g1.Item("delezdelovanja"), "")

                    pbuc = pbuc * (1 - g1.Item("delezdelovanja"))

                End If
                ' AnalizaTC keeps the heat pump out of the generic generator loop below, because
                ' its heat and energy are already set here.
                g1.AnalizaTC = True
                If pObjG.Count > 1 Then
                    g2 = CType(pObjG(1), GeneratorToplote)
                    ' The second generator takes everything the heat pump left. praviDelez is that
                    ' remainder as a fraction of Pobrs; for example, 400 of 1000 gives 0.4. A zero
                    ' Pobrs gives 0 instead of dividing by zero.
                    g2.Item("delezdelovanja") = 1
                    If Pobrs = 0 Then
                        g2.Item("praviDelez") = 0
                    Else
                        g2.Item("praviDelez") = pbuc / Pobrs
                    End If
                End If

            ElseIf pObjG.Count > 1 Then
                g2 = CType(pObjG(1), GeneratorToplote)
                If g1.Item("avtomaticnoDelovanje") Then
                    ' With Vezava 1, PbuG supplies the second generator's fraction and the first
                    ' gets the rest. Otherwise the split follows the MocKotla ratio; for example,
                    ' 20 and 30 give 0.4 and 0.6.
                    If pPodatki("Vezava") = 1 Then
                        Dim delez As Double = g1.PbuG(mesec, pbuc)
                        g1.Item("delezdelovanja") = 1 - delez
                        g2.Item("delezdelovanja") = delez
                    Else
                        Dim de1 As Double = g1.Pinfoh(mesec, pbuc)
                        g1.Item("delezdelovanja") = g1.MocKotla("") / (g1.MocKotla("") + g2.MocKotla(""))
                        g2.Item("delezdelovanja") = 1 - g1.Item("delezdelovanja")
                    End If
                Else
                    g1.Item("delezdelovanja") = g1.Item(String.Format("del{0:00}", mesec + 1)) / 100
                    g2.Item("delezdelovanja") = g2.Item(String.Format("del{0:00}", mesec + 1)) / 100
                End If
            Else
                ' A single generator takes the whole load in automatic mode, or its monthly
                ' percentage otherwise.
                If g1.Item("avtomaticnoDelovanje") Then
                    g1.Item("delezdelovanja") = 1
                Else
                    g1.Item("delezdelovanja") = g1.Item(String.Format("del{0:00}", mesec + 1)) / 100
                End If
            End If

        End If
        Dim Qhsap As Double
        Qhsap = pbuc / X200(mesec, False)
        SetX300(mesec, Qhsap)


        Dim Qhgl As Double = 0
        ' QrhhsauxVse starts from every recoverable gain already subtracted from the load and
        ' grows by each generator's Qrhhg and Qrhhsaux. The total feeds pPodatki("Qrhh"), Dobitki
        ' and the reduction of pQnh.
        Dim QrhhsauxVse As Double = Qrhhems + Qrhhdrhhaux + Qrhhds + QrhhsauxHS + QrwhTotal
        For Each generator As GeneratorToplote In pObjG
            ' Each generator is evaluated on its share, pbuc * delezdelovanja. Its losses and
            ' recoverable amounts are stored on the item so the table rows can read them.
            If Not generator.AnalizaTC Then
                generator.Item("Qhgl") = generator.Qhgl(mesec, pbuc * generator.Item("delezdelovanja"), 0)
                Qhgl = Qhgl + generator.Item("Qhgl")
                generator.Item("Qrhhg") = generator.Qrhhg(mesec, pbuc * generator.Item("delezdelovanja"), 0)
                QrhhsauxVse = QrhhsauxVse + generator.Item("Qrhhg")

                generator.Item("Qrhhsaux") = generator.Qrhhsaux(mesec, pbuc * generator.Item("delezdelovanja"))
                QrhhsauxVse = QrhhsauxVse + generator.Item("Qrhhsaux")


                ' District heat (13) and photovoltaics (18) get Qhf equal to their share, and
                ' photovoltaic heat is also counted as electricity in Eeg. The next check then
                ' sets Qhf of any non-heat-pump generator other than 18 to share plus losses minus
                ' recoverables, so it also replaces the value just set for 13.
                If generator.Item("idVrstaGT") = 13 Then 'Daljinska toplota
                    generator.Item("Qhf") = pbuc * generator.Item("delezdelovanja")
                    generator.Etc(mesec, pbuc * generator.Item("delezdelovanja"), "")
                ElseIf generator.Item("idVrstaGT") = 18 Then 'Fotovoltaika
                    generator.Item("Qhf") = pbuc * generator.Item("delezdelovanja")
                    generator.Item("Eeg") = pbuc * generator.Item("delezdelovanja")
                    Eeg += generator.Item("Eeg")
                End If

                If generator.JeToplotnaCrpalka = False AndAlso generator.Item("idVrstaGT") <> 18 Then
                    generator.Item("Qhf") = Math.Max(0, pbuc * generator.Item("delezdelovanja") + generator.Item("Qhgl") - generator.Item("Qrhhg") - generator.Item("Qrhhsaux"))
                End If
                ' praviDelez replaces the share only after the calculations have used
                ' delezdelovanja, so the reported share refers to the whole load after solar.
                If generator.Item("praviDelez") IsNot Nothing Then
                    generator.Item("delezdelovanja") = generator.Item("praviDelez")
                End If
            End If
        Next

        SumQhgl += Qhgl


        pPodatki("Qrhh") = QrhhsauxVse
        Izgube = Izgube + (Qhemslo + Qhdlslo + Qhsl + Qhgl)
        Dobitki = Dobitki + QrhhsauxVse

        ' After the call, pQnh for the month holds the load reduced by every recoverable gain.
        pQnh(mesec) = pQnh(mesec) - QrhhsauxVse

        Dim iRow As Integer = 1
        ' From here mesec is one-based: it is the tAnaliza column, and month arrays use mesec - 1.
        ' ElementAtOrDefault gives Nothing for a missing row, so a table with fewer rows than are
        ' written here fails on .Item.
        mesec += 1
        'grafi
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qnh

        ' Row 1 holds Qnh, row 2 total delivered heat and row 3 SumOVE. Generator Qhf rows start
        ' at row 4, one per generator in pObjG order.
        iRow += 3
        For Each g As GeneratorToplote In pObjG
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = g.Item("Qhf")
            Toplota(mesec - 1) = Toplota(mesec - 1) + g.Item("Qhf")
            iRow += 1
        Next

        ' The check runs before solar yield is added, so a month whose generators deliver no heat
        ' is switched off even if collectors contributed.
        If Toplota(mesec - 1) = 0 Then
            meseciZaIzracun(mesec - 1) = False
        End If

        tAnaliza.AsEnumerable().ElementAtOrDefault(2).Item(mesec) = Toplota(mesec - 1)

        ' The share row exists only when there is a second generator, so every later row shifts by
        ' one with it.
        If g2 IsNot Nothing Then
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = g2.Item("delezdelovanja")
            iRow += 1
        End If


        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qhemslo
        iRow += 1
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qhdlslo
        iRow += 1

        For Each h As HranilnikToplote In pObjH
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = h.Item("Qhsl")
            iRow += 1
        Next
        For Each generator As GeneratorToplote In pObjG
            ' Generators skipped in the loop above, such as the heat pump, may lack these items,
            ' so they default to zero before writing.
            If generator.Item("Qhgl") Is Nothing Then generator.Item("Qhgl") = 0
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = generator.Item("Qhgl")
            iRow += 1
        Next

        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qrhhems
        iRow += 1
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qrhhdrhhaux
        iRow += 1
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qrhhds
        iRow += 1
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = QrwhTotal
        iRow += 1

        For Each h As HranilnikToplote In pObjH
            If h.Item("Qrhhs") Is Nothing Then h.Item("Qrhhs") = 0
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = h.Item("Qrhhs")
            iRow += 1
        Next

        For Each generator As GeneratorToplote In pObjG
            If generator.Item("Qrhhsaux") Is Nothing Then generator.Item("Qrhhsaux") = 0
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = generator.Item("Qrhhsaux")
            iRow += 1
        Next

        For Each generator As GeneratorToplote In pObjG
            If generator.Item("Qrhhg") Is Nothing Then generator.Item("Qrhhg") = 0
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = generator.Item("Qrhhg")
            iRow += 1
        Next

        Dim Qoutsol As Double = 0

        ' Each collector writes four rows: output, losses, recoverable losses and net yield. The
        ' net yield is added to row 2 and Toplota. After the loop, Me.Qdsoll, Me.Qdrhhsol and
        ' Qoutsol hold the last collector's values, or Qoutsol stays 0 when there are no
        ' collectors.
        For Each solarniKolektor As GeneratorToplote In pObjSol

            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = solarniKolektor.Item("Qoutsol")
            iRow += 1

            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = solarniKolektor.Item("Qdsoll")
            Me.Qdsoll(mesec - 1) = solarniKolektor.Item("Qdsoll")
            iRow += 1

            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = solarniKolektor.Item("Qdrhhsol")
            Me.Qdrhhsol(mesec - 1) = solarniKolektor.Item("Qdrhhsol")
            iRow += 1

            Qoutsol = solarniKolektor.Item("Qoutsol") - solarniKolektor.Item("Qdsoll") + solarniKolektor.Item("Qdrhhsol")
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Qoutsol
            iRow += 1
            tAnaliza.AsEnumerable().ElementAtOrDefault(2).Item(mesec) += Qoutsol
            Toplota(mesec - 1) = Toplota(mesec - 1) + Qoutsol

        Next

        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = pPodatki("Qrhh")
        iRow += 1


        Dim E_tc As Double = 0

        ' One row is skipped. iRowEl is zeroed and then receives every electricity row written
        ' after it, so it carries the month's electricity total, which E_tc mirrors.
        iRow += 2
        Dim iRowEl As Integer = iRow - 1
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) = 0
        ' sumTCEGLeto takes Etc and Eeg but not Wtc, while E_tc and the total row take all three.
        If showETC Then
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = g1.Item("Etc")
            E_tc += g1.Item("Etc")
            sumTCEGLeto += g1.Item("Etc")
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)

            iRow += 1
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = g1.Item("Wtc")
            E_tc += g1.Item("Wtc")
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)
            iRow += 1
        End If

        If showEEG Then
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Eeg
            E_tc += Eeg
            sumTCEGLeto += Eeg
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)

            iRow += 1
        End If

        If pPodatki("Whem") Is Nothing Then
            pPodatki("Whem") = 0

        End If
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = pPodatki("Whem")
        E_tc += pPodatki("Whem")
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)

        iRow += 1

        Dim Whde_sum As Double = 0

        ' Whde from each distribution system is summed into one row.
        For Each r As RazvodniSistem In pObjRS
            Whde_sum += r.Item("Whde")
        Next

        tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = Whde_sum
        E_tc = E_tc + Whde_sum
        tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)

        iRow += 1


        For Each generator As GeneratorToplote In pObjG
            If generator.Item("Whsaux") Is Nothing Then
                generator.Item("Whsaux") = 0
            End If

            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = generator.Item("Whsaux")
            E_tc += generator.Item("Whsaux")
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)

            iRow += 1
        Next

        For Each generator As GeneratorToplote In pObjG
            If generator.Item("Whgrhh") Is Nothing Then
                generator.Item("Whgrhh") = 0
            End If
            ' A generator that delivered no heat reports no Whgrhh, both in the table and in the
            ' sums below.
            If generator.Item("Qhf") = 0 Then
                generator.Item("Whgrhh") = 0
            End If

            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = generator.Item("Whgrhh")
            E_tc += generator.Item("Whgrhh")
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)

            iRow += 1
        Next

        Dim Wps_total As Double = 0
        For Each solarniKolektor As GeneratorToplote In pObjSol
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec) = solarniKolektor.Item("Wpsol")
            E_tc += solarniKolektor.Item("Wpsol")
            Wps_total += solarniKolektor.Item("Wpsol")
            tAnaliza.AsEnumerable().ElementAtOrDefault(iRowEl).Item(mesec) += tAnaliza.AsEnumerable().ElementAtOrDefault(iRow).Item(mesec)
            iRow += 1

        Next
        ElektricnaEnergija(mesec - 1) = E_tc

        ' SumOVE is reset each month and rebuilt from the generators' OVE values plus Qoutsol.
        SumOVE = 0

        Dim Wwhsaux, Wwhghh, Weg As Double
        Wwhsaux = 0
        Wwhghh = 0
        Weg = 0
        For Each generator As GeneratorToplote In pObjG
            PrimarnaEnergija += generator.PrimarnaEnergija
            Wwhsaux += generator.Item("Whsaux")
            Wwhghh += generator.Item("Whgrhh")
            Weg += generator.Item("Wtc")
            SumCO2 += generator.Co2
            SumOVE += generator.OVE
            generator.IzracunajIzjeme(Izjeme)
        Next
        For Each solarniKolektor As GeneratorToplote In pObjSol
            solarniKolektor.IzracunajIzjeme(Izjeme)
        Next

        Dim prenosPr3 As Double

        ' The summed auxiliary electricity is weighted by 2.5 into PrimarnaEnergija and by 0.53
        ' into SumCO2. For example, a sum of 100 adds 250 and 53.
        prenosPr3 = (Wwhsaux + Wwhghh + pPodatki("Whem") + Weg + Whde_sum + Wps_total) * 2.5
        PrimarnaEnergija += prenosPr3
        SumCO2 += (Wwhsaux + Wwhghh + pPodatki("Whem") + Weg + Whde_sum + Wps_total) * 0.53


        'Prispevek OVE od soncnih kolektorjev
        SumOVE += Qoutsol

        'grafi OVE
        OVE(mesec - 1) = SumOVE
        ' Row 3 and the OVE array both receive the month's SumOVE.
        tAnaliza.AsEnumerable().ElementAtOrDefault(3).Item(mesec) = SumOVE
    End Sub

End Class
