' Loads the KatastrskaObcina table into this DataTable, keyed by idKatastrskaObcina and sorted by
' Ime. Pridobi clears the existing rows before reading, so each call replaces the contents instead
' of adding to them.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb

Public Class Obcine
    Inherits DataTable

    Public Sub New()
        Dim c As DataColumn
        Dim pk(0) As DataColumn

        c = Columns.Add("idKatastrskaObcina", Type.GetType("System.Int32"))
        c.AllowDBNull = False
        pk(0) = c

        c = Columns.Add("Ime", Type.GetType("System.String"))
        c = Columns.Add("Sifra", Type.GetType("System.String"))

        PrimaryKey = pk
    End Sub

    Public Sub Pridobi()
        Dim sqlString As String = "SELECT idKatastrskaObcina, Ime, Sifra from KatastrskaObcina order by ime asc"
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
        Dim row As DataRow
        Dim j As Short
        Rows.Clear()

        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                While rdr.Read()
                    row = NewRow()

                    For j = 0 To Columns.Count - 1
                        ' Values are copied by column position, so the SELECT list must stay in
                        ' step with the three columns the constructor adds.
                        row(j) = rdr.GetValue(j)
                    Next

                    Rows.Add(row)
                End While
            End If
        Catch exp As Exception
            ' Puts a tag line before the message so the caller can tell which load failed.
            Throw New Exception("<Pridobi katastrske občine>" + vbLf + exp.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

End Class
