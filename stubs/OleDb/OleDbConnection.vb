' Stand-in for System.Data.OleDb with the Jet provider (Mono has no OleDb, and there is no Jet
' here): the connection, its transaction and the schema query, over an SQLite file through
' Mono.Data.Sqlite. Compiled into each program, so it is bound before Mono's System.Data.OleDb.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Baza As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        ''' <summary>Data Source names the file (backslashes work, a relative path is taken from
        ''' the current folder); Provider, password and the other Jet keys are ignored.</summary>
        Public Sub Open()
            Dim datoteka As String = Nothing
            For Each del As String In ConnectionString.Split(";"c)
                Dim i As Integer = del.IndexOf("="c)
                If i > 0 AndAlso String.Equals(del.Substring(0, i).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    datoteka = IO.Path.GetFullPath(del.Substring(i + 1).Trim().Replace("\"c, "/"c))
                End If
            Next
            ' Like Jet, a missing file is an error, not a new empty database.
            Baza = New SqliteConnection("Data Source=" & datoteka & ";FailIfMissing=True")
            Baza.Open()
        End Sub

        Public Sub Close()
            If Baza IsNot Nothing Then Baza.Close()
            Baza = Nothing
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Baza.BeginTransaction())
        End Function

        ''' <summary>The Columns schema (the only one called), restricted to a table name (the third restriction):
        ''' one row per column of that table, none when the table doesn't exist.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim cmd As New SqliteCommand("SELECT name FROM pragma_table_info(?)", Baza)
            cmd.Parameters.Add(New SqliteParameter With {.Value = restrictions(2)})
            Dim dt As New DataTable("Columns")
            dt.Columns.Add("TABLE_NAME")
            dt.Columns.Add("COLUMN_NAME")
            Using rdr As SqliteDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    dt.Rows.Add(restrictions(2), rdr.GetString(0))
                End While
            End Using
            Return dt
        End Function
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Transakcija As SqliteTransaction

        Friend Sub New(ByVal transakcija As SqliteTransaction)
            Me.Transakcija = transakcija
        End Sub

        Public Sub Commit()
            Transakcija.Commit()
        End Sub

        Public Sub Rollback()
            Transakcija.Rollback()
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Columns As New Guid("8c1d4e1a-3b7f-4d1e-9a52-0c0f6b1e2d01")
    End Class

End Namespace
