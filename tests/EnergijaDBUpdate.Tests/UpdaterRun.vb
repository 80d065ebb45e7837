' Runs EnergijaDBUpdate.exe as the program does (BravoLor starts it beside itself), on a
' temporary copy of its folder.
Public Class UpdaterRun
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "dbupd" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Dim exeDir = Path.GetDirectoryName(GetType(UpdaterRun).Assembly.Location)
        Directory.CreateDirectory(Folder)
        File.Copy(Path.Combine(exeDir, "EnergijaDBUpdate.exe"), Path.Combine(Folder, "EnergijaDBUpdate.exe"))
    End Sub

    Public Function Run(ParamArray args As String()) As String
        Dim p = Process.Start(New ProcessStartInfo("mono", "EnergijaDBUpdate.exe " & String.Join(" ", args)) With {
            .WorkingDirectory = Folder, .UseShellExecute = False})
        p.WaitForExit()
        Return Log()
    End Function

    Public Function Log() As String
        Dim f = Path.Combine(Folder, "EnergijaDBUpdate.log")
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

End Class
