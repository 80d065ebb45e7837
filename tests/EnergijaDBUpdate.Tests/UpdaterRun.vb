Imports Mono.Data.Sqlite

' Runs EnergijaDBUpdate.exe as the program does (BravoLor starts it beside itself), on a
' temporary copy of its folder: the exe, BravoLor.exe and the database made from the shipped script.
Public Class UpdaterRun
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "dbupd" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Dim exeDir = Path.GetDirectoryName(GetType(UpdaterRun).Assembly.Location)
        Directory.CreateDirectory(Path.Combine(Folder, "baza"))
        For Each f In {"EnergijaDBUpdate.exe", "BravoLor.exe"}
            File.Copy(Path.Combine(exeDir, f), Path.Combine(Folder, f))
        Next
        Sql(File.ReadAllText(Path.Combine(exeDir, "energijaNew.sql")))
    End Sub

    ''' <summary>Runs with this update file as DBUpdate.xml.</summary>
    Public Function Run(xml As System.Xml.Linq.XElement) As String
        xml.Save(Path.Combine(Folder, "DBUpdate.xml"))
        Return Run("DBUpdate.xml")
    End Function

    Public Function Run(ParamArray args As String()) As String
        Dim si As New ProcessStartInfo("mono", "EnergijaDBUpdate.exe " & String.Join(" ", args)) With {
            .WorkingDirectory = Folder, .UseShellExecute = False}
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        Process.Start(si).WaitForExit()
        Return Log()
    End Function

    Public Function Log() As String
        Dim f = Path.Combine(Folder, "EnergijaDBUpdate.log")
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    ''' <summary>Runs SQL on the database directly and gives the first value.</summary>
    Public Function Sql(stavek As String) As Object
        Using con As New SqliteConnection("Data Source=" & Path.Combine(Folder, "baza", "energijaNew.mdb"))
            con.Open()
            Return New SqliteCommand(stavek, con).ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

End Class
