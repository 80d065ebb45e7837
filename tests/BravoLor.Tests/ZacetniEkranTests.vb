' The start screen: the update check keeps both panels disabled until the updater
' reports, with the server named by the UpdateServerUri setting.
Public Class ZacetniEkranTests

    ''' <summary>Shows the start screen checking the given server and waits (up to 10 s) for the panels.</summary>
    Private Shared Function Preveri(ByVal streznik As String) As ZacetniEkran
        ' The setting is saved here and put back in Finally, so later tests see the old server.
        Dim prej = skupni.sWyServerProduction
        skupni.sWyServerProduction = streznik
        Try
            Dim f As New ZacetniEkran
            f.Show()
            ' Right after Show, the panels are disabled while the check runs.
            Assert.False(f.Panel1.Enabled)
            Dim konec = Date.Now.AddSeconds(10)
            ' DoEvents lets the updater's report reach the form on the UI thread. The loop ends
            ' once the panel is enabled or after 10 s.
            While Not f.Panel1.Enabled AndAlso Date.Now < konec
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.True(f.Panel1.Enabled AndAlso f.Panel2.Enabled)
            ' The form is returned still open, and the caller disposes it.
            Return f
        Finally
            skupni.sWyServerProduction = prej
        End Try
    End Function

    <Fact>
    Public Sub TheProgramsOwnVersionIsUpToDate()
        ' The file name is resolved from the current folder.
        Using f = Preveri("updateserver.xml")
            Assert.NotEqual(wyDay.Controls.UpdateStepOn.UpdateAvailable, f.WyUpdater.UpdateStepOn)
            Assert.False(f.checkFail)
            Assert.False(f.WyUpdater.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ANewerVersionIsOffered()
        Dim datoteka = Path.GetTempFileName()
        File.WriteAllText(datoteka, "<updateserver><latest version=""99.0.0.0"" /></updateserver>")
        Try
            Using f = Preveri(datoteka)
                Assert.Equal(wyDay.Controls.UpdateStepOn.UpdateAvailable, f.WyUpdater.UpdateStepOn)
                Assert.False(f.checkFail)
                Assert.True(f.WyUpdater.Visible)
            End Using
        Finally
            ' The temporary file is removed even if an assert fails.
            File.Delete(datoteka)
        End Try
    End Sub

    <Fact>
    Public Sub AMissingServerFileEnablesThePanelsAfterTheCheckFails()
        ' A new GUID name in the temporary folder never exists, so the check fails and the panels
        ' are enabled anyway.
        Using f = Preveri(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml"))
            Assert.True(f.checkFail)
            Assert.False(f.WyUpdater.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' "O programu" opens Avtorji; the web button hands its caption (www.…, no scheme) to the shell,
    ''' which gives it to the browser stand-in (stubs/Brskalnik, linked under it in the program's
    ''' folder out/, where the start command runs), and the start screen stays open.
    ''' </summary>
    <Fact>
    Public Sub TheButtonsOpenTheAboutBoxAndTheCaption()
        Dim prej = Environment.CurrentDirectory
        ' The current folder is set two levels above the test assembly, the folder the
        ' shell-started browser writes brskalnik.txt into.
        Environment.CurrentDirectory = Path.Combine(Path.GetDirectoryName(GetType(ZacetniEkranTests).Assembly.Location), "..", "..")
        Try
            ' An old file is deleted so the wait below cannot see a stale result.
            File.Delete("brskalnik.txt")
            Using f = Preveri("updateserver.xml")
                f.ButtonAdv2.PerformClick()
                ' Exactly one about box must be open, and it is closed before the next button is
                ' clicked.
                Application.OpenForms.OfType(Of Avtorji)().Single().Close()
                f.ButtonAdv3.PerformClick()
            End Using
            Dim konec = Date.Now.AddSeconds(10)
            ' The browser runs as a separate process, so the test waits until the file ends with a
            ' line feed, meaning the write has finished.
            While Not (File.Exists("brskalnik.txt") AndAlso File.ReadAllText("brskalnik.txt").EndsWith(vbLf)) AndAlso Date.Now < konec
                Threading.Thread.Sleep(20)
            End While
            Assert.Equal("http://www.proizvajalec.example" & vbLf, File.ReadAllText("brskalnik.txt"))
        Finally
            Environment.CurrentDirectory = prej
        End Try
    End Sub

    <Fact>
    Public Sub ThePuresPanelUpdatesAnOlderDatabaseAndOpensOsnovni()
        Dim mapa = TestDb.Create()
        Dim izvor = Path.GetDirectoryName(GetType(ZacetniEkranTests).Assembly.Location)
        For Each exe In {"EnergijaDBUpdate.exe", "BravoLor.exe"}
            File.Copy(Path.Combine(izvor, exe), Path.Combine(mapa, exe))
        Next
        File.WriteAllText(Path.Combine(mapa, "DBUpdate.xml"), "<DBupdates LatestVersion=""2.0.0.0""></DBupdates>")
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(mapa, "baza", "energijaNew.mdb"))
            con.Open()
            Call New Mono.Data.Sqlite.SqliteCommand("UPDATE Verzija SET DBVersion = '1.9.0.0'", con).ExecuteNonQuery()
        End Using

        Dim f = Preveri("updateserver.xml")
        Using d As New Dialogi()
            ' A panel has no PerformClick, so its protected OnClick is invoked by reflection.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Panel1, {EventArgs.Empty})
            ' Dialogi must have collected no messages during the update.
            Assert.Empty(d.Sporocila)
        End Using
        ' Opening Osnovni disposes the start screen.
        Assert.True(f.IsDisposed)
        Application.OpenForms.OfType(Of Osnovni)().Single().Close()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(mapa, "baza", "energijaNew.mdb"))
            con.Open()
            ' The version row shows the updater ran to the end.
            Assert.Equal("2.0.0.0", New Mono.Data.Sqlite.SqliteCommand("SELECT DBVersion FROM Verzija", con).ExecuteScalar())
        End Using
    End Sub

End Class
