' The updater's jobs: apply the newer updates of the XML, each in one transaction; sync the
' database to BravoLor.exe's version and clear the XML to its stub; log each step.
Public Class UpdaterTests

    <Fact>
    Public Sub NewerUpdatesApplyThenVersionSyncsAndFileIsCleared()
        Using u As New UpdaterRun
            u.Sql("DROP TABLE Verzija")   ' made again, at version 1.0.0.0
            Dim log = u.Run(<DBupdates LatestVersion="1.1.0.0">
                                <Update version="1.0.0.0">
                                    <record name="staro"><type>INSERT</type><sql>INSERT INTO Nikjer VALUES (1)</sql></record>
                                </Update>
                                <Update version="1.1.0.0">
                                    <record name="tabela"><type>INSERT</type><sql>CREATE TABLE Goriva (Id INTEGER PRIMARY KEY AUTOINCREMENT, Gorivo TEXT)</sql></record>
                                    <record name="plin"><type>INSERT</type><sql>INSERT INTO Goriva (Gorivo) VALUES ('plin')</sql></record>
                                </Update>
                            </DBupdates>)
            ' The dropped table is reported in the log rather than ending the run.
            Assert.Contains("Table Verzija does not exist", log)
            Assert.Contains("Succesfully updated to version 1.1.0.0", log)
            Assert.Equal("plin", u.Sql("SELECT group_concat(Gorivo) FROM Goriva"))
            Assert.Equal(FileVersionInfo.GetVersionInfo(Path.Combine(u.Folder, "BravoLor.exe")).FileVersion, u.Sql("SELECT DBversion FROM Verzija"))
            Assert.Equal("<DBupdates LatestVersion = ""2.0.0.0"">" & vbCrLf & "</DBupdates>", File.ReadAllText(Path.Combine(u.Folder, "DBUpdate.xml")).TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub CheckSqlSkipsARecordAndScopeSqlGivesItsId()
        Using u As New UpdaterRun
            ' Seeds two rows: plin gets Id 1 and olje gets Id 2.
            u.Sql("UPDATE Verzija SET DBversion = '1.0.0.0'; CREATE TABLE Goriva (Id INTEGER PRIMARY KEY AUTOINCREMENT, Gorivo TEXT); INSERT INTO Goriva (Gorivo) VALUES ('plin'), ('olje')")
            ' The checkSql counts 0 rows for 'les' and the DELETE is expected to be skipped. The
            ' scopeSql gives 2, which replaces #id#, so the UPDATE touches only olje.
            u.Run(<DBupdates LatestVersion="1.1.0.0">
                      <Update version="1.1.0.0">
                          <record name="ni"><type>DELETE</type><checkSql>SELECT count(*) FROM Goriva WHERE Gorivo = 'les'</checkSql><sql>DELETE FROM Goriva</sql></record>
                          <record name="id"><type>UPDATE</type><scopeSql>SELECT Id FROM Goriva WHERE Gorivo = 'olje'</scopeSql><sql>UPDATE Goriva SET Gorivo = 'kurilno olje' WHERE Id = #id#</sql></record>
                      </Update>
                  </DBupdates>)
            ' Both rows surviving proves the DELETE never ran.
            Assert.Equal("plin,kurilno olje", u.Sql("SELECT group_concat(Gorivo) FROM Goriva"))
        End Using
    End Sub

    <Fact>
    Public Sub FailingUpdateRollsBackAndKeepsTheFile()
        Using u As New UpdaterRun
            u.Sql("UPDATE Verzija SET DBversion = '1.0.0.0'")
            Dim log = u.Run(<DBupdates LatestVersion="1.2.0.0">
                                <Update version="1.1.0.0">
                                    <record name="tabela"><type>INSERT</type><sql>CREATE TABLE A (x INTEGER)</sql></record>
                                </Update>
                                <Update version="1.2.0.0">
                                    <record name="vrstica"><type>INSERT</type><sql>INSERT INTO A VALUES (1)</sql></record>
                                    <record name="napaka"><type>UPDATE</type><sql>UPDATE Nikjer SET x = 1</sql></record>
                                </Update>
                            </DBupdates>)
            Assert.Contains("Rolled back at version 1.2.0.0", log)
            Assert.Contains("record name=napaka", log)
            ' SQLite's count(*) comes back as a Long, hence 0L. Zero rows shows the vrstica insert
            ' was rolled back with its update.
            Assert.Equal(0L, u.Sql("SELECT count(*) FROM A"))
            ' The version stays at the last committed update and is not synced to BravoLor.exe
            ' after a failure.
            Assert.Equal("1.1.0.0", u.Sql("SELECT DBversion FROM Verzija"))
            ' The file is not cleared, so the failed update stays in it for a later run.
            Assert.Contains("<Update version=""1.2.0.0"">", File.ReadAllText(Path.Combine(u.Folder, "DBUpdate.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub MissingUpdateFileIsLogged()
        Using u As New UpdaterRun
            ' Given a name instead of an XML element, Run looks for that file in the folder, where
            ' it does not exist.
            Dim log = u.Run("nothere.xml")
            ' The start line is logged before the open fails, and the error names the file.
            Assert.Contains("Program initiated", log)
            Assert.Contains("Error opening xml file", log)
            Assert.Contains("nothere.xml", log)
        End Using
    End Sub

End Class
