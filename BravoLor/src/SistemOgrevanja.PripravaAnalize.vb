' Exports and imports a heating system with its zone links and child components (generators,
' storage, distribution systems, emitters) through a shared DataSet, builds the object lists used
' by the monthly analysis, and sums monthly values over them. PripraviObjekteZaAnalizo must run
' before the monthly functions, because they iterate pObjRS, pObjRSTV, pObjOg, pObjH and pObjG,
' which only that preparation fills. Each monthly function stores its total in pPodatki under its
' own name before returning it. tSistemCone holds the zone links in memory with a status per row.
' UskladiTabeloCone and TabelaConeToDB reconcile that table with the database, passing removed
' zones through brisaneCone.
Imports System.Data.OleDb

Partial Public Class SistemOgrevanja
    ''' <summary>
    ''' Ids of zones that were already stored (status 1) and have been removed from tSistemCone;
    ''' TabelaConeToDB deletes them in the database and then empties the list.
    ''' </summary>
    Private brisaneCone As ArrayList
    ''' <summary>
    ''' One row per linked zone, keyed by idCona. Status 0 means a new row to insert, 1 a stored
    ''' row, and 2 a row to update, as read by TabelaConeToDB.
    ''' </summary>
    Private tSistemCone As DataTable
    ''' <summary>
    ''' Cached minimum of the zones' Z; 0 is treated as not yet computed.
    ''' </summary>
    Private tmpZ As Double
    ''' <summary>
    ''' Largest FaktorNZaRazvod seen across emitters; only Qheml raises it.
    ''' </summary>
    Private tmpFaktorNRazvod As Double

    ''' <summary>
    ''' Heating distribution systems, filled by both preparation routines.
    ''' </summary>
    Private pObjRS As ArrayList
    ''' <summary>
    ''' Hot-water distribution systems, filled only by the combined (heating plus hot water)
    ''' preparation.
    ''' </summary>
    Private pObjRSTV As ArrayList
    ''' <summary>
    ''' Heat emitters used by Qheml, Qrhhem and Whem.
    ''' </summary>
    Private pObjOg As ArrayList

    ''' <summary>
    ''' Key built during preparation. It starts with "3" (combined) or "1" (heating only) plus
    ''' TipVnosa, then gets one letter per generator: S for each solar one, and T, E, D or G for the
    ''' first two others. Example: combined, TipVnosa 2, one solar generator and one with idVrstaGT
    ''' 13 gives "32ST".
    ''' </summary>
    Private kljucZaSlike As String

    ''' <summary>
    ''' Set True by Qhdl (and JeCirkulacijaTV by Qwdl) when any distribution system has mocCrpalka
    ''' &gt; 0; nothing here sets either back to False.
    ''' </summary>
    Public JeCirkulacija As Boolean
    Public JeCirkulacijaTV As Boolean


    ' ********************************************************************************************************************************************************************************************
    ' ********************************************************************************************************************************************************************************************
    ' NOV IMPORT/EXPORT
    Public Sub NewExport(ByVal eds As DataSet)
        Dim tSistem As DataTable

        ' If no system table is returned, nothing is written, not even the child tables.
        tSistem = PridobiSistemZaExport()
        If Not tSistem Is Nothing Then
            ' Merge lets several systems accumulate their rows in one table of the same DataSet.
            If eds.Tables.Contains("SistemOgrevanje") Then
                eds.Tables("SistemOgrevanje").Merge(tSistem)
            Else
                eds.Tables.Add(tSistem)
            End If

            ' *******************************************
            ' Tabela SistemCona
            Dim tSistemCona As DataTable

            tSistemCona = PridobiSistemConaZaExport()
            If Not tSistemCona Is Nothing Then
                If eds.Tables.Contains("SistemCona") Then
                    eds.Tables("SistemCona").Merge(tSistemCona)
                Else
                    eds.Tables.Add(tSistemCona)
                End If
            End If


            ' Each child collection is filled by Pridobi, and column 0 of every row is taken as
            ' the object id to load and export individually.
            Dim gens As New GeneratorjiToplote(Me)
            gens.Pridobi()
            For i As Integer = 0 To gens.Rows.Count - 1
                Dim gen As New GeneratorToplote(Me, CInt(gens.Rows(i).Item(0)))
                gen.NewExport(eds)
            Next

            ' *******************************************
            ' Tabela HranilnikToplote
            Dim hranilniki As New HranilnikiToplote(Me)
            hranilniki.Pridobi()
            For i As Integer = 0 To hranilniki.Rows.Count - 1
                Dim hranilnik As New HranilnikToplote(Me, CInt(hranilniki.Rows(i).Item(0)))
                hranilnik.NewExport(eds)
            Next

            ' *******************************************
            ' Tabela RazvodniSistem
            Dim razsist As New RazvodniSistemi(Me)
            razsist.Pridobi()
            For i As Integer = 0 To razsist.Rows.Count - 1
                Dim razvodni As New RazvodniSistem(Me, CInt(razsist.Rows(i).Item(0)))
                razvodni.NewExport(eds)
            Next

            ' *******************************************
            ' Tabela Ogrevalo
            Dim oger As New Ogrevala(Me)
            oger.Pridobi()
            For i As Integer = 0 To oger.Rows.Count - 1
                Dim ogrev As New Ogrevalo(Me, CInt(oger.Rows(i).Item(0)))
                ogrev.NewExport(eds)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Imports row rowNum as a new system. It then imports only those child rows whose idSistem
    ''' equals the system's id in the file, so one DataSet can hold many systems.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim idSistemStaro As Integer
        Dim tSistem As DataTable
        tSistem = eds.Tables("SistemOgrevanje")
        ' Column 0 is skipped, so its value is not copied from the file; the other values are
        ' stored in pPodatki under their column captions.
        For i As Int16 = 1 To tSistem.Columns.Count - 1
            pPodatki(tSistem.Columns(i).Caption) = tSistem.Rows(rowNum).Item(i)
        Next
        ' The old id is kept because child rows in the DataSet still refer to the system by its
        ' exported id.
        idSistemStaro = CInt(tSistem.Rows(rowNum).Item("idSistem"))

        ' The stored zone list holds ids from the file; PridobiImportIdConaMulti replaces them
        ' with the zones' ids in this project.
        pPodatki("idCona") = PridobiImportIdConaMulti(CStr(pPodatki("idCona")))
        tSistem.AcceptChanges()
        tSistem = Nothing


        ' The system is inserted first and its new id fetched, before any child is constructed
        ' with Me and imported.
        VstaviSistem()
        pId = PridobiIdent()

        ' *******************************************
        ' Tabela SistemCona
        If eds.Tables.Contains("SistemCona") Then
            For i As Integer = 0 To eds.Tables("SistemCona").Rows.Count - 1
                If CInt(eds.Tables("SistemCona").Rows(i).Item("idSistem")) = idSistemStaro Then
                    ImportSistemCona(eds.Tables("SistemCona").Rows(i))
                End If
            Next
        End If


        ' *******************************************
        ' Tabela GeneratorToplote
        If eds.Tables.Contains("GeneratorToplote") Then
            For i As Integer = 0 To eds.Tables("GeneratorToplote").Rows.Count - 1
                If CInt(eds.Tables("GeneratorToplote").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim generator As New GeneratorToplote(Me, True)
                    generator.NewImport(eds, i)
                    ' Maps the generator's idGT from the file to its new id. Generators are
                    ' imported before distribution systems, storage and emitters, so lookups
                    ' during those later imports see the generators' new ids.
                    generatorjiIdMirror(eds.Tables("GeneratorToplote").Rows(i).Item("idGT").ToString()) = generator.Id
                End If
            Next
        End If

        ' *******************************************
        ' Tabela RazvodniSistem
        If eds.Tables.Contains("RazvodniSistem") Then
            For i As Integer = 0 To eds.Tables("RazvodniSistem").Rows.Count - 1
                If CInt(eds.Tables("RazvodniSistem").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim rsis As New RazvodniSistem(Me, True)
                    rsis.NewImport(eds, i)
                End If
            Next
        End If

        ' *******************************************
        ' Tabela HranilnikToplote
        If eds.Tables.Contains("HranilnikToplote") Then
            For i As Integer = 0 To eds.Tables("HranilnikToplote").Rows.Count - 1
                If CInt(eds.Tables("HranilnikToplote").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim hranilnik As New HranilnikToplote(Me, True)
                    hranilnik.NewImport(eds, i)
                End If
            Next
        End If


        ' *******************************************
        ' Tabela Ogrevalo
        If eds.Tables.Contains("Ogrevalo") Then
            For i As Integer = 0 To eds.Tables("Ogrevalo").Rows.Count - 1
                If CInt(eds.Tables("Ogrevalo").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim ogrev As New Ogrevalo(Me, True)
                    ogrev.NewImport(eds, i)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sums hot-water distribution losses over pObjRSTV. mesec is 1 to 12 and indexes
    ''' meseciZaIzracunW at mesec - 1. In an unflagged month each system's Qwdl is set to 0 and
    ''' nothing is added.
    ''' </summary>
    Public Function Qwdl(ByVal mesec As Integer, ByVal qwMesec As Double) As Double
        Dim val As Double = 0

        For Each objRS As RazvodniSistem In pObjRSTV
            If meseciZaIzracunW(mesec - 1) Then
                val += objRS.Qwdl(mesec, qwMesec)
            Else
                objRS.Item("Qwdl") = 0
            End If
            ' The pump check runs whether or not the month is flagged.
            If (objRS.Item("mocCrpalka") > 0) Then JeCirkulacijaTV = True
        Next

        pPodatki("Qwdl") = val
        Return pPodatki("Qwdl")
    End Function

    ''' <summary>
    ''' Sums heating distribution losses over all heating distribution systems, without the month
    ''' filter used for hot water.
    ''' </summary>
    Public Function Qhdl(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        Dim val As Double = 0

        For Each objRS As RazvodniSistem In pObjRS
            val += objRS.Qhdl(mesec, Qnh)
            If (objRS.Item("mocCrpalka") > 0) Then JeCirkulacija = True
        Next

        pPodatki("Qhdl") = val
        Return pPodatki("Qhdl")
    End Function

    ''' <summary>
    ''' Plain sum over heating distribution systems of their Qhdrhhaux for the month.
    ''' </summary>
    Public Function Qhdrhhaux(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        Dim val As Double = 0

        For Each objRS As RazvodniSistem In pObjRS
            val += objRS.Qhdrhhaux(mesec, Qnh)
        Next

        pPodatki("Qhdrhhaux") = val
        Return pPodatki("Qhdrhhaux")
    End Function

    ''' <summary>
    ''' Plain sum over heating distribution systems of their Qrhhd for the month.
    ''' </summary>
    Public Function Qrhhd(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        Dim val As Double = 0

        For Each objRS As RazvodniSistem In pObjRS
            val += objRS.Qrhhd(mesec, Qnh)
        Next

        pPodatki("Qrhhd") = val
        Return pPodatki("Qrhhd")
    End Function

    ''' <summary>
    ''' Sums emitter losses and, in the same pass, raises tmpFaktorNRazvod to the largest emitter
    ''' FaktorNZaRazvod.
    ''' </summary>
    Public Function Qheml(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        Dim val As Double = 0

        For Each objOG As Ogrevalo In pObjOg
            val += objOG.Qheml(mesec, Qnh)
            If tmpFaktorNRazvod < objOG.FaktorNZaRazvod Then
                tmpFaktorNRazvod = objOG.FaktorNZaRazvod
            End If
        Next

        pPodatki("Qheml") = val
        Return pPodatki("Qheml")
    End Function

    ''' <summary>
    ''' Sums emitter Qrhhem for the month; Qnh is accepted but not passed to the emitters.
    ''' </summary>
    Public Function Qrhhem(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        Dim val As Double = 0

        For Each objOG As Ogrevalo In pObjOg
            val += objOG.Qrhhem(mesec)
        Next

        pPodatki("Qrhhem") = val
        Return pPodatki("Qrhhem")
    End Function

    ''' <summary>
    ''' Sums emitter Whem for the month; Qnh is accepted but not passed to the emitters.
    ''' </summary>
    Public Function Whem(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        Dim val As Double = 0

        For Each objOG As Ogrevalo In pObjOg
            val += objOG.Whem(mesec)
        Next

        pPodatki("Whem") = val
        Return pPodatki("Whem")
    End Function

    ''' <summary>
    ''' A quarter of the hot-water auxiliary energy. It recomputes Wdaux, so, for example, Wdaux 40
    ''' gives 10.
    ''' </summary>
    Public Function Qrwwdaux(ByVal mesec As Double) As Double
        pPodatki("Qrwwdaux") = 0.25 * Wdaux(mesec)
        Return pPodatki("Qrwwdaux")
    End Function

    ''' <summary>
    ''' Same month rule as Qwdl: unflagged months zero each system's stored Wdaux and contribute
    ''' nothing.
    ''' </summary>
    Public Function Wdaux(ByVal mesec As Double) As Double
        Dim val As Double = 0

        For Each objRS As RazvodniSistem In pObjRSTV
            If meseciZaIzracunW(mesec - 1) Then
                val += objRS.Wdaux(mesec)
            Else
                objRS.Item("Wdaux") = 0
            End If
        Next

        pPodatki("Wdaux") = val
        Return pPodatki("Wdaux")
    End Function

    ''' <summary>
    ''' Sums Qrwhd over hot-water distribution systems for every month, without the meseciZaIzracunW
    ''' filter.
    ''' </summary>
    Public Function Qrwhd(ByVal mesec As Integer) As Double
        Dim val As Double = 0

        For Each objRS As RazvodniSistem In pObjRSTV
            val += objRS.Qrwhd(mesec)
        Next

        pPodatki("Qrwhd") = val
        Return pPodatki("Qrwhd")
    End Function

    ''' <summary>
    ''' Only storage units marked ZaTV contribute.
    ''' </summary>
    Public Function Qrwhs(ByVal mesec As Integer) As Double
        Dim val As Double = 0

        For Each objH As HranilnikToplote In pObjH
            If objH.ZaTV Then val += objH.Qrwhs(mesec)
        Next

        pPodatki("Qrwhs") = val
        Return pPodatki("Qrwhs")
    End Function

    ''' <summary>
    ''' Adds the Qwgl value currently stored on generators with idNamestitev 2, so the result
    ''' reflects whatever month last set Qwgl; mesec itself is not used.
    ''' </summary>
    Public Function Qrwhg(ByVal mesec As Integer) As Double
        Dim val As Double = 0

        For Each objG As GeneratorToplote In pObjG
            If objG("idNamestitev") = 2 Then
                val += objG("Qwgl") * 1
            End If
        Next

        pPodatki("Qrwhg") = val
        Return pPodatki("Qrwhg")
    End Function

    ''' <summary>
    ''' Each call recomputes and stores all three parts before storing their sum.
    ''' </summary>
    Public Function Qrwh(ByVal mesec As Integer) As Double
        pPodatki("Qrwh") = Qrwhd(mesec) + Qrwhg(mesec) + Qrwhs(mesec)
        Return pPodatki("Qrwh")
    End Function


    ''' <summary>
    ''' Prepares objects for a combined heating and hot-water analysis. It resets the display flags,
    ''' creates or clears the solar, generator and storage lists, classifies the generators, links
    ''' storage to generators, and then loads the distribution and emitter lists.
    ''' </summary>
    Public Sub PripraviObjkteZaAnalizoKombinacija()
        kljucZaSlike = "3" + CStr(pPodatki("TipVnosa"))
        showETC = False
        showETCTV = False
        showEEG = False
        showEEGTV = False

        Dim gens As GeneratorjiToplote = GT()
        Dim list As ArrayList = gens.ToObjectCollection()
        Dim hrans As HranilnikiToplote
        Dim ogs As Ogrevala
        If pObjSol Is Nothing Then
            pObjSol = New ArrayList
        Else
            pObjSol.Clear()
        End If
        If pObjG Is Nothing Then
            pObjG = New ArrayList
        Else
            pObjG.Clear()
        End If
        If pObjH Is Nothing Then
            pObjH = New ArrayList
        Else
            pObjH.Clear()
        End If
        Dim hramrBasic As ArrayList

        For Each genToplote As GeneratorToplote In list
            ' Generators with priority "S" go to the solar list after loading their solar
            ' irradiation. They do not count toward the limit of two below.
            If genToplote("Prioriteta") = "S" Then
                kljucZaSlike += "S"
                genToplote.PridobiSoncnoSevanje()
                pObjSol.Add(genToplote)
            Else
                ' Only the first two non-solar generators in collection order are kept; any later
                ' ones are left out of pObjG and the key.
                If pObjG.Count < 2 Then
                    pObjG.Add(genToplote)
                    If genToplote("idVrstaGT") = 13 Then
                        showETC = genToplote.ZaOgrevanje
                        showETCTV = genToplote.ZaTV
                        kljucZaSlike += "T"
                    ElseIf genToplote("idVrstaGT") = 18 Then
                        showEEG = genToplote.ZaOgrevanje
                        showEEGTV = genToplote.ZaTV
                        kljucZaSlike += "E"
                    ElseIf genToplote("idVrstaGT") = 14 OrElse genToplote("idVrstaGT") = 20 Then
                        kljucZaSlike += "D" ' izenačimo z GT_GEOTOPLOTNA, ker se sedaj podatki shranjujejo v isto tabelo in se tako ločijo glede na izračunski model
                    Else
                        kljucZaSlike += "G"
                    End If
                End If
            End If
        Next

        hrans = HT()
        hramrBasic = hrans.ToObjectCollection()
        Dim pg As GeneratorToplote
        For Each ht As HranilnikToplote In hramrBasic
            ' Matches generators whose Id equals the storage's idGT and links both sides. A
            ' storage unit with no match is still added to pObjH, just without links.
            Dim pogoj = From m In list.OfType(Of GeneratorToplote)() Where m.Id = ht("idGT")
            For Each pg In pogoj
                ht.PovezaniGeneratorji.Add(pg)
                pg.PovezaniHranilniki.Add(ht)
            Next
            pObjH.Add(ht)
        Next

        ' Must run after the linking loop, since it works on each generator's PovezaniHranilniki.
        For Each genToplote As GeneratorToplote In list
            genToplote.CalculatePovezaniHranilnikiSamoZaTV()
        Next

        Dim rs As RazvodniSistemi = Me.RS(True)
        pObjRS = rs.ToObjectCollection()


        Dim rstv As RazvodniSistemi = Me.RStv(True)
        pObjRSTV = rstv.ToObjectCollection()

        ogs = Ogrevala(True)
        pObjOg = ogs.ToObjectCollection()
    End Sub

    ''' <summary>
    ''' Heating-only variant of the preparation. showETC and showEEG are set True whenever such a
    ''' generator is kept, not from ZaOgrevanje. It does not call
    ''' CalculatePovezaniHranilnikiSamoZaTV, and it leaves pObjRSTV as it was.
    ''' </summary>
    Public Sub PripraviObjkteZaAnalizoOgrevanje()
        kljucZaSlike = "1" + CStr(pPodatki("TipVnosa"))
        showETC = False
        showEEG = False

        Dim gens As GeneratorjiToplote = GT(True)
        Dim list As ArrayList = gens.ToObjectCollection()
        Dim hrans As HranilnikiToplote
        Dim ogs As Ogrevala
        If pObjSol Is Nothing Then
            pObjSol = New ArrayList
        Else
            pObjSol.Clear()
        End If
        If pObjG Is Nothing Then
            pObjG = New ArrayList
        Else
            pObjG.Clear()
        End If
        If pObjH Is Nothing Then
            pObjH = New ArrayList
        Else
            pObjH.Clear()
        End If
        Dim hramrBasic As ArrayList

        For Each genToplote As GeneratorToplote In list
            If genToplote("Prioriteta") = "S" Then
                kljucZaSlike += "S"
                genToplote.PridobiSoncnoSevanje()
                pObjSol.Add(genToplote)
            Else
                If pObjG.Count < 2 Then
                    pObjG.Add(genToplote)
                    If genToplote("idVrstaGT") = 13 Then
                        showETC = True
                        kljucZaSlike += "T"
                    ElseIf genToplote("idVrstaGT") = 18 Then
                        showEEG = True
                        kljucZaSlike += "E"
                    ElseIf genToplote("idVrstaGT") = 14 OrElse genToplote("idVrstaGT") = 20 Then
                        kljucZaSlike += "D" ' izenačimo z GT_GEOTOPLOTNA, ker se sedaj podatki shranjujejo v isto tabelo in se tako ločijo glede na izračunski model
                    Else
                        kljucZaSlike += "G"
                    End If
                End If
            End If
        Next

        hrans = HT(True)
        hramrBasic = hrans.ToObjectCollection()
        Dim pg As GeneratorToplote
        For Each ht As HranilnikToplote In hramrBasic
            Dim pogoj = From m In list.OfType(Of GeneratorToplote)() Where m.Id = ht("idGT")
            For Each pg In pogoj
                ht.PovezaniGeneratorji.Add(pg)
                pg.PovezaniHranilniki.Add(ht)
            Next
            pObjH.Add(ht)
        Next

        Dim rs As RazvodniSistemi = Me.RS(True)
        pObjRS = rs.ToObjectCollection()

        ogs = Ogrevala(True)
        pObjOg = ogs.ToObjectCollection()
    End Sub

    Public Sub PripraviObjekteZaAnalizo()
        ' The toplaVoda flag chooses between the combined and heating-only preparation.
        If pPodatki("toplaVoda") Then
            PripraviObjkteZaAnalizoKombinacija()
        Else
            PripraviObjkteZaAnalizoOgrevanje()
        End If
    End Sub

    ''' <summary>
    ''' Smallest Z among linked zones, cached in tmpZ. A real minimum of 0 is treated as not cached
    ''' and is recomputed on each call. With no zone rows the result is Double.MaxValue. Example:
    ''' zones with Z 3.5 and 2.0 give 2.0.
    ''' </summary>
    Public Function Z(Optional ByVal recalc As Boolean = False) As Double
        If tmpZ = 0 OrElse recalc Then
            tmpZ = Double.MaxValue
            Dim d As Double

            Dim objCona As Cona
            For i = 0 To tSistemCone.Rows.Count - 1
                objCona = New Cona(pProjekt, CInt(tSistemCone.Rows(i).Item("idCona")))
                d = objCona.Z()
                If d < tmpZ Then tmpZ = d
            Next
        End If

        Return tmpZ
    End Function

    ''' <summary>
    ''' Largest dni among linked zones as a fraction of a year: 365 gives 1 and 180 gives about
    ''' 0.493. It returns 1 when the table was never loaded and 0 when the table is empty.
    ''' </summary>
    Public Function MaxD() As Double
        Dim val As Double = 0

        If tSistemCone Is Nothing Then Return 1

        For i As Integer = 0 To tSistemCone.Rows.Count - 1
            val = Math.Max(val, CDbl(tSistemCone.Rows(i).Item("dni")))
        Next

        Return val / 365
    End Function


    ''' <summary>
    ''' Loads the zone links with zone and use data. The constant status 1 marks every loaded row as
    ''' already stored.
    ''' </summary>
    Public Sub PridobiCone()
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim sql As String
        Dim dr As OleDbDataReader = Nothing

        sql = "SELECT a.idCona, b.Naziv, c.PrikazVConi, c.SpecificnaToplota, a.toplota, a.dni, " + _
            "c.Sifra as SifraN, c.Naziv as NazivN, 1 as status, b.RefPovrsina, b.stStanovanj " + _
            "FROM (SistemCona a inner join Cona b on a.idCona = b.idCona) " + _
            "INNER JOIN Namembnost c on b.idNamembnost = c.idNamembnost " + _
            "WHERE a.idSistem=?"
        cmd = New OleDbCommand(sql, con)
        param = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param.Value = pId

        If tSistemCone Is Nothing Then
            tSistemCone = New DataTable
        Else
            tSistemCone.Clear()
        End If

        Try
            dr = cmd.ExecuteReader()
            tSistemCone.Load(dr, LoadOption.OverwriteChanges)
            ' The primary key on idCona is what Rows.Contains in UskladiTabeloCone looks up.
            tSistemCone.PrimaryKey = {tSistemCone.Columns("idCona")}
            ' Made writable so UskladiTabeloCone and TabelaConeToDB can change the status later.
            tSistemCone.Columns("status").ReadOnly = False

            ' With no stored links but a zone list in pPodatki, rows are built from that list as
            ' new (status 0).
            If tSistemCone.Rows.Count = 0 AndAlso pPodatki("idCona") <> "" Then
                UskladiTabeloCone(CStr(pPodatki("idCona")))
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Brings tSistemCone in line with a comma-separated id list. Missing zones are added as new
    ''' rows, and rows not in the list are removed, with stored ones queued in brisaneCone. Example:
    ''' rows 1 (status 1) and 2 with ids "2,5" add row 5 with status 0, queue 1, and remove it.
    ''' </summary>
    Public Sub UskladiTabeloCone(ByVal ids As String)
        ' An empty list means no zones: every stored row is queued for deletion and the table is
        ' emptied.
        If ids = "" Then
            For Each r As DataRow In tSistemCone.Rows
                If r("status") = 1 Then
                    brisaneCone.Add(r("idCona"))
                End If
            Next
            tSistemCone.Clear()
            Exit Sub
        End If

        Dim rows() As DataRow
        Dim tmpCids() As String = ids.Split(","c)
        For i As Integer = 0 To tmpCids.Length - 1
            If Not tSistemCone.Rows.Contains(tmpCids(i)) Then
                Dim conaLinija As DataRow = tSistemCone.NewRow()
                conaLinija("idCona") = CInt(tmpCids(i))
                ' Zone columns come from Cona.PridobiZaSistemTV, keyed by column name.
                Dim tmp As Hashtable = Cona.PridobiZaSistemTV(CInt(tmpCids(i)))
                For Each pair As DictionaryEntry In tmp
                    conaLinija.Item(pair.Key) = pair.Value
                Next

                ' New links default to the whole year, and to the zone's specific heat when
                ' privzeteVrednosti is set.
                conaLinija("dni") = 365

                If pPodatki("privzeteVrednosti") Then
                    conaLinija("toplota") = conaLinija("specificnaToplota")
                Else
                    conaLinija("toplota") = 0
                End If
                conaLinija("status") = 0
                tSistemCone.Rows.Add(conaLinija)
            End If
        Next

        ' The id list is used as given inside the filter expression, so it must be numeric ids
        ' separated by commas.
        rows = tSistemCone.Select("idCona not in (" + ids + ")")
        For Each r As DataRow In rows
            If r("status") = 1 Then
                brisaneCone.Add(r("idCona"))
            End If
            tSistemCone.Rows.Remove(r)
        Next

        ' AcceptChanges commits the adds and removals in the DataTable itself; what reaches the
        ' database is decided by the status column.
        tSistemCone.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes pending zone links to the database. Status 0 rows are inserted and status 2 rows
    ''' updated, then every row is marked 1. Queued deletions are applied afterwards and the queue
    ''' is emptied; newOnly is not used.
    ''' </summary>
    Private Sub TabelaConeToDB(Optional ByVal newOnly As Boolean = True)
        For i As Int16 = 0 To tSistemCone.Rows.Count - 1
            If tSistemCone.Rows(i).Item("status") = 0 Then
                VstaviSistemCona(i)
            ElseIf tSistemCone.Rows(i).Item("status") = 2 Then
                AzurirajSistemCona(i)
            End If
            tSistemCone.Rows(i).Item("status") = 1
        Next

        For i As Int16 = 0 To brisaneCone.Count - 1
            BrisiSistemCona(CShort(brisaneCone(i)))
        Next

        brisaneCone.Clear()
    End Sub

End Class
