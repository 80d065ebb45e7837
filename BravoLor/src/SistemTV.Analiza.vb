''' <summary>
''' Monthly analysis of a hot-water system (months 1 to 12, as the generator, tank and
''' distribution methods take them). The need of the zones plus the distribution and tank losses,
''' less the recovered pump heat, is the load; a solar collector covers what it can, and the
''' generators the rest, a heat pump first leaving its backup share (pbutc) to the second
''' generator. Each value goes to a row of AnalizaSistema, whose labels GeneratorTV reads back
''' through LetnaVr (for example "Qw,f,G1" for the generator of priority 1).
''' </summary>
Partial Public Class SistemTV

    Private tAnaliza As DataTable
    ''' <summary>
    ''' Generators other than the solar collector, in priority order; at most two take part.
    ''' </summary>
    Private pObjG As ArrayList
    Private pObjSol As ArrayList
    Private pObjH As ArrayList
    Private pObjRS As ArrayList

    ''' <summary>
    ''' Label column Naziv (the key), Mes1 to Mes12 and the yearly Vsota.
    ''' </summary>
    Public ReadOnly Property AnalizaSistema() As DataTable
        Get
            Return tAnaliza
        End Get
    End Property

    ''' <summary>
    ''' Yearly value of a row of the analysis; 0 for a row it does not have or before any analysis.
    ''' </summary>
    Public Function LetnaVr(ByVal ime As String) As Double
        If tAnaliza Is Nothing Then Return 0
        Dim vrstica As DataRow = tAnaliza.Rows.Find(ime)
        If vrstica Is Nothing Then Return 0
        Return vrstica(13)
    End Function

    Public Sub AnalizirajSistem()
        Me.Projekt.SetTCNNothing()
        AnalizaSistemPriprava()
        PocistiVrednosti()
        For mesec As Integer = 1 To 12
            AnalizaZaMesec(mesec)
        Next
    End Sub

    ''' <summary>
    ''' Loads the generators, tanks and distribution systems, links each tank with the generators
    ''' its idGTV lists, numbers the tanks (zaporedna), computes the monthly need and builds the
    ''' rows of the analysis. A heating system calls it before asking AnalizaZaMesec for the heat
    ''' it recovers (Item("Qrwh")).
    ''' </summary>
    Public Sub AnalizaSistemPriprava()
        kljucZaSlike = "2" & CStr(pPodatki("TipVnosa"))
        pObjG = New ArrayList
        pObjSol = New ArrayList
        Dim generatorji As ArrayList = GT(True).ToObjectCollection()
        For Each g As GeneratorTV In generatorji
            If g("prioriteta") = "S" Then
                g.PridobiSoncnoSevanje()
                pObjSol.Add(g)
                kljucZaSlike &= "S"
            ElseIf pObjG.Count < 2 Then
                pObjG.Add(g)
                kljucZaSlike &= IIf(g.JeToplotnaCrpalka, "T", "G")
            End If
        Next

        pObjH = HT(True).ToObjectCollection()
        For i As Integer = 0 To pObjH.Count - 1
            Dim h As HranilnikToploteTV = pObjH(i)
            h.zaporedna = i + 1
            ' Qwsl and Qrwhs read the list, so it must exist even when no generator matches.
            Dim povezani As ArrayList = h.PovezaniGeneratorji
            If h("idGTV") <> "" Then
                For Each sid As String In CStr(h("idGTV")).Split(","c)
                    For Each g As GeneratorTV In generatorji
                        If g.Id = CInt(sid) Then
                            povezani.Add(g)
                            g.PovezaniHranilniki.Add(h)
                        End If
                    Next
                Next
            End If
        Next

        pObjRS = RS(True).ToObjectCollection()
        JeCirkulacija = False
        For Each r As RazvodniSistemTV In pObjRS
            If r("cirkulacija") Then JeCirkulacija = True
        Next

        Qw(True)
        Z(True)
        PripraviTabeloAnalizaSistema()
    End Sub

    ''' <summary>
    ''' Zeroes the results; the need computed by AnalizaSistemPriprava stays.
    ''' </summary>
    Public Sub PocistiVrednosti()
        If tAnaliza IsNot Nothing Then
            For Each vrstica As DataRow In tAnaliza.Rows
                For k As Integer = 1 To 13
                    vrstica(k) = 0
                Next
            Next
        End If
        pPodatki("Qrwh") = 0
    End Sub

    Private Function OznakaIzgub(ByVal g As GeneratorTV) As String
        ' District heat (source 5) reports its loss under the label GeneratorTV.ToplotneIzgube reads.
        If g("idVirEnergije") = 5 Then Return "Qh,DO,l"
        Return "Qw,g,l,G" & g("prioriteta")
    End Function

    Private Sub PripraviTabeloAnalizaSistema()
        If tAnaliza Is Nothing Then
            tAnaliza = New DataTable("AnalizaSistema")
            tAnaliza.PrimaryKey = {tAnaliza.Columns.Add("Naziv", GetType(String))}
            For i As Integer = 1 To 12
                tAnaliza.Columns.Add("Mes" & i, GetType(Double)).DefaultValue = 0
            Next
            tAnaliza.Columns.Add("Vsota", GetType(Double)).DefaultValue = 0
        Else
            tAnaliza.Rows.Clear()
        End If

        Dim tc As Boolean = False, eg As Boolean = False
        For Each g As GeneratorTV In pObjG
            If g.JeToplotnaCrpalka Then
                tc = True
            ElseIf g("idVirEnergije") = 4 Then
                eg = True
            End If
        Next

        Dodaj("Toplota", "Qw", "Qf,w", "Qove")
        For Each g As GeneratorTV In pObjG : Dodaj("Qw,f,G" & g("prioriteta")) : Next
        Dodaj("Qw,d,l")
        For Each h As HranilnikToploteTV In pObjH : Dodaj("Qw,s,l,H" & h.zaporedna) : Next
        For Each g As GeneratorTV In pObjG : Dodaj(OznakaIzgub(g)) : Next
        Dodaj("Qrww,d,aux")
        For Each g As GeneratorTV In pObjG : Dodaj("Qrww,s,aux,G" & g("prioriteta")) : Next
        For Each g As GeneratorTV In pObjG : Dodaj("Qrww,g,aux,G" & g("prioriteta")) : Next
        If pObjSol.Count > 0 Then Dodaj("Qout,w,sol", "Qd,sol,l, w", "Qd,rhh,sol, w", "Qsol,w")
        Dodaj("Qrwh", "Električna energija", "Wf,w")
        If tc Then Dodaj("Etč", "Wtč")
        If eg Then Dodaj("Eg")
        Dodaj("Ww,d,aux")
        For Each g As GeneratorTV In pObjG : Dodaj("Ww,s,aux,G" & g("prioriteta")) : Next
        For Each g As GeneratorTV In pObjG : Dodaj("Ww,g,aux,G" & g("prioriteta")) : Next
        If pObjSol.Count > 0 Then Dodaj("Wp,sol")
        Dodaj("Qp", "CO2")
    End Sub

    Private Sub Dodaj(ByVal ParamArray oznake() As String)
        For Each oznaka As String In oznake
            If Not tAnaliza.Rows.Contains(oznaka) Then
                Dim vrstica As DataRow = tAnaliza.NewRow()
                vrstica(0) = oznaka
                tAnaliza.Rows.Add(vrstica)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds a value to a row in the month's column.
    ''' </summary>
    Private Sub Vpisi(ByVal oznaka As String, ByVal mesec As Integer, ByVal vrednost As Double)
        Dim vrstica As DataRow = tAnaliza.Rows.Find(oznaka)
        vrstica(mesec) += vrednost
    End Sub

    ''' <summary>
    ''' Computes one month (1 to 12) into its column of the analysis, and the recoverable part of
    ''' the losses (distribution, generators and tanks in the heated space) into Item("Qrwh").
    ''' </summary>
    Public Sub AnalizaZaMesec(ByVal mesec As Integer)
        For Each vrstica As DataRow In tAnaliza.Rows
            vrstica(mesec) = 0
        Next
        Dim qw As Double = pQw(mesec - 1)

        ' Distribution: losses, pump energy, and a quarter of it returned to the water.
        Dim Qwdl As Double = 0, Wdaux As Double = 0
        For Each r As RazvodniSistemTV In pObjRS
            Qwdl += r.Qwdl(mesec, qw)
            Wdaux += r.Wdaux(mesec)
        Next
        Dim Qrwwdaux As Double = 0.25 * Wdaux

        Dim Qwsl As Double = 0
        For Each h As HranilnikToploteTV In pObjH
            Dim izgube As Double = h.Qwsl(mesec)
            Qwsl += izgube
            Vpisi("Qw,s,l,H" & h.zaporedna, mesec, izgube)
        Next

        ' Load on the heat sources: for example 300 need + 20 distribution + 40 tank - 2 pump heat
        ' gives 358.
        Dim breme As Double = Math.Max(0, qw + Qwdl + Qwsl - Qrwwdaux)

        ' Solar: output, its distribution loss and recovered pump heat; the net part covers load.
        Dim Qsol As Double = 0, Wpsol As Double = 0
        For Each g As GeneratorTV In pObjSol
            g("Qoutwsol") = If(breme > 0, g.Qoutwsol(mesec, breme), 0)
            g("Qdsoll") = g.Qdsoll(g("Qoutwsol"))
            g("Qdrhhsol") = g.Qdrhhsol(mesec)
            g("Qhf") = Math.Max(0, g("Qoutwsol") - g("Qdsoll") + g("Qdrhhsol"))
            Qsol += g("Qhf")
            Wpsol += g("Wpsol")
            Vpisi("Qout,w,sol", mesec, g("Qoutwsol"))
            Vpisi("Qd,sol,l, w", mesec, g("Qdsoll"))
            Vpisi("Qd,rhh,sol, w", mesec, g("Qdrhhsol"))
            Vpisi("Qsol,w", mesec, g("Qhf"))
        Next
        Dim ostanek As Double = Math.Max(0, breme - Qsol)

        ' Shares of the generators. Under automatic operation a heat pump leaves its backup share to
        ' the second generator and any other first generator covers everything; otherwise each
        ' takes its monthly percentage (del01 to del12).
        Dim bremena(pObjG.Count - 1) As Double
        For i As Integer = 0 To pObjG.Count - 1
            Dim g As GeneratorTV = pObjG(i)
            If Not g("avtomaticnoDelovanje") Then
                bremena(i) = ostanek * g(String.Format("del{0:00}", mesec)) / 100
            ElseIf i = 0 Then
                bremena(0) = ostanek
                If pObjG.Count > 1 AndAlso g.JeToplotnaCrpalka AndAlso ostanek > 0 Then
                    bremena(0) = ostanek - Math.Min(ostanek, Math.Max(0, g.pbutc(mesec, ostanek)))
                End If
            Else
                bremena(i) = ostanek - bremena(0)
            End If
        Next

        Dim Qf As Double = Qsol, Qove As Double = Qsol, Qp As Double = 0, co2 As Double = 0
        Dim Etc As Double = 0, Wtc As Double = 0, Eg As Double = 0, Wpomozna As Double = Wdaux + Wpsol
        Dim Qrwhg As Double = 0
        For i As Integer = 0 To pObjG.Count - 1
            Dim g As GeneratorTV = pObjG(i)
            Dim L As Double = bremena(i)
            Dim p As String = g("prioriteta")
            Dim Qwgl As Double = 0, Qrwwgaux As Double = 0, Qrwws As Double = 0, Wsaux As Double = 0, Wgaux As Double = 0
            If g.JeToplotnaCrpalka Then
                ' The heat pump delivers its load with the drive energy Etc and pump energy Wtc.
                g("Etc") = 0
                g("Wtc") = 0
                If L > 0 Then
                    g.Etc(mesec, L)
                    g.Wtc(mesec, L)
                End If
                Etc += g("Etc")
                Wtc += g("Wtc")
                g("Qhf") = L
            Else
                ' A boiler or heater burns its load plus its loss, less the auxiliary heat that
                ' reaches the water (60 % of Wgaux and 25 % of Wsaux).
                Qwgl = g.Qwgl(mesec, L)
                Qrwwgaux = g.Qrwwgaux(mesec, L)
                Wgaux = g("Wgaux")
                Wsaux = g.Wwsaux(mesec, L)
                Qrwws = 0.25 * Wsaux
                g("Qhf") = Math.Max(0, L + Qwgl - Qrwwgaux - Qrwws)
                g("Eeg") = IIf(g("idVirEnergije") = 4, g("Qhf"), 0)
                Eg += g("Eeg")
            End If
            g("Wsaux") = Wsaux
            g("Wgaux") = Wgaux
            Qrwhg += g.Qrwhg(mesec, L)
            Qf += g("Qhf")
            Qove += g.OVE()
            Qp += g.PrimarnaEnergija()
            co2 += g.Co2()
            Wpomozna += Wsaux + Wgaux
            Vpisi("Qw,f,G" & p, mesec, g("Qhf"))
            Vpisi(OznakaIzgub(g), mesec, Qwgl)
            Vpisi("Qrww,s,aux,G" & p, mesec, Qrwws)
            Vpisi("Qrww,g,aux,G" & p, mesec, Qrwwgaux)
            Vpisi("Ww,s,aux,G" & p, mesec, Wsaux)
            Vpisi("Ww,g,aux,G" & p, mesec, Wgaux)
        Next
        ' Auxiliary electricity (pumps, controls, heat-pump pumps) weighs 2.5 in primary energy and
        ' 0.53 kg/kWh in CO2; the drive energy of the generators is in their own figures.
        Wpomozna += Wtc
        Qp += Wpomozna * 2.5
        co2 += Wpomozna * 0.53

        ' Losses recoverable for space heating: distribution, generators and tanks in heated space.
        Dim Qrwhd As Double = 0, Qrwhs As Double = 0
        For Each r As RazvodniSistemTV In pObjRS
            Qrwhd += r.Qrwhd(mesec)
        Next
        For Each h As HranilnikToploteTV In pObjH
            Qrwhs += h.Qrwhs(mesec)
        Next
        pPodatki("Qrwh") = Qrwhd + Qrwhg + Qrwhs

        Vpisi("Qw", mesec, qw)
        Vpisi("Qf,w", mesec, Qf)
        Vpisi("Qove", mesec, Qove)
        Vpisi("Qw,d,l", mesec, Qwdl)
        Vpisi("Qrww,d,aux", mesec, Qrwwdaux)
        Vpisi("Qrwh", mesec, pPodatki("Qrwh"))
        Vpisi("Wf,w", mesec, Etc + Eg + Wpomozna)
        If Etc > 0 OrElse Wtc > 0 Then
            Vpisi("Etč", mesec, Etc)
            Vpisi("Wtč", mesec, Wtc)
        End If
        If Eg > 0 Then Vpisi("Eg", mesec, Eg)
        Vpisi("Ww,d,aux", mesec, Wdaux)
        If pObjSol.Count > 0 Then Vpisi("Wp,sol", mesec, Wpsol)
        Vpisi("Qp", mesec, Qp)
        Vpisi("CO2", mesec, co2)

        For Each vrstica As DataRow In tAnaliza.Rows
            Dim vsota As Double = 0
            For k As Integer = 1 To 12
                vsota += vrstica(k)
            Next
            vrstica(13) = vsota
        Next
    End Sub

End Class
