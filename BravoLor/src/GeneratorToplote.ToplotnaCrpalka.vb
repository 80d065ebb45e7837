' Computes monthly heat-pump figures for space heating and hot water: the share covered by backup
' heating, the heat pump's drive energy, and the running energy of the primary and secondary
' drives. All these figures share state through pPodatki. pbutc and pbutcw store the total backup
' share and each class's part, and Etc, Etcw and Wtc then read and subtract it, so for a given
' month the backup method must run before them. Every public method takes a zero-based month and
' adds one for the InfoTCN lookups. It subtracts one again for the indoor temperature and
' day-count arrays. Hybrid heat pumps (idVrstaTC = 1) are summed over the InfoTCN classes; other
' types use one undivided value.
Imports skupni
Partial Public Class GeneratorToplote

#Region "TOPLOTNA ČRPALKA"
    'Qwg70
    Private Function QwgO(ByVal mesec As Double) As Double
        'Zunanja temperatura pri kateri poteka oskrba s toploto pri 70°C
        Return (skupni.Tabela24.qwg70(pPodatki("idTabela24"), pPodatki("mocGT")) * ((Owgm() - pPodatki("NotranjaTempKotel")) / 50))
    End Function

    ''' <summary>
    ''' Supply temperature used by QwgO: 50 with circulation, otherwise 40. QwgO scales its table
    ''' value by (Owgm - NotranjaTempKotel) / 50, so with circulation and a kettle temperature of 20
    ''' the factor is (50 - 20) / 50 = 0.6.
    ''' </summary>
    Private Function Owgm() As Double
        'Oskrba z ogrevnim medijem
        If pSistem.JeCirkulacija Then Return 50.0 Else Return 40.0
    End Function

    ''' <summary>
    ''' Heat-pump power chosen by generator type. For type 13 the key is built from the prefix, so
    ''' predpona "TV" reads "mocTCTV" and an empty prefix reads "mocTC".
    ''' </summary>
    ReadOnly Property MocKotla(Optional ByVal predpona As String = "") As Double
        Get
            Select Case CInt(pPodatki("idVrstaGT"))
                ' Type 0 has no Return, so the Get ends with the Double default and the property
                ' yields 0.
                Case 0 'Neposredni električni grelec
                Case 13 'Hibridna toplotna črpalka
                    Return pPodatki("mocTC" & predpona)
                Case 14, 20, 21 'Bivalentna toplotna črpalka
                    Return pPodatki("mocTP")
                Case Else
                    Return pPodatki("mocGT")
            End Select
        End Get
    End Property


    ''' <summary>
    ''' Largest power demand over all zones, starting from 0, so an empty zone table gives 0. pbutcw
    ''' divides by this value.
    ''' </summary>
    ReadOnly Property InformativnaMocKotla() As Double
        Get
            Dim mocFrac As Double = 0
            For i As Integer = 0 To pSistem.SistemCone.Rows.Count - 1
                If pSistem.SistemCone.Rows(i).Item("PrikazVConi") = 3 Then
                    mocFrac = Math.Max(mocFrac, skupni.InfGenTV.MocKotla(pSistem.SistemCone.Rows(i).Item("stStanovanj")))
                Else
                    ' Zones not shown with mode 3 use a daily hot-water need spread over six
                    ' hours; for example, Qw = 2 190 000 gives 6000 per day and 1000 here.
                    Dim tmpQC As Double = pSistem.Qw(False) / 365
                    mocFrac = Math.Max(mocFrac, tmpQC / 6)
                End If
            Next
            Return mocFrac
        End Get
    End Property

    ''' <summary>
    '''  Energija pogonskega sistema toplotne črpalke
    ''' </summary>
    ''' <param name="mesec">Mesec v letu[-]</param>
    ''' <param name="Qloadhsol">Potrba po ogrevanju sistema[Wh]</param>
    ''' <param name="predpona">Predpona glede na ime razreda(TV ali OG)[-]</param>
    ''' <returns>Energija pogonskega sistema toplotne črpalke[Wh]</returns>
    Public Function Etc(ByVal mesec As Integer, ByVal Qloadhsol As Double, Optional ByVal predpona As String = "") As Double
        ' The InfoTCN methods take a one-based month, while NotranjaTemperatura is indexed with
        ' mesec - 1, which is zero-based again.
        mesec += 1 'correction for indexing
        If pPodatki("idVrstaTC") = 1 Then 'Hibridna Toplotna črpalka
            ' Hybrid pump: each heating class contributes its weighted share of the load, less
            ' that class's backup part, divided by the COP at the class temperatures.
            Dim tc As InfoTCN = pSistem.Projekt.TCN(pPodatki("korekcijaTC"))
            pPodatki("Etc") = 0
            For i As Integer = 0 To tc.RazrediOG - 1
                ' A class key that pbutc has not yet written counts as zero backup, so the lookup
                ' below does not miss.
                If Not pPodatki.ContainsKey("pbutc" & CStr(i)) Then pPodatki("pbutc" & CStr(i)) = 0
                pPodatki("Etc") += (Qloadhsol * tc.WTHRazreda(mesec, tc(i), tc.Tdo(i), pSistem.NotranjaTemperatura(mesec - 1)) - pPodatki("pbutc" & CStr(i))) / COP(mesec, predpona, tc(i), tc.Tdo(i))
            Next
        Else
            ' Single-value pump: subtracts the total backup share last stored by pbutc and divides
            ' by the COP, passing 0 for both class temperatures. The result is kept in pPodatki as
            ' well as returned.
            pPodatki("Etc") = (Qloadhsol - pPodatki("pbutc")) / COP(mesec, predpona, 0, 0)
        End If
        Return pPodatki("Etc")
    End Function

    ''' <summary>
    ''' Hot-water counterpart of Etc. It loops over RazrediTV, weights with WTCRazreda, which takes
    ''' no indoor temperature, and subtracts the pbutcw keys written by pbutcw.
    ''' </summary>
    Public Function Etcw(ByVal mesec As Integer, ByVal Qloadwsol As Double, Optional ByVal predpona As String = "") As Double
        mesec += 1 'correction for indexing
        If pPodatki("idVrstaTC") = 1 Then 'Hibridna Toplotna Črpalka
            Dim tc As InfoTCN = pSistem.Projekt.TCN(pPodatki("korekcijaTC"))
            pPodatki("Etcw") = 0
            For i As Integer = 0 To tc.RazrediTV - 1
                If Not pPodatki.ContainsKey("pbutcw" & CStr(i)) Then pPodatki("pbutcw" & CStr(i)) = 0
                pPodatki("Etcw") += (Qloadwsol * tc.WTCRazreda(mesec, tc(i), tc.Tdo(i)) - pPodatki("pbutcw" & CStr(i))) / COP(mesec, predpona, tc(i), tc.Tdo(i))
            Next
        Else
            pPodatki("Etcw") = (Qloadwsol - pPodatki("pbutcw")) / COP(mesec, predpona, 0, 0)
        End If
        Return pPodatki("Etcw")
    End Function


    ''' <summary>
    '''  Energija toplotne črpalke s pomočjo, katere pokrivamo potrebe po toploti (neobvezno)
    ''' </summary>
    ''' <param name="mesec">Mesec v letu[-]</param>
    ''' <param name="Qloadwsol">Potrba po toplotni energiji[Wh]</param>
    ''' <param name="predpona">Predpona glede na ime razreda(TV ali OG)[-]</param>
    ''' <returns>Energija toplotne črpalke s pomočjo, katere pokrivamo potrebe po toploti (neobvezno)[Wh]</returns>
    Public Function pbutc(ByVal mesec As Integer, ByVal Qloadwsol As Double, Optional ByVal predpona As String = "") As Double
        Dim tc As InfoTCN = pSistem.Projekt.TCN(pPodatki("korekcijaTC"))
        mesec += 1 'correction for indexing
        Dim p As Double = 0
        ' Without automatic operation the backup share is stored as 0, and Etc then divides the
        ' full load by the COP.
        If pPodatki("avtomaticnoDelovanje") Then
            ' The indoor temperature is kept as an Integer, so a fractional value is rounded on
            ' assignment.
            Dim Ti As Integer = pSistem.NotranjaTemperatura(mesec - 1)
            ' The bivalent temperature is capped at 4: a setting of 7 becomes 4, while -5 stays
            ' -5.
            Dim Te As Integer = Math.Min(4, CInt(pPodatki("bivalentnaTocka")))
            ' The CHDH value at the capped bivalent temperature is the numerator of every fraction
            ' below.
            Dim Mndtc As Double = tc.CHDH(mesec, Te, Ti)
            Dim tmp0, tmp1, tmp2, tmpPow, pbutcav As Double
            Dim razred As Integer
            If pPodatki("idVrstaTC") = 1 Then
                'Hibridna Toplotna Črpalka
                pPodatki("pbutc") = 0
                ' Resets five class keys so that no class skipped in this call keeps a value from
                ' an earlier month. An idDelovanjeTC outside 1 to 3 leaves them all at 0.
                For razred = 0 To 4
                    pPodatki("pbutc" & CStr(razred)) = 0
                Next
                Select Case CInt(pPodatki("idDelovanjeTC"))
                    Case 1 'Izklop v celoti
                        ' When Te lies above Tdo of class 0, class 0 is taken wholly from backup.
                        ' Class 1 then gets the fraction of its CHDH span between tc(1) and Tdo(1)
                        ' that Mndtc reaches. Otherwise only class 0 gets a fraction.
                        If Te > tc.Tdo(0) Then
                            pPodatki("pbutc0") = Qloadwsol * tc.WTHRazreda(mesec, tc(0), tc.Tdo(0), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc0")
                            tmp0 = tc.CHDH(mesec, tc.Tdo(1), Ti) - tc.CHDH(mesec, tc(1), Ti)
                            ' Every division by a CHDH difference is guarded: a zero span gives a
                            ' fraction of 0 instead of a division error.
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = (Mndtc - tc.CHDH(mesec, tc(1), Ti)) / tmp0
                            pPodatki("pbutc1") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(1), tc.Tdo(1), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc1")
                        Else
                            tmp0 = tc.CHDH(mesec, tc.Tdo(0), Ti)
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = Mndtc / tmp0
                            pPodatki("pbutc0") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(0), tc.Tdo(0), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc0")
                        End If
                    Case 2 'Električni grelec aktiven
                        If Te > tc.Tdo(0) Then
                            tmp1 = tc.CHDH(mesec, tc.Tdo(0), Ti)
                            ' The electric-heater mode subtracts (Ti - Te) times the Trazreda
                            ' value from -17 up to the relevant temperature from the covered
                            ' amount. For example, Ti = 20, Te = -2 and Trazreda = 50 give 1100.
                            tmp2 = (Ti - Te) * tc.Trazreda(mesec, -17, tc.Tdo(0))
                            tmp0 = tc.CHDH(mesec, tc.Tdo(0), Ti) - tc.CHDH(mesec, tc(0), Ti)
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = (tmp1 - tmp2) / tmp0
                            pPodatki("pbutc0") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(0), tc.Tdo(0), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc0")
                            ' The second class only subtracts the Trazreda part between Tdo(0) and
                            ' Te, because tmp2 already covered the part up to Tdo(0).
                            tmp2 = (Ti - Te) * (tc.Trazreda(mesec, -17, Te) - tc.Trazreda(mesec, -17, tc.Tdo(0)))
                            tmp0 = tc.CHDH(mesec, tc.Tdo(1), Ti) - tc.CHDH(mesec, tc(1), Ti)
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = (Mndtc - tmp1 - tmp2) / tmp0
                            pPodatki("pbutc1") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(1), tc.Tdo(1), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc1")
                        Else
                            tmp2 = (Ti - Te) * tc.Trazreda(mesec, -17, Te)
                            tmp1 = tc.CHDH(mesec, tc.Tdo(0), Ti) - tc.CHDH(mesec, tc(0), Ti)
                            If tmp1 = 0 Then pbutcav = 0 Else pbutcav = (Mndtc - tmp2) / tmp1
                            pPodatki("pbutc0") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(0), tc.Tdo(0), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc0")
                        End If
                    Case 3 'Toplotna črpalke z nižjo temp
                        ' The lower-temperature mode measures the Trazreda term from SpodnjaTempTC
                        ' rather than from -17.
                        Dim Tmax As Integer = pPodatki("SpodnjaTempTC")
                        If Te > tc.Tdo(0) Then
                            tmp1 = tc.CHDH(mesec, tc.Tdo(0), Ti)
                            tmp2 = (Ti - Te) * (tc.Trazreda(mesec, -17, tc.Tdo(0)) - tc.Trazreda(mesec, -17, Tmax))
                            tmp0 = tc.CHDH(mesec, tc.Tdo(0), Ti) - tc.CHDH(mesec, tc(0), Ti)
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = (tmp1 - tmp2) / tmp0
                            pPodatki("pbutc0") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(0), tc.Tdo(0), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc0")
                            tmp2 = (Ti - Te) * (tc.Trazreda(mesec, -17, Te) - tc.Trazreda(mesec, -17, tc.Tdo(0)))
                            tmp0 = tc.CHDH(mesec, tc.Tdo(1), Ti) - tc.CHDH(mesec, tc(1), Ti)
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = (Mndtc - tmp1 - tmp2) / tmp0
                            pPodatki("pbutc1") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(1), tc.Tdo(1), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc1")
                        Else
                            tmp1 = (Ti - Te) * (tc.Trazreda(mesec, -17, Te) - tc.Trazreda(mesec, -17, Tmax))
                            tmp0 = tc.CHDH(mesec, tc.Tdo(0), Ti) - tc.CHDH(mesec, tc(0), Ti)
                            If tmp0 = 0 Then pbutcav = 0 Else pbutcav = (Mndtc - tmp1) / tmp0
                            pPodatki("pbutc0") = pbutcav * Qloadwsol * tc.WTHRazreda(mesec, tc(0), tc.Tdo(0), pSistem.NotranjaTemperatura(mesec - 1))
                            pPodatki("pbutc") += pPodatki("pbutc0")
                        End If
                End Select
            Else
                Select Case CInt(pPodatki("idDelovanjeTC"))
                    Case 1 'Izklop v celoti
                        ' A single-value pump uses the CHDH value at 15 as the whole span. For
                        ' example, Mndtc = 2000 and CHDH = 8000 give p = 0.25, and a load of 1000
                        ' gives 250.
                        tmp0 = tc.CHDH(mesec, 15, Ti)
                        If tmp0 = 0 Then p = 0 Else p = Mndtc / tmp0
                    Case 2 'Električni grelec aktiven 
                        tmp2 = (Ti - Te) * tc.Trazreda(mesec, -17, Te)
                        tmp1 = tc.CHDH(mesec, 15, Ti)
                        If tmp1 = 0 Then p = 0 Else p = (Mndtc - tmp2) / tmp1
                    Case 3 'Toplotna črpalke z nižjo temp
                        Dim Tmax As Integer = pPodatki("SpodnjaTempTC")
                        ' Same subtraction as mode 2, but counted only between SpodnjaTempTC and
                        ' Te.
                        tmpPow = (Ti - Te) * (tc.Trazreda(mesec, -17, Te) - tc.Trazreda(mesec, -17, Tmax))
                        tmp0 = tc.CHDH(mesec, 15, Ti)
                        If tmp0 = 0 Then
                            p = 0
                        Else
                            p = (Mndtc - tmpPow) / tmp0
                        End If
                    Case Else
                        p = 0
                End Select
                ' Any operating mode outside 1 to 3 leaves p at 0, so no backup share is stored.
                pPodatki("pbutc") = p * Qloadwsol
            End If
        Else
            pPodatki("pbutc") = 0
        End If
        Return pPodatki("pbutc")
    End Function

    ''' <summary>
    '''  Energija toplotne črpalke s pomočjo, katere pokrivamo potrebe po toploti (neobvezno)
    ''' </summary>
    ''' <param name="mesec">Mesec v letu[-]</param>
    ''' <param name="Qloadwsol">Potrba po toplotni energiji[Wh]</param>
    ''' <returns>Energija toplotne črpalke s pomočjo, katere pokrivamo potrebe po toploti (neobvezno)[Wh]</returns>
    Public Function pbutcw(ByVal mesec As Integer, ByVal Qloadwsol As Double) As Double
        mesec += 1 'correction for indexing
        If pPodatki("avtomaticnoDelovanje") Then
            ' Hot water above 55 is charged to backup in proportion to its temperature lift.
            ' TempTV = 60 and TempHV = 10 give 5 / 50 = 0.1, and any TempTV of 55 or below gives
            ' 0.
            Dim fD As Double = Math.Max(0, (pSistem("TempTV") - 55)) / (pSistem("TempTV") - pSistem("TempHV"))
            Dim fP As Double = 0
            Dim mocFrac As Double = InformativnaMocKotla
            ' For generator type 13 this reads "mocTCTV"; for the other types the prefix is
            ' ignored.
            Dim mocB As Double = MocKotla("TV")
            If pPodatki("idVrstaTC") = 1 Then 'Hibridna Toplotna Črpalka
                Dim tc As InfoTCN = pSistem.Projekt.TCN(pPodatki("korekcijaTC"))
                pPodatki("pbutcw") = 0
                For j As Integer = 0 To tc.RazrediTV - 1
                    ' A class named "moc10" takes its power from Moc at that class's temperatures.
                    ' The other classes read a pPodatki entry stored under the class name.
                    If tc.ImeRazreda(j) = "moc10" Then
                        ' fP is the share of the informative power that the pump does not cover.
                        ' With mocFrac = 1000, mocB = 5 and Moc = 150, it is 250 / 1000 = 0.25. It
                        ' is never negative.
                        fP = Math.Max(0, (mocFrac - mocB * Moc(mesec, "TV", tc(j), tc.Tdo(j)))) / mocFrac
                    Else
                        fP = Math.Max(0, (mocFrac - mocB * pPodatki(tc.ImeRazreda(j)))) / mocFrac
                    End If
                    ' With fD = 0.1, fP = 0.25 and a load of 1000, a class weight of 1 stores 350.
                    pPodatki("pbutcw" & CStr(j)) = (fD + fP) * Qloadwsol * tc.WTCRazreda(mesec, tc(j), tc.Tdo(j))
                    pPodatki("pbutcw") += pPodatki("pbutcw" & CStr(j))
                Next
            Else
                fP = Math.Max(0, (mocFrac - mocB * Moc(mesec, "TV", 0, 0))) / mocFrac
                pPodatki("pbutcw") = (fD + fP) * Qloadwsol
            End If
        Else
            pPodatki("pbutcw") = 0
        End If
        Return pPodatki("pbutcw")
    End Function


    Public Function Wtc(ByVal mesec As Integer, ByVal Qloadwsol As Double, Optional ByVal predpona As String = "") As Double
        mesec += 1 'correction for indexing
        ' Any non-empty prefix is treated as hot water here and below: it picks the pbutcw keys,
        ' RazrediTV and WTCRazreda.
        Dim mocTC As Double = MocKotla(predpona)
        ' The backup heat taken off: pbutc for heating, pbutcw for hot water.
        Dim pbutcKljuc As String = If(predpona = "", "pbutc", "pbutcw")
        If pPodatki("idVrstaTC") = 1 Then 'Hibridna Toplotna Črpalka
            Dim W, tc10, Win, Wbp As Double
            W = 0
            Dim tc As InfoTCN = pSistem.Projekt.TCN(pPodatki("korekcijaTC"))
            Dim NrazredivPredponi As Int16 = IIf(predpona = "", tc.RazrediOG, tc.RazrediTV)
            For j As Integer = 0 To NrazredivPredponi - 1
                Win = tc.Trazreda(mesec, tc(j), tc.Tdo(j))
                Wbp = 0
                If predpona = "" Then
                    Wbp = tc.WTHRazreda(mesec, tc(j), tc.Tdo(j), pSistem.NotranjaTemperatura(mesec - 1))
                Else
                    Wbp = tc.WTCRazreda(mesec, tc(j), tc.Tdo(j))
                End If
                Dim kljuc As String = pbutcKljuc & CStr(j)
                ' Missing per-class backup keys count as zero, so Wtc can run even if the backup
                ' method skipped a class.
                If Not pPodatki.ContainsKey(kljuc) Then pPodatki(kljuc) = 0
                ' Running hours for a class are the load left after backup divided by the
                ' delivered power, Moc times mocTC. They are capped at Win * 24 scaled by the
                ' non-idle share of the day, (24 - casMirovanja) / 24.
                tc10 = Math.Min((Qloadwsol * Wbp - pPodatki(kljuc)) / (Moc(mesec, predpona, tc(j), tc.Tdo(j)) * mocTC), (Win * 24) * (24 - pPodatki("casMirovanja")) / 24)
                W += tc10
            Next
            ' The summed hours are multiplied by the combined primary and secondary drive power,
            ' scaled by 0.001.
            pPodatki("Wtc") = (pPodatki("mocPrimarni") + pPodatki("mocSekundarni")) * 0.001 * W
        Else
            Dim p As Double
            ' The single-value cap is the month's hours reduced by idle time. Thirty days with
            ' casMirovanja = 4 give 720 * 20 / 24 = 600 hours, and drive powers of 30 and 20 then
            ' yield 50 * 0.001 * 600 = 30.
            p = Math.Min((Qloadwsol - pPodatki(pbutcKljuc)) / (mocTC * Moc(mesec, predpona, 0, 0)), ((skupni.stDniMesec(mesec - 1) * 24) * (24 - pPodatki("casMirovanja"))) / 24)
            pPodatki("Wtc") = (pPodatki("mocPrimarni") + pPodatki("mocSekundarni")) * 0.001 * p
        End If
        Return pPodatki("Wtc")
    End Function

#End Region


End Class
