' Lists the Ogrevalo rows that belong to one SistemOgrevanja, keyed by idO, and turns them into
' Ogrevalo objects. The system passed to the constructor, or set later through Sistem, supplies
' the Id filter when Pridobi runs. ToObjectCollection builds objects only from the rows already
' loaded, so Pridobi must run first.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb

Public Class Ogrevala
    Inherits DataTable

    Private pSistem As SistemOgrevanja

    Public Property Sistem() As SistemOgrevanja
        Get
            Return pSistem
        End Get
        Set(ByVal Value As SistemOgrevanja)
            pSistem = Value
        End Set
    End Property

    Public Sub New(ByVal sistem As SistemOgrevanja)
        Dim c As DataColumn
        Dim pk(0) As DataColumn

        c = Columns.Add("idO", Type.GetType("System.Int32"))
        c.AllowDBNull = False
        pk(0) = c

        c = Columns.Add("Naziv", Type.GetType("System.String"))

        PrimaryKey = pk

        pSistem = sistem
    End Sub

    Public Sub Pridobi()
        Dim sqlString As String = "SELECT idO, naziv FROM Ogrevalo WHERE idSistem=? order by idO asc "
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
        Dim par As OleDbParameter
        Dim row As DataRow
        Dim j As Short

        par = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        ' pSistem.Id is read when the call runs, so changing Sistem and calling Pridobi again
        ' reloads rows for the new system. This line sits outside the Try, so an error here is not
        ' wrapped.
        par.Value = pSistem.Id

        Rows.Clear()

        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                While rdr.Read()
                    row = NewRow()

                    For j = 0 To Columns.Count - 1
                        row(j) = rdr.GetValue(j)
                    Next

                    Rows.Add(row)
                End While
            End If
        Catch exp As Exception
            Throw New Exception("<Pridobi ogrevala>" & vbLf & exp.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    Public Function ToObjectCollection() As ArrayList
        Dim result As ArrayList = New ArrayList

        For j As Short = 0 To Rows.Count - 1
            ' Each object gets the same pSistem and the idO from its row; an empty table gives an
            ' empty list.
            result.Add(New Ogrevalo(pSistem, CInt(Rows(j)("idO"))))
        Next

        Return result
    End Function

End Class
