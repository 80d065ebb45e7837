' Computes a heat generator's monthly figures for a building energy calculation: heat pump running
' time and energy from linearly interpolated COP and capacity tables, solar hot-water yield from
' an f-chart type correlation fed by irradiation read over OleDb, solar pump electricity and its
' recoverable heat, boiler backup shares, and auxiliary heater electricity. Inputs and results
' share the pPodatki dictionary, and many methods store what they return there.
' PridobiSoncnoSevanje must fill SSMesec before Qoutwsol or Y run.
' CalculatePovezaniHranilnikiSamoZaTV must run before Whsaux or Qrhhsaux. Public methods that take
' a month add one to it, and the helpers then index the per-month arrays with mesec - 1.
Imports System.Math
Imports System.Data.OleDb
Partial Public Class GeneratorToplote

#Region " DeklaracijeGeneratorToplote "


    'Definira splošne podatke



#End Region


#Region " Procedure za določevanje toplotne črpalke"

    ''' <summary>
    ''' Kombinirane toplotne črpalke z zalogovnikom
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="Qloadhsol"></param>
    ''' <param name="Qloadwsol"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function WtcKomb(ByVal mesec As Integer, ByVal Qloadhsol As Double, ByVal Qloadwsol As Double) As Double
        ' Callers pass a 0-based month. After this shift, skupni.stDniMesec(mesec - 1) and
        ' NotranjaTemperatura(mesec - 1) still address the caller's month.
        mesec += 1
        Dim wh As Double = 0
        ' The boiler power from MocKotla scales the heat pump capacity in every heating
        ' denominator below.
        Dim richplz As Double = MocKotla("")

        'Analiza za ogrevanje
        If Qloadhsol > 0 Then
            'Uporablja se trazred u trtv
            'Povprečna temperaturna opterečenost glede na trajanje
            If pPodatki("idVrstaTC") = 1 Then
                ' For type 1 the temperature-class table is chosen by the korekcijaTC key. Its
                ' classes each contribute separately.
                Dim tcn As InfoTCN = CType(pSistem.Projekt.TCN(pPodatki("korekcijaTC")), InfoTCN)

                For i As Integer = 0 To tcn.RazrediOG - 1
                    Dim trt As Double = tcn.Trazreda(mesec, CInt(tcn(i)), CInt(tcn.Tdo(i)))
                    Dim wth As Double = tcn.WTHRazreda(mesec, CInt(tcn(i)), CInt(tcn.Tdo(i)), CInt(pSistem.NotranjaTemperatura(mesec - 1)))
                    ' A missing per-class share key is created as 0, so the subtraction below and
                    ' later reads find a value.
                    If Not pPodatki.ContainsKey("pbutc" & i) Then pPodatki.Item("pbutc" & i) = 0
                    ' Hours for one class are that class's weighted share of the load, minus the
                    ' part already assigned under pbutc plus the index, divided by the capacity at
                    ' the class's temperature band times richplz.
                    Dim wt As Double = (Qloadhsol * wth - pPodatki.Item("pbutc" & i)) / (Moc(mesec, "", tcn(i), tcn.Tdo(i)) * richplz)

                    wh += wt
                Next
            Else
                ' Without classes, Moc gets band limits 0 and 0. For type 1 that gives Osoi = 0,
                ' so capacity is interpolated between the -7 and 2 table points. Types 2 to 4
                ' ignore the limits.
                wh = (Qloadhsol - pPodatki.Item("pbutc")) / (richplz * Moc(mesec, "", 0, 0))
            End If
        End If

        'TV analiza
        Dim rich As Double = MocKotla("TV")

        '**************************************************
        Dim wW_ As Double = 0

        ' The hot-water hours mirror the heating calculation, using the TV class count and
        ' TV-prefixed capacity keys.
        If pPodatki("idVrstaTC") = 1 Then
            Dim tcn1 As InfoTCN = CType(pSistem.Projekt.TCN(pPodatki("korekcijaTC")), InfoTCN)
            For i As Integer = 0 To tcn1.RazrediTV - 1
                Dim trt As Double = tcn1.Trazreda(mesec, CInt(tcn1(i)), CInt(tcn1.Tdo(i)))
                Dim wth As Double = tcn1.WTCRazreda(mesec, CInt(tcn1(i)), CInt(tcn1.Tdo(i)))
                ' Unlike the heating loop, no pbutcw key is created here, so each class key must
                ' already exist in pPodatki.
                Dim wt As Double = (Qloadwsol * wth - pPodatki.Item("pbutcw" & i)) / (Moc(mesec, "TV", tcn1(i), tcn1.Tdo(i)) * rich)

                wW_ += wt
            Next
        Else
            ' The single-point hot-water case divides by rich, which comes from MocKotla("TV").
            wW_ = (Qloadwsol - pPodatki.Item("pbutcw")) / (rich * Moc(mesec, "TV", 0, 0))
        End If

        '********************************************

        'Čas delovanja ne sme presegati 24 ur
        pPodatki("Wtc") = (pPodatki("mocPrimarni") + pPodatki("mocSekundarni")) * 0.001 * Min(wh + wW_, skupni.stDniMesec(mesec - 1) * 24 * (24 - pPodatki("casMirovanja")) / 24)


        ' Before this return, heating plus water hours were capped at days × (24 − casMirovanja).
        ' For example, 30 days with 4 idle hours gives 600 h. The capped hours were multiplied by
        ' 0.001 × (mocPrimarni + mocSekundarni) and the result stored as Wtc.
        Return pPodatki("Wtc")
    End Function
    ''' <summary>
    ''' Returns the rated COP at one reference point per pump type. Any other type falls through and
    ''' returns the Double default of 0.
    ''' </summary>
    Public Function COP_TC() As Double
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1
                Return pPodatki("COP2")
            Case 2
                Return pPodatki("COP0")
            Case 3, 4
                Return pPodatki("COP10")
        End Select

    End Function
    ''' <summary>
    ''' Izračuna COP
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="predpona"></param>
    ''' <param name="Tod"></param>
    ''' <param name="Tdo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function COP(ByVal mesec As Integer, ByVal predpona As String, Optional ByVal Tod As Double = 0, Optional ByVal Tdo As Double = 0) As Double
        ' COP is piecewise linear in the temperature from Osoi. It is held constant below the
        ' lowest table point and above the highest. predpona "TV" selects the hot-water table, and
        ' an empty predpona selects heating.
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 'Zrak Voda
                Dim tOsoi As Double
                tOsoi = Osoi(mesec, Tdo, Tod)

                ' Osoi receives Tdo and Tod in swapped order. This has no effect, because it only
                ' averages the two.
                If tOsoi <= -7 Then
                    Return pPodatki("COP7N" & predpona)
                ElseIf tOsoi < 2 Then
                    ' Example: tOsoi 4.5 falls between the 2 and 7 points. The result is COP2 +
                    ' 2.5/5 × (COP7 − COP2), which is halfway.
                    Return InterPolacija(-7, 2, tOsoi, pPodatki("COP7N" & predpona), pPodatki("COP2" & predpona))

                ElseIf tOsoi = 2 Then
                    Return pPodatki("COP2" & predpona)
                ElseIf tOsoi < 7 Then
                    Return InterPolacija(2, 7, tOsoi, pPodatki("COP2" & predpona), pPodatki("COP7" & predpona))

                ElseIf tOsoi = 7 Then
                    Return pPodatki("COP7" & predpona)
                ElseIf tOsoi < 15 Then
                    Return InterPolacija(7, 15, tOsoi, pPodatki("COP7" & predpona), pPodatki("COP15" & predpona))

                ElseIf tOsoi = 15 Then
                    Return pPodatki("COP15" & predpona)
                ElseIf tOsoi < 20 Then
                    Return InterPolacija(15, 20, tOsoi, pPodatki("COP15" & predpona), pPodatki("COP20" & predpona))

                Else
                    Return pPodatki("COP20" & predpona)
                End If
            Case 2 'Voda Voda
                Dim tOsoi As Double

                ' For water-to-water pumps the source temperature comes from the monthly
                ' temperature, so any class limits are not used.
                tOsoi = Osoi(mesec)

                If tOsoi <= -5 Then
                    Return pPodatki("COP5N" & predpona)
                ElseIf tOsoi < 0 Then
                    Return InterPolacija(-5, 0, tOsoi, pPodatki("COP5N" & predpona), pPodatki("COP0" & predpona))
                ElseIf tOsoi = 0 Then
                    Return pPodatki("COP0" & predpona)
                ElseIf tOsoi < 5 Then
                    Return InterPolacija(0, 5, tOsoi, pPodatki("COP0" & predpona), pPodatki("COP5" & predpona))
                ElseIf tOsoi = 5 Then
                    Return pPodatki("COP5" & predpona)
                ElseIf tOsoi < 10 Then
                    Return InterPolacija(5, 10, tOsoi, pPodatki("COP5" & predpona), pPodatki("COP10" & predpona))
                Else
                    Return pPodatki("COP10" & predpona)
                End If
            Case 3, 4 'Zraka vode visoke temperature, Zrak zrak
                Dim tOsoi As Double
                tOsoi = Osoi(mesec)

                ' Types 3 and 4 have only two table points, 10 and 15, and use the fixed tempVir
                ' temperature.
                If tOsoi <= 10 Then
                    Return pPodatki("COP10" & predpona)
                ElseIf tOsoi < 15 Then
                    Return InterPolacija(10, 15, tOsoi, pPodatki("COP10" & predpona), pPodatki("COP15" & predpona))

                Else
                    Return pPodatki("COP15" & predpona)
                End If
        End Select
    End Function
    ''' <summary>
    ''' Izračun moči toplotne črpalke
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="predpona"></param>
    ''' <param name="Tod"></param>
    ''' <param name="Tdo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Moc(ByVal mesec As Integer, ByVal predpona As String, Optional ByVal Tod As Double = 0, Optional ByVal Tdo As Double = 0) As Double
        ' The capacity lookup uses the same bands and clamping as COP. Its results are the
        ' denominators in WtcKomb.
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 'Zrak Voda
                Dim tOsoi As Double = Osoi(mesec, Tdo, Tod)

                If tOsoi <= -7 Then
                    Return pPodatki("moc7N" & predpona)
                ElseIf tOsoi < 2 Then
                    Return InterPolacija(-7, 2, tOsoi, pPodatki("moc7N" & predpona), pPodatki("moc2" & predpona))

                ElseIf tOsoi = 2 Then
                    Return pPodatki("moc2" & predpona)
                ElseIf tOsoi < 7 Then
                    Return InterPolacija(2, 7, tOsoi, pPodatki("moc2" & predpona), pPodatki("moc7" & predpona))

                ElseIf tOsoi = 7 Then
                    Return pPodatki("moc7" & predpona)
                ElseIf tOsoi < 15 Then
                    Return InterPolacija(7, 15, tOsoi, pPodatki("moc7" & predpona), pPodatki("moc15" & predpona))

                ElseIf tOsoi = 15 Then
                    Return pPodatki("moc15" & predpona)
                ElseIf tOsoi < 20 Then
                    Return InterPolacija(15, 20, tOsoi, pPodatki("moc15" & predpona), pPodatki("moc20" & predpona))

                Else
                    Return pPodatki("moc20" & predpona)
                End If
            Case 2 'Voda Voda
                ' For type 2 the keys carry no predpona, so heating and hot water read the same
                ' capacity table.
                Dim tOsoi As Double = Osoi(mesec)

                If tOsoi <= -5 Then
                    Return pPodatki("moc5N")
                ElseIf tOsoi < 0 Then
                    Return InterPolacija(-5, 0, tOsoi, pPodatki("moc5N"), pPodatki("moc0"))
                ElseIf tOsoi = 0 Then
                    Return pPodatki("moc0")
                ElseIf tOsoi < 5 Then
                    Return InterPolacija(0, 5, tOsoi, pPodatki("moc0"), pPodatki("moc5"))
                ElseIf tOsoi = 5 Then
                    Return pPodatki("moc5")
                ElseIf tOsoi < 10 Then
                    Return InterPolacija(5, 10, tOsoi, pPodatki("moc5"), pPodatki("moc10"))
                Else
                    Return pPodatki("moc10")
                End If
            Case 3, 4 '3 - Zraka v visoke temp. ogrevanje
                '4 -Zraka v zrak
                Dim tOsoi As Double = Osoi(mesec)

                If tOsoi <= 10 Then
                    Return pPodatki("moc10")
                ElseIf tOsoi < 15 Then
                    Return InterPolacija(10, 15, tOsoi, pPodatki("moc10"), pPodatki("moc15"))

                Else
                    Return pPodatki("moc15")
                End If

        End Select
    End Function
    'Če se vstavlja predpona mora biti definirana kot TV v ostalih primerih nič
    ''' <summary>
    ''' Interpolacija vrednosti za točko-
    ''' </summary>
    ''' <param name="tlower"></param>
    ''' <param name="tupper"></param>
    ''' <param name="tsearch"></param>
    ''' <param name="vlower"></param>
    ''' <param name="vupper"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function InterPolacija(ByVal tlower As Double, ByVal tupper As Double, ByVal tsearch As Double, ByVal vlower As Double, ByVal vupper As Double) As Double
        ' Linear interpolation between two table points. Example: (2, 7, 4.5, 3, 4) gives 3 +
        ' 2.5/5 × 1 = 3.5.
        Return vlower + (tsearch - tlower) / (tupper - tlower) * (vupper - vlower)
    End Function
    ''' <summary>
    ''' Vrne temperaturo izpuščeno v okolje
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="upperT"></param>
    ''' <param name="lowerT"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Osoi(ByVal mesec As Integer, Optional ByVal upperT As Integer = 0, Optional ByVal lowerT As Integer = 0) As Double
        ' Returns the source temperature used to pick a table band. Unknown pump types get 0.
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 ' Zrak Voda
                ' Air-to-water uses the middle of the class band. Example: a band from −5 to 0
                ' gives −2.5. The Integer parameters round fractional limits before averaging.
                Return (upperT + lowerT) / 2
            Case 2 ' Voda Voda
                ' Example: a monthly temperature of 10 gives 1.5 + 1.5 = 3.0.
                Return 1.5 + 0.15 * pSistem.Projekt.MesecnaTemperatura(mesec)
            Case 3, 4 '3 - Zraka v visoke temp. ogrevanje
                '4 -Zraka v zrak
                Return pPodatki("tempVir")
            Case Else
                Return 0
        End Select
    End Function

#End Region

#Region " Solar "

#Region " Parametri potrebni za solarni sistem "

    ''' <summary>
    ''' Pridobi potrebne podatke sončnega sevanja 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PridobiSoncnoSevanje()
        Dim com As OleDbCommand
        Dim sql As String
        Dim reader As OleDbDataReader = Nothing
        Dim param As OleDbParameter
        Dim param1 As OleDbParameter
        Dim param2 As OleDbParameter
        Dim i As Short

        ' Loads one row of twelve monthly irradiation values for the project's zone, the collector
        ' tilt and the direction.
        sql = "SELECT a.Jan, a.Feb, a.Mar, a.Apr, a.Maj, a.Jun, a.Jul, a.Avg, a.Sep, a.Okt, a.Nov, a.Dec " & _
              "FROM SoncnoObsevanje AS a " & _
              "WHERE a.ConaSoncnoSevanje = ? AND a.Naklon = ? AND a.Smer = ?"

        com = New OleDbCommand(sql, con)
        ' OleDb binds "?" placeholders by the order parameters are added, not by name, so the Add
        ' calls must follow the WHERE clause order.
        param = com.Parameters.Add("ConaSoncnoSevanje", OleDbType.VarChar)
        param.Value = Sistem.Projekt.ConaSoncnegaObsevanja

        param1 = com.Parameters.Add("Naklon", OleDbType.Integer)
        param1.Value = pPodatki("Naklon")

        param2 = com.Parameters.Add("Smer", OleDbType.VarChar)
        ' A tilt of 0 always queries with the fixed direction value "NI" instead of the Smer
        ' setting.
        If pPodatki("Naklon") = 0 Then
            param2.Value = "NI"
        Else
            param2.Value = pPodatki("Smer")
        End If
        Try

            reader = com.ExecuteReader
            'Podatki se shranijo v polje
            If reader.HasRows Then
                ' If several rows match, later rows overwrite earlier ones. If none match, SSMesec
                ' keeps its previous contents.
                While reader.Read
                    For i = 0 To reader.FieldCount - 1
                        ' Column i is January plus i, so SSMesec is 0-based by month.
                        SSMesec(i) = reader.GetValue(i)
                    Next
                End While

            End If

        Catch ex As Exception
            ' Only the message of the original error is kept, prefixed with a tag naming this
            ' step.
            Throw New Exception("<Pridobi mesečne podatke sončno sevanje>" & vbLf & ex.Message)
        Finally
            ' The reader is closed on both success and failure. The shared connection con is left
            ' as it is.
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Monthly solar heat delivered to hot water. It combines the loss ratio X and the gain ratio Y
    ''' in the f-chart polynomial and then scales by the load.
    ''' </summary>
    Public Function Qoutwsol(ByVal mesec As Integer, ByVal Qloadwsol As Double, Optional ByVal tipSistema As Integer = 1, Optional ByVal razmerje As Double = 1) As Double
        ' A zero or negative load returns 0 before X and Y run. Y has no division guard of its
        ' own.
        If Qloadwsol <= 0 Then Return 0
        mesec += 1
        ' The collector-area ratio applies only in operating mode 3. Other modes use the full
        ' area.
        If pPodatki("idNacinDelovanja") <> 3 Then razmerje = 1

        Dim vrednostX As Double = X(mesec, Qloadwsol, tipSistema, razmerje)
        Dim vrednostY As Double = Y(mesec, Qloadwsol, razmerje)
        ' Example: X = 2 and Y = 1 give 1.029 − 0.13 − 0.245 + 0.0072 + 0.0215 = 0.6827. With a
        ' load of 100 this yields 68.27. The result is floored at 1e-7.
        Dim eta As Double = Max(0.0000001, (1.029 * vrednostY - 0.065 * vrednostX - 0.245 * vrednostY ^ 2 + 0.0018 * vrednostX ^ 2 + 0.0215 * vrednostY ^ 3 + 0 * vrednostX ^ 3) * Qloadwsol)

        ' A result above the load is replaced by 1.05 × load rather than by the computed value.
        If eta > Qloadwsol Then Return Qloadwsol * 1.05
        ' Results under 0.5 count as no solar contribution.
        If eta < 0.5 Then eta = 0

        Return eta
    End Function
    ''' <summary>
    ''' Collector loss ratio. It depends on area, the loss coefficients, a reference temperature
    ''' difference and a storage-size correction, and is divided by the monthly load.
    ''' </summary>
    Private Function X(ByVal mesec As Integer, ByVal Qloadwsol As Double, ByVal tipSistema As Integer, _
                       Optional ByVal razmerje As Double = 1) As Double
        ' This guard avoids division by a zero load at the end of the function.
        If Qloadwsol = 0 Then Return 0

        Dim d2 As Double
        Dim povrsina As Double = razmerje * pPodatki("povrsinaSSE")
        ' The loop-loss term (5 + 0.5A)/A shrinks with area. Example: A = 10 adds 1.0 to a1 +
        ' 40·a2.
        Dim aM As Double = pPodatki("a1") + pPodatki("a2") * 40 + (5 + 0.5 * povrsina) / povrsina

        Dim tamb As Double = 100

        ' Type 1 keeps a fixed reference of 100. Other system types use 97.4 − 1.32 × the monthly
        ' temperature.
        If tipSistema <> 1 Then tamb = 97.4 - 1.32 * pSistem.Projekt.MesecnaTemperatura(mesec)


        Dim vAkuH2 As Double
        ' Only the first linked storage counts. Its volume is scaled by the heating share: full
        ' for modes 0 and 1, half for mode 2, and 0.34 for mode 3.
        If povezaniH.Count >= 1 Then
            Select Case CInt(pPodatki("idVrstaOgrevanjaSSE"))

                Case 0, 1
                    vAkuH2 = CType(povezaniH(0), HranilnikToplote).Item("volAku") * razmerje
                Case 2
                    vAkuH2 = CType(povezaniH(0), HranilnikToplote).Item("volAku") * razmerje * 0.5
                Case 3
                    vAkuH2 = CType(povezaniH(0), HranilnikToplote).Item("volAku") * razmerje * 0.34
            End Select

            ' Storage correction. Example: A = 4 and V = 300 give (75·4/300)^0.25 = 1. With no
            ' linked storage, d2 = 0, so X becomes 0.
            d2 = (75 * povrsina / vAkuH2) ^ 0.25
        Else
            d2 = 0
        End If

        ' Losses over the whole month: 24 h × days of the caller's month, divided by 1000 and by
        ' the load.
        Return povrsina * aM * 0.9 * (tamb - pSistem.Projekt.MesecnaTemperatura(mesec)) * d2 * 24 * skupni.stDniMesec(mesec - 1) / 1000 / Qloadwsol
    End Function
    Private Function Y(ByVal mesec As Integer, ByVal Qloadwsol As Double, Optional ByVal razmerje As Double = 1) As Double
        Dim povrsina As Double = pPodatki("povrsinaSSE") * razmerje
        Dim IAM As Double = pPodatki("IAM")
        ' Absorbed irradiation over the month: area × IAM × 0.8 × 0.9 × SSMesec × days, divided by
        ' 1000 and by the load. SSMesec must already be loaded.
        Return povrsina * IAM * 0.8 * 0.9 * SSMesec(mesec - 1) * skupni.stDniMesec(mesec - 1) / 1000 / Qloadwsol


    End Function
    ''' <summary>
    ''' Vrne izgube razvoda solarnega sistema
    ''' </summary>
    ''' <param name="qutsol"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Qdsoll(ByVal qutsol As Double) As Double
        ' izgubeRSSSE is a percentage. Example: 10 with qutsol = 500 gives 50.
        Return pPodatki("izgubeRSSSE") / 100 * qutsol

    End Function

    ''' <summary>
    ''' Solar pump electricity is 0 when stored heating output is 0. Otherwise it is pump power ×
    ''' ratio × monthly solar hours / 1000. Example: 50 W, ratio 1 and 200 h give 10. The result is
    ''' also stored under Wpsol.
    ''' </summary>
    Public Function Wpsol(ByVal mesec As Integer, ByVal razmerje As Double) As Double

        ' Both branches compute the same value, so the Nothing test does not change the result.
        If pPodatki("Qouthsol") IsNot Nothing Then
            If pPodatki("Qouthsol") = 0 Then
                pPodatki("Wpsol") = 0
            Else
                pPodatki("Wpsol") = pPodatki("mocCrpalkeSSE") * razmerje * skupni.stUrMesecSSE(mesec - 1) / 1000
            End If
        Else
            If pPodatki("Qouthsol") = 0 Then
                pPodatki("Wpsol") = 0
            Else
                pPodatki("Wpsol") = pPodatki("mocCrpalkeSSE") * razmerje * skupni.stUrMesecSSE(mesec - 1) / 1000
            End If
        End If

        Return pPodatki("Wpsol")

    End Function
    ''' <summary>
    ''' Same as Wpsol, but driven by the hot-water output key Qoutsolw and stored under Wpsolw.
    ''' </summary>
    Public Function Wpsolw(ByVal mesec As Integer, ByVal razmerje As Double) As Double


        If pPodatki("Qoutsolw") IsNot Nothing Then
            If pPodatki("Qoutsolw") = 0 Then
                pPodatki("Wpsolw") = 0
            Else
                pPodatki("Wpsolw") = pPodatki("mocCrpalkeSSE") * razmerje * skupni.stUrMesecSSE(mesec - 1) / 1000
            End If

        Else
            If pPodatki("Qoutsolw") = 0 Then
                pPodatki("Wpsolw") = 0
            Else
                pPodatki("Wpsolw") = pPodatki("mocCrpalkeSSE") * razmerje * skupni.stUrMesecSSE(mesec - 1) / 1000
            End If
        End If

        Return pPodatki("Wpsolw")
    End Function
    ''' <summary>
    ''' Toplota zaradi delovanja črpalke potrebna v ogrevanju
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="razmerje"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Qdrhhsol(ByVal mesec As Integer, Optional ByVal razmerje As Double = 1) As Double
        ' The increment cancels the mesec - 1 in Wpsol, so callers pass a 0-based month. A quarter
        ' of the pump electricity counts as heat to the circuit. Example: 10 gives 2.5.
        mesec += 1
        Return 0.25 * Wpsol(mesec, razmerje)
    End Function
    Public Function Qdrhhsolw(ByVal mesec As Integer, Optional ByVal razmerje As Double = 1) As Double
        ' Hot-water counterpart of Qdrhhsol. It uses the same month shift and the same 0.25 share.
        mesec += 1
        Return 0.25 * Wpsolw(mesec, razmerje)
    End Function

#End Region

#Region "Parametri potrebni v in za kotel "


    ''' <summary>
    ''' Divides the monthly need by Sistem.X200 for the month. PbuG and PbuGKomb both build on this
    ''' result.
    ''' </summary>
    Public Function Pinfoh(ByVal mesec As Double, ByVal qnh As Double) As Double

        'rx kotla glede na mesečne potrebe po rabi
        Return qnh / Sistem.X200(mesec, False)

    End Function

    ''' <summary>
    ''' The share of the need the boiler cannot cover. Example: need 10 and boiler 8 give (10 −
    ''' 8)/10 = 0.2.
    ''' </summary>
    Public Function PbuG(ByVal mesec As Double, ByVal Qnh As Double) As Double

        'Relativna delež potrebnega energetskega vira 
        Dim Pinfoh As Double
        Dim R2 As Double ' Moč grelnika

        Pinfoh = Me.Pinfoh(mesec, Qnh)

        R2 = MocKotla("")
        ' A covered or zero need returns 0, which also avoids dividing by zero.
        If R2 < Pinfoh Then
            Return (Pinfoh - R2) / Pinfoh
        Else
            Return 0
        End If
    End Function
    ' Values are the second generator's idNacinDelovanja, as SistemOgrevanja.3 passes it (2 solo, 3 VZ).
    Public Enum nPratiloDelovanja
        PrioritetnoDelovanje = 2
        MultivalentnoDelovanje = 3
    End Enum

    ''' <summary>
    ''' Definira potreben delež kotla če je multivalentno delovanje kotel - TC 
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="Qnh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PbuGKomb(ByVal mesec As Double, ByVal Qnh As Double, ByVal nacinDelovanja As nPratiloDelovanja) As Double
        ' Any enum value other than the two handled cases returns the Double default of 0.
        Select Case nacinDelovanja
            Case nPratiloDelovanja.MultivalentnoDelovanje
                Dim Pinfoh, R2, Rich As Double
                Pinfoh = Me.Pinfoh(mesec, Qnh)
                Rich = InformativnaMocKotla

                R2 = MocKotla("")
                ' In multivalent mode, the informative boiler power is added to the need before
                ' comparing. Example: 6 + 4 against 8 gives 0.2.
                If R2 < Pinfoh + Rich Then
                    Return (Pinfoh + Rich - R2) / (Pinfoh + Rich)
                Else
                    Return 0
                End If
            Case nPratiloDelovanja.PrioritetnoDelovanje

                ' In priority mode the result is all or nothing: 1 only for a zero need, otherwise
                ' 0.
                If Qnh = 0 Then Return 1
                Return 0
        End Select
    End Function


#End Region

#Region " Parametri potrebni v in za TV elektrika"

    ''' <summary>
    ''' Določi če povezani hranilniki vsi uporabljajo TV elektriko
    ''' </summary>
    ''' <remarks>
    ''' Določi če povezani hranilniki vsi uporabljajo TV elektriko
    ''' </remarks>
    Public Sub CalculatePovezaniHranilnikiSamoZaTV()
        ' Resetting first makes an empty storage list leave the flag False rather than True.
        PovezaniHranilnikiSamoZaTV = False
        Dim count As Integer
        Dim result As Boolean = True
        count = 0

        For Each H As HranilnikToplote In PovezaniHranilniki
            If Not H.SamoZaTV Then result = False
            count += 1
        Next


        ' The flag is True only when at least one storage exists and every storage has SamoZaTV
        ' set.
        If count > 0 Then PovezaniHranilnikiSamoZaTV = result

    End Sub
    ''' <summary>
    ''' Čas delovanja zaradi delovanja grelca
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Whsaux(ByVal mesec As Integer) As Double

        ' Reads the flag, so CalculatePovezaniHranilnikiSamoZaTV must run first. Storage used only
        ' for hot water adds no heater electricity here.
        If PovezaniHranilnikiSamoZaTV Then
            pPodatki("Whsaux") = 0
        Else
            ' Pump power in kW times the X200 value for the month. The month is passed without the
            ' shift used in the solar methods.
            pPodatki("Whsaux") = (pPodatki("mocCrpalkeSSE") / 1000) * pSistem.X200(CShort(mesec), False)
        End If

        Return pPodatki("Whsaux")

    End Function
    ''' <summary>
    ''' Potrebna toplota za napajanje delovanja grelca v hranilniku
    ''' </summary>
    ''' <param name="mesec"></param>
    ''' <param name="Qnh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Qrhhsaux(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        'račun bi bil nekoliko drugačen , če bi se v Qh vključevala še grelaba za ogrevanje potrošne vode.
        ' Vendar to ne more biti primer, saj bi ob isti moči grelnika, grelnik moral obratoval več časa in bi dejanski časi 
        'obratovanja grelnika bil manjši. Ob predpostavki izmed istega viri vključevali le en grelnik.
        If Qnh = 0 Then
            ' A zero need also clears the stored Whsaux, so a value left over from an earlier
            ' month is not reused.
            pPodatki("Qrhhsaux") = 0
            pPodatki("Whsaux") = 0
        Else
            ' Calling Whsaux also refreshes pPodatki("Whsaux"). A quarter of it counts as
            ' recoverable heat. Example: 8 gives 2.
            pPodatki("Qrhhsaux") = Whsaux(mesec) * 0.25
        End If


        Return pPodatki("Qrhhsaux")
    End Function


#End Region

End Class
