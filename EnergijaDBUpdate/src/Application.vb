' Brings an OLE DB database up to date from an XML file of versioned update scripts, then stores
' the program executable's file version as the database version. Main picks the connection string
' and executable path, opens the log, and calls LoadXml, GetCreateDBVersion, GetEnergijaVersion
' and ProcessXML in that order. These steps share the module fields: the parsed document, the one
' connection, and the three version values. A failing step logs the error and clears pContinue,
' which makes GetCreateDBVersion and ProcessXML return at once. ProcessXML runs each newer Update
' element in its own transaction and finally empties the XML file.
Imports System.Data.OleDb

Module Application
    Private logFile As Logging
    Private xmldoc As System.Xml.XmlDocument
    Private pDBVersion As Version
    Private pXmlVersion As Version
    Private pEnergijaVersion As Version
    ''' <summary>
    ''' Shared gate between the steps. It starts True, and any step that fails sets it False.
    ''' </summary>
    Private pContinue As Boolean = True
    Private sConStrDevelop As String = "Provider=Microsoft.Jet.OLEDB.4.0;" + _
                        "Data Source=" + My.Application.Info.DirectoryPath + "\..\..\..\Energija\bin\baza\energijaNew.mdb;" + _
                        "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    Private sConStrProduction As String = "Provider=Microsoft.Jet.OLEDB.4.0;" + _
                                            "Data Source=" + My.Application.Info.DirectoryPath + "\baza\energijaNew.mdb;" + _
                                            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    Private sConStr As String = ""
    ''' <summary>
    ''' One connection reused by every step. Each step opens it and closes it in its own Finally.
    ''' </summary>
    Private conn As New System.Data.OleDb.OleDbConnection
    Private pEnergijaPathDebug As String = "\..\..\..\Energija\bin\BravoLor.exe"
    Private pEnergijaPathRelease As String = "\BravoLor.exe"
    Private pEnergijaPath As String = ""
    ''' <summary>
    ''' Always False here, so Main takes the production connection string and the executable path
    ''' next to this program.
    ''' </summary>
    Private DevelopmentMode As Boolean = False
    Private pFilePath As String = ""

    Sub Main()

        If DevelopmentMode Then
            sConStr = sConStrDevelop
            pEnergijaPath = pEnergijaPathDebug
        Else
            sConStr = sConStrProduction
            pEnergijaPath = pEnergijaPathRelease
        End If

        logFile = New Logging()

        If logFile.Success Then

            ' The first command-line argument replaces the default file name. It is still treated
            ' as relative to the executable's directory.
            If My.Application.CommandLineArgs.Count > 0 Then
                LoadXml(My.Application.CommandLineArgs(0))
            Else
                LoadXml("DBUpdate.xml")
            End If
            GetCreateDBVersion()
            GetEnergijaVersion()
            ProcessXML()

        End If

        logFile.Close()

    End Sub

    Private Sub LoadXml(ByVal filePath As String)

        pFilePath = filePath

        Try
            Dim fi As New System.IO.FileInfo(My.Application.Info.DirectoryPath & "\" & filePath)
            If fi.Exists Then
                xmldoc = New System.Xml.XmlDocument
                ' With no resolver, the document cannot load external DTDs or entities while
                ' parsing.
                xmldoc.XmlResolver = Nothing
                xmldoc.Load(My.Application.Info.DirectoryPath & "\" & filePath)
                logFile.WriteLine("Xml loaded")
            Else
                ' Thrown only to reach the Catch below, so a missing file is logged the same way
                ' as a parse error.
                Throw New Exception("File does not exist: " & My.Application.Info.DirectoryPath & "\" & filePath)
            End If

        Catch ex As Exception
            logFile.WriteLine("Error opening xml file: " & ex.Message)
            pContinue = False
        End Try

    End Sub

    Private Sub GetCreateDBVersion()

        If Not pContinue Then Exit Sub

        Try

            Dim sqlCommand As OleDbCommand
            Dim dt As DataTable

            Dim sql As String


            Try

                sqlCommand = New OleDbCommand
                conn.ConnectionString = sConStr
                conn.Open()

                ' The third restriction is the table name. No column rows means the version table
                ' is absent, so it is created and seeded.
                dt = conn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "Verzija"})

                If dt.Rows.Count <> 0 Then

                    sql = "Select DBversion FROM Verzija"
                    sqlCommand = New OleDbCommand(sql, conn)
                    Try
                        ' ExecuteScalar returns DBversion from the first row. A null or
                        ' non-version string fails the Version parse and is re-thrown with a
                        ' prefix.
                        pDBVersion = New Version(sqlCommand.ExecuteScalar.ToString)
                    Catch ex As Exception
                        Throw New Exception("<GetVersion error: >" & Chr(10) & ex.Message)
                    End Try

                Else

                    logFile.WriteLine("Table Verzija does not exist. Creating...")

                    sql = "CREATE TABLE Verzija(DBVersion VARCHAR(30), ImportVersion VARCHAR(30))"
                    sqlCommand = New OleDbCommand(sql, conn)
                    Try

                        sqlCommand.ExecuteNonQuery()

                        sql = "INSERT INTO Verzija(DBVersion, ImportVersion) VALUES ('1.0.0.0', '1.0.0.0')"
                        sqlCommand = New OleDbCommand(sql, conn)
                        sqlCommand.ExecuteNonQuery()

                        pDBVersion = New Version("1.0.0.0")

                    Catch ex As Exception

                        Throw New Exception("<CreateTableVersion error: >" & Chr(10) & ex.Message)

                    End Try

                End If

            Catch ex As Exception
                ' Catches the re-thrown errors from both branches as well as connection failures.
                ' The Finally still closes the connection.
                logFile.WriteLine("Error opening database: " & ex.Message)
                pContinue = False
            End Try

        Finally

            conn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Runs even when pContinue is already False, because it does not check the flag. If the file
    ''' is missing or its FileVersion cannot be parsed, it clears the flag.
    ''' </summary>
    Private Sub GetEnergijaVersion()

        Try

            Dim versionInfo As FileVersionInfo

            versionInfo = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & pEnergijaPath)

            pEnergijaVersion = New Version(versionInfo.FileVersion)

        Catch ex As Exception
            logFile.WriteLine("Error opening energija.exe: " & ex.Message)
            pContinue = False
        End Try

    End Sub

    Private Sub ProcessXML()
        ' Declared outside the record loop, so a record with no type element reuses the previous
        ' record's type.
        Dim sqlType As sqlTypeEnum

        If Not pContinue Then Exit Sub

        Try

            Dim sqlText As String = ""
            Dim sqlText2 As String = ""
            Dim sqlCommand As OleDbCommand

            conn.Open()

            ' If the LatestVersion attribute is missing, this throws into the outer Catch. The
            ' later use of pEnergijaVersion is safe, because a failed GetEnergijaVersion has
            ' already cleared pContinue.
            pXmlVersion = New Version(xmldoc.SelectSingleNode("/DBupdates").Attributes("LatestVersion").InnerText)

            logFile.WriteLine("Versions: Program=" + pEnergijaVersion.ToString + " Database=" + pDBVersion.ToString + " XML=" + pXmlVersion.ToString)

            If pXmlVersion > pDBVersion Then

                Dim updateNodes As System.Xml.XmlNodeList
                updateNodes = xmldoc.SelectNodes("/DBupdates/Update")

                For Each updateNode As System.Xml.XmlNode In updateNodes

                    Dim DBVersion As New Version(updateNode.Attributes("version").InnerText)

                    ' Every element is compared with the version read at startup, not with the
                    ' last applied one, so the file must list updates in ascending order.
                    If DBVersion > pDBVersion Then

                        sqlCommand = New OleDbCommand

                        ' Each Update element commits or rolls back as one unit. A failure keeps
                        ' the earlier commits and stops the loop.
                        Dim Transaction As OleDbTransaction = conn.BeginTransaction()

                        Try

                            Dim RowNodes As System.Xml.XmlNodeList = updateNode.SelectNodes("record")

                            For Each row As System.Xml.XmlNode In RowNodes
                                sqlText2 = row.Attributes("name").InnerText

                                ' Reset for each record, so a checkSql result affects only the sql
                                ' elements that follow it in the same record.
                                Dim executeSql As Boolean = True
                                Dim scopeValue As Integer = -1

                                ' Child elements are handled in document order, so checkSql and
                                ' scopeSql take effect only on sql elements that come after them.
                                For Each col As System.Xml.XmlNode In row.ChildNodes
                                    'Get sql clauses in given order:

                                    Select Case col.Name

                                        Case "type"

                                            Select Case col.InnerText

                                                Case "SELECT"
                                                    sqlType = sqlTypeEnum.SqlSelect
                                                Case "INSERT"
                                                    sqlType = sqlTypeEnum.SqlInsert
                                                Case "UPDATE"
                                                    sqlType = sqlTypeEnum.SqlUpdate
                                                Case "DELETE"
                                                    sqlType = sqlTypeEnum.SqlDelete
                                                Case Else
                                                    sqlType = sqlTypeEnum.SqlUnidentified

                                            End Select

                                        Case "checkSql"

                                            sqlText = col.InnerText
                                            If sqlText.Length > 0 Then
                                                sqlCommand = New OleDbCommand(sqlText, conn, Transaction)
                                                ' The scalar result is converted to a Boolean. For
                                                ' example, a count of 0 gives False and skips this
                                                ' record's later sql elements, while any nonzero
                                                ' count runs them.
                                                executeSql = CBool(sqlCommand.ExecuteScalar)
                                            End If

                                        Case "sql"
                                            If executeSql Then
                                                sqlText = col.InnerText
                                                ' The #id# placeholder is replaced only when a
                                                ' scopeSql element gave a positive integer.
                                                ' Otherwise the text stays as it is.
                                                If scopeValue > 0 Then
                                                    sqlText = sqlText.Replace("#id#", CStr(scopeValue))
                                                End If

                                                If sqlText.Length > 0 Then
                                                    sqlCommand = New OleDbCommand(sqlText, conn, Transaction)
                                                    ' SELECT and unidentified types are never executed.
                                                    ' Only INSERT, UPDATE and DELETE statements run.
                                                    Select Case sqlType
                                                        Case sqlTypeEnum.SqlInsert, sqlTypeEnum.SqlUpdate, sqlTypeEnum.SqlDelete
                                                            sqlCommand.ExecuteNonQuery()
                                                    End Select
                                                End If
                                            End If

                                        Case "scopeSql"

                                            sqlText = col.InnerText
                                            If sqlText.Length > 0 Then
                                                sqlCommand = New OleDbCommand(sqlText, conn, Transaction)
                                                scopeValue = CInt(sqlCommand.ExecuteScalar)
                                            End If

                                    End Select

                                Next

                            Next

                            'Update database version:
                            sqlCommand = New OleDbCommand("UPDATE Verzija SET DBVersion = ?", conn, Transaction)
                            ' The ? placeholder is positional, so OLE DB ignores the parameter
                            ' name and only the order matters.
                            sqlCommand.Parameters.AddWithValue("@DBVersion", DBVersion.ToString)
                            sqlCommand.ExecuteNonQuery()

                            Transaction.Commit()
                            logFile.WriteLine("Succesfully updated to version " & DBVersion.ToString)

                        Catch ex As Exception

                            Transaction.Rollback()
                            logFile.WriteLine("Rolled back at version " & DBVersion.ToString)

                            ' Raised after the rollback so the outer Catch logs it and clears
                            ' pContinue. This skips the version sync and the file clearing.
                            Throw New ApplicationException("Update error: version=" & DBVersion.ToString & " record name=" & sqlText2 & " ; " & ex.Message)

                        End Try

                    End If

                Next

            Else
                logFile.WriteLine("Already latest database version ")

            End If

            sqlCommand = New OleDbCommand("UPDATE Verzija SET DBVersion = ?", conn)
            sqlCommand.Parameters.AddWithValue("@DBVersion", pEnergijaVersion.ToString)
            sqlCommand.ExecuteNonQuery()
            logFile.WriteLine("Succesfully synchronised to program version " + pEnergijaVersion.ToString)

            ' Runs only after the sync above succeeds, so a failed run leaves the XML file in
            ' place to be read again.
            ClearDbUbdateXML()


        Catch ex As Exception

            logFile.WriteLine("Error processing xml: " + ex.Message)
            pContinue = False

        Finally

            conn.Close()

        End Try

    End Sub

    Private Sub ClearDbUbdateXML()

        Try
            ' Create mode truncates the same file that LoadXml read, so the next run finds no
            ' Update elements.
            Dim fs As New System.IO.FileStream(My.Application.Info.DirectoryPath & "\" & pFilePath, IO.FileMode.Create)
            Dim sw As New System.IO.StreamWriter(fs)

            sw.WriteLine("<DBupdates LatestVersion = ""2.0.0.0"">" & Chr(13) & Chr(10) & "</DBupdates>")
            sw.Close()
        Catch ex As Exception
            logFile.WriteLine("Error clearing file: " + ex.Message)
            pContinue = False

        End Try

    End Sub

    ''' <summary>
    ''' Used only by ProcessXML to decide whether a record's sql elements are executed.
    ''' </summary>
    Private Enum sqlTypeEnum
        SqlSelect = 1
        SqlInsert = 2
        SqlUpdate = 3
        SqlDelete = 4
        SqlUnidentified = 5
    End Enum

End Module
