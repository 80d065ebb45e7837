Imports Mono.Data.Sqlite

' The database for tests that need it, as the program uses it.
Public Module TestDb

    ''' <summary>Makes a temporary folder like the program's own (baza/energijaNew.mdb built from the
    ''' shipped script, the data files, print and slike beside it), makes it the current folder (the
    ''' program names its files relative to it), opens skupni.con on it as the program's own
    ''' OleDbConnection and loads Nastavitve. Gives the folder.</summary>
    Public Function Create() As String
        Dim mapa = Path.Combine(Path.GetTempPath(), "bravolor" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(mapa, "baza"))
        Using con As New SqliteConnection("Data Source=" & Path.Combine(mapa, "baza", "energijaNew.mdb"))
            con.Open()
            Dim cmd As New SqliteCommand(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(TestDb).Assembly.Location), "energijaNew.sql")), con)
            cmd.ExecuteNonQuery()
        End Using
        Dim izvor = Path.GetDirectoryName(GetType(TestDb).Assembly.Location)
        For Each f In Directory.GetFiles(izvor, "*.xml")
            File.Copy(f, Path.Combine(mapa, Path.GetFileName(f)))
        Next
        For Each f In Directory.GetFiles(izvor, "*.*", SearchOption.AllDirectories).Where(Function(x) x.StartsWith(Path.Combine(izvor, "print")) OrElse x.StartsWith(Path.Combine(izvor, "slike")))
            Directory.CreateDirectory(Path.GetDirectoryName(mapa & f.Substring(izvor.Length)))
            File.Copy(f, mapa & f.Substring(izvor.Length))
        Next
        Environment.CurrentDirectory = mapa

        ' The program's own OleDbConnection: the name alone is ambiguous with Mono's System.Data here.
        Dim povezava = Activator.CreateInstance(GetType(BravoLor.skupni).Assembly.GetType("System.Data.OleDb.OleDbConnection"), BravoLor.skupni.sConStr)
        povezava.Open()
        BravoLor.skupni.con = povezava
        BravoLor.skupni.NaloziNastavitve()
        Return mapa
    End Function

End Module
