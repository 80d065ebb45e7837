' Loads rows of the MEI table into this DataTable, keyed by idMEI, and looks up an idMEI by its
' Stavba value. Both methods run a command on skupni.con, close their reader in Finally whether or
' not the read fails, and rethrow errors with a tagged message. PridobiIzkaznice replaces the
' table contents, while exists reads the database directly and leaves the table untouched.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb

Public Class MEISeznam
    Inherits DataTable

    Public Sub New()
        Dim c As DataColumn
        Dim pk(0) As DataColumn

        ' idMEI may not be null and is the primary key, so a duplicate id from the query makes
        ' Rows.Add throw.
        c = Columns.Add("idMEI", Type.GetType("System.Int32"))
        c.AllowDBNull = False
        pk(0) = c

        c = Columns.Add("Stavba", Type.GetType("System.String"))
        
        PrimaryKey = pk
    End Sub

    Public Sub PridobiIzkaznice()
        Dim sqlString As String = "SELECT idMEI, Stavba from MEI order by idMEI desc"
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
        Dim row As DataRow
        Dim j As Short
        ' Clearing first makes repeated calls a refresh; without it, reloaded ids would collide
        ' with the existing primary keys.
        Rows.Clear()

        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                While rdr.Read()
                    row = NewRow()

                    For j = 0 To Columns.Count - 1
                        ' Values are copied by position, so the SELECT list must keep the same
                        ' column order as the constructor.
                        row(j) = rdr.GetValue(j)
                    Next

                    Rows.Add(row)
                End While
            End If
        Catch exp As Exception
            Throw New Exception("<Pridobi izkaznice>" + vbLf + exp.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the idMEI of the first row whose Stavba equals stavbaIme, or 0 when no row matches.
    ''' </summary>
    Public Function exists(ByVal stavbaIme As String) As Integer
        Dim sqlString As String = "SELECT idMEI from MEI WHERE Stavba = ?"
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
        Dim par As OleDbParameter

        par = cmd.Parameters.Add("Stavba", OleDbType.VarChar)
        par.Value = stavbaIme

        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                rdr.Read()
                Return CInt(rdr.GetValue(0))
            End If
        Catch exp As Exception
            Throw New Exception("<Pridobi MEI>" + vbLf + exp.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
        Return 0
    End Function


End Class
