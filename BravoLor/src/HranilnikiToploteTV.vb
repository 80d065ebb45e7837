''' <summary>
''' Lists the TV storage tanks of one TV system as a DataTable keyed on idHTV, with their names and
''' the linked idHT. Pridobi refills it from the HranilnikToploteTV rows whose idSistem matches the
''' system's Id. ToObjectCollection builds one HranilnikToploteTV per row.
''' </summary>
Public Class HranilnikiToploteTV
    Inherits DataTable
    Private pSistem As SistemTV

    Public Property Sistem() As SistemTV
        Get
            Return pSistem
        End Get
        Set(ByVal value As SistemTV)
            pSistem = value
        End Set
    End Property

    Public Sub New(ByVal sistem As SistemTV)
        Dim col As DataColumn
        Dim pk(0) As DataColumn

        col = Me.Columns.Add("idHTV", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col

        col = Me.Columns.Add("Naziv", Type.GetType("System.String"))

        PrimaryKey = pk

        ' Added after the key is set; the key stays idHTV alone.
        col = Me.Columns.Add("idHT", Type.GetType("System.Int32"))

        PrimaryKey = pk
        pSistem = sistem
    End Sub

    Public Sub Pridobi()

        Dim cmdt As String = "SELECT idHTV, naziv, idHT FROM HranilnikToploteTV WHERE idSistem=?"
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

                    ' Copied by position, so idHTV, naziv and idHT must stay in the same order as
                    ' the columns.
                    For i = 0 To Me.Columns.Count - 1
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi hranilniki toplote TV>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Public Function ToObjectCollection() As ArrayList
        Dim al As New ArrayList
        Dim i As Short

        For i = 0 To Rows.Count - 1
            ' Each object is created from the system and the row's idHTV.
            al.Add(New HranilnikToploteTV(pSistem, CInt(Rows(i).Item("idHTV"))))
        Next

        Return al
    End Function

End Class
