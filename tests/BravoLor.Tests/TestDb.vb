Imports Mono.Data.Sqlite

' The database for tests that need it, as the program uses it.
Public Module TestDb

    ''' <summary>Makes a temporary folder with baza/energijaNew.mdb built from the shipped script and
    ''' makes it the current folder (the program's sConStr names the database relative to it). Once
    ''' skupni is in the build, opens skupni.con on it as the program's own OleDbConnection and loads
    ''' Nastavitve when Nastavitve.xml is beside BravoLor.exe. Gives the folder.</summary>
    Public Function Create() As String
        Dim mapa = Path.Combine(Path.GetTempPath(), "bravolor" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(mapa, "baza"))
        Using con As New SqliteConnection("Data Source=" & Path.Combine(mapa, "baza", "energijaNew.mdb"))
            con.Open()
            Dim cmd As New SqliteCommand(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(TestDb).Assembly.Location), "energijaNew.sql")), con)
            cmd.ExecuteNonQuery()
        End Using
        Environment.CurrentDirectory = mapa

        ' Reached by name: skupni does not compile yet.
        Dim skupni = Type.GetType("BravoLor.skupni, BravoLor")
        If skupni IsNot Nothing Then
            Dim con = Activator.CreateInstance(skupni.Assembly.GetType("System.Data.OleDb.OleDbConnection"), skupni.GetField("sConStr").GetValue(Nothing))
            con.Open()
            skupni.GetField("con").SetValue(Nothing, con)
            If File.Exists(Path.Combine(Path.GetDirectoryName(skupni.Assembly.Location), "Nastavitve.xml")) Then
                skupni.GetMethod("NaloziNastavitve")?.Invoke(Nothing, Nothing)
            End If
        End If
        Return mapa
    End Function

End Module
