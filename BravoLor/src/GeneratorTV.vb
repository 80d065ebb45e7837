' Models one hot-water generator of a heating system. It loads the generator's record and
' type-specific data from an OLE DB database into one keyed Hashtable, computes monthly energy
' terms and annual figures from those values and the owning SistemTV, and writes the record back.
' The constructor for a stored generator calls InitVrednosti so every key has a default, then
' Pridobi, which runs the main query, then PridobiSpecifika, then PridobiTabelaricneVrednosti. The
' calculation methods read pPodatki and pSistem and cache results under keys such as Qwgl, Etc,
' pbutc and Wtc, which PrimarnaEnergija, Co2, OVE and IzracunajIzjeme read later. Shrani inserts
' or updates the row, and on update it copies priority-1 settings onto the system's priority-2
' generator.
#Region "Imports"
Imports System.Data.OleDb
#End Region

Public Class GeneratorTV

#Region "Spremenljivke"

    ''' <summary>
    ''' -1 marks a generator with no database row: Pridobi returns at once for it, and Shrani
    ''' replaces it with the value from PridobiIdent after the first insert.
    ''' </summary>
    Private pId As Integer = -1

    ''' <summary>
    ''' Single store for every value of the generator, keyed by column name or by names used in this
    ''' class: defaults from InitVrednosti, columns read by the Pridobi methods, and results cached
    ''' by the calculation methods. A key that was never set reads back as Nothing from the
    ''' Hashtable.
    ''' </summary>
    Private pPodatki As New Hashtable

    ''' <summary>
    ''' Becomes True only when the main query in Pridobi or the type query in PridobiSpecifika
    ''' returns a row.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Chooses between INSERT and UPDATE in Shrani; cleared after a successful insert so later
    ''' saves update the same row.
    ''' </summary>
    Private pNov As Boolean = False

    ''' <summary>
    ''' Owning system: supplies annual values through LetnaVr, temperatures through its indexer,
    ''' project data, zone rows and the Id that scopes every priority-2 update.
    ''' </summary>
    Private pSistem As SistemTV

    ''' <summary>
    ''' Keys returned by RowColName for grid column 2, one array per generator kind, indexed by row
    ''' - 1; row 1 of the general array maps to mocKotla, row 5 to mocCrpalke.
    ''' </summary>
    Dim col2StringsSplosno() As String = {"mocKotla", "izk100", "mocPN100", "mocPNObrat", "mocCrpalke"}
    Dim col2StringsSSE() As String = {"izgubeRSSSE", "mocCrpalkeSSE"}
    Dim col2StringsTC() As String = {"mocTC", "casMirovanja", "bivalentnaTocka", "SpodnjaTempTC", "mocPrimarni", "mocSekundarni"}
    Dim col2StringsTP() As String = {"mocTP", "mocCrpalke"}

    ''' <summary>
    ''' Suffixes that KarakteristikeTCRowColName appends to "COP" or "moc", indexed by col - 1, so
    ''' col 1 gives the 7N point and col 9 the 20 point.
    ''' </summary>
    Dim row2StringsKarakteristikeTC() As String = {"7N", "5N", "0", "2", "5", "7", "10", "15", "20"}

    ''' <summary>
    ''' Created lazily by PovezaniHranilniki; X reads its first element directly, after checking
    ''' Count through that property so the list already exists.
    ''' </summary>
    Private povezaniH As ArrayList

#End Region ' Spremenljivke

#Region "Lastnosti"

    ''' <summary>
    ''' Setting Id alone does not reload anything; Pridobi must be called afterwards to read the row
    ''' with that id.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Id = pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property 'Id

    Public ReadOnly Property Valid() As Boolean
        Get
            Valid = pValid
        End Get
    End Property 'Valid

    ''' <summary>
    ''' Default indexer over the same store the calculations use, so gen("mocKotla") = 20 takes
    ''' effect in the next calculation. Shrani saves a key only if VstaviSistem or AzurirajSistem
    ''' sends it.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Item = pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property 'Item

    Public Property Sistem() As SistemTV
        Get
            Sistem = pSistem
        End Get
        Set(ByVal Value As SistemTV)
            pSistem = Value
        End Set
    End Property

    ''' <summary>
    ''' True once pGTV has been assigned; nothing inside this class assigns that field.
    ''' </summary>
    Public ReadOnly Property Povezan As Boolean
        Get
            Return Not pGTV Is Nothing
        End Get
    End Property

    ''' <summary>
    ''' Compares the stored type id late-bound with 15; the heat pump branches of the source-4
    ''' properties and of PrimarnaEnergija, Co2 and OVE all go through this check.
    ''' </summary>
    Public ReadOnly Property JeToplotnaCrpalka() As Boolean
        Get
            Return pPodatki("idVrstaGTV") = 15
        End Get
    End Property

#End Region 'Lastosti

#Region "Inicializacija"

    ''' <summary>
    ''' For a generator not yet read from the database: only defaults are set, pId stays -1, and the
    ''' nov flag decides whether Shrani inserts.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV, ByVal nov As Boolean)
        MyBase.New()
        pNov = nov
        pSistem = sistem
        InitVrednosti()
    End Sub

    ''' <summary>
    ''' For a stored generator: defaults come first so every key exists, then Pridobi overwrites the
    ''' keys its queries return. pNov stays False, so Shrani updates.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV, ByVal id As Integer)
        MyBase.New()
        pId = id
        pSistem = sistem
        InitVrednosti()
        Pridobi()
    End Sub

#End Region 'Inicializacija

#Region "Lastnosti - nekaj prej sistem"

    ''' <summary>
    ''' Twelve monthly irradiation values, index 0 to 11. Only PridobiSoncnoSevanje fills them and
    ''' only Y reads them; until that call every entry is 0, which makes Y return 0 for any nonzero
    ''' load.
    ''' </summary>
    Dim SSMesec(11) As Double

    Public pGTV As GeneratorTV
    Public zaporedna As Integer = 0
    ''' <summary>
    ''' AnalizaTP is set to True by the warm-air branch of Qwgl; AnalizaTC and zaporedna are not
    ''' written inside this class.
    ''' </summary>
    Public AnalizaTC As Boolean = False
    Public AnalizaTP As Boolean = False

    ''' <summary>
    ''' Lazy creation lets callers add storages without checking for Nothing.
    ''' </summary>
    Public ReadOnly Property PovezaniHranilniki() As ArrayList
        Get
            If povezaniH Is Nothing Then povezaniH = New ArrayList
            Return povezaniH
        End Get
    End Property

    Public ReadOnly Property VrstaGeneratorja As String
        Get
            Return pPodatki("VrstaGTV")
        End Get
    End Property

    Public ReadOnly Property SistemOskrbe() As String
        Get
            Return "topla voda"
        End Get
    End Property

    ''' <summary>
    ''' Annual heat delivered, read from the system's annual values with keys that end in this
    ''' generator's prioriteta; prioriteta "2" reads "Qw,f,G2". Source 6 returns one solar total and
    ''' a heat pump on source 4 returns the final-energy key directly. Every other case, including
    ''' the identical Case 5 and Case Else, returns VnesenaEnergija - ToplotneIzgube +
    ''' VrnjenaToplota.
    ''' </summary>
    Public ReadOnly Property OddajaToplote() As Double
        Get
            Select Case CInt(pPodatki("idVirEnergije"))
                Case 6 : Return pSistem.LetnaVr("Qsol,w")
                Case 4 : If JeToplotnaCrpalka Then
                        Return pSistem.LetnaVr("Qw,f,G" & pPodatki("prioriteta"))
                    Else
                        Return (VnesenaEnergija() - ToplotneIzgube() + VrnjenaToplota())
                    End If
                Case 5 : Return (VnesenaEnergija() - ToplotneIzgube() + VrnjenaToplota())
                Case Else : Return (VnesenaEnergija() - ToplotneIzgube() + VrnjenaToplota())
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Auxiliary energy picked by source id. A heat pump on source 4 reads "Wtč" and other source-4
    ''' generators read "Eg". Source 6 reads the solar pump key, and all others read the
    ''' priority-suffixed "Ww,g,aux,G" key.
    ''' </summary>
    Public ReadOnly Property PomoznaEnergija() As Double
        Get
            Select Case CInt(pPodatki("idVirEnergije"))
                Case 4 : If JeToplotnaCrpalka Then
                        Return Sistem.LetnaVr("Wtč")
                    Else
                        Return pSistem.LetnaVr("Eg")
                    End If
                Case 6 : Return pSistem.LetnaVr("Wp,sol")
                Case 5 : Return pSistem.LetnaVr("Ww,g,aux,G" & pPodatki("prioriteta"))
                Case Else : Return pSistem.LetnaVr("Ww,g,aux,G" & pPodatki("prioriteta"))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Source 5 is tested first, so its generators read a fixed key without the priority suffix.
    ''' Heat pumps on source 4 report 0, and everything else reads the priority-suffixed loss key.
    ''' </summary>
    Public ReadOnly Property ToplotneIzgube() As Double
        Get
            If pPodatki("idVirEnergije") = 5 Then Return pSistem.LetnaVr("Qh,DO,l")
            If pPodatki("idVirEnergije") = 4 Then If JeToplotnaCrpalka Then Return 0
            Return pSistem.LetnaVr("Qw,g,l,G" & pPodatki("prioriteta"))
        End Get
    End Property

    ''' <summary>
    ''' Source 6 has no recovered heat; all others read the priority-suffixed recovered-heat key,
    ''' which OddajaToplote adds back.
    ''' </summary>
    Public ReadOnly Property VrnjenaToplota() As Double
        Get
            Select Case CInt(pPodatki("idVirEnergije"))
                Case 6
                    Return 0
                Case Else : Return pSistem.LetnaVr("Qrww,g,aux,G" & pPodatki("prioriteta"))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Input energy used by OddajaToplote. A heat pump on source 4 reads "Etč" and other source-4
    ''' generators read "Eg". Source 6 reads the solar output key, and the rest read the
    ''' priority-suffixed final-energy key.
    ''' </summary>
    Public ReadOnly Property VnesenaEnergija() As Double
        Get
            Select Case CInt(pPodatki("idVirEnergije"))
                Case 4 : If JeToplotnaCrpalka Then Return pSistem.LetnaVr("Etč") Else Return pSistem.LetnaVr("Eg")
                Case 6 : Return pSistem.LetnaVr("Qout,w,sol")
                Case 5 : Return pSistem.LetnaVr("Qw,f,G" & pPodatki("prioriteta"))
                Case Else : Return pSistem.LetnaVr("Qw,f,G" & pPodatki("prioriteta"))
            End Select
        End Get
    End Property

    Public ReadOnly Property ProizvodnjaElektrike() As Double
        Get
            Select Case 0
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Name of the energy source, filled from the VirEnergije join in Pridobi; "" by default.
    ''' </summary>
    Public ReadOnly Property Energent() As String
        Get
            Energent = pPodatki("VirEnergije")
        End Get
    End Property

#End Region ' Lastnosti - prej sistem

#Region "Metode"

    ''' <summary>
    ''' Loads the main record by idGTV and copies each returned column into pPodatki under its
    ''' column name. Because both joins are INNER, a record whose energy source or generator type
    ''' has no match returns no row. In that case pValid stays False and idVrstaGTV keeps its
    ''' default 0, so PridobiSpecifika exits without a query.
    ''' </summary>
    Public Sub Pridobi()
        If Id = -1 Then Exit Sub
        ' Besides name, source and type, the query returns the priority, the automatic flag and
        ' the twelve del shares that AzururijGenerator2Delez mirrors onto the priority-2 generator
        ' as 100 minus each value.
        Const cmdStr As String = "SELECT a.naziv, a.idVirEnergije, b.Naziv as VirEnergije, a.idVrstaGTV, " & _
        "c.Naziv as VrstaGTV, a.privzeteVrednosti, a.prioriteta, a.avtomaticnoDelovanje, " & _
        "a.del01, a.del02, a.del03, a.del04, a.del05, a.del06, a.del07, a.del08, a.del09, " & _
        "a.del10, a.del11, a.del12 " & _
        "FROM ((GeneratorTV a INNER JOIN VirEnergije AS b ON a.idVirEnergije = b.Id) " & _
        "INNER JOIN VrstaGTV AS c ON a.idVrstaGTV = c.Id) " & _
        " WHERE a.idGTV=? "
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim reader As OleDbDataReader = Nothing
        Dim i As Int16
        ' Reset first, so a load that finds no row leaves Valid False even if an earlier load had
        ' succeeded.
        pValid = False
        cmd = New OleDbCommand(cmdStr, con)
        param = cmd.Parameters.Add("idGTV", OleDbType.Integer)
        param.Value = pId
        Try
            reader = cmd.ExecuteReader
            ' Only the first row is read; any later rows are ignored.
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    ' DBNull becomes "" here, so later numeric comparisons see a string rather
                    ' than DBNull; the lookup methods further down store DBNull unchanged.
                    If IsDBNull(reader.GetValue(i)) Then
                        pPodatki(reader.GetName(i)) = ""
                    Else
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    End If
                Next
                Me.pValid = True
            End If
            ' Both run even when no row was found, working on the InitVrednosti defaults. They sit
            ' inside this Try, so their own tagged exceptions are wrapped a second time with this
            ' method's tag.
            PridobiSpecifika()
            PridobiTabelaricneVrednosti()
        Catch e As Exception
            ' Only the message text of the original exception is kept, behind a tag that names the
            ' step; the original exception object is not attached.
            Throw New Exception("<Pridobi generator tople vode>" & vbLf & e.Message)
        Finally
            ' Closes the reader on success and on failure, before the next command runs on the
            ' connection con that every method here uses.
            If Not reader Is Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a second query chosen by idVrstaGTV. Type 15 gets the COP and moc point columns, types
    ''' 16, 20 and 21 get the mocTP group, and type 17 gets the collector columns. Any other nonzero
    ''' type gets the mocKotla group, and type 0 loads nothing. Returned values overwrite the
    ''' InitVrednostiPosebno defaults. The joins are inner, so a missing lookup row means no row
    ''' comes back and every type-specific value keeps its default.
    ''' </summary>
    Public Sub PridobiSpecifika()
        Dim cmdStr As String = ""
        Select Case CInt(pPodatki("idVrstaGTV"))
            Case 0
                Exit Sub
            Case 15 'toplotna crpalka
                cmdStr = "SELECT a.idNamestitev, b.Naziv as Namestitev, a.idVrstaTC, c.Naziv as VrstaTC, " & _
                        "a.idIzdelavaTC, d.Naziv as IzdelavaTC, a.idDelovanjeTC, e.Naziv as DelovanjeTC, " & _
                        "a.tempIzstop, a.tempVir, a.mocTC, a.bivalentnaTocka, a.SpodnjaTempTC, " & _
                        "a.casMirovanja, a.mocPrimarni, a.mocSekundarni, a.COP7N, a.COP2, a.COP7, " & _
                        "a.COP5N, a.COP0, a.COP5, a.COP10, a.COP15, a.COP20, a.moc7N, a.moc2, a.moc7, " & _
                        "a.moc5N, a.moc0, a.moc5, a.moc10, a.moc15, a.moc20, a.korekcijaTC " & _
                        "FROM ((((GeneratorTV a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id)" & _
                        "INNER JOIN VrstaTC AS c ON a.idVrstaTC = c.Id) INNER JOIN IzdelavaTC d on a.idIzdelavaTC = d.Id ) " & _
                        "INNER JOIN DelovanjeTC e on a.idDelovanjeTC = e.Id ) " & _
                        "WHERE a.idGTV=? "
            Case 16, 21, 20 'toplozračni generatjamo
                cmdStr = "SELECT a.idNamestitev, b.Naziv as Namestitev, a.idVrstaTP, c.Naziv as VrstaTP, a.idRazredTP, d.Naziv as RazredTP, " & _
                    "mocTP, a.idNacinOgrevanja, e.Naziv as NacinOgrevanja, a.mocCrpalke " & _
                    "FROM ((((GeneratorTV a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id)" & _
                    "INNER JOIN VrstaTP AS c ON a.idVrstaTP = c.Id) " & _
                     "INNER JOIN RazredTP d on a.idRazredTP = d.Id )" & _
                    "INNER JOIN NacinOgrevanjaTV e on a.idNacinOgrevanja = e.Id  ) " & _
                    "WHERE a.idGTV=? "
            Case 17 ' solarni sistemi
                cmdStr = "SELECT a.povrsinaSSE, a.idVrstaSSE, b.Naziv as VrstaSSE, b.a1, b.a2, b.IAM, a.Smer, a.Naklon, a.idVrstaOgrevanjaSSE, " & _
                "c.Naziv as VrstaOgrevanjaSSE, a.izgubeRSSSE, mocCrpalkeSSE " & _
                "FROM ((GeneratorTV a INNER JOIN VrstaSSE AS b ON a.idVrstaSSE = b.Id)INNER JOIN VrstaOgrevanjaSSE AS c ON a.idVrstaOgrevanjaSSE = c.Id) " & _
                "WHERE a.idGTV=? "
            Case Else
                cmdStr = "SELECT a.idNamestitev, b.Naziv as Namestitev, a.idVrstaRK, c.Naziv as VrstaRK, " & _
                "a.idNacinOgrevanja, d.Naziv as NacinOgrevanja, a.mocKotla, a.izk100, a.mocPN100, a.mocPNObrat, a.mocCrpalke " & _
                "FROM (((GeneratorTV a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id)" & _
                "INNER JOIN Tabela12 AS c ON a.idVrstaRK = c.Id) INNER JOIN NacinOgrevanjaTV d on a.idNacinOgrevanja = d.Id ) " & _
                "WHERE a.idGTV=? "
        End Select
        ' Every branch other than Case 0 assigns cmdStr, so this guard only matters if a branch is
        ' added that leaves it empty.
        If cmdStr = "" Then Exit Sub
        Dim reader As OleDbDataReader = Nothing
        Dim i As Int16
        Dim cmd As New OleDbCommand(cmdStr, con)
        Dim param As OleDbParameter
        param = cmd.Parameters.Add("idGTV", OleDbType.Integer)
        param.Value = pId
        Try
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    ' Same DBNull rule as Pridobi: a null column is stored as "".
                    If IsDBNull(reader.GetValue(i)) Then
                        pPodatki(reader.GetName(i)) = ""
                    Else
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    End If
                Next
                ' A row here also sets Valid, independently of the main query.
                Me.pValid = True
            End If
        Catch e As Exception
            Throw New Exception("<Pridobi spcifika generator tople vode>" & vbLf & e.Message)
        Finally
            If Not reader Is Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills derived lookup values after the record is loaded: month names, the table id tied to
    ''' the energy source, the table ids tied to the generator type, then per-type data. It must run
    ''' after PridobiSpecifika, because the ids it reads (idNamestitev, idVrstaTP, idRazredTP,
    ''' idVrstaSSE) come from that query. Type 17 skips the installation lookup, so its
    ''' NotranjaTempKotel stays 0.
    ''' </summary>
    Public Sub PridobiTabelaricneVrednosti()
        PridobiMesece()
        PridobiVrednostiVirGT()
        PridobiVrednostiVrstaGT()
        Select Case CInt(pPodatki("idVrstaGTV"))
            Case 0 : Exit Sub
            Case 15
                PridobiVrednostiNamestitevGT()
            Case 16, 21, 20
                PridobiVrednostiNamestitevGT()
                PridobiVrednostiVrstaTP()
                PridobiVrednostiRazredTP()
            Case 17
                PridobiVrednostiVrstaSSE()
            Case Else
                PridobiVrednostiNamestitevGT()
        End Select
    End Sub

    ''' <summary>
    ''' Turns 1-based month ids into names from skupni.Meseci, so id 3 reads index 2. An id of 0 or
    ''' less gives "". The Od/Do pair and the Od2/Do2 pair are handled the same way.
    ''' </summary>
    Public Sub PridobiMesece()
        If pPodatki("idMesecOd") > 0 Then
            pPodatki("MesecOd") = skupni.Meseci(pPodatki("idMesecOd") - 1)
        Else
            pPodatki("MesecOd") = ""
        End If
        If pPodatki("idMesecDo") > 0 Then
            pPodatki("MesecDo") = skupni.Meseci(pPodatki("idMesecDo") - 1)
        Else
            pPodatki("MesecDo") = ""
        End If
        If pPodatki("idMesecOd2") > 0 Then
            pPodatki("MesecOd2") = skupni.Meseci(pPodatki("idMesecOd2") - 1)
        Else
            pPodatki("MesecOd2") = ""
        End If
        If pPodatki("idMesecDo2") > 0 Then
            pPodatki("MesecDo2") = skupni.Meseci(pPodatki("idMesecDo2") - 1)
        Else
            pPodatki("MesecDo2") = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads the installation temperature into NotranjaTempKotel, which QwgO and the warm-air
    ''' branch of Qwgl subtract from water temperatures. Without a positive idNamestitev it is 0.
    ''' </summary>
    Public Sub PridobiVrednostiNamestitevGT()
        If pPodatki("idNamestitev") <= 0 Then
            pPodatki("NotranjaTempKotel") = 0
        Else
            Dim cmdStr As String = "SELECT a.Temp as NotranjaTempKotel " & _
                                   "FROM NamestitevGT a WHERE a.Id=?"
            Dim cmd As OleDbCommand
            Dim param As OleDbParameter
            Dim reader As OleDbDataReader = Nothing
            Dim i As Int16
            cmd = New OleDbCommand(cmdStr, con)
            param = cmd.Parameters.Add("Id", OleDbType.Integer)
            param.Value = pPodatki("idNamestitev")
            Try
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    Next
                End If
            Catch e As Exception
                Throw New Exception("<Pridobi tabelarične vrednosti Namestitev GTV>" & vbLf & e.Message)
            Finally
                If Not reader Is Nothing Then reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the four table ids tied to the generator type; QwgO later passes idTabela24 to
    ''' skupni.Tabela24.qwg70. Without a positive type id all four are set to 0, so no stale ids
    ''' from another type remain.
    ''' </summary>
    Public Sub PridobiVrednostiVrstaGT()
        Dim cmdStr As String = "SELECT a.idTabela13, a.idTabela17, a.idTabela24, a.idTabela16 " & _
                               "FROM VrstaGTV a WHERE a.Id=?"
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim reader As OleDbDataReader = Nothing
        Dim i As Int16
        If pPodatki("idVrstaGTV") <= 0 Then
            pPodatki("idTabela13") = 0
            pPodatki("idTabela17") = 0
            pPodatki("idTabela24") = 0
            pPodatki("idTabela16") = 0
        Else
            cmd = New OleDbCommand(cmdStr, con)
            param = cmd.Parameters.Add("Id", OleDbType.Integer)
            param.Value = pPodatki("idVrstaGTV")
            Try
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    Next
                End If
            Catch e As Exception
                Throw New Exception("<Pridobi tabelarične vrednosti Vrsta GTV>" & vbLf & e.Message)
            Finally
                If Not reader Is Nothing Then reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' idTabela23 selects the skupni.Tabela23.Fhs value used by Qwgl, Qwgl100 and QwglP0; without a
    ''' positive source id it is 0.
    ''' </summary>
    Public Sub PridobiVrednostiVirGT()
        Dim cmdStr As String = "SELECT a.idTabela23 " & _
                               "FROM VirEnergije a WHERE a.Id=?"
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim reader As OleDbDataReader = Nothing
        Dim i As Int16
        If pPodatki("idVirEnergije") <= 0 Then
            pPodatki("idTabela23") = 0
        Else
            cmd = New OleDbCommand(cmdStr, con)
            param = cmd.Parameters.Add("Id", OleDbType.Integer)
            param.Value = pPodatki("idVirEnergije")
            Try
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    Next
                End If
            Catch e As Exception
                Throw New Exception("<Pridobi tabelarične vrednosti Vir energije GTV>" & vbLf & e.Message)
            Finally
                If Not reader Is Nothing Then reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Coefficients a1 and a2 feed X, and IAM feeds Y. The type-17 query in PridobiSpecifika
    ''' already returns the same columns through its join; this repeats the lookup by idVrstaSSE and
    ''' overwrites them.
    ''' </summary>
    Public Sub PridobiVrednostiVrstaSSE()
        If pPodatki("idVrstaSSE") <= 0 Then
            pPodatki("a1") = 0
            pPodatki("a2") = 0
            pPodatki("IAM") = 0
        Else
            Dim cmdStr As String = "SELECT a.a1, a.a2, a.IAM " & _
                                   "FROM VrstaSSE a WHERE a.Id=?"
            Dim cmd As OleDbCommand
            Dim param As OleDbParameter
            Dim reader As OleDbDataReader = Nothing
            Dim i As Int16
            cmd = New OleDbCommand(cmdStr, con)
            param = cmd.Parameters.Add("Id", OleDbType.Integer)
            param.Value = pPodatki("idVrstaSSE")
            Try
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    Next
                End If
            Catch e As Exception
                Throw New Exception("<Pridobi tabelarične vrednosti Vrsta SSE>" & vbLf & e.Message)
            Finally
                If Not reader Is Nothing Then reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' TempPrim and DS, which Qwgl combines with the system's TempTV as DS*TempPrim + (1 -
    ''' DS)*TempTV; without a positive idVrstaTP both are 0.
    ''' </summary>
    Public Sub PridobiVrednostiVrstaTP()
        If pPodatki("idVrstaTP") <= 0 Then
            pPodatki("TempPrim") = 0
            pPodatki("DS") = 0
        Else
            Dim cmdStr As String = "SELECT TempPrim, DS " & _
                                   "FROM VrstaTP WHERE Id=?"
            Dim cmd As OleDbCommand
            Dim param As OleDbParameter
            Dim reader As OleDbDataReader = Nothing
            Dim i As Int16
            cmd = New OleDbCommand(cmdStr, con)
            param = cmd.Parameters.Add("Id", OleDbType.Integer)
            param.Value = pPodatki("idVrstaTP")
            Try
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    Next
                End If
            Catch e As Exception
                Throw New Exception("<Pridobi tabelarične vrednosti Vrsta TP>" & vbLf & e.Message)
            Finally
                If Not reader Is Nothing Then reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' BDS1 to BDS4 of the class; Qwgl picks one by the number in idVrstaTP, so idVrstaTP 2 reads
    ''' BDS2.
    ''' </summary>
    Public Sub PridobiVrednostiRazredTP()
        If pPodatki("idRazredTP") <= 0 Then
            pPodatki("BDS1") = 0
            pPodatki("BDS2") = 0
            pPodatki("BDS3") = 0
            pPodatki("BDS4") = 0
        Else
            Dim cmdStr As String = "SELECT BDS1, BDS2 , BDS3, BDS4 " & _
                                   "FROM RazredTP WHERE Id=?"
            Dim cmd As OleDbCommand
            Dim param As OleDbParameter
            Dim reader As OleDbDataReader = Nothing
            Dim i As Int16
            cmd = New OleDbCommand(cmdStr, con)
            param = cmd.Parameters.Add("Id", OleDbType.Integer)
            param.Value = pPodatki("idRazredTP")
            Try
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    Next
                End If
            Catch e As Exception
                Throw New Exception("<Pridobi tabelarične vrednosti Razred TP>" & vbLf & e.Message)
            Finally
                If Not reader Is Nothing Then reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Replaces all COP and moc points with the TabelaTC row that matches the heat pump kind,
    ''' outlet temperature and build. It returns early when any of the three is not positive, and
    ''' leaves the current points when no row matches. No method in this class calls it; the loading
    ''' path keeps the points read with the record.
    ''' </summary>
    Public Sub PridobiVrednostiTabelaTC()
        If pPodatki("idVrstaTC") <= 0 Then Exit Sub
        If pPodatki("tempIzstop") <= 0 Then Exit Sub
        If pPodatki("idIzdelavaTC") <= 0 Then Exit Sub
        Dim cmdStr As String = "SELECT a.COP7N,  a.COP2, a.COP7, a.COP5N, " & _
            "a.COP0, a.COP5, a.COP10, a.COP15, a.COP20, a.moc7N, a.moc2, a.moc7, " & _
            "a.moc5N, a.moc0, a.moc5, a.moc10, a.moc15, a.moc20 FROM TabelaTC a " & _
            "WHERE idVrstaTC=? and tempIzstop=? and idIzdelavaTC=?"
        Dim cmd As OleDbCommand
        Dim param1, param2, param3 As OleDbParameter
        Dim reader As OleDbDataReader = Nothing
        Dim i As Int16
        cmd = New OleDbCommand(cmdStr, con)
        param1 = cmd.Parameters.Add("idVrstaTC", OleDbType.Integer)
        param1.Value = pPodatki("idVrstaTC")
        param2 = cmd.Parameters.Add("tempIzstop", OleDbType.Double)
        param2.Value = pPodatki("tempIzstop")
        param3 = cmd.Parameters.Add("idIzdelavaTC", OleDbType.Integer)
        param3.Value = pPodatki("idIzdelavaTC")
        Try
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    pPodatki(reader.GetName(i)) = reader.GetValue(i)
                Next
            End If
        Catch e As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti Tabela TC>" & vbLf & e.Message())
        Finally
            If Not reader Is Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' On the insert path the new id comes from PridobiIdent and pNov is cleared; nothing is copied
    ''' to the priority-2 generator there. On the update path the row is written first, then the
    ''' priority-1 settings are copied, so a failed update copies nothing.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            If VstaviSistem() Then
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
            AzururajGenerator2Prioriteta()
        End If
    End Sub

    ''' <summary>
    ''' If this is the priority-1 generator of a system with two generators, the other one is first
    ''' moved to priority 1, so the system keeps a first-priority generator. The promotion runs
    ''' before the DELETE; if it throws, nothing is deleted.
    ''' </summary>
    Public Sub Brisi()

        If pPodatki("prioriteta") = "1" AndAlso Sistem.DvaGeneratorja Then PopraviPrioritetoGen2()

        Dim cmdStr As String = "Delete FROM GeneratorTV " & _
                               "WHERE idGTV = ?"
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        cmd = New OleDbCommand(cmdStr, con)
        param = cmd.Parameters.Add("idGTV", OleDbType.Integer)
        param.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Briši sistem tople vode>" & vbLf & e.Message)
        End Try
    End Sub

    Private Sub PopraviPrioritetoGen2()
        ' Changes every row with prioriteta '2' in this system, not one chosen id.
        Dim cmdStr As String = "Update GeneratorTV " & _
                               "SET prioriteta = 1 " & _
                               "WHERE prioriteta='2' AND idSistem=?"
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        cmd = New OleDbCommand(cmdStr, con)
        param = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param.Value = Sistem.Id
        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Nastavi Prioriteto generator TV>" & vbLf & e.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads grid cell (row, col) through RowColName. Any col other than 2 returns "" instead of a
    ''' value. row is 1-based: on a type 17 generator row 2 returns mocCrpalkeSSE, and a row past
    ''' the array length throws.
    ''' </summary>
    Public Function getData(ByVal row As Short, _
                        ByVal col As Short) As Object
        Dim s As String = RowColName(row, col)
        If s = "" Then Return ""
        getData = pPodatki(RowColName(row, col))
    End Function

    ''' <summary>
    ''' Row 1 reads COP points and row 2 power points, while col 1 to 9 picks the temperature point:
    ''' (1, 3) reads COP0 and (2, 9) reads moc20.
    ''' </summary>
    Public Function getKarakteristikeTC(ByVal row As Short, _
                                    ByVal col As Short) As Object
        getKarakteristikeTC = pPodatki(KarakteristikeTCRowColName(row, col))
    End Function

    ''' <summary>
    ''' Writes through the same mapping as getData, so the value lands in the key the calculations
    ''' and Shrani use; row 1, col 2 on a type 15 generator sets mocTC.
    ''' </summary>
    Public Sub setData(ByVal row As Short, _
                       ByVal col As Short, _
                       ByVal data As Object)
        pPodatki(RowColName(row, col)) = data
    End Sub

    ''' <summary>
    ''' Mirror of getKarakteristikeTC: (2, 1) writes moc7N.
    ''' </summary>
    Public Sub setKarakteristikeTC(ByVal row As Short, _
                                   ByVal col As Short, _
                                   ByVal data As Object)
        pPodatki(KarakteristikeTCRowColName(row, col)) = data
    End Sub

    ''' <summary>
    ''' Storage loss estimate from tank volume vol. Types 15 and 17 scale with the square root of
    ''' the volume and with 60 - Tout: vol 400 and Tout 20 give 0.16*20*40*24/1000 = 3.072. Other
    ''' types choose a formula by idNacinOgrevanja. The last branch switches formula only above
    ''' 1000, so vol 1000 still uses the first. Type 0 returns 0.
    ''' </summary>
    Function InformativneIzgubeHranilnika(ByVal vol As Double, Optional ByVal Tout As Double = 0) As Double
        Select Case CInt(pPodatki("idVrstaGTV"))
            Case 0 : Return 0
            Case 15, 17
                'Toplotna črpalka ali sončni sistem
                Return 0.16 * (vol ^ 0.5) * (60 - Tout) * 24 / 1000
            Case Else 'Ostali generatorji
                Select Case CInt(pPodatki("idNacinOgrevanja"))
                    Case 0 : Return 0 'ni ogrevanje
                    Case 2 : Return 0.033 * (vol ^ 1.1) + 2 'centralno ogrevanje
                    Case 6 : Return 0.019 * (vol ^ 0.8) + 0.29 'lokalna grelnika
                    Case Else  'ostali slučaji
                        If vol <= 1000 Then
                            Return 0.02 * (vol ^ 0.77) + 0.8
                        Else
                            Return 0.39 * (vol ^ 0.35) + 0.5
                        End If
                End Select
        End Select
    End Function

#End Region ' Metode

#Region "Poraba energije"
    'MocKotla()
    Public ReadOnly Property MocKotla() As Double
        Get
            ' Nominal power for the kind: mocTC for 15, mocTP for 16/20/21, mocKotla otherwise.
            ' Type 0 leaves through Exit Property and so returns 0. pbutc and Wtc scale the
            ' tabulated power points by this value.
            Select Case CInt(pPodatki("idVrstaGTV"))
                Case 0
                    Exit Property
                Case 15
                    Return pPodatki("mocTC")
                Case 16, 21, 20
                    Return pPodatki("mocTP")
                Case Else
                    Return pPodatki("mocKotla")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Largest of the per-zone estimates over the system's zone rows; an empty zone table gives 0.
    ''' Zones whose PrikazVConi is 3 use the skupni.InfGenTV lookup by stStanovanj. All other zones
    ''' use the system's Qw(False)/365/6, which is the same for each such zone: Qw 3650 gives 10,
    ''' then 1.667.
    ''' </summary>
    Public ReadOnly Property InformativnaMocKotla() As Double
        Get
            Dim tempMocKotla As Double = 0
            Dim i As Integer
            For i = 0 To pSistem.SistemTVCone.Rows.Count - 1
                If pSistem.SistemTVCone.Rows(i)("PrikazVConi") = 3 Then
                    ' MocGrelnika is used for type 6, and for type 18 when the system's StHra is
                    ' 0; every other type uses MocKotla.
                    If pPodatki("idVrstaGTV") = 6 OrElse (pPodatki("idVrstaGTV") = 18 AndAlso pSistem("StHra") = 0) Then
                        tempMocKotla = Math.Max(tempMocKotla, skupni.InfGenTV.MocGrelnika(pSistem.SistemTVCone.Rows(i)("stStanovanj")))
                    Else
                        tempMocKotla = Math.Max(tempMocKotla, skupni.InfGenTV.MocKotla(pSistem.SistemTVCone.Rows(i)("stStanovanj")))
                    End If
                Else
                    Dim tempQwp As Double = pSistem.Qw(False) / 365
                    tempMocKotla = Math.Max(tempMocKotla, tempQwp / 6)
                End If
            Next
            Return tempMocKotla
        End Get
    End Property


    'QwslHranilnika()
    Public Function QwslHranilnika(ByVal mesec As Integer, ByVal izgube As Double, ByVal temperatura As Double, ByVal vol As Double) As Double
        ' Monthly storage loss from loss rate izgube, scaled by how far temperatura lies below a
        ' reference and multiplied by Dwm for the 1-based month. Type 15 with temperatura 20,
        ' izgube 2 and a stDniMesec entry of 31 gives 1.2*30/45*2*31 = 49.6. Type 17 uses the
        ' month entry unscaled, and other types pick the scaling by idNacinOgrevanja.
        Select Case CInt(pPodatki("idVrstaGTV"))
            Case 0 : Return 0
            Case 15
                Return 1.2 * (50 - temperatura) / 45 * izgube * Dwm(mesec)
            Case 17
                Return izgube * stDniMesec(mesec - 1)
            Case Else
                Select Case CInt(pPodatki("idNacinOgrevanja"))
                    Case 0 : Return 0
                    Case 2 : Return (50 - temperatura) / 50 * izgube * Dwm(mesec)
                    Case 6 : Return (55 - temperatura) / 45 * izgube * Dwm(mesec)
                    Case Else : Return 1.2 * (50 - temperatura) / 45 * izgube * Dwm(mesec)
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Recovered loss equals the whole generator loss when idNamestitev is 2, otherwise 0. Because
    ''' it calls Qwgl, it also refreshes the cached Qwgl entry.
    ''' </summary>
    Public Function Qrwhg(ByVal mesec As Integer, ByVal qw As Double) As Double
        If pPodatki("idNamestitev") = 2 Then
            Return Qwgl(mesec, qw)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Generator loss for month mesec and demand qw, also stored in pPodatki("Qwgl"). A qw of 0
    ''' returns 0 without touching the stored entry, so an earlier value stays there. Types 0, 15,
    ''' 17 and 18 store and return 0.
    ''' </summary>
    Public Function Qwgl(ByVal mesec As Integer, ByVal qw As Double) As Double
        If qw = 0 Then Return 0
        Select Case CInt(pPodatki("idVrstaGTV"))
            Case 0
                pPodatki("Qwgl") = 0
                Return 0
            Case 15, 17, 18
                pPodatki("Qwgl") = 0
                Return 0
            Case 16, 21, 20 'Toplozračni grelniki
                ' Without a positive idVrstaTP the method returns 0 before building the BDS key,
                ' and the stored Qwgl keeps its previous value.
                If pPodatki("idVrstaTP") <= 0 Then Return 0
                ' Class coefficient chosen by the number in idVrstaTP: idVrstaTP 3 reads BDS3,
                ' which PridobiVrednostiRazredTP loads.
                Dim BDS As Double = pPodatki("BDS" & CStr(pPodatki("idVrstaTP")))
                Dim TotWGT As Double = Math.Pow(pPodatki("mocTP"), 1 / 3) * BDS
                Dim TotWGT33 As Double = pPodatki("DS") * pPodatki("TempPrim") + (1 - pPodatki("DS")) * pSistem("TempTV")
                AnalizaTP = True
                ' Worked case: mocTP 8 and BDS 0.5 give TotWGT 2*0.5 = 1. DS 0.4, TempPrim 60 and
                ' TempTV 50 give 24 + 30 = 54. NotranjaTempKotel 20 and a month entry of 31 then
                ' give 1*34*31/365 ≈ 2.89.
                pPodatki("Qwgl") = (TotWGT * (TotWGT33 - pPodatki("NotranjaTempKotel")) * Dwm(mesec)) / 365
                Return pPodatki("Qwgl")
            Case Else
                Select Case CInt(pPodatki("idNacinOgrevanja"))
                    Case 0 'Brez vpliva ogrevanja
                        ' Dwm - Dhrod, clamped at 0. When it is 0 only the full-load Qwgl100 term
                        ' counts; otherwise Dwp times the zero-load QwglP0 term is added.
                        Dim Dwp As Double = Dwm(mesec) - Dhrod(mesec)
                        If Dwp < 0 Then Dwp = 0
                        If Dwp = 0 Then
                            pPodatki("Qwgl") = Qwgl100(mesec, qw) * Dwm(mesec)
                            Return pPodatki("Qwgl")
                        Else
                            pPodatki("Qwgl") = Qwgl100(mesec, qw) * Dwm(mesec) + Dwp * QwglP0(mesec, qw)
                            Return pPodatki("Qwgl")
                        End If
                    Case 2 'Izkoristek pri nazivni moči 100%
                        Dim DwmT As Double = Dwm(mesec)
                        ' Both guards protect divisors of the expression below: a zero month entry
                        ' or a zero izk100 returns 0 and leaves the stored Qwgl unchanged.
                        If DwmT = 0 Then Return 0
                        If pPodatki("izk100") = 0 Then Return 0
                        pPodatki("Qwgl") = (skupni.Tabela23.Fhs(pPodatki("idTabela23")) - pPodatki("izk100")) _
                        / pPodatki("izk100") * qw / DwmT * DwmT
                        Return pPodatki("Qwgl")
                    ' Same computation as Case 0, for every idNacinOgrevanja other than 0 and 2.
                    Case Else 'Brez vpliva ogrevanja
                        Dim Dwp As Double = Dwm(mesec) - Dhrod(mesec)
                        If Dwp < 0 Then Dwp = 0
                        If Dwp = 0 Then
                            pPodatki("Qwgl") = Qwgl100(mesec, qw) * Dwm(mesec)
                            Return pPodatki("Qwgl")
                        Else
                            pPodatki("Qwgl") = Qwgl100(mesec, qw) * Dwm(mesec) + Dwp * QwglP0(mesec, qw)
                            Return pPodatki("Qwgl")
                        End If

                End Select
        End Select
    End Function

    ''' <summary>
    ''' Loss at full load per month-entry unit: (Fhs - izk100)/izk100 of the demand, divided by Dwm.
    ''' Fhs 1.0, izk100 0.9, qw 310 and an entry of 31 give 0.1/0.9*310/31 ≈ 1.11. Zero izk100 or a
    ''' zero entry gives 0.
    ''' </summary>
    Private Function Qwgl100(ByVal mesec As Integer, ByVal qw As Double) As Double
        'Qwgl za vrednosti stopnje delovanja 100%
        If pPodatki("izk100") = 0 Then Return 0
        Dim DwmT As Double = Dwm(mesec)
        If DwmT = 0 Then Return 0
        Return (skupni.Tabela23.Fhs(pPodatki("idTabela23")) - pPodatki("izk100")) /
               pPodatki("izk100") * qw / DwmT
    End Function

    ''' <summary>
    ''' Zero-load loss: QwgO times mocKotla/izk100 times the gap Twd - Tw100 times Fhs. mesec is a
    ''' Double here and is passed on to QwgO and Tw100.
    ''' </summary>
    Private Function QwglP0(ByVal mesec As Double, ByVal qw As Double) As Double
        'Qwgl za vrednosti stopnje delovanja kotla 0%
        Return QwgO(mesec) * pPodatki("mocKotla") / pPodatki("izk100") * _
               (Twd() - Tw100(mesec, qw)) * skupni.Tabela23.Fhs(pPodatki("idTabela23"))
    End Function

    ''' <summary>
    ''' 24 minus the system's Z(False) when JeCirkulacija is set, otherwise 24; QwglP0 subtracts
    ''' Tw100 from it.
    ''' </summary>
    Private Function Twd() As Double
        'temperatura vode v nefunkcionalnem obdobju
        If pSistem.JeCirkulacija Then
            Return 24 - pSistem.Z(False)
        Else
            Return 24 'v primeru, če pogojno delovanje ogrevanja
        End If
    End Function

    ''' <summary>
    ''' Scales the qwg70 lookup for idTabela24 and mocKotla by (Owgm - NotranjaTempKotel)/50: Owgm
    ''' 50 with NotranjaTempKotel 20 gives 0.6 of the looked-up value.
    ''' </summary>
    Private Function QwgO(ByVal mesec As Double) As Double
        'Qwgl za stopnjo delovanja kotla 0%
        Return skupni.Tabela24.qwg70(pPodatki("idTabela24"), pPodatki("mocKotla")) * _
            ((Owgm() - pPodatki("NotranjaTempKotel")) / 50)
    End Function

    ''' <summary>
    ''' qw divided by Dwm times mocKotla: qw 620, mocKotla 20 and an entry of 31 give 1. A zero
    ''' product returns 0 instead of dividing.
    ''' </summary>
    Private Function Tw100(ByVal mesec As Double, ByVal qw As Double) As Double
        'temperatura vode pri 100% stopnji delovanja kotla
        Dim mocKotlaDni As Double = Dwm(mesec) * pPodatki("mocKotla")
        If mocKotlaDni = 0 Then Return 0
        Return qw / mocKotlaDni
    End Function

    ''' <summary>
    ''' 50 when the system has circulation, 40 otherwise; only QwgO uses it.
    ''' </summary>
    Private Function Owgm() As Double
        'Srednja temperatura vode na izstopu v crjku oz. kotla ali v grelniku
        If pSistem.JeCirkulacija Then
            Return 50
        Else
            Return 40
        End If
    End Function

    ''' <summary>
    ''' Converts the 1-based month to the 0-based stDniMesec index, so mesec 1 reads stDniMesec(0)
    ''' and mesec 12 reads stDniMesec(11).
    ''' </summary>
    Private Function Dwm(ByVal mesec As Integer) As Double
        'stevilo dni v mesecu
        Return stDniMesec(mesec - 1)
    End Function

    Private Function Dhrod(ByVal mesec As Double) As Double
        'stevilo dni v mesecu kurilne dobre
        Return Dwm(mesec)
    End Function

    ''' <summary>
    ''' Recovered share of 0.25 of Wwsaux; calling it also refreshes the stored Wsaux entry.
    ''' </summary>
    Public Function Qrwws(ByVal mesec As Integer, ByVal qw As Double) As Double
        Return 0.25 * Wwsaux(mesec, qw)
    End Function

    ''' <summary>
    ''' Pump auxiliary energy 0.001*mocCrpalke*qw*1.1/mocKotla, stored under the key Wsaux:
    ''' mocCrpalke 50, qw 1000 and mocKotla 20 give 2.75. idNacinOgrevanja 0, 2 and 6 store and
    ''' return 0. mocKotla 0 returns 0 but leaves the previous Wsaux.
    ''' </summary>
    Public Function Wwsaux(ByVal mesec As Integer, ByVal qw As Double) As Double
        Select Case CInt(pPodatki("idNacinOgrevanja"))
            Case 0, 2, 6 : pPodatki("Wsaux") = 0 : Return 0
            Case Else
                If pPodatki("mocKotla") = 0 Then Return 0
                pPodatki("Wsaux") = 0.001 * pPodatki("mocCrpalke") * qw * 1.1 / pPodatki("mocKotla")
                Return pPodatki("Wsaux")
        End Select
    End Function

    ''' <summary>
    ''' mocPN100 times Tw100 times Dwm, plus mocPNObrat times (24 - Tw100) times (Dwm - Dhrod);
    ''' stored in Wgaux before it is returned.
    ''' </summary>
    Public Function Wgaux(ByVal mesec As Integer, ByVal qw As Double) As Double
        pPodatki("Wgaux") =
        (pPodatki("mocPN100") * Tw100(mesec, qw)) * Dwm(mesec) +
        (pPodatki("mocPNObrat") * (24 - Tw100(mesec, qw))) * (Dwm(mesec) - Dhrod(mesec))
        Return pPodatki("Wgaux")
    End Function

    ''' <summary>
    ''' Recoverable share of 0.6 of Wgaux. A qw of 0 resets Wgaux to 0 and skips the computation.
    ''' </summary>
    Public Function Qrwwgaux(ByVal mesec As Integer, ByVal qw As Double) As Double 'mesec se pri določitvi ne uporablja
        If qw = 0 Then
            pPodatki("Wgaux") = 0
            Return 0
        End If
        Dim WSP As Double = 0.6
        Return Wgaux(mesec, qw) * 1 * WSP
    End Function

#End Region 'Energija za pripravo tople vode

#Region "Solarna sistema"
    'Qoutwsol()
    Public Function Qoutwsol(ByVal mesec As Integer, ByVal Qloadwsol As Double) As Double
        'Osnova ISO TC 180:2005
        Dim X As Double = Me.X(mesec, Qloadwsol)
        ' Monthly solar yield from the dimensionless ratios X and Y. Y depends on SSMesec, so
        ' PridobiSoncnoSevanje must run first. X depends on a storage in PovezaniHranilniki;
        ' without one X is 0.
        Dim Y As Double = Me.Y(mesec, Qloadwsol)

        ' Polynomial in Y and X (the X cubed term has coefficient 0) times the load, floored at 0.
        ' Y 0.5, X 1 and load 1000 give about 0.3927*1000 = 392.7.
        Dim tmpQ As Double =
            Math.Max(0, (1.029 * Y - 0.065 * X - 0.245 * (Y ^ 2) + _
            0.0018 * (X ^ 2) + 0.0215 * (Y ^ 3) + 0 * (X ^ 3)) * Qloadwsol)

        ' A yield above the load is replaced by 1.05 times the load; otherwise the polynomial
        ' result is returned.
        If tmpQ > Qloadwsol Then Return Qloadwsol * 1.05
        Return tmpQ
    End Function

    'X
    Private Function X(ByVal mesec As Integer, ByVal Qloadwsol As Double) As Double
        ' A zero load returns 0 before any division. G is a1 + 40*a2 + (5 + 0.5*A)/A with A the
        ' collector area povrsinaSSE; A 10 adds (5 + 5)/10 = 1. I0 is 97.4 - 1.32 times the
        ' monthly project temperature.
        If Qloadwsol = 0 Then Return 0
        Dim fp, I0, rezultat As Double
        Dim ApropriateArea As Double = pPodatki("povrsinaSSE")
        Dim G As Double
        G = pPodatki("a1") + pPodatki("a2") * 40 + (5 + 0.5 * ApropriateArea) / ApropriateArea
        I0 = 97.4 - 1.32 * pSistem.Projekt.MesecnaTemperatura(mesec)
        ' Count goes through PovezaniHranilniki, which creates the list, so povezaniH(0) below
        ' refers to an existing list. Only the first storage's volAku is used, taken whole for
        ' idVrstaOgrevanjaSSE 0 or 1, halved for 2 and multiplied by 0.34 for 3.
        If PovezaniHranilniki.Count >= 1 Then
            Select Case CInt(pPodatki("idVrstaOgrevanjaSSE"))
                Case 0, 1 : fp = CType(povezaniH(0), HranilnikToploteTV)("volAku")
                Case 2 : fp = CType(povezaniH(0), HranilnikToploteTV)("volAku") * 0.5
                Case 3 : fp = CType(povezaniH(0), HranilnikToploteTV)("volAku") * 0.34
            End Select
            ' Fourth root of 75*A over the storage volume: A 10 and volume 750 give 1. Without
            ' storage fp is 0, which makes the whole ratio 0.
            fp = (75 * ApropriateArea / fp) ^ (1 / 4)
        Else
            fp = 0
        End If
        ' Area, G, 0.9, the gap between I0 and the monthly temperature, fp, 24 and the stDniMesec
        ' entry, divided by 1000 and by the load.
        rezultat = ApropriateArea * G * 0.9 * (I0 - pSistem.Projekt.MesecnaTemperatura(mesec)) * fp * 24 * stDniMesec(mesec - 1) / 1000 / Qloadwsol
        Return rezultat
    End Function

    ''' <summary>
    ''' Area times IAM times 0.8 times 0.9 times the month's SSMesec and stDniMesec entries, divided
    ''' by 1000 and by the load; mesec is 1-based for both arrays.
    ''' </summary>
    Private Function Y(ByVal mesec As Integer, ByVal Qloadwsol As Double) As Double
        Dim ApropriateArea As Double = pPodatki("povrsinaSSE")
        Dim IAM As Double = pPodatki("IAM")
        Return (ApropriateArea * IAM * 0.8 * 0.9 * SSMesec(mesec - 1) * stDniMesec(mesec - 1)) / 1000 / Qloadwsol
    End Function

    ''' <summary>
    ''' izgubeRSSSE is a percentage of the solar output: 5 with an output of 1000 gives 50. The
    ''' value is returned, not stored.
    ''' </summary>
    Public Function Qdsoll(ByVal qutsol As Double) As Double
        Return pPodatki("izgubeRSSSE") / 100 * qutsol
    End Function

    ''' <summary>
    ''' Pump energy mocCrpalkeSSE times the month's stUrMesecSSE entry over 1000, stored in Wpsol.
    ''' It is 0 when a stored Qoutwsol entry equals 0. The Qoutwsol method does not write that key,
    ''' and with the key absent the pump energy is computed anyway.
    ''' </summary>
    Public Function Wpsol(ByVal mesec As Integer) As Double
        If Not pPodatki("Qoutwsol") Is Nothing Then
            If pPodatki("Qoutwsol") = 0 Then
                pPodatki("Wpsol") = 0
            Else
                pPodatki("Wpsol") = ((pPodatki("mocCrpalkeSSE") * stUrMesecSSE(mesec - 1)) / 1000)
            End If
        Else
            pPodatki("Wpsol") = ((pPodatki("mocCrpalkeSSE") * stUrMesecSSE(mesec - 1)) / 1000)
        End If
        Return pPodatki("Wpsol")
    End Function

    ''' <summary>
    ''' A quarter of Wpsol; calling it also refreshes the stored Wpsol entry.
    ''' </summary>
    Public Function Qdrhhsol(ByVal mesec As Integer) As Double
        Return 0.25 * Wpsol(mesec)
    End Function

#End Region

#Region "Toplotna crpalka"

    ''' <summary>
    ''' Heat pump electricity for the month, stored in Etc for PrimarnaEnergija, Co2, OVE and
    ''' IzracunajIzjeme. For idVrstaTC 1 the load is split over the temperature bins of the InfoTCN
    ''' chosen by korekcijaTC, each bin's WTCRazreda share divided by the COP at that bin. Other
    ''' kinds divide the whole load by one COP: load 300 and COP 3 give 100.
    ''' </summary>
    Public Function Etc(ByVal mesec As Integer, _
                        ByVal Qloadwsol As Double) As Double
        If pPodatki("idVrstaTC") = 1 Then
            Dim info As InfoTCN = CType(pSistem.Projekt.TCN(pPodatki("korekcijaTC")), InfoTCN)
            Etc = 0
            For i As Integer = 0 To info.RazrediTV - 1
                Etc += Qloadwsol * info.WTCRazreda(mesec, CInt(info(i)), CInt(info.Tdo(i))) / _
                    COP(mesec, info(i), info.Tdo(i))
            Next
        Else
            Etc = Qloadwsol / COP(mesec)
        End If
        pPodatki("Etc") = Etc
    End Function

    ''' <summary>
    ''' Extra heat pump energy, computed only when avtomaticnoDelovanje is set; otherwise 0 is
    ''' stored. The regulation share is max(0, TempTV - 55)/(TempTV - TempHV): 60 and 10 give 0.1.
    ''' The shortfall share is how far MocKotla times the power point falls below
    ''' InformativnaMocKotla, as a fraction of it. Both shares times the load, weighted per bin for
    ''' idVrstaTC 1, are stored in pbutc.
    ''' </summary>
    Public Function pbutc(ByVal mesec As Integer, ByVal Qloadwsol As Double) As Double
        If pPodatki("avtomaticnoDelovanje") Then
            Dim izgubaRegulacije As Double = Math.Max(0, pSistem("TempTV") - 55) / (pSistem("TempTV") - pSistem("TempHV"))
            Dim izgubaNefunkcionalnost As Double = 0
            Dim infMocKotla As Double = Me.InformativnaMocKotla
            Dim mocGen As Double = Me.MocKotla
            If pPodatki("idVrstaTC") = 1 Then
                Dim info As InfoTCN = CType(pSistem.Projekt.TCN(pPodatki("korekcijaTC")), InfoTCN)
                ' The entry starts at 0 because the loop adds into it with +=.
                pPodatki("pbutc") = 0
                For i As Integer = 0 To info.RazrediTV - 1
                    ' The bin named moc10 uses the interpolated Moc at that bin; every other bin
                    ' reads the pPodatki entry named by ImeRazreda directly.
                    If info.ImeRazreda(i) = "moc10" Then
                        izgubaNefunkcionalnost = Math.Max(0, infMocKotla - mocGen * Moc(mesec, info(i), info.Tdo(i))) / infMocKotla
                    Else
                        izgubaNefunkcionalnost = Math.Max(0, infMocKotla - mocGen * pPodatki(info.ImeRazreda(i))) / infMocKotla
                    End If
                    pPodatki("pbutc") += (izgubaRegulacije + izgubaNefunkcionalnost) * Qloadwsol * info.WTCRazreda(mesec, CInt(info(i)), CInt(info.Tdo(i)))
                Next
                Return pPodatki("pbutc")
            Else
                ' Worked case: InformativnaMocKotla 10, MocKotla 8 and Moc 1 give a shortfall of
                ' 0.2; with a regulation share of 0.1 and a load of 500 the result is 150.
                izgubaNefunkcionalnost = Math.Max(0, infMocKotla - mocGen * Moc(mesec)) / infMocKotla
                pPodatki("pbutc") = (izgubaRegulacije + izgubaNefunkcionalnost) * Qloadwsol
                Return pPodatki("pbutc")
            End If
        Else
            pPodatki("pbutc") = 0
            Return pPodatki("pbutc")
        End If
    End Function

    ''' <summary>
    ''' Heat pump auxiliary energy. Running hours per bin are the smaller of
    ''' load*weight/(Moc*MocKotla) and Trazreda*(24 - casMirovanja), since ((T*24)*(24 - c))/24
    ''' reduces to that. The hours are multiplied by (mocPrimarni + mocSekundarni)/1000 and stored
    ''' in Wtc.
    ''' </summary>
    Public Function Wtc(ByVal mesec As Integer, ByVal Qloadwsol As Double) As Double
        Dim mocGen As Double = Me.MocKotla
        If pPodatki("idVrstaTC") = 1 Then
            Dim vsotaWtc As Double = 0
            Dim info As InfoTCN = CType(pSistem.Projekt.TCN(pPodatki("korekcijaTC")), InfoTCN)
            For i As Integer = 0 To info.RazrediTV - 1
                Dim Trazreda As Double = info.Trazreda(mesec, CInt(info(i)), CInt(info.Tdo(i)))
                Dim WTCRazreda As Double = info.WTCRazreda(mesec, CInt(info(i)), CInt(info.Tdo(i)))
                Dim Wtcpomozni As Double = Math.Min(Qloadwsol * WTCRazreda / (Moc(mesec, info(i), info.Tdo(i)) * mocGen), ((Trazreda * 24) * (24 - pPodatki("casMirovanja"))) / 24)
                vsotaWtc += Wtcpomozni
            Next
            pPodatki("Wtc") = ((pPodatki("mocPrimarni") + pPodatki("mocSekundarni")) * 0.001) * vsotaWtc
        Else
            ' Worked case: a stDniMesec entry of 31 and casMirovanja 2 cap the hours at 682. Load
            ' 3000, MocKotla 8 and Moc 1 give 375 hours, below the cap, and mocPrimarni 200 plus
            ' mocSekundarni 100 give 0.3*375 = 112.5.
            Dim Wtcpomozni As Double = Math.Min(Qloadwsol / (mocGen * Moc(mesec)), ((stDniMesec(mesec - 1) * 24) * (24 - pPodatki("casMirovanja"))) / 24)
            pPodatki("Wtc") = ((pPodatki("mocPrimarni") + pPodatki("mocSekundarni")) * 0.001) * Wtcpomozni
        End If
        Return pPodatki("Wtc")
    End Function

#End Region 'TC

#Region "Skupne metode"

    ''' <summary>
    ''' One reference COP per kind: COP2 for 1, COP0 for 2, COP10 for 3 and 4. Any other kind ends
    ''' the function without a Return, which yields 0.
    ''' </summary>
    Public Function COP_TC() As Double
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 : Return pPodatki("COP2")
            Case 2 : Return pPodatki("COP0")
            Case 3, 4 : Return pPodatki("COP10")
        End Select
    End Function

    ''' <summary>
    ''' Piecewise linear lookup over the COP points at the temperature from Osoi; outside the first
    ''' and last point it holds the end value. Kind 1 uses the -7, 2, 7, 15 and 20 points, kind 2
    ''' the -5, 0, 5 and 10 points, and kinds 3 and 4 the 10 and 15 points. Tod and Tdo only matter
    ''' for kind 1, and other kinds return 0.
    ''' </summary>
    Private Function COP(ByVal mesec As Integer, _
                         Optional ByVal Tod As Double = 0, _
                         Optional ByVal Tdo As Double = 0) As Double
        Dim t As Double

        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 ' vzduh voda
                ' Tdo goes to upperT and Tod to lowerT; Osoi averages them. A bin from -2 to 4
                ' gives t 1, between -7 and 2, so COP7N 2 and COP2 3.1 give 2 + 8/9*1.1 ≈ 2.98.
                t = Osoi(mesec, Tdo, Tod)
                If t <= -7 Then
                    Return pPodatki("COP7N")
                ElseIf t < 2 Then
                    Return InterPolacija(-7, 2, t, pPodatki("COP7N"), pPodatki("COP2"))
                ElseIf t = 2 Then
                    Return pPodatki("COP2")
                ElseIf t < 7 Then
                    Return InterPolacija(2, 7, t, pPodatki("COP2"), pPodatki("COP7"))
                ElseIf t = 7 Then
                    Return pPodatki("COP7")
                ElseIf t < 15 Then
                    Return InterPolacija(7, 15, t, pPodatki("COP7"), pPodatki("COP15"))
                ElseIf t = 15 Then
                    Return pPodatki("COP15")
                ElseIf t < 20 Then
                    Return InterPolacija(15, 20, t, pPodatki("COP15"), pPodatki("COP20"))
                Else
                    Return pPodatki("COP20")
                End If

            Case 2 ' Brine voda
                t = Osoi(mesec)
                If t <= -5 Then
                    Return pPodatki("COP5N")
                ElseIf t < 0 Then
                    Return InterPolacija(-5, 0, t, pPodatki("COP5N"), pPodatki("COP0"))
                ElseIf t = 0 Then
                    Return pPodatki("COP0")
                ElseIf t < 5 Then
                    Return InterPolacija(0, 5, t, pPodatki("COP0"), pPodatki("COP5"))
                ElseIf t = 5 Then
                    Return pPodatki("COP5")
                ElseIf t < 10 Then
                    Return InterPolacija(5, 10, t, pPodatki("COP5"), pPodatki("COP10"))
                Else
                    Return pPodatki("COP10")
                End If

            Case 3, 4 ' plinska toplotna crpalka ali absorbcijska toplotna crpalke
                t = Osoi(mesec)
                If t <= 10 Then
                    Return pPodatki("COP10")
                ElseIf t < 15 Then
                    Return InterPolacija(10, 15, t, pPodatki("COP10"), pPodatki("COP15"))
                Else
                    Return pPodatki("COP15")
                End If
        End Select
    End Function

    ''' <summary>
    ''' Same piecewise scheme as COP over the moc points; pbutc and Wtc multiply the result by
    ''' MocKotla.
    ''' </summary>
    Private Function Moc(ByVal mesec As Integer, _
                    Optional ByVal Tod As Double = 0, _
                    Optional ByVal Tdo As Double = 0) As Double
        Dim t As Double
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 ' vzduh voda
                t = Osoi(mesec, Tdo, Tod)
                If t <= -7 Then
                    Return pPodatki("moc7N")
                ElseIf t < 2 Then
                    Return InterPolacija(-7, 2, t, pPodatki("moc7N"), pPodatki("moc2"))
                ElseIf t = 2 Then
                    Return pPodatki("moc2")
                ElseIf t < 7 Then
                    Return InterPolacija(2, 7, t, pPodatki("moc2"), pPodatki("moc7"))
                ElseIf t = 7 Then
                    Return pPodatki("moc7")
                ElseIf t < 15 Then
                    Return InterPolacija(7, 15, t, pPodatki("moc7"), pPodatki("moc15"))
                ElseIf t = 15 Then
                    Return pPodatki("moc15")
                ElseIf t < 20 Then
                    Return InterPolacija(15, 20, t, pPodatki("moc15"), pPodatki("moc20"))
                Else
                    Return pPodatki("moc20")
                End If


            Case 2 ' Brine voda
                t = Osoi(mesec)
                If t <= -5 Then
                    Return pPodatki("moc5N")
                ElseIf t < 0 Then
                    Return InterPolacija(-5, 0, t, pPodatki("moc5N"), pPodatki("moc0"))
                ElseIf t = 0 Then
                    Return pPodatki("moc0")
                ElseIf t < 5 Then
                    Return InterPolacija(0, 5, t, pPodatki("moc0"), pPodatki("moc5"))
                ElseIf t = 5 Then
                    Return pPodatki("moc5")
                ElseIf t < 10 Then
                    Return InterPolacija(5, 10, t, pPodatki("moc5"), pPodatki("moc10"))
                Else
                    Return pPodatki("moc10")
                End If

            Case 3, 4 ' plinska toplotna crpalka ali absorbcijska toplotna crpalke
                t = Osoi(mesec)
                If t <= 10 Then
                    Return pPodatki("moc10")
                ElseIf t < 15 Then
                    Return InterPolacija(10, 15, t, pPodatki("moc10"), pPodatki("moc15"))
                Else
                    Return pPodatki("moc15")
                End If
        End Select
    End Function

    ''' <summary>
    ''' Straight-line interpolation between (tlower, vlower) and (tupper, vupper): t 1 between -7
    ''' and 2 with values 2 and 3.1 gives 2 + 8/9*1.1. Callers pass fixed, distinct bounds, so the
    ''' divisor is never 0.
    ''' </summary>
    Private Function InterPolacija(ByVal tlower As Double, ByVal tupper As Double, _
                                   ByVal tsearch As Double, ByVal vlower As Double, _
                                   ByVal vupper As Double) As Double
        Return vlower + (tsearch - tlower) / (tupper - tlower) * (vupper - vlower)
    End Function

    ''' <summary>
    ''' Kind 1 averages the bin bounds (-2 and 4 give 1); the parameters are Integer, so Double
    ''' bounds from COP and Moc are rounded first. Kind 2 is 1.5 + 0.15 times the monthly
    ''' temperature, so 10 gives 3.0. Kinds 3 and 4 return tempVir, 10 by default, and any other
    ''' kind gives 0.
    ''' </summary>
    Private Function Osoi(ByVal mesec As Integer, _
                          Optional ByVal upperT As Integer = 0, _
                          Optional ByVal lowerT As Integer = 0) As Double
        Select Case CInt(pPodatki("idVrstaTC"))
            Case 1 'tabela
                Return (upperT + lowerT) / 2
            Case 2 ' zemlja voda
                Return 1.5 + 0.15 * pSistem.Projekt.MesecnaTemperatura(mesec)
            Case 3, 4 ' plinska TC ali absorbcijsko
                Return pPodatki("tempVir")
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Reads twelve monthly values for the project's irradiation zone, Naklon and Smer into SSMesec
    ''' by column order, Jan to Dec into index 0 to 11. It must run before Qoutwsol. With several
    ''' matching rows the last one wins; with none SSMesec keeps its earlier values.
    ''' </summary>
    Public Sub PridobiSoncnoSevanje()
        Const cmdStr As String = "SELECT a.Jan, a.Feb, a.Mar, a.Apr, a.Maj, a.Jun, a.Jul, a.Avg, " & _
                                 "a.Sep, a.Okt, a.Nov, a.Dec " & _
                                 "FROM SoncnoObsevanje AS a WHERE a.ConaSoncnoSevanje = ? AND a.Naklon = ? AND a.Smer = ?"
        Dim cmd As OleDbCommand
        Dim param1, param2, param3 As OleDbParameter
        Dim reader As OleDbDataReader = Nothing
        Dim i As Int16
        cmd = New OleDbCommand(cmdStr, con)
        param1 = cmd.Parameters.Add("ConaSoncnoSevanje", OleDbType.VarChar)
        param1.Value = Sistem.Projekt.ConaSoncnegaObsevanja
        param2 = cmd.Parameters.Add("Naklon", OleDbType.Integer)
        param2.Value = pPodatki("Naklon")
        param3 = cmd.Parameters.Add("Smer", OleDbType.VarChar)
        ' A Naklon of 0 always queries Smer "NI", whatever Smer is stored.
        If pPodatki("Naklon") = 0 Then
            param3.Value = "NI"
        Else
            param3.Value = pPodatki("Smer")
        End If
        Try
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                While reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        SSMesec(i) = reader.GetValue(i)
                    Next
                End While
            End If
        Catch e As Exception
            Throw New Exception("<Pridobi mesečne podatke sončno sevanje>" & vbLf & e.Message)
        Finally
            If Not reader Is Nothing Then reader.Close()
        End Try
    End Sub

#End Region ' skupaj sistemi

#Region "Vmesnik s podatkovno bazo"

#Region "Privatne metode"

    ''' <summary>
    ''' Only grid column 2 maps to a key; the generator kind picks the array and row - 1 the entry,
    ''' so kind 16, row 1 gives mocTP. A row beyond the array length throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Function RowColName(ByVal row As Short, _
                                ByVal col As Short) As String
        If col <> 2 Then Return ""
        Select Case CInt(pPodatki("idVrstaGTV"))
            Case 15 'Toplotne crpalke
                Return col2StringsTC(row - 1)
            Case 16, 20, 21 ' toplozračniogrevalniki
                Return col2StringsTP(row - 1)
            Case 17 'solarni sistemi
                Return col2StringsSSE(row - 1)
            Case Else
                Return col2StringsSplosno(row - 1)
        End Select
    End Function

    ''' <summary>
    ''' Prefix from row, suffix from col: row 2, col 3 gives "moc0". Rows other than 1 and 2 give
    ''' the bare suffix, such as "7N".
    ''' </summary>
    Private Function KarakteristikeTCRowColName(ByVal row As Short, _
                                                ByVal col As Short) As String
        Dim rez As String = ""
        Select Case row
            Case 1 : rez = "COP"
            Case 2 : rez = "moc"
        End Select
        Return rez & row2StringsKarakteristikeTC(col - 1)
    End Function

    ''' <summary>
    ''' Sets a default for each key the record and the calculations read, so computations see 0 or
    ''' "" instead of Nothing before loading. Priority is "1", automatic operation is on, and del01
    ''' to del12 are 100; the {0:00} format pads, so i 3 gives del03. Type-specific defaults come
    ''' from InitVrednostiPosebno, followed by the table ids and NotranjaTempKotel.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idGTV") = -1
        pPodatki("idProjekt") = -1
        pPodatki("naziv") = ""
        pPodatki("idVirEnergije") = 0
        pPodatki("VirEnergije") = ""
        pPodatki("idVrstaGTV") = 0
        pPodatki("VrstaGTV") = ""
        pPodatki("prioriteta") = "1"
        pPodatki("avtomaticnoDelovanje") = True
        For i As Int16 = 1 To 12
            pPodatki(String.Format("del{0:00}", i)) = 100
        Next
        InitVrednostiPosebno()
        pPodatki("idTabela24") = 0
        pPodatki("idTabela23") = 0
        pPodatki("idTabela17") = 0
        pPodatki("idTabela13") = 0
        pPodatki("idTabela16") = 0
        pPodatki("NotranjaTempKotel") = 0
    End Sub

    ''' <summary>
    ''' Resets the type-specific fields of all generator kinds at once, leaving name, source, type,
    ''' priority and shares untouched. tempIzstop 35, tempVir 10 and korekcijaTC True are the only
    ''' defaults that are neither 0, "" nor False. Naklon 0 makes PridobiSoncnoSevanje query Smer
    ''' "NI".
    ''' </summary>
    Public Sub InitVrednostiPosebno()
        pPodatki("idNamestitev") = 0
        pPodatki("Namestitev") = ""
        pPodatki("idVrstaRK") = 0
        pPodatki("VrstaRK") = ""
        pPodatki("idNacinOgrevanja") = 0
        pPodatki("NacinOgrevanja") = ""
        pPodatki("privzeteVrednosti") = False
        pPodatki("mocKotla") = 0
        pPodatki("izk100") = 0
        pPodatki("mocPN100") = 0
        pPodatki("mocPNObrat") = 0
        pPodatki("mocCrpalke") = 0

        pPodatki("povrsinaSSE") = 0
        pPodatki("idVrstaSSE") = 0
        pPodatki("VrstaSSE") = ""
        pPodatki("Smer") = ""
        pPodatki("Naklon") = 0
        pPodatki("idVrstaOgrevanjaSSE") = 0
        pPodatki("VrstaOgrevanjaSSE") = ""
        pPodatki("izgubeRSSSE") = 0
        pPodatki("mocCrpalkeSSE") = 0
        pPodatki("a1") = 0
        pPodatki("a2") = 0
        pPodatki("IAM") = 0

        pPodatki("idVrstaTC") = 0
        pPodatki("VrstaTC") = ""
        pPodatki("idIzdelavaTC") = 0
        pPodatki("IzdelavaTC") = ""
        pPodatki("idDelovanjeTC") = 0
        pPodatki("DelovanjeTC") = ""
        pPodatki("mocTC") = 0
        pPodatki("bivalentnaTocka") = 0
        pPodatki("SpodnjaTempTC") = 0
        pPodatki("casMirovanja") = 0
        pPodatki("mocPrimarni") = 0
        pPodatki("mocSekundarni") = 0
        pPodatki("COP7N") = 0
        pPodatki("COP7") = 0
        pPodatki("COP2") = 0
        pPodatki("COP5N") = 0
        pPodatki("COP5") = 0
        pPodatki("COP0") = 0
        pPodatki("COP10") = 0
        pPodatki("COP15") = 0
        pPodatki("COP20") = 0
        pPodatki("moc7N") = 0
        pPodatki("moc7") = 0
        pPodatki("moc2") = 0
        pPodatki("moc5N") = 0
        pPodatki("moc5") = 0
        pPodatki("moc0") = 0
        pPodatki("moc10") = 0
        pPodatki("moc15") = 0
        pPodatki("moc20") = 0
        pPodatki("tempIzstop") = 35
        pPodatki("tempVir") = 10
        pPodatki("korekcijaTC") = True

        pPodatki("mocTP") = 0
        pPodatki("idRazredTP") = 0
        pPodatki("RazredTP") = ""
        pPodatki("idVrstaTP") = 0
        pPodatki("VrstaTP") = ""
        pPodatki("TempPrim") = 0
        pPodatki("DS") = 0
        pPodatki("BDS1") = 0
        pPodatki("BDS2") = 0
        pPodatki("BDS3") = 0
        pPodatki("BDS4") = 0

    End Sub

    ''' <summary>
    ''' INSERT with positional ? placeholders: OLE DB binds them in the order of Parameters.Add, not
    ''' by name, so each Add must follow the column list, and adding or moving a column needs both
    ''' changed. idSistem and idProjekt come from Sistem, not pPodatki, so the row belongs to the
    ''' current system. It either returns True or throws.
    ''' </summary>
    Private Function VstaviSistem() As Boolean
        Const cmdStr As String = "INSERT INTO GeneratorTV (idSistem, idProjekt, naziv, idVirEnergije, " & _
        "idVrstaGTV, prioriteta, idNamestitev, idVrstaRK, idNacinOgrevanja, privzeteVrednosti, mocKotla, izk100, " & _
        "mocPN100, mocPNObrat, mocCrpalke, povrsinaSSE, idVrstaSSE, Smer, Naklon, idVrstaOgrevanjaSSE, izgubeRSSSE, " & _
        "mocCrpalkeSSE, idVrstaTC, idIzdelavaTC, idDelovanjeTC, mocTC, bivalentnaTocka, " & _
        "SpodnjaTempTC, casMirovanja, mocPrimarni, mocSekundarni, COP7N, COP7, COP2, COP5N, COP0, COP5, COP10, COP15, " & _
        "COP20, moc7N, " & _
        " moc7, moc2, moc5N, moc0, moc5, moc10, moc15, moc20, tempIzstop, " & _
        "tempVir, idVrstaTP, idRazredTP, mocTP, avtomaticnoDelovanje, " & _
        "del01, del02, del03, del04, del05, del06, del07, del08, del09, del10, del11, del12, " & _
        "korekcijaTC) " & _
        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
        "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
        "?, ?, " & _
        "?, ?, ?, ?, ?, ?, ?, " & _
        "?, " & _
        "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
        "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(cmdStr, con)
        Dim param1, param2 As OleDbParameter
        param1 = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param1.Value = Sistem.Id
        param2 = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        param2.Value = Sistem.Projekt.Id

        Dim paramNaziv As OleDbParameter = cmd.Parameters.Add("Naziv", OleDbType.VarChar)
        paramNaziv.Value = pPodatki("naziv")

        Dim paramIdVirEnergije As OleDbParameter = cmd.Parameters.Add("idVirEnergije", OleDbType.Integer)
        paramIdVirEnergije.Value = pPodatki("idVirEnergije")
        Dim paramIdVrstaGT As OleDbParameter = cmd.Parameters.Add("idVrstaGT", OleDbType.Integer)
        paramIdVrstaGT.Value = pPodatki("idVrstaGTV")

        Dim paramPrioriteta As OleDbParameter = cmd.Parameters.Add("prioriteta", OleDbType.VarChar)
        paramPrioriteta.Value = pPodatki("prioriteta")

        Dim paramIdNamestitev As OleDbParameter = cmd.Parameters.Add("idNamestitev", OleDbType.Integer)
        paramIdNamestitev.Value = pPodatki("idNamestitev")
        Dim paramIdVrstaRK As OleDbParameter = cmd.Parameters.Add("idVrstaRK", OleDbType.Integer)
        paramIdVrstaRK.Value = pPodatki("idVrstaRK")
        Dim paramIdNacinOgrevanja As OleDbParameter = cmd.Parameters.Add("idNacinOgrevanja", OleDbType.Integer)
        paramIdNacinOgrevanja.Value = pPodatki("idNacinOgrevanja")
        Dim paramPrivzeteVrednosti As OleDbParameter = cmd.Parameters.Add("privzeteVrednosti", OleDbType.Boolean)
        paramPrivzeteVrednosti.Value = pPodatki("privzeteVrednosti")
        Dim paramMocKotla As OleDbParameter = cmd.Parameters.Add("mocKotla", OleDbType.Double)
        paramMocKotla.Value = pPodatki("mocKotla")
        Dim paramIzk100 As OleDbParameter = cmd.Parameters.Add("izk100", OleDbType.Double)
        paramIzk100.Value = pPodatki("izk100")
        Dim paramMocPN100 As OleDbParameter = cmd.Parameters.Add("mocPN100", OleDbType.Double)
        paramMocPN100.Value = pPodatki("mocPN100")
        Dim paramMocPNObrat As OleDbParameter = cmd.Parameters.Add("mocPNObrat", OleDbType.Double)
        paramMocPNObrat.Value = pPodatki("mocPNObrat")
        Dim paramMocCrpalke As OleDbParameter = cmd.Parameters.Add("mocCrpalke", OleDbType.Double)
        paramMocCrpalke.Value = pPodatki("mocCrpalke")
        Dim paramPovrsinaSSE As OleDbParameter = cmd.Parameters.Add("povrsinaSSE", OleDbType.Double)
        paramPovrsinaSSE.Value = pPodatki("povrsinaSSE")
        Dim paramIdVrstaSSE As OleDbParameter = cmd.Parameters.Add("idVrstaSSE", OleDbType.Integer)
        paramIdVrstaSSE.Value = pPodatki("idVrstaSSE")
        ' Smer is sent as VarChar of size 2 and Naklon as an unsigned tiny integer.
        Dim paramSmer As OleDbParameter = cmd.Parameters.Add("Smer", OleDbType.VarChar, 2)
        paramSmer.Value = pPodatki("Smer")
        Dim paramNaklon As OleDbParameter = cmd.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        paramNaklon.Value = pPodatki("Naklon")
        Dim paramIdVrstaOgrevanjaSSE As OleDbParameter = cmd.Parameters.Add("idVrstaOgrevanjaSSE", OleDbType.Integer)
        paramIdVrstaOgrevanjaSSE.Value = pPodatki("idVrstaOgrevanjaSSE")
        Dim paramIzgubeRSSSE As OleDbParameter = cmd.Parameters.Add("izgubeRSSSE", OleDbType.Double)
        paramIzgubeRSSSE.Value = pPodatki("izgubeRSSSE")
        Dim paramMocCrpalkeSSE As OleDbParameter = cmd.Parameters.Add("mocCrpalkeSSE", OleDbType.Double)
        paramMocCrpalkeSSE.Value = pPodatki("mocCrpalkeSSE")
        Dim paramIdVrstaTC As OleDbParameter = cmd.Parameters.Add("idVrstaTC", OleDbType.Integer)
        paramIdVrstaTC.Value = pPodatki("idVrstaTC")
        Dim paramIdIzdelavaTC As OleDbParameter = cmd.Parameters.Add("idIzdelavaTC", OleDbType.Integer)
        paramIdIzdelavaTC.Value = pPodatki("idIzdelavaTC")
        Dim paramIdDelovanjeTC As OleDbParameter = cmd.Parameters.Add("idDelovanjeTC", OleDbType.Integer)
        paramIdDelovanjeTC.Value = pPodatki("idDelovanjeTC")
        Dim paramMocTC As OleDbParameter = cmd.Parameters.Add("mocTC", OleDbType.Double)
        paramMocTC.Value = pPodatki("mocTC")
        Dim paramBivalentnaTocka As OleDbParameter = cmd.Parameters.Add("bivalentnaTocka", OleDbType.Double)
        paramBivalentnaTocka.Value = pPodatki("bivalentnaTocka")
        Dim paramSpodnjaTempTC As OleDbParameter = cmd.Parameters.Add("SpodnjaTempTC", OleDbType.Double)
        paramSpodnjaTempTC.Value = pPodatki("SpodnjaTempTC")
        Dim paramCasMirovanja As OleDbParameter = cmd.Parameters.Add("casMirovanja", OleDbType.Double)
        paramCasMirovanja.Value = pPodatki("casMirovanja")
        Dim paramMocPrimarni As OleDbParameter = cmd.Parameters.Add("mocPrimarni", OleDbType.Double)
        paramMocPrimarni.Value = pPodatki("mocPrimarni")
        Dim paramMocSekundarni As OleDbParameter = cmd.Parameters.Add("mocSekundarni", OleDbType.Double)
        paramMocSekundarni.Value = pPodatki("mocSekundarni")
        Dim paramCOP7N As OleDbParameter = cmd.Parameters.Add("COP7N", OleDbType.Double)
        paramCOP7N.Value = pPodatki("COP7N")
        Dim paramCOP7 As OleDbParameter = cmd.Parameters.Add("COP7", OleDbType.Double)
        paramCOP7.Value = pPodatki("COP7")
        Dim paramCOP2 As OleDbParameter = cmd.Parameters.Add("COP2", OleDbType.Double)
        paramCOP2.Value = pPodatki("COP2")
        Dim paramCOP5N As OleDbParameter = cmd.Parameters.Add("COP5N", OleDbType.Double)
        paramCOP5N.Value = pPodatki("COP5N")
        Dim paramCOP0 As OleDbParameter = cmd.Parameters.Add("COP0", OleDbType.Double)
        paramCOP0.Value = pPodatki("COP0")
        Dim paramCOP5 As OleDbParameter = cmd.Parameters.Add("COP5", OleDbType.Double)
        paramCOP5.Value = pPodatki("COP5")
        Dim paramCOP10 As OleDbParameter = cmd.Parameters.Add("COP10", OleDbType.Double)
        paramCOP10.Value = pPodatki("COP10")
        Dim paramCOP15 As OleDbParameter = cmd.Parameters.Add("COP15", OleDbType.Double)
        paramCOP15.Value = pPodatki("COP15")
        Dim paramCOP20 As OleDbParameter = cmd.Parameters.Add("COP20", OleDbType.Double)
        paramCOP20.Value = pPodatki("COP20")
        Dim paramMoc7N As OleDbParameter = cmd.Parameters.Add("moc7N", OleDbType.Double)
        paramMoc7N.Value = pPodatki("moc7N")
        Dim paramMoc7 As OleDbParameter = cmd.Parameters.Add("moc7", OleDbType.Double)
        paramMoc7.Value = pPodatki("moc7")
        Dim paramMoc2 As OleDbParameter = cmd.Parameters.Add("moc2", OleDbType.Double)
        paramMoc2.Value = pPodatki("moc2")
        Dim paramMoc5N As OleDbParameter = cmd.Parameters.Add("moc5N", OleDbType.Double)
        paramMoc5N.Value = pPodatki("moc5N")
        Dim paramMoc0 As OleDbParameter = cmd.Parameters.Add("moc0", OleDbType.Double)
        paramMoc0.Value = pPodatki("moc0")
        Dim paramMoc5 As OleDbParameter = cmd.Parameters.Add("moc5", OleDbType.Double)
        paramMoc5.Value = pPodatki("moc5")
        Dim paramMoc10 As OleDbParameter = cmd.Parameters.Add("moc10", OleDbType.Double)
        paramMoc10.Value = pPodatki("moc10")
        Dim paramMoc15 As OleDbParameter = cmd.Parameters.Add("moc15", OleDbType.Double)
        paramMoc15.Value = pPodatki("moc15")
        Dim paramMoc20 As OleDbParameter = cmd.Parameters.Add("moc20", OleDbType.Double)
        paramMoc20.Value = pPodatki("moc20")
        Dim paramTempIzstop As OleDbParameter = cmd.Parameters.Add("tempIzstop", OleDbType.Double)
        paramTempIzstop.Value = pPodatki("tempIzstop")
        Dim paramTempVir As OleDbParameter = cmd.Parameters.Add("tempVir", OleDbType.Double)
        paramTempVir.Value = pPodatki("tempVir")

        Dim paramIdVrstaTP As OleDbParameter = cmd.Parameters.Add("idVrstaTP", OleDbType.Integer)
        paramIdVrstaTP.Value = pPodatki("idVrstaTP")
        Dim paramIdRazredTP As OleDbParameter = cmd.Parameters.Add("idRazredTP", OleDbType.Integer)
        paramIdRazredTP.Value = pPodatki("idRazredTP")
        Dim paramMocTP As OleDbParameter = cmd.Parameters.Add("mocTP", OleDbType.Double)
        paramMocTP.Value = pPodatki("mocTP")

        Dim paramAvtDelovanje As OleDbParameter = cmd.Parameters.Add("avtomaticnoDelovanje", OleDbType.Boolean)
        paramAvtDelovanje.Value = pPodatki("avtomaticnoDelovanje")
        ' The twelve shares are added in loop order, del01 first, which matches their order in the
        ' column list.
        For i As Integer = 1 To 12
            Dim paramDel As OleDbParameter = cmd.Parameters.Add(String.Format("del{0:00}", i), OleDbType.Double)
            paramDel.Value = pPodatki(String.Format("del{0:00}", i))
        Next
        Dim paramkorekcijaTC As OleDbParameter = cmd.Parameters.Add("korekcijaTC", OleDbType.Boolean)
        paramkorekcijaTC.Value = pPodatki("korekcijaTC")

        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Vstavi generator tople vode>" & vbLf & e.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same positional rule as VstaviSistem. The SET list ends with korekcijaTC, and idGTV is bound
    ''' last for the WHERE. idSistem and idProjekt are not rewritten.
    ''' </summary>
    Private Sub AzurirajSistem()
        Const cmdStr As String = "UPDATE GeneratorTV SET " & _
            "Naziv=?, " & _
            "idVirEnergije=?, " & _
            "idVrstaGTV=?, " & _
            "prioriteta=?, " & _
            "idNamestitev=?, " & _
            "idVrstaRK=?, " & _
            "idNacinOgrevanja =?, " & _
            "privzeteVrednosti=?, " & _
            "mocKotla=?, " & _
            "izk100=?, " & _
            "mocPN100=?, " & _
            "mocPNObrat=?, " & _
            " mocCrpalke=?, " & _
            "povrsinaSSE=?, " & _
            "idVrstaSSE=?, " & _
            "Smer=?, " & _
            "Naklon=?, " & _
            "idVrstaOgrevanjaSSE=?, " & _
            "izgubeRSSSE=?, " & _
            "mocCrpalkeSSE=?, " & _
            "idVrstaTC=?, " & _
            "idIzdelavaTC=?, " & _
            "idDelovanjeTC=?, " & _
            "mocTC=?, " & _
            "bivalentnaTocka=?, " & _
            "SpodnjaTempTC=?, " & _
            "casMirovanja=?, " & _
            "mocPrimarni=?, " & _
            "mocSekundarni=?, " & _
            "COP7N=?, " & _
            "COP7=?, " & _
            "COP2=?, " & _
            "COP5N=?, " & _
            "COP0=?, " & _
            "COP5=?, " & _
            "COP10=?, " & _
            "COP15=?, " & _
            "COP20=?, " & _
            "moc7N=?, " & _
            "moc7=?, " & _
            "moc2=?, " & _
            "moc5N=?, " & _
            "moc0=?, " & _
            "moc5=?, " & _
            "moc10=?, " & _
            "moc15=?, " & _
            "moc20=?, " & _
            "tempIzstop=?, " & _
            "tempVir=?, " & _
            "idVrstaTP = ?, " & _
            "idRazredTP = ?, " & _
            "mocTP = ?, " & _
            "avtomaticnoDelovanje=?, " & _
            "del01=?, " & _
            "del02=?, " & _
            "del03=?, " & _
            "del04=?, " & _
            "del05=?, " & _
            "del06=?, " & _
            "del07=?, " & _
            "del08=?, " & _
            "del09=?, " & _
            "del10=?, " & _
            "del11=?, " & _
            "del12=?, " & _
            "korekcijaTC=? " & _
            "WHERE idGTV = ?"

        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(cmdStr, con)

        Dim paramNaziv As OleDbParameter = cmd.Parameters.Add("Naziv", OleDbType.VarChar)
        paramNaziv.Value = pPodatki("naziv")

        Dim paramIdVirEnergije As OleDbParameter = cmd.Parameters.Add("idVirEnergije", OleDbType.Integer)
        paramIdVirEnergije.Value = pPodatki("idVirEnergije")
        Dim paramIdVrstaGTV As OleDbParameter = cmd.Parameters.Add("idVrstaGTV", OleDbType.Integer)
        paramIdVrstaGTV.Value = pPodatki("idVrstaGTV")
        Dim paramPrioriteta As OleDbParameter = cmd.Parameters.Add("prioriteta", OleDbType.VarChar)
        paramPrioriteta.Value = pPodatki("prioriteta")

        Dim paramIdNamestitev As OleDbParameter = cmd.Parameters.Add("idNamestitev", OleDbType.Integer)
        paramIdNamestitev.Value = pPodatki("idNamestitev")
        Dim paramIdVrstaRK As OleDbParameter = cmd.Parameters.Add("idVrstaRK", OleDbType.Integer)
        paramIdVrstaRK.Value = pPodatki("idVrstaRK")
        Dim paramIdNacinOgrevanja As OleDbParameter = cmd.Parameters.Add("idNacinOgrevanja", OleDbType.Integer)
        paramIdNacinOgrevanja.Value = pPodatki("idNacinOgrevanja")
        Dim paramPrivzeteVrednosti As OleDbParameter = cmd.Parameters.Add("privzeteVrednosti", OleDbType.Boolean)
        paramPrivzeteVrednosti.Value = pPodatki("privzeteVrednosti")
        Dim paramMocKotla As OleDbParameter = cmd.Parameters.Add("mocKotla", OleDbType.Double)
        paramMocKotla.Value = pPodatki("mocKotla")
        Dim paramizk100 As OleDbParameter = cmd.Parameters.Add("izk100", OleDbType.Double)
        paramizk100.Value = pPodatki("izk100")
        Dim paramMocPN100 As OleDbParameter = cmd.Parameters.Add("mocPN100", OleDbType.Double)
        paramMocPN100.Value = pPodatki("mocPN100")
        Dim paramMocPNObrat As OleDbParameter = cmd.Parameters.Add("mocPNObrat", OleDbType.Double)
        paramMocPNObrat.Value = pPodatki("mocPNObrat")
        Dim paramMocCrpalke As OleDbParameter = cmd.Parameters.Add("mocCrpalke", OleDbType.Double)
        paramMocCrpalke.Value = pPodatki("mocCrpalke")
        Dim paramPovrsinaSSE As OleDbParameter = cmd.Parameters.Add("povrsinaSSE", OleDbType.Double)
        paramPovrsinaSSE.Value = pPodatki("povrsinaSSE")
        Dim paramIdVrstaSSE As OleDbParameter = cmd.Parameters.Add("idVrstaSSE", OleDbType.Integer)
        paramIdVrstaSSE.Value = pPodatki("idVrstaSSE")
        Dim paramEnota As OleDbParameter = cmd.Parameters.Add("Smer", OleDbType.VarChar, 2)
        paramEnota.Value = pPodatki("Smer")
        Dim paramNaklon As OleDbParameter = cmd.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        paramNaklon.Value = pPodatki("Naklon")
        Dim paramIdVrstaOgrevanjaSSE As OleDbParameter = cmd.Parameters.Add("idVrstaOgrevanjaSSE", OleDbType.Integer)
        paramIdVrstaOgrevanjaSSE.Value = pPodatki("idVrstaOgrevanjaSSE")
        Dim paramIzgubeRSSSE As OleDbParameter = cmd.Parameters.Add("izgubeRSSSE", OleDbType.Double)
        paramIzgubeRSSSE.Value = pPodatki("izgubeRSSSE")
        Dim paramMocCrpalkeSSE As OleDbParameter = cmd.Parameters.Add("mocCrpalkeSSE", OleDbType.Double)
        paramMocCrpalkeSSE.Value = pPodatki("mocCrpalkeSSE")
        Dim paramIdVrstaTC As OleDbParameter = cmd.Parameters.Add("idVrstaTC", OleDbType.Integer)
        paramIdVrstaTC.Value = pPodatki("idVrstaTC")
        Dim paramIdIzdelavaTC As OleDbParameter = cmd.Parameters.Add("idIzdelavaTC", OleDbType.Integer)
        paramIdIzdelavaTC.Value = pPodatki("idIzdelavaTC")
        Dim paramIdDelovanjeTC As OleDbParameter = cmd.Parameters.Add("idDelovanjeTC", OleDbType.Integer)
        paramIdDelovanjeTC.Value = pPodatki("idDelovanjeTC")
        Dim paramMocTC As OleDbParameter = cmd.Parameters.Add("mocTC", OleDbType.Double)
        paramMocTC.Value = pPodatki("mocTC")
        Dim paramBivalentnaTocka As OleDbParameter = cmd.Parameters.Add("bivalentnaTocka", OleDbType.Double)
        paramBivalentnaTocka.Value = pPodatki("bivalentnaTocka")
        Dim paramSpodnjaTempTC As OleDbParameter = cmd.Parameters.Add("SpodnjaTempTC", OleDbType.Double)
        paramSpodnjaTempTC.Value = pPodatki("SpodnjaTempTC")
        Dim paramCasMirovanja As OleDbParameter = cmd.Parameters.Add("casMirovanja", OleDbType.Double)
        paramCasMirovanja.Value = pPodatki("casMirovanja")
        Dim paramMocPrimarni As OleDbParameter = cmd.Parameters.Add("mocPrimarni", OleDbType.Double)
        paramMocPrimarni.Value = pPodatki("mocPrimarni")
        Dim paramMocSekundarni As OleDbParameter = cmd.Parameters.Add("mocSekundarni", OleDbType.Double)
        paramMocSekundarni.Value = pPodatki("mocSekundarni")
        Dim paramCOP7N As OleDbParameter = cmd.Parameters.Add("COP7N", OleDbType.Double)
        paramCOP7N.Value = pPodatki("COP7N")
        Dim paramCOP7 As OleDbParameter = cmd.Parameters.Add("COP7", OleDbType.Double)
        paramCOP7.Value = pPodatki("COP7")
        Dim paramCOP2 As OleDbParameter = cmd.Parameters.Add("COP2", OleDbType.Double)
        paramCOP2.Value = pPodatki("COP2")
        Dim paramCOP5N As OleDbParameter = cmd.Parameters.Add("COP5N", OleDbType.Double)
        paramCOP5N.Value = pPodatki("COP5N")
        Dim paramCOP0 As OleDbParameter = cmd.Parameters.Add("COP0", OleDbType.Double)
        paramCOP0.Value = pPodatki("COP0")
        Dim paramCOP5 As OleDbParameter = cmd.Parameters.Add("COP5", OleDbType.Double)
        paramCOP5.Value = pPodatki("COP5")
        Dim paramCOP10 As OleDbParameter = cmd.Parameters.Add("COP10", OleDbType.Double)
        paramCOP10.Value = pPodatki("COP10")
        Dim paramCOP15 As OleDbParameter = cmd.Parameters.Add("COP15", OleDbType.Double)
        paramCOP15.Value = pPodatki("COP15")
        Dim paramCOP20 As OleDbParameter = cmd.Parameters.Add("COP20", OleDbType.Double)
        paramCOP20.Value = pPodatki("COP20")
        Dim paramMoc7N As OleDbParameter = cmd.Parameters.Add("moc7N", OleDbType.Double)
        paramMoc7N.Value = pPodatki("moc7N")
        Dim paramMoc7 As OleDbParameter = cmd.Parameters.Add("moc7", OleDbType.Double)
        paramMoc7.Value = pPodatki("moc7")
        Dim paramMoc2 As OleDbParameter = cmd.Parameters.Add("moc2", OleDbType.Double)
        paramMoc2.Value = pPodatki("moc2")
        Dim paramMoc5N As OleDbParameter = cmd.Parameters.Add("moc5N", OleDbType.Double)
        paramMoc5N.Value = pPodatki("moc5N")
        Dim paramMoc0 As OleDbParameter = cmd.Parameters.Add("moc0", OleDbType.Double)
        paramMoc0.Value = pPodatki("moc0")
        Dim paramMoc5 As OleDbParameter = cmd.Parameters.Add("moc5", OleDbType.Double)
        paramMoc5.Value = pPodatki("moc5")
        Dim paramMoc10 As OleDbParameter = cmd.Parameters.Add("moc10", OleDbType.Double)
        paramMoc10.Value = pPodatki("moc10")
        Dim paramMoc15 As OleDbParameter = cmd.Parameters.Add("moc15", OleDbType.Double)
        paramMoc15.Value = pPodatki("moc15")
        Dim paramMoc20 As OleDbParameter = cmd.Parameters.Add("moc20", OleDbType.Double)
        paramMoc20.Value = pPodatki("moc20")
        Dim paramTempIzstop As OleDbParameter = cmd.Parameters.Add("tempIzstop", OleDbType.Double)
        paramTempIzstop.Value = pPodatki("tempIzstop")
        Dim paramTempVir As OleDbParameter = cmd.Parameters.Add("tempVir", OleDbType.Double)
        paramTempVir.Value = pPodatki("tempVir")
        Dim paramIdVrstaTP As OleDbParameter = cmd.Parameters.Add("idVrstaTP", OleDbType.Integer)
        paramIdVrstaTP.Value = pPodatki("idVrstaTP")
        Dim paramIdRazredTP As OleDbParameter = cmd.Parameters.Add("idRazredTP", OleDbType.Integer)
        paramIdRazredTP.Value = pPodatki("idRazredTP")
        Dim paramMocTP As OleDbParameter = cmd.Parameters.Add("mocTP", OleDbType.Double)
        paramMocTP.Value = pPodatki("mocTP")

        Dim paramAvtDelovanje As OleDbParameter = cmd.Parameters.Add("avtomaticnoDelovanje", OleDbType.Boolean)
        paramAvtDelovanje.Value = pPodatki("avtomaticnoDelovanje")
        For i As Integer = 1 To 12
            Dim paramDel As OleDbParameter = cmd.Parameters.Add(String.Format("del{0:00}", i), OleDbType.Double)
            paramDel.Value = pPodatki(String.Format("del{0:00}", i))
        Next
        Dim paramkorekcijaTC As OleDbParameter = cmd.Parameters.Add("korekcijaTC", OleDbType.Boolean)
        paramkorekcijaTC.Value = pPodatki("korekcijaTC")


        ' Added after every SET parameter because the WHERE placeholder comes last in the
        ' statement.
        Dim paramG As OleDbParameter = cmd.Parameters.Add("idGTV", OleDbType.Integer)
        paramG.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Azuriraj generator tople vode>" & vbLf & e.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every column of the row for pId into a DataTable named GeneratorTV, with idGTV as
    ''' primary key.
    ''' </summary>
    Private Function PridobiGeneratorTVZaExport() As DataTable
        Const cmdStr As String = "SELECT * from GeneratorTV where idGTV = ?"
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim tabela As DataTable
        Dim reader As OleDbDataReader = Nothing
        cmd = New OleDbCommand(cmdStr, con)
        param = cmd.Parameters.Add("idGTV", OleDbType.Integer)
        param.Value = pId
        tabela = New DataTable("GeneratorTV")
        Try
            reader = cmd.ExecuteReader
            tabela.Load(reader, LoadOption.OverwriteChanges)
            ' The primary key lets Merge in NewExport match rows by idGTV, so exporting the same
            ' generator twice updates its row instead of adding a second one.
            tabela.PrimaryKey = New DataColumn() {tabela.Columns("idGTV")}
            Return tabela
        Catch e As Exception
            Throw New Exception("<Pridobi GeneratorTV za export>" & vbLf & _
                e.Message)
        Finally
            If Not reader Is Nothing Then reader.Close()
        End Try
    End Function

    ''' <summary>
    ''' The first export into a DataSet adds the table; later exports merge into the existing
    ''' GeneratorTV table.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim tabela As DataTable = PridobiGeneratorTVZaExport()
        If Not tabela Is Nothing Then
            If eds.Tables.Contains("GeneratorTV") Then
                eds.Tables("GeneratorTV").Merge(tabela)
            Else
                eds.Tables.Add(tabela)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies row rowNum of the imported table into pPodatki by column caption, skipping the first
    ''' column, then inserts it as a new row under the current Sistem and takes the new id from
    ''' PridobiIdent. Columns that VstaviSistem does not send are kept in pPodatki but not saved,
    ''' and pNov is not changed.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim i As Int16
        With eds.Tables("GeneratorTV")
            For i = 1 To .Columns.Count - 1
                pPodatki(.Columns(i).Caption) = .Rows(rowNum)(i)
            Next
            ' Accepts changes on the whole imported table, not only on row rowNum.
            .AcceptChanges()
        End With
        VstaviSistem()
        pId = PridobiIdent()
    End Sub

    ''' <summary>
    ''' Only a priority-1 generator changes the priority-2 one. In automatic mode it sets the other
    ''' to automatic; otherwise it writes complementary monthly shares and switches the other to
    ''' manual.
    ''' </summary>
    Public Sub AzururajGenerator2Prioriteta()
        If pPodatki("prioriteta") <> "1" Then Exit Sub
        If pPodatki("avtomaticnoDelovanje") = True Then
            AzurirajGenerator2Avtomaticno(True)
        Else
            AzururijGenerator2Delez()
        End If
    End Sub

    ''' <summary>
    ''' Updates every priority-2 row of the system with the flag passed by the caller.
    ''' </summary>
    Private Sub AzurirajGenerator2Avtomaticno(ByVal avtomaticno As Boolean)
        Dim cmdStr As String = "UPDATE GeneratorTV SET avtomaticnoDelovanje = ? " & _
            "WHERE prioriteta = '2' AND idSistem = ?"
        Dim cmd As OleDbCommand
        Dim param1, param2 As OleDbParameter
        cmd = New OleDbCommand(cmdStr, con)
        param1 = cmd.Parameters.Add("avtomaticnoDelovanje", OleDbType.Boolean)
        param1.Value = avtomaticno
        param2 = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param2.Value = pSistem.Id
        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Azuriraj avtomaticno delovanje TV>" & vbLf & _
                e.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 100 minus each share of this generator, so del03 70 gives the priority-2 generator
    ''' 30, then switches those rows to manual.
    ''' </summary>
    Private Sub AzururijGenerator2Delez()
        Const cmdStr As String = "UPDATE GeneratorTV SET " & _
            "del01=?, " & _
            "del02=?, " & _
            "del03=?, " & _
            "del04=?, " & _
            "del05=?, " & _
            "del06=?, " & _
            "del07=?, " & _
            "del08=?, " & _
            "del09=?, " & _
            "del10=?, " & _
            "del11=?, " & _
            "del12=? " & _
            "WHERE Prioriteta = '2' " & _
            "AND idSistem = ?"

        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(cmdStr, con)

        Dim param01 As OleDbParameter = cmd.Parameters.Add("del01", OleDbType.Double)
        param01.Value = 100 - pPodatki("del01")
        Dim param02 As OleDbParameter = cmd.Parameters.Add("del02", OleDbType.Double)
        param02.Value = 100 - pPodatki("del02")
        Dim param03 As OleDbParameter = cmd.Parameters.Add("del03", OleDbType.Double)
        param03.Value = 100 - pPodatki("del03")
        Dim param04 As OleDbParameter = cmd.Parameters.Add("del04", OleDbType.Double)
        param04.Value = 100 - pPodatki("del04")
        Dim param05 As OleDbParameter = cmd.Parameters.Add("del05", OleDbType.Double)
        param05.Value = 100 - pPodatki("del05")
        Dim param06 As OleDbParameter = cmd.Parameters.Add("del06", OleDbType.Double)
        param06.Value = 100 - pPodatki("del06")
        Dim param07 As OleDbParameter = cmd.Parameters.Add("del07", OleDbType.Double)
        param07.Value = 100 - pPodatki("del07")
        Dim param08 As OleDbParameter = cmd.Parameters.Add("del08", OleDbType.Double)
        param08.Value = 100 - pPodatki("del08")
        Dim param09 As OleDbParameter = cmd.Parameters.Add("del09", OleDbType.Double)
        param09.Value = 100 - pPodatki("del09")
        Dim param10 As OleDbParameter = cmd.Parameters.Add("del10", OleDbType.Double)
        param10.Value = 100 - pPodatki("del10")
        Dim param11 As OleDbParameter = cmd.Parameters.Add("del11", OleDbType.Double)
        param11.Value = 100 - pPodatki("del11")
        Dim param12 As OleDbParameter = cmd.Parameters.Add("del12", OleDbType.Double)
        param12.Value = 100 - pPodatki("del12")

        Dim param As OleDbParameter = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param.Value = pSistem.Id

        Try
            cmd.ExecuteNonQuery()
            ' Runs only after the share update succeeded, inside this Try, so its own tagged
            ' exception gets this method's tag wrapped around it.
            AzurirajGenerator2Avtomaticno(False)
        Catch e As Exception
            Throw New Exception("<Azuriraj deleze delovanja TV>" & vbLf & _
                e.Message)
        End Try
    End Sub

#End Region ' privatne metode

    ''' <summary>
    ''' Primary energy from stored entries times a factor chosen by source: source 1 with Qhf 1000
    ''' gives 1100. Source 4 uses Etc for heat pumps, which the Etc method stores, and Eeg
    ''' otherwise, times 2.5; source 5 picks its factor by generator type. Qhf and Eeg are not
    ''' written in this class.
    ''' </summary>
    Public Function PrimarnaEnergija() As Double
        Select Case CInt(pPodatki("idVirEnergije"))
            Case 1 : Return pPodatki("Qhf") * 1.1
            Case 2 : Return pPodatki("Qhf") * 1.1
            Case 3 : Return pPodatki("Qhf") * 0.1
            Case 4
                Dim Ec As Double = 0
                If JeToplotnaCrpalka Then
                    Ec = pPodatki("Etc")
                Else
                    Ec = pPodatki("Eeg")
                End If
                Return Ec * 2.5
            Case 5 'daljinsko ogrevanje
                If pPodatki("idVrstaGTV") = 20 Then
                    Return pPodatki("Qhf") * 0.1
                ElseIf pPodatki("idVrstaGTV") = 21 Then
                    Return pPodatki("Qhf") * 1
                Else
                    Return pPodatki("Qhf") * 1.2
                End If
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Same structure as PrimarnaEnergija with other factors: source 3 gives 0, source 5 with type
    ''' 20 gives 0, and source 4 multiplies Etc or Eeg by 0.53.
    ''' </summary>
    Public Function Co2() As Double
        Select Case CInt(pPodatki("idVirEnergije"))
            Case 1 'zemeljski plin
                Return pPodatki("Qhf") * 0.2
            Case 2 'kurilno olje
                Return pPodatki("Qhf") * 0.265
            Case 3 'lesna biomasa
                Return 0
            Case 4
                Dim Ec As Double = 0
                If JeToplotnaCrpalka Then
                    Ec = pPodatki("Etc")
                Else
                    Ec = pPodatki("Eeg")
                End If
                Return Ec * 0.53
            Case 5 'daljinsko ogrevanje
                If pPodatki("idVrstaGTV") = 20 Then Return 0
                Return pPodatki("Qhf") * 0.33
            Case Else : Return 0

        End Select
    End Function

    ''' <summary>
    ''' Renewable share: source 3 counts all of Qhf, and a heat pump on source 4 counts Qhf - Etc,
    ''' so Qhf 400 and Etc 130 give 270. Source 5 counts Qhf only for types 20 and 21.
    ''' </summary>
    Public Function OVE() As Double
        Select Case CInt(pPodatki("idVirEnergije"))
            Case 1 : Return 0
            Case 2 : Return 0
            Case 3 : Return pPodatki("Qhf")
            Case 4
                Dim Ec As Double = 0
                If JeToplotnaCrpalka Then
                    Ec = pPodatki("Qhf") - pPodatki("Etc")
                Else
                    Ec = 0
                End If
                Return Ec
            Case 5 : If pPodatki("idVrstaGTV") = 20 Or pPodatki("idVrstaGTV") = 21 Then _
                        Return pPodatki("Qhf") Else Return 0
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Adds into the caller's array at indexes 0 to 4, so it needs at least five elements; sources
    ''' 1 and 2 add nothing. Index 1 takes source 3 and source 5 with type 20, and index 4 takes
    ''' source 5 with type 21.
    ''' </summary>
    Public Sub IzracunajIzjeme(ByRef tabIzjeme() As Double)
        Select Case CInt(pPodatki("idVirEnergije"))
            Case 1 'zemeljski plin
            Case 2 'kurilno olje
            Case 3 'lesna biomasa
                tabIzjeme(1) += pPodatki("Qhf")
            Case 4
                ' Only type 15 on source 4 counts: Qhf - Etc goes to index 2 when idVrstaTC is 4
                ' and to index 3 for other kinds.
                If pPodatki("idVrstaGTV") = 15 Then
                    If pPodatki("idVrstaTC") = 4 Then
                        tabIzjeme(2) += pPodatki("Qhf") - pPodatki("Etc")
                    Else
                        tabIzjeme(3) += pPodatki("Qhf") - pPodatki("Etc")
                    End If
                End If
            Case 5 'daljinsko ogrevanje
                If pPodatki("idVrstaGTV") = 20 Then
                    tabIzjeme(1) += pPodatki("Qhf")
                ElseIf pPodatki("idVrstaGTV") = 21 Then
                    tabIzjeme(4) += pPodatki("Qhf")
                End If
            Case 6
                ' Uses the stored Qoutwsol, Qdsoll and Qdrhhsol entries, not the methods; the
                ' Qoutwsol, Qdsoll and Qdrhhsol methods return their values without storing them
                ' under these keys.
                tabIzjeme(0) += pPodatki("Qoutwsol") - pPodatki("Qdsoll") + pPodatki("Qdrhhsol")
                'solar
            Case Else
        End Select
    End Sub
#End Region ' vmesnik s PB

End Class 'GeneratorTV
