' Represents one heating system. It deletes the system's child rows by system id, loads its
' component collections on demand, and writes the system row with positional OleDb parameters. It
' also adds up design power and monthly heat demand over the zones listed in the comma-separated
' "idCona" value, then fills a monthly analysis table. AnalizirajSistem clears the shared monthly
' arrays and totals before Qn adds into them, then runs either a heating-only path or a heating
' plus hot-water path. Both paths end by writing pQnh, and in the combined case pQw, into table
' rows 1 and 2.
Imports BravoLor.skupni

Partial Public Class SistemOgrevanja
#Region "Variables"

    ''' <summary>
    ''' Database id of this system, bound to every delete and update; the value -1 makes both power
    ''' lookups return 0 without querying.
    ''' </summary>
    Private pId As Integer
    ''' <summary>
    ''' Column values keyed by column name; "idCona" holds comma-separated zone ids, and "toplaVoda"
    ''' chooses the analysis path.
    ''' </summary>
    Private pPodatki As Hashtable
    Private pProjekt As Projekt
    Private pgt As GeneratorjiToplote
    Private prs As RazvodniSistemi
    ''' <summary>
    ''' Separate caches are kept so that RS, RStv and RSVse each reload only their own set of
    ''' distribution systems.
    ''' </summary>
    Private prsTv As RazvodniSistemi
    Private prsVse As RazvodniSistemi
    Private pht As HranilnikiToplote
    Private pogr As Ogrevala
    Private pQn As Double
    ''' <summary>
    ''' Monthly heating demand, indexes 0 to 11, summed over zones by Qn when called with bQnh True
    ''' and zeroed by PocistiVrednosti.
    ''' </summary>
    Private pQnh() As Double
    ''' <summary>
    ''' Monthly hot-water demand, indexes 0 to 11; in the combined analysis each month is replaced
    ''' by what the analysis wrote into table row 2.
    ''' </summary>
    Private pQw() As Double
    ''' <summary>
    ''' Lowest zone temperatures; PocistiVrednosti sets them to Double.MaxValue so that the first
    ''' Math.Min in Qn takes the first zone's value.
    ''' </summary>
    Private pMinTemp As Double
    Private pMinTempP As Double
    ''' <summary>
    ''' Once any zone reports Prekinitve as True this stays True, because Qn only assigns it while
    ''' it is still False.
    ''' </summary>
    Private pOgrevanoPrekinitve As Boolean
    Private pMocVsehGT As Double
    Private pMocZadnjegaGT As Double
    Private tAnaliza As DataTable

    ''' <summary>
    ''' When set, generator power is summed from these objects instead of from the database.
    ''' </summary>
    Private pObjG As ArrayList
    Private pObjSistemiTV As ArrayList

    ''' <summary>
    ''' Running sums for the current analysis pass, as opposed to the yearly fields below, which
    ''' receive each pass's totals.
    ''' </summary>
    Private sumQnh As Double
    Private sumQnhIteracija As Double
    Private primarnaEnergija As Double
    Private sumco2 As Double
    Private sumOVE As Double

    Private meseciZaIzracun() As Boolean
    Private meseciZaIzracunW() As Boolean

    ''' <summary>
    ''' Per-zone results keyed by zone id; SortedList.Add throws on a repeated key, so
    ''' PocistiVrednosti clears it before every analysis.
    ''' </summary>
    Public coneCollection As SortedList
    Public LetnaVrednostQNHOriginal As Double
    Public primarnaEnergijaLeto As Double
    Public sumco2Leto As Double
    Public sumOVELeto As Double
    ''' <summary>
    ''' Summed over zones by Qn and reset only in PocistiVrednosti, so each recompute without a
    ''' reset adds the zones again.
    ''' </summary>
    Public LBN As Double

#End Region

#Region "Brisi"

    ''' <summary>
    ''' Removes all zone links of this system. OleDb binds "?" placeholders by position, so the
    ''' single parameter fills idSistem, and any failure is rethrown with a tag naming the step.
    ''' </summary>
    Private Overloads Sub BrisiSistemCona()
        Dim sql As String = "Delete FROM SistemCona WHERE idSistem = ?"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdSistem As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        pIdSistem.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši cone sistem ogrevanja>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every heat generator row of this system, following the same pattern as
    ''' BrisiSistemCona.
    ''' </summary>
    Private Overloads Sub BrisiGeneratorje()
        Dim sql As String = "Delete FROM GeneratorToplote WHERE idSistem = ?"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdSistem As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        pIdSistem.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši generatorje ogrevanja>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every heat storage row of this system.
    ''' </summary>
    Private Overloads Sub BrisiHranilnike()
        Dim sql As String = "Delete FROM HranilnikToplote WHERE idSistem = ?"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdSistem As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        pIdSistem.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši hranilnike toplote>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every distribution system row of this system, both heating and hot water, because
    ''' the filter is only idSistem.
    ''' </summary>
    Private Overloads Sub BrisiRS()
        Dim sql As String = "Delete FROM RazvodniSistem WHERE idSistem = ?"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdSistem As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        pIdSistem.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši RS ogrevanje>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every heat emitter row of this system.
    ''' </summary>
    Private Overloads Sub BrisiOgrevala()
        Dim sql As String = "Delete FROM Ogrevalo WHERE idSistem = ?"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdSistem As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        pIdSistem.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši Ogrevalo>" & vbLf & ex.Message)
        End Try
    End Sub

#End Region

#Region "Pridobi komponente sistema"

    ''' <summary>
    ''' Creates and loads the generators on the first call. Later calls reload unless reload is
    ''' False, and every call copies the generator count into "StGenB".
    ''' </summary>
    Public Overloads Function GT(Optional ByVal reload As Boolean = True) As GeneratorjiToplote
        If pgt Is Nothing Then
            pgt = New GeneratorjiToplote(Me)
            pgt.Pridobi()
        ElseIf reload Then
            pgt.Pridobi()
        End If
        pPodatki("StGenB") = pgt.stGen
        Return pgt
    End Function

    ''' <summary>
    ''' Same lazy pattern as GT, but the set is loaded with PridobiZaOgrevanje.
    ''' </summary>
    Public Overloads Function RS(Optional ByVal reload As Boolean = True) As RazvodniSistemi
        If prs Is Nothing Then
            prs = New RazvodniSistemi(Me)
            prs.PridobiZaOgrevanje()
        ElseIf reload Then
            prs.PridobiZaOgrevanje()
        End If
        Return prs
    End Function
    ''' <summary>
    ''' Same lazy pattern, loading distribution systems with PridobiZaTV.
    ''' </summary>
    Public Overloads Function RStv(Optional ByVal reload As Boolean = True) As RazvodniSistemi
        If prsTv Is Nothing Then
            prsTv = New RazvodniSistemi(Me)
            prsTv.PridobiZaTV()
        ElseIf reload Then
            prsTv.PridobiZaTV()
        End If
        Return prsTv
    End Function
    ''' <summary>
    ''' Same lazy pattern, loading all distribution systems with Pridobi.
    ''' </summary>
    Public Overloads Function RSVse(Optional ByVal reload As Boolean = True) As RazvodniSistemi
        If prsVse Is Nothing Then
            prsVse = New RazvodniSistemi(Me)
            prsVse.Pridobi()
        ElseIf reload Then
            prsVse.Pridobi()
        End If
        Return prsVse
    End Function

    ''' <summary>
    ''' Same lazy pattern for the emitters.
    ''' </summary>
    Public Overloads Function Ogrevala(Optional ByVal reload As Boolean = True) As Ogrevala
        If pogr Is Nothing Then
            pogr = New Ogrevala(Me)
            pogr.Pridobi()
        ElseIf reload Then
            pogr.Pridobi()
        End If
        Return pogr
    End Function

    ''' <summary>
    ''' Same lazy pattern for the heat storage units.
    ''' </summary>
    Public Overloads Function HT(Optional ByVal reload As Boolean = True) As HranilnikiToplote
        If pht Is Nothing Then
            pht = New HranilnikiToplote(Me)
            pht.Pridobi()
        ElseIf reload Then
            pht.Pridobi()
        End If
        Return pht
    End Function


    ''' <summary>
    ''' Returns the summed MocOgrevanja of all zones divided by 1000, cached in pQn. It recomputes
    ''' when pQn is 0 or reload is True. For example, "3,7" with zone powers 12000 and 8000 gives
    ''' 20. With bQnh True it also adds monthly demand into pQnh and fills coneCollection.
    ''' </summary>
    Public Overloads Function Qn(Optional ByVal reload As Boolean = False, Optional ByVal bQnh As Boolean = False) As Double
        ' A system with no zones has no demand, so it returns 0 before any zone is loaded.
        If pPodatki("idCona") = "" Then Return 0
        If pQn = 0 OrElse reload Then
            ' Each entry must convert with CInt; a trailing comma such as "3,7," leaves an empty
            ' entry, and CInt of an empty string throws.
            Dim conaArray() As String = Split(pPodatki("idCona"), ",")
            Dim qnCelotno As Double = 0
            For i As Integer = 0 To conaArray.Count - 1
                Dim trenutnaCona As New BravoLor.Cona(skupni.izbraniProjekt, CInt(conaArray(i)))
                LBN += trenutnaCona.LBN
                ' Keeps the lowest indoor temperatures over all zones, which depends on
                ' PocistiVrednosti having set the starting value to Double.MaxValue.
                pMinTemp = Math.Min(pMinTemp, trenutnaCona("NotranjaTemp"))
                pMinTempP = Math.Min(pMinTempP, trenutnaCona("NotranjaTempP"))
                If pOgrevanoPrekinitve = False Then pOgrevanoPrekinitve = trenutnaCona("Prekinitve")
                'Ogrevanje zimski del
                Dim nalogaOZ As New AnalizaCona(skupni.izbraniProjekt, trenutnaCona, skupni.eSezonaTip.Zima, skupni.eServisTemperatura.Ogrevanje, skupni.PravilnikEnum.Pravilnik2010)
                nalogaOZ.Pridobi()
                'Ogrevanje poletni del
                Dim nalogaOL As New AnalizaCona(skupni.izbraniProjekt, trenutnaCona, skupni.eSezonaTip.Poletje, skupni.eServisTemperatura.Ogrevanje, skupni.PravilnikEnum.Pravilnik2010)
                nalogaOL.IndeksiPrenosaZaHlajenje = nalogaOZ.IndeksiPrenosaZaHlajenje
                nalogaOL.Pridobi()
                Dim pomQn As Double
                ' Swaps the monthly values between the two analyses. If winter month 0 is 500 and
                ' summer month 0 is 20, winter then holds 20 and summer holds 500.
                For imes As Integer = 0 To 11
                    pomQn = nalogaOZ.Qn(imes)
                    nalogaOZ.PopraviQn(imes, nalogaOL.Qn(imes))
                    nalogaOL.PopraviQn(imes, pomQn)
                Next
                ' Totals are recomputed after the swap, so they are built from the swapped monthly
                ' values.
                nalogaOZ.sestejQn()
                nalogaOL.sestejQn()
                ' Monthly demand and per-zone records are collected only on request. A zone id
                ' repeated in "idCona" would make coneCollection.Add throw.
                If bQnh Then
                    'New
                    For imes As Short = 0 To 11
                        pQnh(imes) += nalogaOZ.Qn(imes)
                    Next
                    Dim genData As New genericData(trenutnaCona.Id)
                    genData("QNH") = nalogaOZ.RabaEnergije
                    genData("QW") = 0
                    coneCollection.Add(genData.Id, genData)
                End If
                ' Design power is added for every zone whatever bQnh is.
                qnCelotno += nalogaOZ.MocOgrevanja
            Next
            pQn = qnCelotno / 1000
        End If
        Return pQn
    End Function

    ''' <summary>
    ''' Fills pPodatki, which must already exist, with defaults: one generator, no storage, no hot
    ''' water, TempTV 55 and TempHV 10. It also replaces coneCollection with an empty list.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idProjekt") = -1
        pPodatki("idCona") = ""
        pPodatki("Naziv") = ""
        pPodatki("NazivCone") = ""
        pPodatki("StGen") = 1
        pPodatki("StHra") = 0
        pPodatki("Vezava") = 1
        pPodatki("Prioriteta") = 0
        pPodatki("idVrsta") = 0
        pPodatki("Vrsta") = ""
        pPodatki("Temp") = 0
        pPodatki("toplaVoda") = False
        pPodatki("TipVnosa") = 0
        pPodatki("privzeteVrednosti") = False
        pPodatki("TempTV") = 55
        pPodatki("TempHV") = 10
        pPodatki("FilterV1") = ""
        pPodatki("FilterV2") = ""
        pPodatki("FilterG1") = ""
        pPodatki("FilterG2") = ""
        pPodatki("StGenB") = 0
        pPodatki("delovanjeGT1") = False
        coneCollection = New SortedList
    End Sub

    ''' <summary>
    ''' Inserts the system row. The 13 parameters are added in the same order as the placeholders
    ''' because OleDb ignores their names. It returns True or throws and does not set pId.
    ''' </summary>
    Private Overloads Function VstaviSistem() As Boolean
        Dim sql As String = "INSERT INTO SistemOgrevanje (idProjekt, idCona, Naziv, stGen, stHra, Vezava, idVrsta, Prioriteta,toplaVoda,TipVnosa,privzeteVrednosti,TempTV, TempHV) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdProjekt As OleDb.OleDbParameter = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        pIdProjekt.Value = pProjekt.Id
        Dim pIdCona As OleDb.OleDbParameter = ukaz.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        pIdCona.Value = pPodatki("idCona")
        Dim pNaziv As OleDb.OleDbParameter = ukaz.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        pNaziv.Value = pPodatki("Naziv")
        Dim pStGen As OleDb.OleDbParameter = ukaz.Parameters.Add("StGen", OleDb.OleDbType.Integer)
        pStGen.Value = pPodatki("StGen")
        Dim pStHra As OleDb.OleDbParameter = ukaz.Parameters.Add("StHra", OleDb.OleDbType.Integer)
        pStHra.Value = pPodatki("StHra")
        Dim pVezava As OleDb.OleDbParameter = ukaz.Parameters.Add("Vezava", OleDb.OleDbType.TinyInt)
        pVezava.Value = pPodatki("Vezava")
        Dim pIdVrsta As OleDb.OleDbParameter = ukaz.Parameters.Add("idVrsta", OleDb.OleDbType.TinyInt)
        pIdVrsta.Value = pPodatki("idVrsta")
        Dim pPrioriteta As OleDb.OleDbParameter = ukaz.Parameters.Add("Prioriteta", OleDb.OleDbType.TinyInt)
        pPrioriteta.Value = pPodatki("Prioriteta")
        Dim ptoplaVoda As OleDb.OleDbParameter = ukaz.Parameters.Add("toplaVoda", OleDb.OleDbType.Boolean)
        ptoplaVoda.Value = pPodatki("toplaVoda")
        Dim pTipVnosa As OleDb.OleDbParameter = ukaz.Parameters.Add("TipVnosa", OleDb.OleDbType.Integer)
        pTipVnosa.Value = pPodatki("TipVnosa")
        Dim pPrivzeteVrednosti As OleDb.OleDbParameter = ukaz.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        pPrivzeteVrednosti.Value = pPodatki("privzeteVrednosti")

        Dim pTempTV As OleDb.OleDbParameter = ukaz.Parameters.Add("TempTV", OleDb.OleDbType.Double)
        pTempTV.Value = pPodatki("TempTV")
        Dim pTempHV As OleDb.OleDbParameter = ukaz.Parameters.Add("TempHV", OleDb.OleDbType.Double)
        pTempHV.Value = pPodatki("TempHV")
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi sistem ogrevanja>" & vbLf & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Updates the system row with the same parameter order as VstaviSistem, plus idSistem last to
    ''' match the WHERE placeholder.
    ''' </summary>
    Private Overloads Sub AzurirajSistem()
        Dim sql As String = "UPDATE SistemOgrevanje SET idProjekt = ?, idCona = ?, Naziv= ?, StGen= ?, StHra=?, Vezava = ?, idVrsta = ?, Prioriteta = ?, toplaVoda = ?, TipVnosa = ?, privzeteVrednosti = ?, TempTV = ?, TempHV = ?  WHERE idSistem = ?"
        Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
        Dim pIdProjekt As OleDb.OleDbParameter = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        pIdProjekt.Value = pProjekt.Id
        Dim pIdCona As OleDb.OleDbParameter = ukaz.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        pIdCona.Value = pPodatki("idCona")
        Dim pNaziv As OleDb.OleDbParameter = ukaz.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        pNaziv.Value = pPodatki("Naziv")
        Dim pStGen As OleDb.OleDbParameter = ukaz.Parameters.Add("StGen", OleDb.OleDbType.Integer)
        pStGen.Value = pPodatki("StGen")
        Dim pStHra As OleDb.OleDbParameter = ukaz.Parameters.Add("StHra", OleDb.OleDbType.Integer)
        pStHra.Value = pPodatki("StHra")
        Dim pVezava As OleDb.OleDbParameter = ukaz.Parameters.Add("Vezava", OleDb.OleDbType.TinyInt)
        pVezava.Value = pPodatki("Vezava")
        Dim pIdVrsta As OleDb.OleDbParameter = ukaz.Parameters.Add("idVrsta", OleDb.OleDbType.TinyInt)
        pIdVrsta.Value = pPodatki("idVrsta")
        Dim pPrioriteta As OleDb.OleDbParameter = ukaz.Parameters.Add("Prioriteta", OleDb.OleDbType.TinyInt)
        pPrioriteta.Value = pPodatki("Prioriteta")
        Dim ptoplaVoda As OleDb.OleDbParameter = ukaz.Parameters.Add("toplaVoda", OleDb.OleDbType.Boolean)
        ptoplaVoda.Value = pPodatki("toplaVoda")
        Dim pTipVnosa As OleDb.OleDbParameter = ukaz.Parameters.Add("TipVnosa", OleDb.OleDbType.Integer)
        pTipVnosa.Value = pPodatki("TipVnosa")
        Dim pPrivzeteVrednosti As OleDb.OleDbParameter = ukaz.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        pPrivzeteVrednosti.Value = pPodatki("privzeteVrednosti")

        Dim pTempTV As OleDb.OleDbParameter = ukaz.Parameters.Add("TempTV", OleDb.OleDbType.Double)
        pTempTV.Value = pPodatki("TempTV")
        Dim pTempHV As OleDb.OleDbParameter = ukaz.Parameters.Add("TempHV", OleDb.OleDbType.Double)
        pTempHV.Value = pPodatki("TempHV")
        Dim pIdSistem As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        pIdSistem.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj sistem ogrevanja>" & vbLf & ex.Message)
        End Try
    End Sub

#End Region

#Region "Lastnosti"

    ''' <summary>
    ''' When generator objects are loaded, sums mocGT over all of them with no filter. Otherwise the
    ''' database sums only rows whose idNacinOgrevanja differs from 2.
    ''' </summary>
    Public Function MocGeneratorjev() As Double
        Dim moc As Double = 0
        If pObjG IsNot Nothing Then
            For Each generator As GeneratorToplote In pObjG
                moc += generator("mocGT")
            Next
        Else
            Dim rMoc As Object
            Dim sql As String = "SELECT sum(mocGT) from GeneratorToplote WHERE idNacinOgrevanja <> 2 and idSistem=?"
            Dim dbReader As OleDb.OleDbDataReader = Nothing
            If pId = -1 Then Return 0

            Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
            Dim parIds As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
            parIds.Value = pId

            Try
                rMoc = ukaz.ExecuteScalar
                ' SUM over no rows returns NULL, which is reported as 0.
                If IsDBNull(rMoc) Then
                    Return 0
                Else
                    Return CDbl(rMoc)
                End If
            Catch ex As Exception
                Throw New Exception("<Moč generatorjev>" & vbLf & ex.Message)
            End Try
        End If
        Return moc
    End Function

    ''' <summary>
    ''' Returns mocGT of the last loaded generator object. With no objects, or an empty list, it
    ''' queries the row with the highest Prioriteta, skipping 'S' and idNacinOgrevanja 2.
    ''' </summary>
    Public Function MocZadnjegaGeneratorja() As Double
        Dim moc As Double = 0
        If pObjG IsNot Nothing AndAlso pObjG.Count > 0 Then
            moc = CType(pObjG(pObjG.Count - 1), GeneratorToplote)("mocGT")
        Else
            Dim rMoc As Object
            Dim sql As String = "SELECT TOP 1 mocGT from GeneratorToplote WHERE idNacinOgrevanja <> 2 and prioriteta <> 'S' and idSistem=? order by Prioriteta desc"
            Dim dbReader As OleDb.OleDbDataReader = Nothing
            If pId = -1 Then Return 0

            Dim ukaz As New OleDb.OleDbCommand(sql, skupni.con)
            Dim parIds As OleDb.OleDbParameter = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
            parIds.Value = pId

            Try
                ' With no matching row ExecuteScalar returns Nothing rather than DBNull, and
                ' CDbl(Nothing) gives 0, so both empty cases return 0.
                rMoc = ukaz.ExecuteScalar
                If IsDBNull(rMoc) Then
                    Return 0
                Else
                    Return CDbl(rMoc)
                End If
            Catch ex As Exception
                Throw New Exception("<Moč zadnjega generatorja>" & vbLf & ex.Message)
            End Try
        End If
        Return moc
    End Function
#End Region

#Region "Analizirai"

    ''' <summary>
    ''' The order matters: objects and the table are prepared, then PocistiVrednosti clears the
    ''' arrays and totals that Qn adds into, and only then does the chosen analysis run.
    ''' </summary>
    Public Sub AnalizirajSistem()
        Me.Projekt.SetTCNNothing()
        Call PripraviObjekteZaAnalizo()
        Call PripraviTabeloAnalizaSistema()
        PocistiVrednosti()
        If pPodatki("toplaVoda") = False Then
            AnalizirajSistemSamoOgrevanje()
        Else
            AnalizirajSistemKombinacija()
        End If
    End Sub


    ''' <summary>
    ''' Heating-only analysis: Qn(True, True) fills pQnh, and each month is analysed unless its
    ''' demand is at most 1. Columns 1 to 12 of tAnaliza are months and column 13 is the yearly
    ''' total.
    ''' </summary>
    Private Sub AnalizirajSistemSamoOgrevanje()
        Qn(True, True)
        LetnaVrednostQNHOriginal = LetnaVrednostQnh

        Call PridobiSistemeTV()

        pMocVsehGT = MocGeneratorjev()
        pMocZadnjegaGT = MocZadnjegaGeneratorja()
        sumQnh = 0
        sumQnhIteracija = 0
        Dim perioda As Double = 0
        Dim imes As Integer
        Dim celaVsota As Double
        ' perioda starts at 0 and becomes 1 after the first pass, so the loop runs exactly once.
        Do
            ' The yearly column is zeroed before each pass so that the month additions below do
            ' not add onto an earlier total.
            For j As Integer = 0 To tAnaliza.Rows.Count - 1
                tAnaliza(j)(13) = 0
            Next
            PocistiVrednostiZanka()
            For i As Short = 0 To 11
                X200(i, True)
                ' A month with demand of at most 1 is zeroed in every row and skipped; for example
                ' 0.8 becomes 0 and adds nothing to column 13.
                If pQnh(i) <= 1 Then
                    'Ne izracunavaj ta mesec
                    For j As Short = 0 To tAnaliza.Rows.Count - 1
                        tAnaliza(j)(i + 1) = 0
                        tAnaliza(j)(13) += tAnaliza(j)(i + 1)
                    Next
                Else
                    sumQnh += pQnh(i)
                    AnalizaZaMesecOgrevanje(i, pQnh(i))
                    For j As Short = 0 To tAnaliza.Rows.Count - 1
                        tAnaliza(j)(13) += tAnaliza(j)(i + 1)
                    Next
                    sumQnhIteracija += pQnh(i)
                End If
            Next
            perioda += 1
            ' Adds this pass's primary energy, CO2 and renewable totals to the yearly fields.
            primarnaEnergijaLeto += primarnaEnergija
            sumco2Leto += sumco2
            sumOVELeto += sumOVE
        Loop While (perioda <> 1)

        imes = 1
        celaVsota = 0
        ' Row 1 is overwritten with the demand itself. Values below 1 become 0, but a value of
        ' exactly 1, which was skipped above, is kept as 1.
        For i As Integer = 0 To 11
            If pQnh(i) < 1 Then pQnh(i) = 0
            tAnaliza(imes)(i + 1) = pQnh(i)
            celaVsota += pQnh(i)
        Next
        tAnaliza(1)(13) = celaVsota
    End Sub

    ''' <summary>
    ''' Combined analysis: every month is analysed with both heating and hot-water demand. Heating
    ''' demand of at most 1 is passed as 0, and hot-water demand is read back from table row 2 after
    ''' each month.
    ''' </summary>
    Private Sub AnalizirajSistemKombinacija()
        Qn(True, True)
        LetnaVrednostQNHOriginal = LetnaVrednostQnh
        Qw(True)

        Call PridobiSistemeTV()

        pMocVsehGT = MocGeneratorjev()
        pMocZadnjegaGT = MocZadnjegaGeneratorja()
        sumQnh = 0
        sumQnhIteracija = 0
        Dim perioda As Double = 0
        Dim imes, i As Integer
        Dim celaVsota, celaVsotaW As Double
        Do
            For j As Integer = 0 To tAnaliza.Rows.Count - 1
                tAnaliza(j)(13) = 0
            Next
            PocistiVrednostiZanka()
            For i = 0 To 11
                X200(i, True)
                ' IIf evaluates both branches and returns Object, so the heating value reaches
                ' AnalizaZaMesecKombinacija as an Object.
                AnalizaZaMesecKombinacija(i, IIf(pQnh(i) <= 1, 0, pQnh(i)), pQw(i))
                For j As Short = 0 To tAnaliza.Rows.Count - 1
                    tAnaliza(j)(13) += tAnaliza(j)(i + 1)
                Next
                ' Replaces the hot-water demand for this month with the value the analysis wrote
                ' into row 2, and that value ends up in the final rows.
                pQw(i) = CDbl(tAnaliza(2)(i + 1))
            Next
            perioda += 1
            primarnaEnergijaLeto += primarnaEnergija
            sumco2Leto += sumco2
            sumOVELeto += sumOVE
        Loop While (perioda <> 1)

        imes = 1
        celaVsota = 0
        celaVsotaW = 0
        ' Rows 1 and 2 receive the final monthly heating and hot-water demand; heating values
        ' below 1 become 0, and column 13 gets both yearly sums.
        For i = 0 To 11
            If pQnh(i) < 1 Then pQnh(i) = 0
            tAnaliza(imes)(i + 1) = pQnh(i)
            tAnaliza(imes + 1)(i + 1) = pQw(i)
            celaVsota += pQnh(i)
            celaVsotaW += pQw(i)
        Next
        tAnaliza(1)(13) = celaVsota
        tAnaliza(2)(13) = celaVsotaW
    End Sub

    ''' <summary>
    ''' Reloads all hot-water systems of the project into pObjSistemiTV, replacing the previous
    ''' list, and prepares and clears each one for analysis.
    ''' </summary>
    Public Sub PridobiSistemeTV()
        Dim soTV As New SistemiTV(Me.Projekt)
        soTV.Pridobi()
        pObjSistemiTV = soTV.ToObjectCollection()
        For Each sistem As SistemTV In pObjSistemiTV
            sistem.AnalizaSistemPriprava()
            sistem.PocistiVrednosti()
        Next

    End Sub
#End Region

#Region "Analiza prikaz"

    ''' <summary>
    ''' Returns the table instance itself, so changes made by a caller also change this system's
    ''' results.
    ''' </summary>
    Public ReadOnly Property AnalizaSistema As DataTable
        Get
            Return tAnaliza
        End Get
    End Property

    ''' <summary>
    ''' Resets state before an analysis. Zeroing pQn forces Qn to recompute, the minimum
    ''' temperatures restart at Double.MaxValue, and coneCollection is emptied so zone ids can be
    ''' added again without duplicate-key errors.
    ''' </summary>
    Private Sub PocistiVrednosti()
        For i As Short = 0 To 11
            pQnh(i) = 0
            pQw(i) = 0
            meseciZaIzracun(i) = True
            meseciZaIzracunW(i) = True
        Next
        pMinTemp = Double.MaxValue
        pMinTempP = Double.MaxValue
        pQn = 0
        pMocZadnjegaGT = 0
        pMocVsehGT = 0
        PocistiVrednostiZanka()
        LBN = 0
        If coneCollection Is Nothing Then
            coneCollection = New SortedList
        Else
            coneCollection.Clear()
        End If
    End Sub

#End Region

End Class
