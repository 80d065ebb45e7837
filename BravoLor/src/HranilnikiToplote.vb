''' <summary>
''' Lists the storage tanks of one heating system as a DataTable keyed on idHT, with their names.
''' Pridobi refills it from the HranilnikToplote rows whose idSistem equals the system's Id.
''' ToObjectCollection turns each row into a fully loaded HranilnikToplote.
''' </summary>
Public Class HranilnikiToplote
    Inherits DataTable
    Private pSistem As SistemOgrevanja

    Public Property Sistem() As SistemOgrevanja
        Get
            Return pSistem
        End Get
        Set(ByVal value As SistemOgrevanja)
            pSistem = value
        End Set
    End Property

    Public Sub New(ByVal sistem As SistemOgrevanja)
        Dim col As DataColumn
        Dim pk(0) As DataColumn

        col = Me.Columns.Add("idHT", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col

        col = Me.Columns.Add("Naziv", Type.GetType("System.String"))

        PrimaryKey = pk
        pSistem = sistem
    End Sub

    Public Sub Pridobi()

        Dim cmdt As String = "SELECT idHT, naziv FROM HranilnikToplote WHERE idSistem=?"
        Dim cmd As OleDb.OleDbCommand
        Dim i As Short
        Dim row As DataRow
        Dim p As OleDb.OleDbParameter
        Dim reader As OleDb.OleDbDataReader = Nothing

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)
        p = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        p.Value = pSistem.Id

        ' Clearing first keeps repeated calls from adding duplicate keys, which the primary key
        ' would reject.
        Rows.Clear()
        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While (reader.Read)
                    row = NewRow

                    ' Values are copied by position, so the SELECT column order must match the
                    ' column order set up in the constructor.
                    For i = 0 To Me.Columns.Count - 1
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi hranilniki toplote>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Public Function ToObjectCollection() As ArrayList
        Dim al As New ArrayList
        Dim i As Short

        For i = 0 To Rows.Count - 1
            ' Each row is loaded through the id constructor, so every row costs further queries.
            al.Add(New HranilnikToplote(pSistem, CInt(Rows(i).Item("idHT"))))
        Next

        Return al
    End Function

End Class
