' Keeps one building project in memory and moves it between the OleDb database on the shared
' connection `con` and the program: a Hashtable of named fields plus a twelve-row monthly table of
' temperature, humidity and radiation. The id constructor prepares the monthly table, then
' `Pridobi` loads the project row and `PridobiMeteoroloskePodatke` fills the climate data from the
' coordinate grid tables. `Shrani` inserts or updates depending on the `pNov` flag, and `Brisi`
' removes dependent systems and zones before the project row. `NewExport` and `NewImport` carry
' the project, its zones and its systems through a DataSet, remapping zone ids on import.
Imports System.Data
Imports System.Data.OleDb

Public Class Projekt
    ''' <summary>
    ''' -1 means "no stored row": `Pridobi` returns at once for it, leaving the map empty and
    ''' `pValid` False.
    ''' </summary>
    Private pId As Integer = -1         'id projekta
    ''' <summary>
    ''' Keys are the column aliases of the queries below plus the defaults from `InitValues`; the
    ''' default `Item` property reads and writes this map directly, so any caller can add keys.
    ''' </summary>
    Private pProjekt As New Hashtable   'lastnosti projekta - koda,ime
    ''' <summary>
    ''' Cleared at the start of every `Pridobi` and set True only when that query returned a row.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Chooses INSERT or UPDATE in `Shrani`; cleared after a successful insert so later saves
    ''' update.
    ''' </summary>
    Private pNov As Boolean = False
    Private pPoPravilniku As String = ""
    ''' <summary>
    ''' When True, a successful `AzurirajProjekt` also re-evaluates every construction and window of
    ''' every zone; nothing in this class resets it.
    ''' </summary>
    Private pPravilnikSpremenjen As Boolean = False
    ''' <summary>
    ''' Only `PridobiVerzijoZaImportExport` assigns it; stays Nothing until that runs.
    ''' </summary>
    Private pVerzijaExportImport As Version 'If the Project originated from Import/export use this

    ''' <summary>
    ''' Row index is month minus one (row 0 is January), with columns Temp, Vlaznost and Sevanje;
    ''' rows are created once and then only zeroed or overwritten.
    ''' </summary>
    Private pMesecniPodatki As DataTable
    ''' <summary>
    ''' Lazily built cache behind `TCN`, dropped by `SetTCNNothing`.
    ''' </summary>
    Private pTCN As DataTable

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal cid As Integer)
            pId = cid
        End Set
    End Property

    Public Property PravilnikSpremenjen() As Boolean
        Get
            Return pPravilnikSpremenjen
        End Get
        Set(ByVal value As Boolean)
            pPravilnikSpremenjen = value
        End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' A missing key reads back as Nothing because a Hashtable returns Nothing for unknown keys;
    ''' assigning adds or overwrites.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pProjekt.Item(ime)
        End Get
        Set(ByVal value As Object)
            pProjekt.Item(ime) = value
        End Set
    End Property

    Public ReadOnly Property ExportImportVersion() As Version
        Get
            Return pVerzijaExportImport
        End Get
    End Property

    ''' <summary>
    ''' Month is 1-based: `mesec` 1 reads row 0, 12 reads row 11.
    ''' </summary>
    Public ReadOnly Property MesecnaTemperatura(ByVal mesec As Integer) As Double
        Get
            Return pMesecniPodatki(mesec - 1).Item("Temp")
        End Get
    End Property

    Public ReadOnly Property MesecnaVlaznost(ByVal mesec As Integer) As Double
        Get
            Return pMesecniPodatki(mesec - 1).Item("Vlaznost")
        End Get
    End Property

    Public ReadOnly Property MesecniPodatki() As DataTable
        Get
            Return pMesecniPodatki
        End Get
    End Property

    ''' <summary>
    ''' Start and end are day-of-year numbers with the season spanning the new year, e.g. start 274
    ''' and end 120 give 365 - 274 + 120 = 211 days.
    ''' </summary>
    Public ReadOnly Property DolzinaOgrevanjaDni() As Integer
        Get
            Return 365 - pProjekt("OgrevanjeZacetek") + pProjekt("OgrevanjeKonec")
        End Get
    End Property

    Public ReadOnly Property PovprecnaTemperatura() As Double
        Get
            ' The key exists only after a successful grid lookup, since `Pridobi` clears the map
            ' and `InitValues` never sets it, so 0.0 stands for "not looked up".
            If pProjekt.ContainsKey("TPovprecna") Then
                Return pProjekt("TPovprecna")
            End If
            Return 0.0
        End Get
    End Property

    Public ReadOnly Property ZacetekOgrevanja() As Short
        Get
            Return pProjekt("OgrevanjeZacetek")
        End Get
    End Property

    Public ReadOnly Property KonecOgrevanja() As Short
        Get
            Return pProjekt("OgrevanjeKonec")
        End Get
    End Property

    Public ReadOnly Property ConaSoncnegaObsevanja() As String
        Get
            Return pProjekt("ConaSoncnoSevanje")
        End Get
    End Property

    Public ReadOnly Property TCN(Optional korekcija As Boolean = True) As DataTable
        Get
            ' Built only on first access, with January's temperature when `korekcija` is True and
            ' -1 otherwise; later calls return the cached table whatever `korekcija` is, until
            ' `SetTCNNothing` clears it.
            If pTCN Is Nothing Then pTCN = skupni.InfoTCN.PrepareNew(IIf(korekcija, MesecnaTemperatura(1), -1))
            Return pTCN
        End Get
    End Property

    ''' <summary>
    ''' Call after climate data or the correction choice changes so the next `TCN` read rebuilds the
    ''' table.
    ''' </summary>
    Public Sub SetTCNNothing()
        pTCN = Nothing
    End Sub

    ''' <summary>
    ''' Turns the heating start and end day-of-year into calendar dates and decides whether a month
    ''' counts as heated; `qnhVr` below 200 lets a half-month at the season's edge drop out.
    ''' </summary>
    Public Function JeMesecZaOgrevanje(ByVal mesec As Integer, ByVal qnhVr As Double) As Boolean
        Dim zacetek, konec As Date

        ' DateSerial with month 1 rolls the day count forward, e.g. day 274 becomes 1 October in a
        ' non-leap year; using the current year moves the date by one day in leap years.
        zacetek = DateSerial(Year(Today), 1, ZacetekOgrevanja)
        konec = DateSerial(Year(Today), 1, KonecOgrevanja)

        ' With start 1 October and end 30 April, November and December (after the start month) and
        ' January to March (before the end month) are always heated.
        If mesec > zacetek.Month OrElse mesec < konec.Month Then Return True
        'ce se konczujue 
        If konec.Month = mesec Then
            'lahko je podana toleranca +- mesec
            If mesec = 5 OrElse mesec = 6 Then
                'mesec 1st ali 2nd polovica
                'npr. 1.6 do 15.6 ne ogreva
                If konec.Day < 15 AndAlso qnhVr < 200 Then Return False
            End If
            ' The end month counts as heated unless it is May or June, the season ends before the
            ' 15th and `qnhVr` is under 200, e.g. end on 10 June with `qnhVr` 150 gives False for
            ' June.
            Return True
        End If
        If zacetek.Month = mesec Then
            ' The start month counts as heated unless it is September, the season starts after the
            ' 15th and `qnhVr` is under 200.
            If mesec = 9 AndAlso zacetek.Day > 15 AndAlso qnhVr < 200 Then Return False
            Return True
        End If
        ' Months strictly between the end and start months, e.g. May to September for the example
        ' above, are outside the season.
        Return False
    End Function


    ''' <summary>
    ''' Makes an unsaved project with default fields; `pId` stays -1 here.
    ''' </summary>
    Public Sub New(ByVal nov As Boolean)
        pNov = nov
        InitValues()
    End Sub

    ''' <summary>
    ''' Overwrites the defaults in place and leaves any other keys. The Vlaznost keys here are not
    ''' what VstaviProjekt writes; it uses the monthly table.
    ''' </summary>
    Public Sub InitValues()
        pProjekt("Stavba") = ""
        pProjekt("Investitor") = ""
        pProjekt("Ulica") = ""
        pProjekt("Kraj") = ""
        pProjekt("Parcela") = ""
        pProjekt("Etaza") = ""
        pProjekt("StCon") = 1
        pProjekt("Datum") = Now
        pProjekt("idKatastrskaObcina") = 0
        pProjekt("idPodnebje") = 1
        pProjekt("LokacijaX") = 0
        pProjekt("LokacijaY") = 0
        ' Every call to InitValues also draws a new `unid` Guid below, so re-initialising changes
        ' the project's identity key.
        pProjekt("Pravilnik") = PravilnikEnum.Pravilnik2010
        pProjekt("Vlaznost01") = 0
        pProjekt("Vlaznost02") = 0
        pProjekt("Vlaznost03") = 0
        pProjekt("Vlaznost04") = 0
        pProjekt("Vlaznost05") = 0
        pProjekt("Vlaznost06") = 0
        pProjekt("Vlaznost07") = 0
        pProjekt("Vlaznost08") = 0
        pProjekt("Vlaznost09") = 0
        pProjekt("Vlaznost10") = 0
        pProjekt("Vlaznost11") = 0
        pProjekt("Vlaznost12") = 0
        pProjekt("unid") = Guid.NewGuid
        pProjekt("pravilnik2014") = False

        pProjekt("Projektant") = ""
        pProjekt("Podjetje") = ""
        pProjekt("StElaborata") = ""
        pProjekt("Izdelovalec") = ""
        pProjekt("Status") = "za PGD"

        pProjekt("IzdEI") = ""
        pProjekt("IzdOdgEI") = ""
        pProjekt("IzdOdgStEI") = ""
        pProjekt("IzdeEI") = ""
        pProjekt("IzdeStEI") = ""

        ' Zeroes Temp, Vlaznost and Sevanje too, so re-initialising also drops any climate data
        ' already loaded.
        PripraviTabeloMesecniPodatki()
    End Sub

    ''' <summary>
    ''' Order matters: the monthly table must exist before `Pridobi` writes into its rows, and the
    ''' climate lookups need LokacijaX and LokacijaY that `Pridobi` loads.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        pId = id
        PripraviTabeloMesecniPodatki()
        Pridobi()
        PridobiMeteoroloskePodatke()
    End Sub

    ''' <summary>
    ''' Does not zero the monthly table first, so months a lookup skips keep their earlier values.
    ''' </summary>
    Public Sub PonovnoPridobi()
        Me.Pridobi()
        Me.PridobiMeteoroloskePodatke()
    End Sub

    ''' <summary>
    ''' Creates the twelve rows once; on later calls it only zeroes the values, keeping the same
    ''' table and rows so a reference obtained through `MesecniPodatki` stays valid.
    ''' </summary>
    Public Sub PripraviTabeloMesecniPodatki()
        Dim col As System.Data.DataColumn
        Dim mesec As Int16
        Dim r As System.Data.DataRow

        If pMesecniPodatki Is Nothing Then
            pMesecniPodatki = New System.Data.DataTable("MesecniPodatki")

            col = pMesecniPodatki.Columns.Add("Mesec", System.Type.GetType("System.String"))
            col = pMesecniPodatki.Columns.Add("Temp", System.Type.GetType("System.Double"))
            col = pMesecniPodatki.Columns.Add("Vlaznost", System.Type.GetType("System.Double"))
            col = pMesecniPodatki.Columns.Add("Sevanje", System.Type.GetType("System.Double"))

            For mesec = 0 To 11
                r = pMesecniPodatki.NewRow
                ' The Mesec label comes from `skupni.Meseci` at index 0 to 11 and is not changed
                ' by the reset branch.
                r.Item("Mesec") = skupni.Meseci(mesec)
                r.Item("Temp") = 0
                r.Item("Vlaznost") = 0
                r.Item("Sevanje") = 0
                pMesecniPodatki.Rows.Add(r)
            Next
        Else
            'ponovna inicializacija za vse mesece
            For mesec = 0 To 11
                pMesecniPodatki(mesec).Item("Temp") = 0
                pMesecniPodatki(mesec).Item("Vlaznost") = 0
                pMesecniPodatki(mesec).Item("Sevanje") = 0
            Next
        End If
    End Sub

    Private Sub Pridobi()
        ' The LEFT JOIN keeps the project row when no cadastral record matches, and the iif turns
        ' the missing name into an empty string rather than a null.
        Const query As String = "SELECT a.Stavba, a.Investitor, a.Ulica, a.Kraj, a.Parcela, a.Etaza, a.StCon, a.Datum, a.idKatastrskaObcina, a.idPodnebje, a.LokacijaX, a.LokacijaY, a.Pravilnik, a.pravilnik2014, a.Projektant, a.Podjetje, a.StElaborata, a.Izdelovalec, a.Status, a.IzdEI, a.IzdOdgEI, a.IzdOdgStEI, a.IzdeEI, a.IzdeStEI, iif(isnull(b.Ime),'',b.Ime) as KatastrskaObcina FROM (Projekt a LEFT JOIN KatastrskaObcina b ON b.idKatastrskaObcina = a.idKatastrskaObcina) WHERE (a.idProjekt = ?)"
        Dim command As OleDbCommand
        Dim i As Short
        Dim idprm As OleDbParameter
        Dim myreader As OleDbDataReader = Nothing

        pValid = False
        ' Clearing before the query means a missing row leaves no stale fields, but it also
        ' removes climate keys, so the climate lookups have to run again after this.
        pProjekt.Clear()

        If pId = -1 Then
            Exit Sub
        End If

        command = New OleDbCommand(query, con)
        ' OleDb binds `?` placeholders by position, so the parameter name does not matter, only
        ' the order of adding.
        idprm = command.Parameters.Add("idProjekt", OleDbType.Integer)
        idprm.Value = pId

        Try
            myreader = command.ExecuteReader
            ' Only the first row is read; no row leaves the map empty and `pValid` False.
            If myreader.HasRows = True Then
                myreader.Read()
                For i = 0 To myreader.FieldCount - 1
                    If myreader.GetName(i).StartsWith("Vlaznost") Then
                        ' A column named e.g. "Vlaznost03" gives Substring(8, 2) = "03", so the
                        ' value lands in row 2 (March) of the monthly table.
                        pMesecniPodatki(CInt(myreader.GetName(i).Substring(8, 2)) - 1).Item("Vlaznost") = myreader.GetValue(i)
                    Else
                        ' Every other column is stored under its alias, including the joined
                        ' KatastrskaObcina.
                        pProjekt.Item(myreader.GetName(i)) = myreader.GetValue(i)
                    End If
                Next
                pValid = True
            End If
            pPoPravilniku = "Udov"
        Catch ex As Exception
            ' Rethrows with a tag naming the step; only the inner message text is carried over.
            Throw New Exception("<Pridobi projekt>" & vbLf & ex.Message)
        Finally
            ' Closes the reader on both the success and the error path; the shared connection
            ' stays open.
            If myreader IsNot Nothing Then myreader.Close()
        End Try
    End Sub

    Public Sub PridobiMeteoroloskePodatke()
        PridobiMeteoroloskePodatkeTemp()
        PridobiMeteoroloskePodatkeVlaznost()
    End Sub

    Public Sub PridobiMeteoroloskePodatkeTemp()
        ' Missing or empty coordinates blank the three result keys and leave the monthly Temp and
        ' Sevanje as they were; a DBNull value also stops here because its ToString is empty.
        If IsNothing(pProjekt.Item("LokacijaX")) OrElse IsNothing(pProjekt.Item("LokacijaY")) OrElse pProjekt.Item("LokacijaX").ToString.Length = 0 OrElse pProjekt.Item("LokacijaY").ToString.Length = 0 Then
            pProjekt("TProjektna") = ""
            pProjekt("TPrimankljaj") = ""
            pProjekt("EnergijaSevanje") = ""
            Exit Sub
        End If

        ' Coordinates above 624500 east or 193500 north are treated as outside the grid and
        ' handled like missing ones.
        If pProjekt.Item("LokacijaX") > 624500 OrElse pProjekt.Item("LokacijaY") > 193500 Then
            pProjekt("TProjektna") = ""
            pProjekt("TPrimankljaj") = ""
            pProjekt("EnergijaSevanje") = ""
            Exit Sub
        End If

        ' Takes the grid row with the largest X not above the query X and, among those, the
        ' largest Y not above the query Y; the joined radiation row is the one for the same zone
        ' at Naklon 0 and Smer 'NI'.
        Dim query As String = "SELECT TOP 1 a.ProjTemp as TProjektna, a.TempPrimankljaj as TPrimankljaj, a.Zacetek as OgrevanjeZacetek, a.Konec as OgrevanjeKonec, a.ConaSoncnoSevanje,  a.EnergijaSevanja, a.Povprecna as TPovprecna, a.Jan as Temp01, a.Feb as Temp02, a.Mar as Temp03, a.Apr as Temp04, a.Maj as Temp05, a.Jun as Temp06, a.Jul as Temp07, a.Avg as Temp08, a.Sep as Temp09, a.Okt as Temp10, a.Nov as Temp11, a.Dec as Temp12, b.Jan as Sevanje01, b.Feb as Sevanje02, b.Mar as Sevanje03, b.Apr as Sevanje04, b.Maj as Sevanje05, b.Jun as Sevanje06, b.Jul as Sevanje07, b.Avg as Sevanje08, b.Sep as Sevanje09, b.Okt as Sevanje10, b.Nov as Sevanje11, b.Dec as Sevanje12 " & _
                    "from (Koordinate a INNER JOIN SoncnoObsevanje b ON ( a.ConaSoncnoSevanje =  b.ConaSoncnoSevanje AND b.Naklon = 0 and b.Smer='NI'))WHERE X <= ? AND Y <= ? ORDER BY X DESC, Y DESC"
        Dim command As OleDbCommand
        Dim iX, iY As OleDbParameter
        Dim i As Short
        Dim myreader As OleDbDataReader = Nothing


        command = New OleDbCommand(query, con)
        iX = command.Parameters.Add("X", OleDbType.Integer)
        ' The grid is searched with the value `skupni.myround` returns for step 500, not with the
        ' raw coordinate.
        iX.Value = skupni.myround(pProjekt.Item("LokacijaX"), 500)
        iY = command.Parameters.Add("Y", OleDbType.Integer)
        iY.Value = skupni.myround(pProjekt.Item("LokacijaY"), 500)

        Try
            myreader = command.ExecuteReader
            If myreader.HasRows = True Then
                myreader.Read()
                For i = 0 To myreader.FieldCount - 1
                    If myreader.GetName(i).StartsWith("Temp") Then
                        ' "Temp07" gives Substring(4, 2) = "07", row 6 (July); the Sevanje branch
                        ' below uses offset 7, so "Sevanje12" goes to row 11.
                        pMesecniPodatki(CInt(myreader.GetName(i).Substring(4, 2)) - 1).Item("Temp") = myreader.GetValue(i)
                    ElseIf myreader.GetName(i).StartsWith("Sevanje") Then
                        pMesecniPodatki(CInt(myreader.GetName(i).Substring(7, 2)) - 1).Item("Sevanje") = myreader.GetValue(i)
                    Else
                        ' The remaining columns, such as OgrevanjeZacetek, OgrevanjeKonec,
                        ' ConaSoncnoSevanje and TPovprecna, become the keys that the
                        ' heating-season properties read.
                        pProjekt.Item(myreader.GetName(i)) = myreader.GetValue(i)
                    End If
                Next
            Else
                ' No grid row: the three keys are blanked while the heating-season keys and
                ' monthly values keep what they had.
                pProjekt("TProjektna") = ""
                pProjekt("TPrimankljaj") = ""
                pProjekt("EnergijaSevanje") = ""
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi Podatke o lokaciji>" & vbLf & ex.Message)
        Finally
            If myreader IsNot Nothing Then myreader.Close()
        End Try
    End Sub

    Private Sub PridobiMeteoroloskePodatkeVlaznost()
        'Fixirana baza koordinat - 600/100
        'x>624500
        'y>193500
        If IsDBNull(pProjekt.Item("LokacijaX")) OrElse IsDBNull(pProjekt.Item("LokacijaY")) Then
            Exit Sub
        End If
        ' Same grid limits as the temperature lookup.
        If pProjekt.Item("LokacijaX") > 624500 OrElse pProjekt.Item("LokacijaY") > 193500 Then
            Exit Sub
        End If

        ' Same nearest-grid-point selection as the temperature query, on the humidity table; the
        ' aliases Vlaznost01 to Vlaznost12 drive the routing below.
        Dim query As String = "SELECT TOP 1 Jan as Vlaznost01, Feb as Vlaznost02, Mar as Vlaznost03, Apr as Vlaznost04, Maj as Vlaznost05, Jun as Vlaznost06, Jul as Vlaznost07, Avg as Vlaznost08, Sep as Vlaznost09, Okt as Vlaznost10, Nov as Vlaznost11, Dec as Vlaznost12 " & _
                      "from Vlaznost  WHERE X <= ? AND Y <= ? ORDER BY X DESC, Y DESC"

        Dim command As OleDbCommand
        Dim iX, iY As OleDbParameter
        Dim i As Short
        Dim myreader As OleDbDataReader = Nothing

        command = New OleDbCommand(query, con)
        iX = command.Parameters.Add("X", OleDbType.Integer)
        iX.Value = myround(pProjekt.Item("LokacijaX"), 500)
        iY = command.Parameters.Add("Y", OleDbType.Integer)
        iY.Value = myround(pProjekt.Item("LokacijaY"), 500)

        Try
            myreader = command.ExecuteReader
            ' No matching row leaves the monthly humidity unchanged.
            If myreader.HasRows = True Then
                myreader.Read()
                For i = 0 To myreader.FieldCount - 1
                    If myreader.GetName(i).StartsWith("Vlaznost") Then
                        ' "Vlaznost11" gives Substring(8, 2) = "11", row 10 (November).
                        pMesecniPodatki(CInt(myreader.GetName(i).Substring(8, 2)) - 1).Item("Vlaznost") = myreader.GetValue(i)
                    Else
                        pProjekt.Item(myreader.GetName(i)) = myreader.GetValue(i)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi Podatke o lokaciji-vlažnost>" & vbLf & ex.Message)
        Finally
            If myreader IsNot Nothing Then myreader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' `VstaviProjekt` either returns True or throws, so the flag is cleared whenever the insert
    ''' did not raise.
    ''' </summary>
    Public Sub Shrani()
        If pNov = True Then
            If VstaviProjekt() Then
                pNov = False
            End If
        Else
            AzurirajProjekt()
        End If
    End Sub

    ''' <summary>
    ''' Dependent systems and zones go first, then the project row; if a child deletion throws, the
    ''' project row stays.
    ''' </summary>
    Public Sub Brisi()
        BrisiSisteme()
        BrisiCone()

        Const query As String = "Delete From Projekt WHERE idProjekt = ?"
        Dim command As OleDbCommand
        Dim idprm As OleDbParameter

        command = New OleDbCommand(query, con)
        ' The parameter name is only a label; the value binds by position to the single `?`.
        idprm = command.Parameters.Add("idCona", OleDbType.Integer)
        idprm.Value = Me.pId
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši projekt>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the project's zones, then loads each one by the id in the row's first column and lets
    ''' it delete itself.
    ''' </summary>
    Private Sub BrisiCone()
        Dim cone As New cone(Me)
        Dim cona As Cona

        cone.Pridobi()

        Dim j As Short
        For j = 0 To cone.Rows.Count - 1
            cona = New Cona(Me, CInt(cone.Rows(j).Item(0)))
            cona.Brisi()
        Next

    End Sub

    ''' <summary>
    ''' The same list-then-delete pattern is repeated for each of the six system kinds, each
    ''' instance built from the id in the first column.
    ''' </summary>
    Private Sub BrisiSisteme()
        Dim sp As New SistemiPrezrac(Me)
        Dim i As Short
        Dim sprez As SistemPrezrac
        sp.Pridobi()
        For i = 0 To sp.Rows.Count - 1
            sprez = New SistemPrezrac(Me, CInt(sp.Rows(i).Item(0)))
            sprez.Brisi()
        Next

        Dim sogr As New SistemiOgrevanja(Me)
        Dim sog As SistemOgrevanja
        sogr.Pridobi()
        For i = 0 To sogr.Rows.Count - 1
            sog = New SistemOgrevanja(Me, CInt(sogr.Rows(i).Item(0)))
            sog.Brisi()
        Next

        Dim srazs As New SistemiRazsvet(Me)
        Dim srazsv As SistemRazsvet
        srazs.Pridobi()
        For i = 0 To srazs.Rows.Count - 1
            srazsv = New SistemRazsvet(Me, srazs.Rows(i).Item(0))
            srazsv.Brisi()
        Next

        Dim sove As New SistemiOVE(Me)
        Dim s As SistemOve
        sove.Pridobi()
        For i = 0 To sove.Rows.Count - 1
            s = New SistemOve(Me, CInt(sove.Rows(i).Item(0)))
            s.Brisi()
        Next

        Dim shlajenja As New SistemiHlajenja(Me)
        Dim shl As SistemHlajenja
        shlajenja.Pridobi()
        For i = 0 To shlajenja.Rows.Count - 1
            shl = New SistemHlajenja(Me, CInt(shlajenja.Rows(i).Item(0)))
            shl.Brisi()
        Next

        Dim stv As New SistemiTV(Me)
        Dim stvi As SistemTV
        stv.Pridobi()
        For i = 0 To stv.Rows.Count - 1
            stvi = New SistemTV(Me, CInt(stv.Rows(i).Item(0)))
            stvi.Brisi()
        Next
    End Sub

    Private Function VstaviProjekt() As Boolean
        ' Thirty-seven columns and thirty-seven placeholders; the parameters below must be added
        ' in exactly this column order because OleDb binds them by position.
        Const insert_stmt = "INSERT INTO Projekt (Stavba,Investitor,Ulica,Kraj,Parcela,Etaza,StCon,Datum,idKatastrskaObcina, idPodnebje,LokacijaX,LokacijaY,Pravilnik,Vlaznost01, Vlaznost02, Vlaznost03, Vlaznost04, Vlaznost05, Vlaznost06, Vlaznost07, Vlaznost08, Vlaznost09, Vlaznost10, Vlaznost11, Vlaznost12, unid, pravilnik2014, Projektant, Podjetje, StElaborata, Izdelovalec, Status, IzdEI, IzdOdgEI, IzdOdgStEI, IzdeEI, IzdeStEI)" & _
                             "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Dim command As OleDbCommand
        Dim pStavba As OleDbParameter
        Dim pInvestitor As OleDbParameter
        Dim pUlica As OleDbParameter
        Dim pKraj As OleDbParameter
        Dim pParcela As OleDbParameter
        Dim pEtaza As OleDbParameter
        Dim pStCon As OleDbParameter
        Dim pDatum As OleDbParameter
        Dim psifko As OleDbParameter
        Dim ppodnebjeId As OleDbParameter
        Dim i As Short
        Dim lX As OleDbParameter
        Dim lY As OleDbParameter
        Dim pPravilnik As OleDbParameter
        Dim unid As OleDbParameter
        Dim pravilnik2014 As OleDbParameter
        Dim projektant, podjetje, st_elaborata, izdelovalec As OleDbParameter
        Dim status As OleDbParameter
        Dim izdEI, izdOdgEI, izdOdgStEI, izdeEI, izdeStEI As OleDbParameter

        command = New OleDbCommand(insert_stmt, con)

        ' Each value is read straight from the map, so a key never set passes Nothing to the
        ' parameter.
        pStavba = command.Parameters.Add("Stavba", OleDbType.VarChar, 100)
        pStavba.Value = pProjekt.Item("Stavba")

        pInvestitor = command.Parameters.Add("Investitor", OleDbType.VarChar, 100)
        pInvestitor.Value = pProjekt.Item("Investitor")

        pUlica = command.Parameters.Add("Ulica", OleDbType.VarChar, 50)
        pUlica.Value = pProjekt.Item("Ulica")

        pKraj = command.Parameters.Add("Kraj", OleDbType.VarChar, 50)
        pKraj.Value = pProjekt.Item("Kraj")

        pParcela = command.Parameters.Add("Parcela", OleDbType.VarChar, 50)
        pParcela.Value = pProjekt.Item("Parcela")

        pEtaza = command.Parameters.Add("Etaza", OleDbType.VarChar, 20)
        pEtaza.Value = pProjekt.Item("Etaza")

        pStCon = command.Parameters.Add("StCon", OleDbType.UnsignedTinyInt)
        pStCon.Value = pProjekt.Item("StCon")

        pDatum = command.Parameters.Add("Datum", OleDbType.DBTimeStamp)
        pDatum.Value = pProjekt.Item("Datum")

        psifko = command.Parameters.Add("idKatastrskaObcina", OleDbType.Integer)
        psifko.Value = pProjekt.Item("idKatastrskaObcina")

        ppodnebjeId = command.Parameters.Add("idPodnebje", OleDbType.Double)
        ppodnebjeId.Value = pProjekt.Item("idPodnebje")

        lX = command.Parameters.Add("LokacijaX", OleDbType.Integer)
        lX.Value = pProjekt.Item("LokacijaX")

        lY = command.Parameters.Add("LokacijaY", OleDbType.Integer)
        lY.Value = pProjekt.Item("LokacijaY")

        pPravilnik = command.Parameters.Add("Pravilnik", OleDbType.UnsignedTinyInt)
        pPravilnik.Value = pProjekt.Item("Pravilnik")

        For i = 1 To 12
            ' Format(i, "00") produces Vlaznost01 to Vlaznost12 in the same order as the column
            ' list.
            Dim vlaznost As OleDbParameter = command.Parameters.Add("Vlaznost" & Format(i, "00"), OleDbType.Double)
            vlaznost.Value = pMesecniPodatki(i - 1).Item("Vlaznost")
        Next

        unid = command.Parameters.Add("unid", OleDbType.Guid)
        ' A new project gets its Guid from InitValues; an import keeps the file's unid, or the fresh
        ' one cProjekt gives a copy, so that PridobiIdPoUNID finds it again.
        unid.Value = pProjekt.Item("unid")

        pravilnik2014 = command.Parameters.Add("pravilnik2014", OleDbType.Boolean)
        pravilnik2014.Value = pProjekt.Item("pravilnik2014")

        'Add-on 9.5
        projektant = command.Parameters.Add("Projektant", OleDbType.VarChar)
        projektant.Value = pProjekt.Item("Projektant")

        podjetje = command.Parameters.Add("Podjetje", OleDbType.VarChar)
        podjetje.Value = pProjekt.Item("Podjetje")

        st_elaborata = command.Parameters.Add("StElaborata", OleDbType.VarChar)
        st_elaborata.Value = pProjekt.Item("StElaborata")

        izdelovalec = command.Parameters.Add("Izdelovalec", OleDbType.VarChar)
        izdelovalec.Value = pProjekt.Item("Izdelovalec")

        status = command.Parameters.Add("Status", OleDbType.VarChar)
        status.Value = pProjekt.Item("Status")

        izdEI = command.Parameters.Add("IzdEI", OleDbType.VarChar)
        izdEI.Value = pProjekt.Item("IzdEI")

        izdOdgEI = command.Parameters.Add("IzdOdgEI", OleDbType.VarChar)
        izdOdgEI.Value = pProjekt.Item("IzdOdgEI")

        izdOdgStEI = command.Parameters.Add("IzdOdgStEI", OleDbType.VarChar)
        izdOdgStEI.Value = pProjekt.Item("IzdOdgStEI")

        izdeEI = command.Parameters.Add("IzdeEI", OleDbType.VarChar)
        izdeEI.Value = pProjekt.Item("IzdeEI")

        izdeStEI = command.Parameters.Add("IzdeStEI", OleDbType.VarChar)
        izdeStEI.Value = pProjekt.Item("IzdeStEI")

        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi projekt>" & vbLf & ex.Message)
        End Try

        ' Only reached when the insert did not throw; the new row's id is not read back here.
        Return True
    End Function

    Private Sub AzurirajProjekt()
        ' Datum, unid and the Vlaznost columns are not in the SET list, so an update leaves their
        ' stored values as they are.
        Const update_stmt = "UPDATE Projekt SET Stavba=?,Investitor=?,Ulica=?,Kraj=?,Parcela=?,Etaza=?,StCon=?,idKatastrskaObcina=?, idPodnebje=?, LokacijaX=?,LokacijaY=?, Pravilnik=? , pravilnik2014=?, Projektant=?, Podjetje=?, StElaborata=?, Izdelovalec=?, Status=?, IzdEI=?, IzdOdgEI=?, IzdOdgStEI=?, IzdeEI=?, IzdeStEI=? WHERE idProjekt = ?"
        Dim command As OleDbCommand
        Dim pStavba As OleDbParameter
        Dim pInvestitor As OleDbParameter
        Dim pUlica As OleDbParameter
        Dim pKraj As OleDbParameter
        Dim pParcela As OleDbParameter
        Dim pEtaza As OleDbParameter
        Dim pStCon As OleDbParameter
        Dim psifko As OleDbParameter
        Dim ppodnebjeId As OleDbParameter
        Dim oleObj As OleDbParameter
        Dim lX As OleDbParameter
        Dim lY As OleDbParameter
        Dim pPravilnik As OleDbParameter
        Dim pravilnik2014 As OleDbParameter
        Dim projektant, podjetje, st_elaborata, izdelovalec As OleDbParameter
        Dim status As OleDbParameter
        Dim izdEI, izdOdgEI, izdOdgStEI, izdeEI, izdeStEI As OleDbParameter

        command = New OleDbCommand(update_stmt, con)

        pStavba = command.Parameters.Add("Stavba", OleDbType.VarChar, 100)
        pStavba.Value = pProjekt.Item("Stavba")

        pInvestitor = command.Parameters.Add("Investitor", OleDbType.VarChar, 100)
        pInvestitor.Value = pProjekt.Item("Investitor")

        pUlica = command.Parameters.Add("Ulica", OleDbType.VarChar, 50)
        pUlica.Value = pProjekt.Item("Ulica")

        pKraj = command.Parameters.Add("Kraj", OleDbType.VarChar, 50)
        pKraj.Value = pProjekt.Item("Kraj")

        pParcela = command.Parameters.Add("Parcela", OleDbType.VarChar, 50)
        pParcela.Value = pProjekt.Item("Parcela")

        pEtaza = command.Parameters.Add("Etaza", OleDbType.VarChar, 20)
        pEtaza.Value = pProjekt.Item("Etaza")

        pStCon = command.Parameters.Add("StCon", OleDbType.UnsignedTinyInt)
        pStCon.Value = pProjekt.Item("StCon")

        psifko = command.Parameters.Add("idKatastrskaObcina", OleDbType.Integer)
        psifko.Value = pProjekt.Item("idKatastrskaObcina")

        ppodnebjeId = command.Parameters.Add("idPodnebje", OleDbType.Double)
        ppodnebjeId.Value = pProjekt.Item("idPodnebje")

        lX = command.Parameters.Add("LokacijaX", OleDbType.Integer)
        lX.Value = pProjekt.Item("LokacijaX")

        lY = command.Parameters.Add("LokacijaY", OleDbType.Integer)
        lY.Value = pProjekt.Item("LokacijaY")

        pPravilnik = command.Parameters.Add("Pravilnik", OleDbType.UnsignedTinyInt)
        pPravilnik.Value = pProjekt.Item("Pravilnik")

        pravilnik2014 = command.Parameters.Add("pravilnik2014", OleDbType.Boolean)
        pravilnik2014.Value = pProjekt.Item("pravilnik2014")

        'Add-on v 9.5
        projektant = command.Parameters.Add("Projektant", OleDbType.VarChar)
        projektant.Value = pProjekt.Item("Projektant")

        podjetje = command.Parameters.Add("Podjetje", OleDbType.VarChar)
        podjetje.Value = pProjekt.Item("Podjetje")

        st_elaborata = command.Parameters.Add("StElaborata", OleDbType.VarChar)
        st_elaborata.Value = pProjekt.Item("StElaborata")

        izdelovalec = command.Parameters.Add("Izdelovalec", OleDbType.VarChar)
        izdelovalec.Value = pProjekt.Item("Izdelovalec")

        status = command.Parameters.Add("Status", OleDbType.VarChar)
        status.Value = pProjekt.Item("Status")

        izdEI = command.Parameters.Add("IzdEI", OleDbType.VarChar)
        izdEI.Value = pProjekt.Item("IzdEI")

        izdOdgEI = command.Parameters.Add("IzdOdgEI", OleDbType.VarChar)
        izdOdgEI.Value = pProjekt.Item("IzdOdgEI")

        izdOdgStEI = command.Parameters.Add("IzdOdgStEI", OleDbType.VarChar)
        izdOdgStEI.Value = pProjekt.Item("IzdOdgStEI")

        izdeEI = command.Parameters.Add("IzdeEI", OleDbType.VarChar)
        izdeEI.Value = pProjekt.Item("IzdeEI")

        izdeStEI = command.Parameters.Add("IzdeStEI", OleDbType.VarChar)
        izdeStEI.Value = pProjekt.Item("IzdeStEI")

        'id projekta
        oleObj = command.Parameters.Add("idProjekt", OleDbType.Integer)
        oleObj.Value = pId

        Try
            command.ExecuteNonQuery()
            ' Runs only after the update succeeded; being inside the Try, its errors are also
            ' tagged "<Azuriraj projekt>".
            If pPravilnikSpremenjen Then
                'Azurirajmo njihove statuse
                AzurirajStatuseKonstrukcij()
            End If
        Catch ex As Exception
            Throw New Exception("<Azuriraj projekt>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a project from an exported DataSet as a new row, then imports its zones and systems
    ''' against that row.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet)
        Dim tab As DataTable = eds.Tables("Projekt")
        Dim i, ii As Integer
        Dim colname As String

        ' Reads only row 0 of the Projekt table and skips column index 0; each value is stored
        ' under the column's Caption, which by default equals the column name.
        For i = 1 To tab.Columns.Count - 1
            Me.pProjekt.Item(tab.Columns(i).Caption) = tab.Rows(0).Item(i)
        Next
        tab.AcceptChanges()
        tab = Nothing

        ' Copies the imported Vlaznost01 to Vlaznost12 fields into the monthly table because
        ' `VstaviProjekt` takes humidity from there, e.g. Vlaznost05 goes to row 4.
        For ii = 1 To 12
            colname = String.Format("Vlaznost{0:00}", ii)
            pMesecniPodatki(ii - 1).Item("Vlaznost") = pProjekt.Item(colname)
        Next

        ' The project row must exist and `pId` must be set before any child import, since every
        ' child is built with `Me`.
        Me.VstaviProjekt()

        pId = skupni.PridobiIdent

        ' Publishes this instance as `skupni.izbraniProjekt` before the children are imported.
        skupni.izbraniProjekt = Me


        If eds.Tables.Contains("Cona") Then
            'Imamo cone 
            Dim cona As Cona

            For i = 0 To eds.Tables("Cona").Rows.Count - 1
                cona = New Cona(Me, True)
                cona.NewImport(eds, i)

                ' Records old zone id (as text) to new zone id, so later steps can translate
                ' references that still carry exported ids.
                skupni.coneIdMirror(eds.Tables("Cona").Rows(i).Item("idCona").ToString) = cona.Id
            Next

            Dim conet As New cone(Me)
            Dim cor As Cona
            Dim s As Short
            Dim povcona As String
            ' Runs only after every zone is inserted, because a linked zone may come later in the
            ' table than the zone that points to it.
            conet.PridobiSamoNegrevane()

            For s = 0 To conet.Rows.Count - 1
                cor = New Cona(Me, CInt(conet.Rows(s).Item(0)))
                cor.Pridobi()
                povcona = cor.Item("idPovezanaCona").ToString
                ' E.g. a stored link "12" becomes the new id recorded for exported zone 12.
                cor.Item("idPovezanaCona") = skupni.coneIdMirror(povcona)
                cor.Shrani()
            Next

        End If

        ' Systems come after zones, each row handled by a new instance of its kind; lighting
        ' systems are built with id -1 where the other kinds get True.
        If eds.Tables.Contains("SistemPrezrac") Then
            'Sistemi prezračevanja
            Dim sprez As SistemPrezrac
            For i = 0 To eds.Tables("SistemPrezrac").Rows.Count - 1
                sprez = New SistemPrezrac(Me, True)
                sprez.NewImport(eds, i)
            Next
        End If

        If eds.Tables.Contains("SistemRazsvet") Then
            'Sistemi razsvetljave
            Dim srazsv As SistemRazsvet
            For i = 0 To eds.Tables("SistemRazsvet").Rows.Count - 1
                srazsv = New SistemRazsvet(Me, -1)
                srazsv.NewImport(eds, i)
            Next
        End If

        If eds.Tables.Contains("SistemOgrevanje") Then
            'Sistemi ogrevanja
            Dim sogr As SistemOgrevanja
            For i = 0 To eds.Tables("SistemOgrevanje").Rows.Count - 1
                sogr = New SistemOgrevanja(Me, True)
                sogr.NewImport(eds, i)
            Next
        End If

        If eds.Tables.Contains("SistemTV") Then
            'Sistemi tv
            Dim shtv As SistemTV
            For i = 0 To eds.Tables("SistemTV").Rows.Count - 1
                shtv = New SistemTV(Me, True)
                shtv.NewImport(eds, i)
            Next
        End If

        If eds.Tables.Contains("SistemOVE") Then
            'Sistemi ove
            Dim sove As SistemOve
            For i = 0 To eds.Tables("SistemOVE").Rows.Count - 1
                sove = New SistemOve(Me, True)
                sove.NewImport(eds, i)
            Next
        End If

        If eds.Tables.Contains("SistemHlajenja") Then
            'Sistemi hlajenja
            Dim shl As SistemHlajenja
            For i = 0 To eds.Tables("SistemHlajenja").Rows.Count - 1
                shl = New SistemHlajenja(Me, True)
                shl.NewImport(eds, i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds the project table, then lets each zone and each system kind append its own tables;
    ''' `Tables.Add` throws if the DataSet already holds a table named "Projekt".
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim dtproj As System.Data.DataTable = Me.PridobiProjektZaExport
        If IsNothing(dtproj) = False Then
            eds.Tables.Add(dtproj)
        End If

        ' Each zone is reloaded by the id in its row's first column and exports itself.
        Dim cone As New cone(Me)
        cone.Pridobi()

        Dim i As Integer
        Dim cona As Cona

        For i = 0 To cone.Rows.Count - 1
            cona = New Cona(Me, CInt(cone.Rows(i).Item(0)))
            cona.NewExport(eds)
        Next

        'Sistemi prezrač
        Dim sp As New SistemiPrezrac(Me)
        Dim sprez As SistemPrezrac
        sp.Pridobi()

        For i = 0 To sp.Rows.Count - 1
            sprez = New SistemPrezrac(Me, CInt(sp.Rows(i).Item(0)))
            sprez.NewExport(eds)
        Next

        'Sistemi razsvetljave
        Dim srazs As New SistemiRazsvet(Me)
        Dim srazsv As SistemRazsvet
        srazs.Pridobi()

        For i = 0 To srazs.Rows.Count - 1
            srazsv = New SistemRazsvet(Me, srazs.Rows(i).Item(0))
            srazsv.NewExport(eds)
        Next

        'sistemi ogrevanja
        Dim sogr As New SistemiOgrevanja(Me)
        Dim sog As SistemOgrevanja
        sogr.Pridobi()
        For i = 0 To sogr.Rows.Count - 1
            sog = New SistemOgrevanja(Me, CInt(sogr.Rows(i).Item(0)))
            sog.NewExport(eds)
        Next

        'sistemi TV
        Dim stv As New SistemiTV(Me)
        Dim stvi As SistemTV
        stv.Pridobi()
        For i = 0 To stv.Rows.Count - 1
            stvi = New SistemTV(Me, CInt(stv.Rows(i).Item(0)))
            stvi.NewExport(eds)
        Next

        'sistemi hlajenja
        Dim shlajenja As New SistemiHlajenja(Me)
        Dim shl As SistemHlajenja
        shlajenja.Pridobi()
        For i = 0 To shlajenja.Rows.Count - 1
            shl = New SistemHlajenja(Me, CInt(shlajenja.Rows(i).Item(0)))
            shl.NewExport(eds)
        Next

        'sistemi OVE
        Dim sove As New SistemiOVE(Me)
        Dim s As SistemOve
        sove.Pridobi()
        For i = 0 To sove.Rows.Count - 1
            s = New SistemOve(Me, CInt(sove.Rows(i).Item(0)))
            s.NewExport(eds)
        Next

    End Sub

    Private Function PridobiProjektZaExport() As DataTable
        ' SELECT * brings every column, including idProjekt, unid and the Vlaznost fields, which
        ' `NewImport` later reads by column name.
        Const query As String = "SELECT * from Projekt where idProjekt = ?"
        Dim command As OleDbCommand
        Dim id As OleDbParameter
        Dim dt As DataTable
        Dim myreader As OleDbDataReader = Nothing

        command = New OleDbCommand(query, con)
        id = command.Parameters.Add("idProjekt", OleDbType.Integer)
        id.Value = pId
        dt = New DataTable("Projekt")
        Try
            myreader = command.ExecuteReader
            ' An unknown id yields an empty table, which `NewImport` cannot read since it takes
            ' row 0.
            dt.Load(myreader, LoadOption.OverwriteChanges)
            ' The key lets DataSet lookups find the row by idProjekt.
            dt.PrimaryKey = New DataColumn() {dt.Columns("idProjekt")}
            Return dt
        Catch ex As Exception
            Throw New Exception("<Pridobi projekt za export>" & vbLf & ex.Message)
        Finally
            If myreader IsNot Nothing Then myreader.Close()
        End Try

    End Function

    ''' <summary>
    ''' Walks every zone and, inside it, every construction, ground construction and window, asking
    ''' each item to recompute its status against the current regulation; each item is loaded by its
    ''' id, one query per item.
    ''' </summary>
    Private Sub AzurirajStatuseKonstrukcij()

        Dim cone As New cone(Me)
        Dim cona As Cona
        Dim i, ii As Short
        cone.Pridobi()
        'Vse cone pojdemo skozi in posodobimo/določimo njihove statuse 
        '1. Konstrukcije
        Dim kv As Konstrukcije
        Dim konstrukcije As Konstrukcija
        '2. Konstrukcije tla
        Dim kt As KonstrukcijeTla
        Dim konstrukcijat As KonstrukcijaTla
        '3. Okna

        Dim ok As Okna
        Dim okno As Okno

        For i = 0 To cone.Rows.Count - 1
            cona = New Cona(Me, CInt(cone.Rows(i).Item(0)))

            kv = New Konstrukcije(Me, cona)
            kv.PridobiZaCono()

            For ii = 0 To kv.Rows.Count - 1
                konstrukcije = New Konstrukcija(Me, cona, CInt(kv.Rows(ii).Item(0)))
                konstrukcije.AzurirajPoPravilniku()
            Next

            kt = New KonstrukcijeTla(Me, cona)
            kt.PridobiZaCono()

            For ii = 0 To kt.Rows.Count - 1
                konstrukcijat = New KonstrukcijaTla(Me, cona, CInt(kt.Rows(ii).Item(0)))
                konstrukcijat.AzurirajPoPravilniku()
            Next

            ok = New Okna(Me, cona)
            ok.Pridobi()

            For ii = 0 To ok.Rows.Count - 1
                okno = New Okno(Me, cona, CInt(ok.Rows(ii).Item(0)))
                okno.AzurirajPoPravilniku()
            Next
        Next

    End Sub

    ''' <summary>
    ''' Hands back the heating start and end days and the solar zone through ByRef arguments,
    ''' converted to the declared types.
    ''' </summary>
    Public Sub PridobiOgrevanoDni(ByRef pOgrevanoDniZacetek As Int16, ByRef pOgrevanoDniKonec As Int16, ByRef pConaSoncnoSevanje As String)
        pOgrevanoDniZacetek = Me.ZacetekOgrevanja
        pOgrevanoDniKonec = Me.KonecOgrevanja
        pConaSoncnoSevanje = Me.ConaSoncnegaObsevanja
    End Sub

    Public Sub PridobiVerzijoZaImportExport()
        Dim verzija As New OleDbCommand
        Dim dt As DataTable
        ' Asks the schema for the columns of a table named "Verzija"; no rows means that table
        ' does not exist in this database.
        dt = skupni.con.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "Verzija"})
        'Preverim če tabela  obstaja
        If dt.Rows.Count <> 0 Then
            Const query As String = "Select DBversion FROM Verzija"
            verzija = New OleDbCommand(query, con)
            Try
                ' The stored text must parse as a Version (two to four dot-separated numbers); a
                ' bad value or an empty table raises, and the error is rethrown with a tag.
                pVerzijaExportImport = New Version(verzija.ExecuteScalar.ToString)
            Catch ex As Exception
                Throw New Exception("<GetVersion error: >" & vbLf & ex.Message)
            End Try
        Else
            ' Databases without the table are treated as version 1.0.0.0.
            pVerzijaExportImport = New Version("1.0.0.0")
        End If
    End Sub

    ''' <summary>
    ''' Finds a project's database id from its `unid`; ExecuteScalar takes the first column of the
    ''' first row, and Nothing (no match) becomes 0.
    ''' </summary>
    Public Shared Function PridobiIdPoUNID(ByVal unid As Guid) As Integer
        Const query As String = "SELECT idProjekt from Projekt where unid = ?"
        Dim command As OleDbCommand
        Dim id As OleDbParameter
        Dim myreader As OleDbDataReader = Nothing
        Dim result As Object

        command = New OleDbCommand(query, con)
        id = command.Parameters.Add("unid", OleDbType.Guid)
        id.Value = unid
        Try
            result = command.ExecuteScalar()
            If result Is Nothing Then Return 0
            Return result
        Catch ex As Exception
            Throw New Exception("<PridobiIdPoUNID>" & vbLf & ex.Message)
        End Try
    End Function

End Class
