''' <summary>
''' Holds one zone of a project as a Hashtable of named values keyed by database column aliases, a
''' twelve-row DataTable of monthly POg and PHl values, and a character array of construction-status
''' flags. A zone is either built from defaults by the Boolean constructor and later inserted by
''' Shrani, or loaded by id through Pridobi, after which Shrani updates the existing row. The flag
''' array is persisted on its own by setStanje through AzurirajStanjeKonstrukcij, never by the
''' INSERT or UPDATE. Brisi, NewExport and NewImport walk the zone's child records through the
''' Konstrukcije, KonstrukcijeTla, Okna, ToplotniMostovi and ZunanjiOvoj classes, passing this
''' object so each child knows its zone. The calculations (Izracunajb, Z, LBN, Vx and the
''' idPovezanaCona lookups) read pCona directly, so they depend on the keys set by InitOgrevane or
''' returned by the SELECT in Pridobi.
''' </summary>
Public Class Cona
    ' Cona - razred, ki opisuje cono objekta

    Private pId As Integer = -1
    ''' <summary>
    ''' Every scalar attribute of the zone, keyed by the alias used in Pridobi's SELECT (for example
    ''' Cona for a.Naziv, SifraN for b.Sifra); the indexer, the INSERT and UPDATE builders and the
    ''' calculations all read it by these keys, so renaming a key means changing every one of those
    ''' places together.
    ''' </summary>
    Private pCona As New Hashtable
    ''' <summary>
    ''' Set to True only inside Pridobi after a row was read; every Pridobi call first resets it to
    ''' False, and the new-zone constructor never sets it.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' True for a zone that has no database row yet; Shrani uses it to choose INSERT over UPDATE
    ''' and clears it once VstaviCono returns.
    ''' </summary>
    Private pNov As Boolean = False
    Private pProjekt As Projekt
    ''' <summary>
    ''' Zastavice vseh konstrukcij. Na prvem mestu je stanje konstrukcije zunanje stene, na drugem zunanja streha, na tretjem 
    ''' zunanja tla, na četrtem ogrevana okna, na petem toplotni mostovi, na šestem notranje konstrukcije, na sedmem predelni zid, 
    '''na osmem neogrevana okna, na devetem zunanji ovoj 
    ''' </summary>
    ''' <remarks></remarks>
    Private pStanjeKonstrukcij As Char()

    ''' <summary>
    ''' Twelve rows, row 0 for the first month, with columns Mesec, POg and PHl; after loading, the
    ''' POg01–POg12 and PHl01–PHl12 database columns live here and not in pCona, and the INSERT and
    ''' UPDATE read their monthly values from this table.
    ''' </summary>
    Private pMesecniPodatki As DataTable

    Public ogrevalaCollection As ArrayList

    ''' <summary>
    ''' Each member is an index into pStanjeKonstrukcij, in the order the summary above describes;
    ''' for example Tla = 2 addresses the third character, and ZunanjiOvoj = 8 is the highest index
    ''' used, while the default flag string has ten characters.
    ''' </summary>
    Public Enum eStanje
        Zunanje = 0
        Strehe
        Tla
        OknaOgrevane
        ToplotniMostovi
        Notranje
        PredelniZid
        OknaNeogrevane
        ZunanjiOvoj
    End Enum

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' Default indexer over pCona, so callers write cona("NetoVolumen"); reading a key that was
    ''' never set returns Nothing, and assigning an unknown key adds it to the hashtable.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pCona(ime)
        End Get
        Set(ByVal value As Object)
            pCona(ime) = value
        End Set
    End Property

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Public ReadOnly Property MesecniPodatki() As DataTable
        Get
            Return pMesecniPodatki
        End Get
    End Property

    ''' <summary>
    ''' mesec is 1-based: mesec 1 reads row 0 and mesec 12 reads row 11, so values outside 1–12 fall
    ''' outside the table. A DBNull cell is reported as 0; IIf evaluates both branches, which is
    ''' harmless here because neither branch converts the DBNull.
    ''' </summary>
    Public ReadOnly Property MesecnaTemperaturaPredgrevanja(ByVal mesec As Integer) As Double
        Get
            Return IIf(IsDBNull(pMesecniPodatki(mesec - 1)("POg")), 0, pMesecniPodatki(mesec - 1)("POg"))
        End Get
    End Property

    ''' <summary>
    ''' Same row lookup as MesecnaTemperaturaPredgrevanja, reading the PHl column instead of POg.
    ''' </summary>
    Public ReadOnly Property MesecnaTemperaturaPredhlajenja(ByVal mesec As Integer) As Double
        Get
            Return IIf(IsDBNull(pMesecniPodatki(mesec - 1)("PHl")), 0, pMesecniPodatki(mesec - 1)("PHl"))
        End Get
    End Property

    ''' <summary>
    ''' DBNull from the database reads as False; a new zone gets False from
    ''' InitMehanskoPrezracevanje.
    ''' </summary>
    Public ReadOnly Property PredOgrevanje() As Boolean
        Get
            Return IIf(IsDBNull(pCona("PredOgrevanje")), False, pCona("PredOgrevanje"))
        End Get
    End Property

    ''' <summary>
    ''' The stored value is a percentage, so 80 yields 0.8 and the default 100 yields 1. If
    ''' short-circuits, so the division runs only when the value is not DBNull; IIf would evaluate
    ''' the division in every case.
    ''' </summary>
    Public ReadOnly Property DelezZaOgrevanje() As Double
        Get
            Return If(IsDBNull(pCona("POgProcent")), 0, pCona("POgProcent") / 100)
        End Get
    End Property

    ''' <summary>
    ''' Same conversion as DelezZaOgrevanje applied to PHlProcent.
    ''' </summary>
    Public ReadOnly Property DelezZaHlajenje() As Double
        Get
            Return If(IsDBNull(pCona("PHlProcent")), 0, pCona("PHlProcent") / 100)
        End Get
    End Property

    ''' <summary>
    ''' StCon is read through the owning Projekt's indexer; when it is above 1 the label joins
    ''' Sifra2010 with NazivNC, otherwise with NazivN, both columns coming from the Namembnost join
    ''' in Pridobi.
    ''' </summary>
    Public ReadOnly Property SifraNaziv() As String
        Get
            If pProjekt("StCon") > 1 Then
                Return pCona("Sifra2010") & " " & pCona("NazivNC")
            End If
            Return pCona("Sifra2010") & " " & pCona("NazivN")
        End Get
    End Property

    ''' <summary>
    ''' Multiplies NetoPovrsina by a factor picked by SifraG from the NacinGradnje join:
    ''' NetoPovrsina 100 with SifraG "2" gives 32.4, formatted as "32.4 MJ/K" with at most two
    ''' decimals. Any SifraG other than "1", "2" or "3" falls through to an empty string.
    ''' </summary>
    Public ReadOnly Property Kapaciteta() As String
        Get
            Select Case CStr(pCona("SifraG"))
                Case "1"
                    Return String.Format("{0:#0.##} MJ/K", pCona("NetoPovrsina") * 0.18)
                Case "2"
                    Return String.Format("{0:#0.##} MJ/K", pCona("NetoPovrsina") * 0.324)
                Case "3"
                    Return String.Format("{0:#0.##} MJ/K", pCona("NetoPovrsina") * 0.468)
            End Select
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Builds a zone from defaults without touching the database; pId stays -1, so a later Pridobi
    ''' on this object would only clear pCona. nov decides whether Shrani inserts or updates.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)
        pNov = nov
        pProjekt = projekt
        InitVrednosti()
        ' Must follow InitVrednosti, which supplies the default flag string this array is built
        ' from.
        pStanjeKonstrukcij = CStr(pCona("StanjeKonstrukcij")).ToCharArray()
        ' Creates the twelve monthly rows with zeros, which VstaviCono later writes as
        ' POg01–PHl12.
        PripraviTabeloMesecniPodatki()
    End Sub

    ''' <summary>
    ''' Loads an existing zone. The monthly table is created before Pridobi because Pridobi writes
    ''' POg and PHl values into its rows by index.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        PripraviTabeloMesecniPodatki()
        Pridobi()
    End Sub

    ''' <summary>
    ''' Reloads pCona from one Cona row joined to Namembnost with an inner join, so a zone whose
    ''' idNamembnost has no match is not found, and to NacinGradnje with a left join, so SifraG and
    ''' NazivG can be DBNull.
    ''' </summary>
    Public Sub Pridobi()
        Dim sql As String =
            "SELECT " _
            + "a.Naziv as Cona, " _
            + "a.BrutoVolumen, " _
            + "a.NetoVolumen, " _
            + "a.NetoPovrsina, " _
            + "a.Visina, " _
            + "a.Sirina, " _
            + "a.Dolzina, " _
            + "a.RefPovrsina, " _
            + "a.PredOgrevanje, " _
            + "a.Prekinitve, " _
            + "a.NotranjaTemp, " _
            + "a.NotranjaTempP, " _
            + "a.NotranjiViri, " _
            + "a.NotranjiViriP, " _
            + "a.UrDanTemp, " _
            + "a.UrDanTempP, " _
            + "a.UrDanViri, " _
            + "a.UrDanViriP, " _
            + "a.idNamembnost, " _
            + "a.DanViri, " _
            + "a.idNacinGradnje, " _
            + "a.idPovezanaCona, " _
            + "a.Vlaznost, " _
            + "a.Tesnost, " _
            + "a.idFasada, " _
            + "a.idPrezracevanje, " _
            + "a.StanjeKonstrukcij, " _
            + "a.UrDanPrezrac, " _
            + "a.UrDanPrezracP, " _
            + "a.IzmZraka, " _
            + "a.IzmZrakaP, " _
            + "a.KolZraka, " _
            + "a.KolZrakaP, " _
            + "a.IzmZraka50, " _
            + "a.LegaStavbe, " _
            + "a.Zavetrovanost, " _
            + "a.IzkVracTop, " _
            + "a.Vc, " _
            + "a.VcP, " _
            + "a.MocRazsvetljava, " _
            + "a.MocNaprave, " _
            + "a.MocStLjudi, " _
            + "a.DanKolZraka, " _
            + "a.DanKolZrakaP, " _
            + "a.DanTemp, " _
            + "a.DanTempP, " _
            + "a.POg01, " _
            + "a.POg02, " _
            + "a.POg03, " _
            + "a.POg04, " _
            + "a.POg05, " _
            + "a.POg06, " _
            + "a.POg07, " _
            + "a.POg08, " _
            + "a.POg09, " _
            + "a.POg10, " _
            + "a.POg11, " _
            + "a.POg12," _
            + "a.PHl01, " _
            + "a.PHl02, " _
            + "a.PHl03, " _
            + "a.PHl04, " _
            + "a.PHl05, " _
            + "a.PHl06, " _
            + "a.PHl07, " _
            + "a.PHl08, " _
            + "a.PHl09, " _
            + "a.PHl10, " _
            + "a.PHl11, " _
            + "a.PHl12, " _
            + "a.POgProcent, " _
            + "a.PHlProcent, " _
            + "a.stStanovanj, " _
            + "a.stEtaz, " _
            + "b.Sifra as SifraN, " _
            + "b.Sifra2010, " _
            + "b.Naziv as NazivN, " _
            + "b.NazivCona as NazivNC, " _
            + "b.DovoljenoZaRazsvetljavo, " _
            + "b.RefNaziv, " _
            + "d.Sifra as SifraG, " _
            + "d.Naziv as NazivG  " _
            + "FROM ((Cona a INNER JOIN Namembnost b ON a.idNamembnost = b.idNamembnost) LEFT OUTER JOIN NacinGradnje d ON a.idNacinGradnje = d.idNacinGradnje) WHERE (a.idCona = ?)"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim i As Short
        ' pValid and pCona are reset before the id check, so an unsaved zone with pId -1 ends with
        ' an empty hashtable and pValid False.
        pValid = False
        pCona.Clear()
        If pId = -1 Then Exit Sub
        ' OleDb binds ? placeholders by position, so the single parameter added next fills the
        ' idCona condition regardless of its name.
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        Dim p As OleDb.OleDbParameter
        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = pId
        Try
            rdr = cmd.ExecuteReader
            ' With no matching row nothing is copied, pValid stays False and pStanjeKonstrukcij
            ' keeps whatever it held before.
            If rdr.HasRows Then
                rdr.Read()
                For i = 0 To rdr.FieldCount - 1
                    ' Monthly columns are recognised by a three-letter prefix and a total length
                    ' of five: POg07 goes to row 6 of pMesecniPodatki, while POgProcent also
                    ' starts with POg but is ten characters long and lands in pCona.
                    If rdr.GetName(i).StartsWith("POg") AndAlso rdr.GetName(i).Length = 5 Then
                        pMesecniPodatki(CInt(rdr.GetName(i).Substring(3, 2)) - 1)("POg") = rdr.GetValue(i)
                    ElseIf rdr.GetName(i).StartsWith("PHl") AndAlso rdr.GetName(i).Length = 5 Then
                        pMesecniPodatki(CInt(rdr.GetName(i).Substring(3, 2)) - 1)("PHl") = rdr.GetValue(i)
                    Else
                        ' Every other column is stored under its alias, which is why the SELECT
                        ' renames a.Naziv to Cona and b.Sifra to SifraN.
                        pCona(rdr.GetName(i)) = rdr.GetValue(i)
                    End If
                Next
                pValid = True
                ' The loaded flag string replaces the array, so setStanje and
                ' PreveriStanjeKonstrukcij see the database state.
                pStanjeKonstrukcij = CType(pCona("StanjeKonstrukcij").ToCharArray(), Char())
            End If
        Catch ex As Exception
            ' The caller gets a new Exception whose message starts with a tag naming this step,
            ' followed by the original message on a new line.
            Throw New Exception("<Pridobi cono>" + vbLf + ex.Message)
        Finally
            ' The Finally closes the reader even when reading throws; closing it here also frees
            ' the connection for the second query below, since a command cannot run while a reader
            ' on the same connection is still open.
            If rdr IsNot Nothing Then rdr.Close()
        End Try

        ' A NULL stStanovanj is read as 1, the same value InitOgrevane gives new zones; the check
        ' runs after the reader is closed and works on whatever pCona now holds.
        If IsDBNull(pCona("stStanovanj")) Then pCona("stStanovanj") = 1

        ' The name of the zone referenced by idPovezanaCona is cached under PovezanaCona; a
        ' missing key or a value of -1, the default from InitNeogrevane, stores an empty string
        ' instead. AndAlso keeps the numeric comparison from running when the key is missing.
        If Not pCona("idPovezanaCona") Is Nothing AndAlso pCona("idPovezanaCona") > -1 Then
            cmd.CommandText = "SELECT Naziv from Cona WHERE idCona = ?"
            ' The command object is reused, so its old idCona parameter is cleared before the
            ' referenced zone's id is bound.
            cmd.Parameters.Clear()
            p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
            p.Value = pCona("idPovezanaCona")
            Try
                ' ExecuteScalar returns the first column of the first row, so only the referenced
                ' zone's Naziv is stored.
                pCona("PovezanaCona") = cmd.ExecuteScalar
            Catch ex As Exception
                Throw New Exception("<Pridobi povezano cono>" + vbLf + ex.Message)
            End Try
        Else
            pCona("PovezanaCona") = ""
        End If

    End Sub

    ''' <summary>
    ''' When idPovezanaCona is above -1, the winter indoor temperature is read live from the
    ''' referenced zone's row in the database instead of this zone's own NotranjaTemp; with -1 the
    ''' local value is returned. A new zone gets -1 from InitNeogrevane and so takes the local path.
    ''' </summary>
    Public Function TempZaAnalizo() As Double
        If pCona("idPovezanaCona") > -1 Then
            Dim sql As String
            Dim cmd As OleDb.OleDbCommand
            Dim p As OleDb.OleDbParameter
            sql = "SELECT NotranjaTemp from Cona WHERE idCona = ?"
            cmd = New OleDb.OleDbCommand(sql, con)
            p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
            p.Value = pCona("idPovezanaCona")
            Try
                Return cmd.ExecuteScalar
            Catch ex As Exception
                Throw New Exception("<Pridobi notranjo temperaturo za povezano cono>" + vbLf + ex.Message)
            End Try
        End If
        Return pCona("NotranjaTemp")
    End Function


    ''' <summary>
    ''' Summer counterpart of TempZaAnalizo, using NotranjaTempP from the referenced zone or from
    ''' this zone.
    ''' </summary>
    Public Function TempZaAnalizoPoleti() As Double
        If pCona("idPovezanaCona") > -1 Then
            Dim sql As String
            Dim cmd As OleDb.OleDbCommand
            Dim p As OleDb.OleDbParameter
            sql = "SELECT NotranjaTempP from Cona WHERE idCona = ?"
            cmd = New OleDb.OleDbCommand(sql, con)
            p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
            p.Value = pCona("idPovezanaCona")
            Try
                Return cmd.ExecuteScalar
            Catch ex As Exception
                Throw New Exception("<Pridobi notranjo temperaturo poleti za povezano cono>" + vbLf + ex.Message)
            End Try
        End If
        Return pCona("NotranjaTempP")
    End Function

    ''' <summary>
    ''' Same lookup rule as TempZaAnalizo applied to Vlaznost: a referenced zone's stored value wins
    ''' over the local one.
    ''' </summary>
    Public Function Vlaznost() As Double
        If pCona("idPovezanaCona") > -1 Then
            Dim sql As String
            Dim cmd As OleDb.OleDbCommand
            Dim p As OleDb.OleDbParameter
            sql = "SELECT Vlaznost from Cona WHERE idCona = ?"
            cmd = New OleDb.OleDbCommand(sql, con)
            p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
            p.Value = pCona("idPovezanaCona")
            Try
                Return cmd.ExecuteScalar
            Catch ex As Exception
                Throw New Exception("<Pridobi vlažnost za povezano cono>" + vbLf + ex.Message)
            End Try
        End If
        Return pCona("Vlaznost")
    End Function

    ''' <summary>
    ''' Chooses the statement from pNov. VstaviCono either returns True or throws, so a failed
    ''' insert propagates the exception and leaves pNov True, and the next Shrani tries the INSERT
    ''' again.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            If VstaviCono() Then pNov = False
        Else
            AzurirajCono()
        End If
    End Sub

    ''' <summary>
    ''' Child records are deleted first and the Cona row last, so no construction, window, bridge or
    ''' envelope record is left pointing at a removed zone if one of these steps throws before the
    ''' final DELETE.
    ''' </summary>
    Public Sub Brisi()
        BrisiKonstrukcije()
        BrisiOkna()
        BrisiToplotneMostove()
        BrisiZunanjiOvoj()

        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter
        ' Deletes by pId only; an unsaved zone with pId -1 matches no row.
        sql = "Delete From Cona WHERE idCona = ?"
        cmd = New OleDb.OleDbCommand(sql, con)
        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši cono>" + vbLf + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Creates the monthly table on first call and only zeroes POg and PHl on later calls, so the
    ''' Mesec labels and the row count stay fixed at twelve.
    ''' </summary>
    Public Sub PripraviTabeloMesecniPodatki()
        If pMesecniPodatki Is Nothing Then
            pMesecniPodatki = New DataTable("MesecniPodatki")
            Dim col As DataColumn
            col = pMesecniPodatki.Columns.Add("Mesec", Type.GetType("System.String"))
            col = pMesecniPodatki.Columns.Add("POg", Type.GetType("System.Double"))
            col.AllowDBNull = True
            col = pMesecniPodatki.Columns.Add("PHl", Type.GetType("System.Double"))
            col.AllowDBNull = True
            ' Row i gets month label skupni.Meseci(i), for i from 0 to 11, matching the 1-based
            ' month minus one used everywhere else in the class.
            For i As Short = 0 To 11
                Dim row As DataRow
                row = pMesecniPodatki.NewRow
                row("Mesec") = skupni.Meseci(i)
                row("POg") = 0
                row("PHl") = 0
                pMesecniPodatki.Rows.Add(row)
            Next
        Else
            ' Existing rows keep their month label; only the two value columns are reset to 0.
            For i As Short = 0 To 11
                pMesecniPodatki(i)("POg") = 0
                pMesecniPodatki(i)("PHl") = 0
            Next
        End If
    End Sub

    ''' <summary>
    ''' SifraN starts empty, so the "000" checks in PreveriStanjeKonstrukcij and Izracunajb take the
    ''' other branch until a Namembnost code is loaded by Pridobi.
    ''' </summary>
    Private Sub InitVrednosti()
        pCona("SifraN") = ""
        InitOgrevane()
        InitNeogrevane()
    End Sub

    ''' <summary>
    ''' Column 0 of each collection's Rows holds the id passed to the single-item constructor; each
    ''' item then deletes itself, so any cleanup those classes do on their own Brisi still runs.
    ''' </summary>
    Private Sub BrisiKonstrukcije()
        Dim zidovi As New Konstrukcije(pProjekt, Me)
        zidovi.PridobiZaCono()
        For i As Short = 0 To zidovi.Rows.Count - 1
            Dim zid As New Konstrukcija(pProjekt, Me, CInt(zidovi.Rows(i)(0)))
            zid.Brisi()
        Next

        ' Second pass for the ground-contact constructions, which are kept in a separate
        ' collection and need their own class to delete.
        Dim tla As New KonstrukcijeTla(pProjekt, Me)
        tla.PridobiZaCono()
        For i As Short = 0 To tla.Rows.Count - 1
            Dim t As New KonstrukcijaTla(pProjekt, Me, CInt(tla.Rows(i)(0)))
            t.Brisi()
        Next
    End Sub

    ''' <summary>
    ''' Same pattern as BrisiKonstrukcije: list the zone's windows, then delete each one through
    ''' Okno.
    ''' </summary>
    Private Sub BrisiOkna()
        Dim okna As New Okna(pProjekt, Me)
        okna.Pridobi()
        For i As Short = 0 To okna.Rows.Count - 1
            Dim okno As New Okno(pProjekt, Me, CInt(okna.Rows(i)(0)))
            okno.Brisi()
        Next
    End Sub

    ''' <summary>
    ''' Lists the zone's ToplotniMostovi and deletes each record through ToplotniMost.
    ''' </summary>
    Private Sub BrisiToplotneMostove()
        Dim mostovi As New ToplotniMostovi(pProjekt, Me)
        mostovi.Pridobi()
        For i As Short = 0 To mostovi.Rows.Count - 1
            Dim most As New ToplotniMost(pProjekt, Me, CInt(mostovi.Rows(i)(0)))
            most.Brisi()
        Next
    End Sub

    ''' <summary>
    ''' ZunanjiOvoj deletes by zone directly, without listing individual rows first.
    ''' </summary>
    Private Sub BrisiZunanjiOvoj()
        Dim ovoj As New ZunanjiOvoj(pProjekt, Me)
        ovoj.Brisi()
    End Sub

    ''' <summary>
    ''' Default values for a new zone; together with InitNeogrevane, this gives a value to every
    ''' pCona key that VstaviCono reads, so an INSERT straight after construction has all its
    ''' parameters.
    ''' </summary>
    Public Sub InitOgrevane()
        pCona("Cona") = ""
        pCona("BrutoVolumen") = 0
        pCona("NetoVolumen") = 0
        pCona("NetoPovrsina") = 0
        pCona("Prekinitve") = False
        pCona("NotranjaTemp") = 20
        pCona("NotranjaTempP") = 26
        pCona("NotranjiViri") = 4
        pCona("NotranjiViriP") = 4
        pCona("DanTemp") = 20
        pCona("DanTempP") = 26
        pCona("UrDanTemp") = 12
        pCona("UrDanTempP") = 12
        pCona("UrDanViri") = 12
        pCona("UrDanViriP") = 12
        pCona("idNamembnost") = 1
        pCona("idNacinGradnje") = 1
        pCona("Vlaznost") = 65
        ' Ten zero characters, one per eStanje index 0–8 plus one more; every construction group
        ' starts unset, so PreveriStanjeKonstrukcij returns False for a new zone.
        pCona("StanjeKonstrukcij") = "0000000000"
        pCona("idPrezracevanje") = -1
        pCona("Visina") = 0
        pCona("RefPovrsina") = 0
        pCona("MocRazsvetljava") = 4
        pCona("MocNaprave") = 0
        pCona("MocStLjudi") = 0
        pCona("idFasada") = 1
        ' The ventilation defaults are split into three helpers so each group can be reset on its
        ' own; the calls here fill all three at creation.
        InitMehanskoPrezracevanje()
        InitMehanskoPrezracevanjeToplota()
        InitNaravnoPrezracevanje()
        pCona("Vc") = 0
        pCona("VcP") = 0
        pCona("POgProcent") = 100
        pCona("PHlProcent") = 100
        pCona("Sirina") = 0
        pCona("Dolzina") = 0
        pCona("stStanovanj") = 1
        pCona("stEtaz") = 1
        pCona("DanViri") = 4
        ' POg01–PHl12 are also stored in pCona here, but VstaviCono and AzurirajCono read monthly
        ' values from pMesecniPodatki, which the constructor fills with zeros.
        pCona("POg01") = 0
        pCona("POg02") = 0
        pCona("POg03") = 0
        pCona("POg04") = 0
        pCona("POg05") = 0
        pCona("POg06") = 0
        pCona("POg07") = 0
        pCona("POg08") = 0
        pCona("POg09") = 0
        pCona("POg10") = 0
        pCona("POg11") = 0
        pCona("POg12") = 0
        pCona("PHl01") = 0
        pCona("PHl02") = 0
        pCona("PHl03") = 0
        pCona("PHl04") = 0
        pCona("PHl05") = 0
        pCona("PHl06") = 0
        pCona("PHl07") = 0
        pCona("PHl08") = 0
        pCona("PHl09") = 0
        pCona("PHl10") = 0
        pCona("PHl11") = 0
        pCona("PHl12") = 0
    End Sub

    ''' <summary>
    ''' idPovezanaCona -1 means no referenced zone; TempZaAnalizo, TempZaAnalizoPoleti, Vlaznost and
    ''' Pridobi all test for values above -1.
    ''' </summary>
    Public Sub InitNeogrevane()
        pCona("idPovezanaCona") = -1
        pCona("Tesnost") = 0
    End Sub

    ''' <summary>
    ''' Resets the eight winter and summer values that the INSERT and UPDATE send for natural
    ''' ventilation.
    ''' </summary>
    Public Sub InitNaravnoPrezracevanje()
        pCona("IzmZraka") = 0.5
        pCona("IzmZrakaP") = 0.5
        pCona("DanKolZraka") = 0.5
        pCona("DanKolZrakaP") = 0.5
        pCona("KolZraka") = 0
        pCona("KolZrakaP") = 0
        pCona("UrDanPrezrac") = 16
        pCona("UrDanPrezracP") = 16
    End Sub

    ''' <summary>
    ''' IzmZraka50, LegaStavbe and Zavetrovanost are the inputs Vx uses; IzmZraka50 set to 2 here
    ''' means Vx takes the skupni lookup branch rather than its fixed defaults.
    ''' </summary>
    Public Sub InitMehanskoPrezracevanje()
        pCona("IzmZraka50") = 2
        pCona("LegaStavbe") = "B"
        pCona("Zavetrovanost") = "2"
        pCona("PredOgrevanje") = False
    End Sub

    ''' <summary>
    ''' Single default, reset independently of the other ventilation groups.
    ''' </summary>
    Public Sub InitMehanskoPrezracevanjeToplota()
        pCona("IzkVracTop") = 80
    End Sub


    ''' <summary>
    ''' Inserts pCona and the monthly table as a new Cona row. The 74 placeholders are bound
    ''' strictly by position, so the Add calls below must follow the column list exactly and the
    ''' parameter names play no part in binding. It returns True or throws, never False, and it
    ''' neither writes StanjeKonstrukcij nor reads back the new id.
    ''' </summary>
    Private Function VstaviCono() As Boolean
        Dim sql As String
        sql = "INSERT INTO Cona " _
            + "(Naziv,BrutoVolumen,NetoVolumen,NetoPovrsina,Visina,Sirina, Dolzina, RefPovrsina, PredOgrevanje, Prekinitve, " _
            + "NotranjaTemp, NotranjiViri, UrDanTemp, UrDanViri, idNamembnost,idNacinGradnje, idPovezanaCona, Vlaznost, Tesnost, " _
            + "idPrezracevanje, UrDanPrezrac, IzmZraka, KolZraka, IzmZraka50, LegaStavbe, Zavetrovanost, IzkVracTop, Vc, VcP, idProjekt, " _
            + "NotranjaTempP, UrDanTempP, IzmZrakaP, UrDanPrezracP, KolZrakaP, NotranjiViriP, UrDanViriP, idFasada, MocRazsvetljava, " _
            + "MocNaprave, MocStLjudi, " _
            + "DanKolZraka, DanKolZrakaP, DanTemp, DanTempP, " _
            + "POg01, POg02, POg03, POg04, POg05, POg06, POg07, POg08, POg09, POg10,POg11,POg12, POgProcent, " _
            + "PHl01, PHl02, PHl03, PHl04, PHl05, PHl06, PHl07, PHl08, PHl09, PHl10,PHl11,PHl12, PHlProcent, " _
            + "stStanovanj, DanViri, stEtaz)" _
            + " VALUES (?,?,?,?,?,?,?,?,?,?," _
            + "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?," _
            + "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?," _
            + "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        '@1
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        Dim o As OleDb.OleDbParameter
        o = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 100)
        o.Value = pCona("Cona")
        '@2
        o = cmd.Parameters.Add("BrutoVolumen", OleDb.OleDbType.Double)
        o.Value = pCona("BrutoVolumen")
        '@3
        o = cmd.Parameters.Add("NetoVolumen", OleDb.OleDbType.Double)
        o.Value = pCona("NetoVolumen")
        '@4
        o = cmd.Parameters.Add("NetoPovrsina", OleDb.OleDbType.Double)
        o.Value = pCona("NetoPovrsina")
        '@5
        o = cmd.Parameters.Add("Visina", OleDb.OleDbType.Double)
        o.Value = pCona("Visina")
        '@6
        o = cmd.Parameters.Add("Sirina", OleDb.OleDbType.Double)
        o.Value = pCona("Sirina")
        '@7
        o = cmd.Parameters.Add("Dolzina", OleDb.OleDbType.Double)
        o.Value = pCona("Dolzina")
        '@8
        o = cmd.Parameters.Add("RefPovrsina", OleDb.OleDbType.Double)
        o.Value = pCona("RefPovrsina")
        '@9
        o = cmd.Parameters.Add("PredOgrevanje", OleDb.OleDbType.Boolean)
        o.Value = pCona("PredOgrevanje")
        '@10
        o = cmd.Parameters.Add("Prekinitve", OleDb.OleDbType.Boolean)
        o.Value = pCona("Prekinitve")
        '@11
        o = cmd.Parameters.Add("NotranjaTemp", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjaTemp")
        '@12
        o = cmd.Parameters.Add("NotranjiViri", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjiViri")
        '@13
        o = cmd.Parameters.Add("UrDanTemp", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanTemp")
        '@14
        o = cmd.Parameters.Add("UrDanViri", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanViri")
        '@15
        o = cmd.Parameters.Add("idNamembnost", OleDb.OleDbType.Integer)
        o.Value = pCona("idNamembnost")
        '@16
        o = cmd.Parameters.Add("idNacinGradnje", OleDb.OleDbType.Integer)
        o.Value = pCona("idNacinGradnje")
        '@17
        o = cmd.Parameters.Add("idPovezanaCona", OleDb.OleDbType.Integer)
        o.Value = pCona("idPovezanaCona")
        '@18
        o = cmd.Parameters.Add("Vlaznost", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("Vlaznost")
        '@19
        o = cmd.Parameters.Add("Vlaznost", OleDb.OleDbType.Double)
        ' Fills the 19th placeholder, which the column list assigns to Tesnost.
        o.Value = pCona("Tesnost")
        '@20
        o = cmd.Parameters.Add("idPrezracevanje", OleDb.OleDbType.Integer)
        o.Value = pCona("idPrezracevanje")
        '@21
        o = cmd.Parameters.Add("UrDanPrezrac", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanPrezrac")
        '@22
        o = cmd.Parameters.Add("IzmZraka", OleDb.OleDbType.Double)
        o.Value = pCona("IzmZraka")
        '@23
        o = cmd.Parameters.Add("KolZraka", OleDb.OleDbType.Double)
        o.Value = pCona("KolZraka")
        '@24
        o = cmd.Parameters.Add("IzmZraka50", OleDb.OleDbType.Double)
        o.Value = pCona("IzmZraka50")
        '@25
        o = cmd.Parameters.Add("LegaStavbe", OleDb.OleDbType.VarChar, 1)
        o.Value = pCona("LegaStavbe")
        '@26
        o = cmd.Parameters.Add("Zavetrovanost", OleDb.OleDbType.VarChar, 1)
        o.Value = pCona("Zavetrovanost")
        '@27
        o = cmd.Parameters.Add("IzkVracTop", OleDb.OleDbType.Double)
        o.Value = pCona("IzkVracTop")
        '@28
        o = cmd.Parameters.Add("Vc", OleDb.OleDbType.Double)
        o.Value = pCona("Vc")
        '@29
        o = cmd.Parameters.Add("VcP", OleDb.OleDbType.Double)
        o.Value = pCona("VcP")
        '@30
        o = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        ' The project id comes from the owning Projekt rather than from pCona, even when NewImport
        ' has copied an idProjekt key into pCona from the source data.
        o.Value = pProjekt.Id
        '@31
        o = cmd.Parameters.Add("NotranjaTempP", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjaTempP")
        '@32
        o = cmd.Parameters.Add("UrDanTempP", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanTempP")
        '@33
        o = cmd.Parameters.Add("IzmZrakaP", OleDb.OleDbType.Double)
        o.Value = pCona("IzmZrakaP")
        '@34
        o = cmd.Parameters.Add("UrDanPrezracP", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanPrezracP")
        '@35
        o = cmd.Parameters.Add("KolZrakaP", OleDb.OleDbType.Double)
        o.Value = pCona("KolZrakaP")
        '@36
        o = cmd.Parameters.Add("NotranjiViriP", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjiViriP")
        '@37
        o = cmd.Parameters.Add("UrDanViriP", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanViriP")
        '@38
        o = cmd.Parameters.Add("idFasada", OleDb.OleDbType.Double)
        o.Value = pCona("idFasada")
        '@39
        o = cmd.Parameters.Add("MocRazsvetljava", OleDb.OleDbType.Double)
        o.Value = pCona("MocRazsvetljava")
        '@40
        o = cmd.Parameters.Add("MocNaprave", OleDb.OleDbType.Double)
        o.Value = pCona("MocNaprave")
        '@41
        o = cmd.Parameters.Add("MocStLjudi", OleDb.OleDbType.Integer)
        o.Value = pCona("MocStLjudi")
        '@42
        o = cmd.Parameters.Add("DanKolZraka", OleDb.OleDbType.Double)
        o.Value = pCona("DanKolZraka")
        '@43
        o = cmd.Parameters.Add("DanKolZrakaP", OleDb.OleDbType.Double)
        o.Value = pCona("DanKolZrakaP")
        '@44
        o = cmd.Parameters.Add("DanTemp", OleDb.OleDbType.Double)
        o.Value = pCona("DanTemp")
        '@45
        o = cmd.Parameters.Add("DanTempP", OleDb.OleDbType.Double)
        o.Value = pCona("DanTempP")
        '@46-57
        For i As Short = 1 To 12
            Dim ime As String = String.Format("POg{0:00}", i)
            o = cmd.Parameters.Add(ime, OleDb.OleDbType.Double)
            o.Value = pMesecniPodatki(i - 1)("POg")
        Next
        '@58
        o = cmd.Parameters.Add("POgProcent", OleDb.OleDbType.Double)
        o.Value = pCona("POgProcent")
        '@59-70
        For i As Short = 1 To 12
            Dim ime As String = String.Format("PHl{0:00}", i)
            o = cmd.Parameters.Add(ime, OleDb.OleDbType.Double)
            o.Value = pMesecniPodatki(i - 1)("PHl")
        Next
        '@71
        o = cmd.Parameters.Add("PHlProcent", OleDb.OleDbType.Double)
        o.Value = pCona("PHlProcent")
        '@72
        o = cmd.Parameters.Add("stStanovanj", OleDb.OleDbType.Integer)
        o.Value = pCona("stStanovanj")
        '@73
        o = cmd.Parameters.Add("DanViri", OleDb.OleDbType.Double)
        o.Value = pCona("DanViri")
        '@74
        o = cmd.Parameters.Add("stEtaz", OleDb.OleDbType.Integer)
        o.Value = pCona("stEtaz")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi cono>" + vbLf + ex.Message)
        End Try
        ' Reached only when ExecuteNonQuery did not throw.
        Return True
    End Function

    ''' <summary>
    ''' Writes the same fields as VstaviCono except idProjekt and StanjeKonstrukcij, in a different
    ''' order: DanViri moves to position 45 and idCona is the last placeholder, for the WHERE
    ''' clause. The Add calls must follow the SET list order because binding is positional.
    ''' </summary>
    Private Sub AzurirajCono()

        Dim sql As String
        sql = "UPDATE Cona SET " _
            + "Naziv = ?," _
            + "BrutoVolumen=?," _
            + "NetoVolumen=?," _
            + "NetoPovrsina=?, " _
            + "Visina=?, " _
            + "Sirina=?, " _
            + "Dolzina=?, " _
            + "RefPovrsina=?, " _
            + "PredOgrevanje=?, " _
            + "Prekinitve=?, " _
            + "NotranjaTemp=?, " _
            + "NotranjiViri=?, " _
            + "UrDanTemp=?, " _
            + "UrDanViri=?, " _
            + "idNamembnost=?, " _
            + "idNacinGradnje=?, " _
            + "idPovezanaCona = ? , " _
            + "Vlaznost = ?, " _
            + "Tesnost = ?, " _
            + "idPrezracevanje = ?, " _
            + "UrDanPrezrac=?, " _
            + "IzmZraka=?, " _
            + "KolZraka=?, " _
            + "IzmZraka50=?, " _
            + "LegaStavbe=?, " _
            + "Zavetrovanost=?, " _
            + "IzkVracTop=?, " _
            + "Vc = ?, " _
            + "VcP = ?, " _
            + "NotranjaTempP=?, " _
            + "UrDanTempP=?, " _
            + "IzmZrakaP=?, " _
            + "UrDanPrezracP=?, " _
            + "KolZrakaP=?, " _
            + "NotranjiViriP=?, " _
            + "UrDanViriP = ?, " _
            + "idFasada=?, " _
            + "MocRazsvetljava=?, " _
            + "MocNaprave=?, " _
            + "MocStLjudi=?, " _
            + "DanKolZraka=?, " _
            + "DanKolZrakaP=?, " _
            + "DanTemp=?, " _
            + "DanTempP=?, " _
            + "DanViri=?, " _
            + "POg01=?, " _
            + "POg02=?, " _
            + "POg03=?, " _
            + "POg04=?, " _
            + "POg05=?, " _
            + "POg06=?, " _
            + "POg07=?, " _
            + "POg08=?, " _
            + "POg09=?, " _
            + "POg10=?,POg11=?,POg12=?, " _
            + "POgProcent=?, " _
            + "PHl01=?, " _
            + "PHl02=?, " _
            + "PHl03=?, " _
            + "PHl04=?, " _
            + "PHl05=?, " _
            + "PHl06=?, " _
            + "PHl07=?, " _
            + "PHl08=?, " _
            + "PHl09=?, " _
            + "PHl10=?,PHl11=?,PHl12=?, " _
            + "PHlProcent=?, " _
            + "stStanovanj=?, " _
            + "stEtaz=? " _
            + "WHERE idCona = ?"

        '@1
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        Dim o As OleDb.OleDbParameter
        o = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 100)
        o.Value = pCona("Cona")
        '@2
        o = cmd.Parameters.Add("BrutoVolumen", OleDb.OleDbType.Double)
        o.Value = pCona("BrutoVolumen")
        '@3
        o = cmd.Parameters.Add("NetoVolumen", OleDb.OleDbType.Double)
        o.Value = pCona("NetoVolumen")
        '@4
        o = cmd.Parameters.Add("NetoPovrsina", OleDb.OleDbType.Double)
        o.Value = pCona("NetoPovrsina")
        '@5
        o = cmd.Parameters.Add("Visina", OleDb.OleDbType.Double)
        o.Value = pCona("Visina")
        '@6
        o = cmd.Parameters.Add("Sirina", OleDb.OleDbType.Double)
        o.Value = pCona("Sirina")
        '@7
        o = cmd.Parameters.Add("Dolzina", OleDb.OleDbType.Double)
        o.Value = pCona("Dolzina")
        '@8
        o = cmd.Parameters.Add("RefPovrsina", OleDb.OleDbType.Double)
        o.Value = pCona("RefPovrsina")
        '@9
        o = cmd.Parameters.Add("PredOgrevanje", OleDb.OleDbType.Boolean)
        o.Value = pCona("PredOgrevanje")
        '@10
        o = cmd.Parameters.Add("Prekinitve", OleDb.OleDbType.Boolean)
        o.Value = pCona("Prekinitve")
        '@11
        o = cmd.Parameters.Add("NotranjaTemp", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjaTemp")
        '@12
        o = cmd.Parameters.Add("NotranjiViri", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjiViri")
        '@13
        o = cmd.Parameters.Add("UrDanTemp", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanTemp")
        '@14
        o = cmd.Parameters.Add("UrDanViri", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanViri")
        '@15
        o = cmd.Parameters.Add("idNamembnost", OleDb.OleDbType.Integer)
        o.Value = pCona("idNamembnost")
        '@16
        o = cmd.Parameters.Add("idNacinGradnje", OleDb.OleDbType.Integer)
        o.Value = pCona("idNacinGradnje")
        '@17
        o = cmd.Parameters.Add("idPovezanaCona", OleDb.OleDbType.Integer)
        o.Value = pCona("idPovezanaCona")
        '@18
        o = cmd.Parameters.Add("Vlaznost", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("Vlaznost")
        '@19
        o = cmd.Parameters.Add("Vlaznost", OleDb.OleDbType.Double)
        ' Fills the 19th placeholder, which the SET list assigns to Tesnost.
        o.Value = pCona("Tesnost")
        '@20
        o = cmd.Parameters.Add("idPrezracevanje", OleDb.OleDbType.Integer)
        o.Value = pCona("idPrezracevanje")
        '@21
        o = cmd.Parameters.Add("UrDanPrezrac", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanPrezrac")
        '@22
        o = cmd.Parameters.Add("IzmZraka", OleDb.OleDbType.Double)
        o.Value = pCona("IzmZraka")
        '@23
        o = cmd.Parameters.Add("KolZraka", OleDb.OleDbType.Double)
        o.Value = pCona("KolZraka")
        '@24
        o = cmd.Parameters.Add("IzmZraka50", OleDb.OleDbType.Double)
        o.Value = pCona("IzmZraka50")
        '@25
        o = cmd.Parameters.Add("LegaStavbe", OleDb.OleDbType.VarChar, 1)
        o.Value = pCona("LegaStavbe")
        '@26
        o = cmd.Parameters.Add("Zavetrovanost", OleDb.OleDbType.VarChar, 1)
        o.Value = pCona("Zavetrovanost")
        '@27
        o = cmd.Parameters.Add("IzkVracTop", OleDb.OleDbType.Double)
        o.Value = pCona("IzkVracTop")
        '@28
        o = cmd.Parameters.Add("Vc", OleDb.OleDbType.Double)
        o.Value = pCona("Vc")
        '@29
        o = cmd.Parameters.Add("VcP", OleDb.OleDbType.Double)
        o.Value = pCona("VcP")
        '@30
        o = cmd.Parameters.Add("NotranjaTempP", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjaTempP")
        '@31
        o = cmd.Parameters.Add("UrDanTempP", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanTempP")
        '@32
        o = cmd.Parameters.Add("IzmZrakaP", OleDb.OleDbType.Double)
        o.Value = pCona("IzmZrakaP")
        '@33
        o = cmd.Parameters.Add("UrDanPrezracP", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanPrezracP")
        '@34
        o = cmd.Parameters.Add("KolZrakaP", OleDb.OleDbType.Double)
        o.Value = pCona("KolZrakaP")
        '@35
        o = cmd.Parameters.Add("NotranjiViriP", OleDb.OleDbType.Double)
        o.Value = pCona("NotranjiViriP")
        '@36
        o = cmd.Parameters.Add("UrDanViriP", OleDb.OleDbType.UnsignedTinyInt)
        o.Value = pCona("UrDanViriP")
        '@37
        o = cmd.Parameters.Add("idFasada", OleDb.OleDbType.Double)
        o.Value = pCona("idFasada")
        '@38
        o = cmd.Parameters.Add("MocRazsvetljava", OleDb.OleDbType.Double)
        o.Value = pCona("MocRazsvetljava")
        '@39
        o = cmd.Parameters.Add("MocNaprave", OleDb.OleDbType.Double)
        o.Value = pCona("MocNaprave")
        '@40
        o = cmd.Parameters.Add("MocStLjudi", OleDb.OleDbType.Integer)
        o.Value = pCona("MocStLjudi")
        '@41
        o = cmd.Parameters.Add("DanKolZraka", OleDb.OleDbType.Double)
        o.Value = pCona("DanKolZraka")
        '@42
        o = cmd.Parameters.Add("DanKolZrakaP", OleDb.OleDbType.Double)
        o.Value = pCona("DanKolZrakaP")
        '@43
        o = cmd.Parameters.Add("DanTemp", OleDb.OleDbType.Double)
        o.Value = pCona("DanTemp")
        '@44
        o = cmd.Parameters.Add("DanTempP", OleDb.OleDbType.Double)
        o.Value = pCona("DanTempP")

        '@45
        o = cmd.Parameters.Add("DanViri", OleDb.OleDbType.Double)
        o.Value = pCona("DanViri")

        '@46-57
        For i As Short = 1 To 12
            Dim ime As String = String.Format("POg{0:00}", i)
            o = cmd.Parameters.Add(ime, OleDb.OleDbType.Double)
            o.Value = pMesecniPodatki(i - 1)("POg")
        Next
        '@58
        o = cmd.Parameters.Add("POgProcent", OleDb.OleDbType.Double)
        o.Value = pCona("POgProcent")
        '@59-70
        For i As Short = 1 To 12
            Dim ime As String = String.Format("PHl{0:00}", i)
            o = cmd.Parameters.Add(ime, OleDb.OleDbType.Double)
            o.Value = pMesecniPodatki(i - 1)("PHl")
        Next
        '@71
        o = cmd.Parameters.Add("PHlProcent", OleDb.OleDbType.Double)
        o.Value = pCona("PHlProcent")
        '@72
        o = cmd.Parameters.Add("stStanovanj", OleDb.OleDbType.Integer)
        o.Value = pCona("stStanovanj")
        '@73
        o = cmd.Parameters.Add("stEtaz", OleDb.OleDbType.Integer)
        o.Value = pCona("stEtaz")
        '@74
        o = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        ' With pId -1 the UPDATE matches no row and changes nothing, without raising an error.
        o.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj cono>" + vbLf + ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Saves only the flag string. The char array is turned back into a string of the same length,
    ''' so setting Tla on the default gives "0010000000", stored in a field declared with length 10.
    ''' </summary>
    Public Sub AzurirajStanjeKonstrukcij()
        Dim sql As String
        sql = "UPDATE Cona Set StanjeKonstrukcij = ? WHERE idCona = ?"
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        Dim o As OleDb.OleDbParameter
        o = cmd.Parameters.Add("StanjeKonstrukcij", OleDb.OleDbType.VarChar, 10)
        o.Value = New String(pStanjeKonstrukcij)
        o = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        o.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj cono>" + vbLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes to the database only when the flag actually changes, so repeated calls with the same
    ''' value cost no query. The enum value is the array index: eStanje.ToplotniMostovi = 4 changes
    ''' the fifth character.
    ''' </summary>
    Public Sub setStanje(ByVal stanje As eStanje, ByVal nastavi As Boolean)
        If nastavi Then
            If pStanjeKonstrukcij(stanje) = "0"c Then
                pStanjeKonstrukcij(stanje) = "1"c
                AzurirajStanjeKonstrukcij()
            End If
        Else
            If pStanjeKonstrukcij(stanje) = "1"c Then
                pStanjeKonstrukcij(stanje) = "0"c
                AzurirajStanjeKonstrukcij()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A zone whose SifraN is "000" is complete when PredelniZid or OknaNeogrevane is set and
    ''' ZunanjiOvoj is set; any other zone needs OknaOgrevane, at least one of Zunanje, Strehe or
    ''' Tla, and ToplotniMostovi. For example "0011100000" passes the second rule through Tla,
    ''' OknaOgrevane and ToplotniMostovi. And and Or evaluate every operand, which is harmless with
    ''' plain character comparisons.
    ''' </summary>
    Public Function PreveriStanjeKonstrukcij() As Boolean
        If pCona("SifraN") = "000" Then
            Return (pStanjeKonstrukcij(eStanje.PredelniZid) = "1"c Or pStanjeKonstrukcij(eStanje.OknaNeogrevane) = "1"c) _
                    And pStanjeKonstrukcij(eStanje.ZunanjiOvoj) = "1"c
        Else
            Return pStanjeKonstrukcij(eStanje.OknaOgrevane) = "1"c _
                And (pStanjeKonstrukcij(eStanje.Zunanje) = "1"c Or pStanjeKonstrukcij(eStanje.Strehe) = "1"c Or pStanjeKonstrukcij(eStanje.Tla) = "1"c) _
                And pStanjeKonstrukcij(eStanje.ToplotniMostovi) = "1"c
        End If
    End Function

    ''' <summary>
    ''' For a SifraN of "000" zone, returns the ratio of envelope loss to envelope plus
    ''' partition-wall and window loss, each side including the air term 0.34 × NetoVolumen ×
    ''' Tesnost / 3600. Example: envelope 10, windows 2, partition walls 8, NetoVolumen 100, Tesnost
    ''' 0.5 gives air 0.00472 and b = 10.00472 / 20.00472 ≈ 0.5001. If every term is 0 the Double
    ''' division yields NaN. Other zones return 1.
    ''' </summary>
    Public Function Izracunajb() As Double
        If (pCona("SifraN") = "000") Then
            Dim sumAUzidneogrevana As Double
            Dim sumAUokpreg As Double
            Dim sumAUovoj As Double

            sumAUzidneogrevana = IzracunajSumZidNeogrevana()
            sumAUokpreg = IzracunajSumOknaVPredelnemZidu()
            sumAUovoj = IzracunajSumZunanjiOvoj()

            Return (sumAUovoj + (0.34 * pCona("NetoVolumen") * pCona("Tesnost")) / 3600) / (sumAUovoj + sumAUokpreg + sumAUzidneogrevana + (0.34 * pCona("NetoVolumen") * pCona("Tesnost") / 3600))
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Sums UCalc × Povrsina over this zone's Konstrukcija rows whose TipKonstrukcije is of the
    ''' PredeleniZid kind; SUM over no rows gives DBNull, returned as 0.
    ''' </summary>
    Private Function IzracunajSumZidNeogrevana() As Double
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter
        Dim p2 As OleDb.OleDbParameter
        Dim p3 As OleDb.OleDbParameter

        sql = "SELECT sum(a.UCalc * a.Povrsina) FROM Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije = b.idTipKonstrukcije WHERE(a.idProjekt = ? And a.idCona = ? And b.idVrstaKonstrukcije = ?)"
        cmd = New OleDb.OleDbCommand(sql, con)
        p2 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        p2.Value = pProjekt.Id
        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = pId
        p3 = cmd.Parameters.Add("idVrstaKonstrukcije", OleDb.OleDbType.Integer)
        ' The construction kind is taken from cKonstrukcija's enum, so the filter follows that
        ' enum's value for PredeleniZid.
        p3.Value = cKonstrukcija.eVrstaKonstrukcije.PredeleniZid
        Dim res As Object
        Try
            res = cmd.ExecuteScalar
            If IsDBNull(res) Then
                Return 0
            Else
                Return res
            End If
        Catch ex As Exception
            Throw New Exception("<Izracunaj sumo A*U za predelni zid>" + vbLf + ex.Message)
        End Try

        Return IIf(res Is DBNull.Value, 0, res)
    End Function

    ''' <summary>
    ''' Sums TopPrehOkna × Povrsina over every Okno row of this zone, with no filter on window kind;
    ''' no rows gives DBNull, returned as 0.
    ''' </summary>
    Private Function IzracunajSumOknaVPredelnemZidu() As Double
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter
        Dim p2 As OleDb.OleDbParameter

        sql = "SELECT sum(a.TopPrehOkna * a.Povrsina) FROM Okno a WHERE(a.idProjekt = ? And a.idCona = ?)"
        cmd = New OleDb.OleDbCommand(sql, con)
        p2 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        p2.Value = pProjekt.Id
        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = pId
        Dim res As Object
        Try
            res = cmd.ExecuteScalar
            If IsDBNull(res) Then
                Return 0
            Else
                Return res
            End If
        Catch ex As Exception
            Throw New Exception("<Izracunaj sumo A*U za okna v predelni zid>" + vbLf + ex.Message)
        End Try

        Return IIf(res Is DBNull.Value, 0, res)
    End Function

    ''' <summary>
    ''' Unlike the two sums above, the query has no aggregate: ExecuteScalar returns the product
    ''' from the first matching ZunanjiOvoj row. With no row it returns Nothing, which converts to 0
    ''' as a Double.
    ''' </summary>
    Private Function IzracunajSumZunanjiOvoj() As Double
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter
        Dim p2 As OleDb.OleDbParameter

        sql = "SELECT a.Ucalc * a.Povrsina FROM ZunanjiOvoj a WHERE(a.idProjekt = ? And a.idCona = ?)"
        cmd = New OleDb.OleDbCommand(sql, con)
        p2 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        p2.Value = pProjekt.Id
        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = pId
        Dim res As Object
        Try
            res = cmd.ExecuteScalar
            If IsDBNull(res) Then
                Return 0
            Else
                Return res
            End If
        Catch ex As Exception
            Throw New Exception("<Izracunaj A*U za zunanji ovoj>" + vbLf + ex.Message)
        End Try

        Return IIf(res Is DBNull.Value, 0, res)
    End Function


    ''' <summary>
    ''' Appends one Cona element to xmlEl with one attribute per pCona entry, named by its key; a
    ''' DBNull value becomes an empty string through ToString. Attribute order follows Hashtable
    ''' enumeration and is not defined.
    ''' </summary>
    Public Sub ExportToXMl(ByVal xmlEl As Xml.XmlElement)
        Dim cnaode As Xml.XmlElement = xmlEl.OwnerDocument.CreateElement("Cona")
        For Each val As DictionaryEntry In pCona
            Dim attr As Xml.XmlAttribute = xmlEl.OwnerDocument.CreateAttribute(CStr(val.Key))
            attr.Value = val.Value.ToString
            cnaode.Attributes.Append(attr)
        Next
        xmlEl.AppendChild(cnaode)
    End Sub

    ''' <summary>
    ''' Reads the complete Cona row with SELECT *, so the export carries every database column,
    ''' including ones Pridobi does not select. idCona is made the primary key so NewExport's Merge
    ''' can match rows.
    ''' </summary>
    Private Function PridobiConoZaExport() As DataTable
        Dim sql As String = "SELECT * from Cona where idCona = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter
        Dim rdr As OleDb.OleDbDataReader = Nothing
        cmd = New OleDb.OleDbCommand(sql, con)
        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = pId
        Dim table As New DataTable("Cona")
        Try
            rdr = cmd.ExecuteReader()
            table.Load(rdr, LoadOption.OverwriteChanges)
            table.PrimaryKey = New DataColumn() {table.Columns("idCona")}
            Return table
        Catch ex As Exception
            Throw New Exception("<Pridobi cono za export>" + vbLf + ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds this zone's row to the shared DataSet, then asks each child record to add its own rows,
    ''' so one DataSet gathers a zone and everything under it for NewImport.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim table As DataTable = PridobiConoZaExport()
        If table IsNot Nothing Then
            ' With a primary key on idCona, Merge updates an existing row with the same id instead
            ' of duplicating it when the same zone is exported twice into one DataSet.
            If eds.Tables.Contains("Cona") Then
                eds.Tables("Cona").Merge(table)
            Else
                eds.Tables.Add(table)
            End If
        End If
        Dim mosttable As New ToplotniMostovi(pProjekt, Me)
        mosttable.Pridobi()
        For i As Integer = 0 To mosttable.Rows.Count - 1
            Dim most As New ToplotniMost(pProjekt, Me, CInt(mosttable.Rows(i)(0)))
            most.NewExport(eds)
        Next
        Dim ovoj As New ZunanjiOvoj(pProjekt, Me)
        ovoj.NewExport(eds)

        Dim konskonclass As New Konstrukcije(pProjekt, Me)
        konskonclass.PridobiZaCono()
        For i As Integer = 0 To konskonclass.Rows.Count - 1
            Dim kon As New Konstrukcija(pProjekt, Me, CInt(konskonclass.Rows(i)(0)))
            kon.NewExport(eds)
        Next

        Dim konstlaclass As New KonstrukcijeTla(pProjekt, Me)
        konstlaclass.PridobiZaCono()
        For i As Integer = 0 To konstlaclass.Rows.Count - 1
            Dim konstla As New KonstrukcijaTla(pProjekt, Me, CInt(konstlaclass.Rows(i)(0)))
            konstla.NewExport(eds)
        Next

        Dim okna As New Okna(pProjekt, Me)
        okna.Pridobi()
        For i As Integer = 0 To okna.Rows.Count - 1
            Dim okno As New Okno(pProjekt, Me, CInt(okna.Rows(i)(0)))
            okno.NewExport(eds)
        Next
    End Sub

    ''' <summary>
    ''' Recreates a zone from an exported DataSet row as a new record in the current project, then
    ''' imports each child row whose IdCona matches the exported id. Children are tied to the new
    ''' zone through this object, whose pId is set just before they are created.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim dt As DataTable = eds.Tables("Cona")
        Dim exID As Integer
        ' Columns are copied by Caption, which equals the column name unless set otherwise,
        ' starting from index 1 so column 0 is left out; the exported id is read separately by
        ' name as exID.
        For i As Short = 1 To dt.Columns.Count - 1
            pCona(dt.Columns(i).Caption) = dt.Rows(rowNum)(i)
        Next
        exID = dt.Rows(rowNum)("IdCona")
        dt.AcceptChanges()
        dt = Nothing
        ' VstaviCono reads the name from the Cona key, while the exported table names the column
        ' Naziv.
        pCona("Cona") = pCona("Naziv")

        ' The monthly values must be moved from the POgNN and PHlNN keys into pMesecniPodatki
        ' because the INSERT reads them only from that table.
        For i As Integer = 1 To 12
            Dim strPog As String = String.Format("POg{0:00}", i)
            pMesecniPodatki(i - 1)("POg") = pCona(strPog)
            Dim strPHl As String = String.Format("PHl{0:00}", i)
            pMesecniPodatki(i - 1)("PHl") = pCona(strPHl)
        Next
        VstaviCono()
        ' pId is fetched through skupni.PridobiIdent right after the INSERT, before any child is
        ' created, since every child below is built with this zone as its owner.
        pId = skupni.PridobiIdent()

        '--- Toplotni mostovi ---
        If eds.Tables.Contains("ToplotniMost") Then
            For i As Integer = 0 To eds.Tables("ToplotniMost").Rows.Count - 1
                ' exID links child rows to the exported zone; rows belonging to other zones in the
                ' same DataSet are skipped.
                If CInt(eds.Tables("ToplotniMost").Rows(i)("IdCona")) = exID Then
                    Dim most As New ToplotniMost(pProjekt, Me, True)
                    most.NewImport(eds, i)
                End If
            Next
        End If

        '--- Zunanji ovoj ---
        If eds.Tables.Contains("ZunanjiOvoj") Then
            For i As Integer = 0 To eds.Tables("ZunanjiOvoj").Rows.Count - 1
                If CInt(eds.Tables("ZunanjiOvoj").Rows(i)("IdCona")) = exID Then
                    Dim ovoj As New ZunanjiOvoj(pProjekt, Me)
                    ovoj.NewImport(eds, i)
                End If
            Next
        End If

        '--- Konstrukcije normalne ---
        If eds.Tables.Contains("Konstrukcija") Then
            For i As Integer = 0 To eds.Tables("Konstrukcija").Rows.Count - 1
                If CInt(eds.Tables("Konstrukcija").Rows(i)("IdCona")) = exID Then
                    Dim kons As New Konstrukcija(pProjekt, Me, True)
                    kons.NewImport(eds, i)
                End If
            Next
        End If

        '--- Konstrukcije pod zemljo ---
        If eds.Tables.Contains("KonstrukcijaTla") Then
            ' Ground constructions can reference each other through idLinkKonstrukcija, so old ids
            ' are mapped to new ids while importing and links are rewritten in a second pass,
            ' after every target has been created.
            Dim idnastaleKonstrukcije As New Hashtable
            Dim konstrukcijeTla As New Hashtable
            For i As Integer = 0 To eds.Tables("KonstrukcijaTla").Rows.Count - 1
                If CInt(eds.Tables("KonstrukcijaTla").Rows(i)("IdCona")) = exID Then
                    Dim konstla As New KonstrukcijaTla(pProjekt, Me, True)
                    konstla.NewImport(eds, i)
                    If Not IsDBNull(eds.Tables("KonstrukcijaTla").Rows(i)("idLinkKonstrukcija")) _
                        AndAlso eds.Tables("KonstrukcijaTla").Rows(i)("idLinkKonstrukcija") > 0 Then
                        ' Only rows with a positive link are kept for the second pass, keyed by
                        ' their new id.
                        konstrukcijeTla(konstla.Id) = konstla
                    End If
                    ' Maps the exported idKonstrukcijaTla to the id of the newly created row, for
                    ' every imported ground construction whether linked or not.
                    idnastaleKonstrukcije(eds.Tables("KonstrukcijaTla").Rows(i)("idKonstrukcijaTla")) = konstla.Id
                End If
            Next
            For Each val As DictionaryEntry In konstrukcijeTla
                Dim val2 As KonstrukcijaTla = val.Value
                ' Replaces the old linked id with the new one: if exported rows 5 and 6 become 41
                ' and 42 and row 6 linked to 5, record 42 now links to 41. Only the row itself is
                ' saved again, without its layers.
                val2("idLinkKonstrukcija") = idnastaleKonstrukcije(val2("idLinkKonstrukcija"))
                val2.ShraniBrezSlojev()
            Next
        End If

        '--- Okna ---
        If eds.Tables.Contains("Okno") Then
            For i As Integer = 0 To eds.Tables("Okno").Rows.Count - 1
                If CInt(eds.Tables("Okno").Rows(i)("IdCona")) = exID Then
                    Dim okno As New Okno(pProjekt, Me, True)
                    ' The row index is passed as Short to Okno.NewImport.
                    okno.NewImport(eds, CShort(i))
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Shared lookup that needs no Cona instance: returns the listed columns of one zone as a
    ''' Hashtable keyed by alias, or Nothing when idCona is negative or no row matches.
    ''' </summary>
    Public Shared Function PridobiZaSistemTV(ByVal idCona As Integer) As Hashtable
        Dim sql As String =
          "SELECT " _
          + "a.Naziv, " _
          + "b.SpecificnaToplota, " _
          + "b.Sifra as SifraN, b.Naziv as NazivN, " _
          + "b.PrikazVConi, " _
          + "a.RefPovrsina, " _
          + "a.stStanovanj " _
          + "FROM Cona a INNER JOIN Namembnost b on a.idNamembnost = b.idNamembnost " _
          + "WHERE a.idCona=?"

        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim i As Short
        Dim hs As Hashtable = Nothing

        ' Negative ids return before any query runs, so callers get Nothing for an unassigned id.
        If idCona < 0 Then Return hs

        Dim cmd As New OleDb.OleDbCommand(sql, con)
        Dim p As OleDb.OleDbParameter

        p = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        p.Value = idCona
        Try
            rdr = cmd.ExecuteReader
            If rdr.HasRows Then
                hs = New Hashtable
                rdr.Read()
                For i = 0 To rdr.FieldCount - 1
                    hs(rdr.GetName(i)) = rdr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi cono za ssitem TV>" + vbLf + ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
        Return hs
    End Function

    ''' <summary>
    ''' Vg is 0.32 × Dolzina × Sirina × stEtaz × Visina; for 10, 8, 2 and 3 that is 153.6, and the
    ''' result is 10 + 1 / (0.07 + 50 / 153.6) ≈ 12.53. A zero dimension gives an infinite 50 / Vg
    ''' and a result of 10; a value that cannot be multiplied, such as DBNull, throws and the method
    ''' returns 0.
    ''' </summary>
    Public Function Z() As Double
        Try
            Dim Vg As Double = 0.32 * pCona("Dolzina") * pCona("Sirina") * pCona("stEtaz") * pCona("Visina")
            Return 10 + (1 / (0.07 + 50 / Vg))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Product of Dolzina, Sirina and stEtaz, for example 10 × 8 × 2 = 160; a value that cannot be
    ''' multiplied makes the method return 0.
    ''' </summary>
    Public Function LBN() As Double
        Try
            Return pCona("Dolzina") * pCona("Sirina") * pCona("stEtaz")
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns V × nzx × Av / (1 + Awe / Av) + 0.1 × V with V = NetoVolumen. With IzmZraka50 = 0
    ''' the fixed inputs 3, 0.04 and 15 apply: V = 100 gives 12 / 376 + 10 ≈ 10.03.
    ''' </summary>
    Public Function Vx() As Double
        Dim V As Double = pCona("NetoVolumen")
        Dim nzx As Double
        Dim Av As Double
        Dim Awe As Double
        ' IzmZraka50 equal to 0 selects fixed inputs; any other value is used as nzx and the other
        ' two inputs come from skupni lookups by LegaStavbe and Zavetrovanost.
        If pCona("IzmZraka50") = 0 Then
            nzx = 3
            Av = 0.04
            Awe = 15
        Else
            nzx = pCona("IzmZraka50")
            Av = skupni.PrezracevanjeE(pCona("LegaStavbe"), pCona("Zavetrovanost"))
            Awe = skupni.PrezracevanjeF(pCona("Zavetrovanost"))
        End If

        Return V * nzx * Av / (1 + Awe / Av) + V * 0.1
    End Function

End Class
