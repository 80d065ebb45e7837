''' <summary>
''' Lists the project's lighting systems with the zone name, net area and status of each, keyed by
''' idSistem. Pridobi first computes the summed net area of the project's zones, then reads each
''' system joined to its zone. A system with no zone area is shown as "Vse cone" with that summed
''' area. The total lives in a field shared by both methods, so it must be computed before the rows
''' are read.
''' </summary>
Public Class SistemiRazsvet
    Inherits DataTable
#Region "Lastnosti"

    Private pProjekt As Projekt
    Public Property Projekt() As Projekt
        Get
            Projekt = pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

#End Region

    Public Sub New(ByVal projekt As Projekt)
        'Table schema
        Dim column As DataColumn
        Dim pk(0) As DataColumn
        'id
        column = Columns.Add("idSistem", Type.GetType("System.Int32"))
        column.AllowDBNull = False
        pk(0) = column
        'cona
        column = Columns.Add("Cona", Type.GetType("System.String"))
        'Površina
        column = Columns.Add("Povrsina", Type.GetType("System.String"))
        'Status
        column = Columns.Add("Status", Type.GetType("System.String"))

        'Primary key
        Me.PrimaryKey = pk


        'Atributi
        pProjekt = projekt
    End Sub

    ''' <summary>
    ''' Summed net area used for rows without a zone; pridobiPovrsinoVseh resets it to 0.0 and
    ''' refills it on every Pridobi call.
    ''' </summary>
    Dim pNetoPovrsinaVseh As Double = 0.0

    Public Sub Pridobi()
        ' The LEFT JOIN keeps a system whose idCona matches no zone, and that row comes back with
        ' NULL Naziv and NetoPovrsina.
        Dim stavek As String = "SELECT s.idSistem, c.Naziv, c.NetoPovrsina, s.Status " &
                               "FROM SistemRazsvet  s LEFT JOIN Cona c ON s.idCona = c.idCona " &
                               "WHERE s.idProjekt=? order by idSistem asc"
        Dim readercmd As OleDb.OleDbDataReader = Nothing

        'Vse cone
        pridobiPovrsinoVseh()

        ' By this point the total is already in pNetoPovrsinaVseh, ready for rows that have no
        ' zone.
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id

        Rows.Clear()
        Try
            readercmd = cmd.ExecuteReader
            If readercmd.HasRows Then
                Do While readercmd.Read
                    'Vnos v tabelo
                    Dim row As DataRow
                    row = NewRow()
                    For i As Short = 0 To Columns.Count - 1
                        row(i) = readercmd.GetValue(i)
                        ' Column 2 is tested after it is copied, and a NULL or zero area rewrites
                        ' both name and area. Example: a system with no zone in a project whose
                        ' zones total 250.5 m² shows "Vse cone" and 250.5. Status is copied
                        ' afterwards and is unaffected.
                        If i = 2 Then   'Če je cona null, je vrsta za vse cone (kot podatki so namreč NULL)
                            If row(i) Is Nothing OrElse row(i) Is DBNull.Value OrElse row(i) = 0 Then
                                row(1) = "Vse cone"
                                row(2) = pNetoPovrsinaVseh
                            End If
                        End If
                    Next
                    Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sisteme razsvetljave>" + vbLf + ex.Message)
        Finally
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

    Private Sub pridobiPovrsinoVseh()
        ' Zones whose Namembnost code is '000' are left out of the sum, and the INNER JOIN also
        ' drops zones with no matching Namembnost.
        Dim stavek As String = "SELECT SUM(c.NetoPovrsina) FROM  " &
                                "(Cona c INNER JOIN Namembnost b ON c.idNamembnost = b.idNamembnost) " &
                                " WHERE b.sifra <> '000' AND c.idProjekt = ?"
        Dim readercmd As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        ' This clears the rows as well; Pridobi clears them again after it returns.
        Rows.Clear()
        pNetoPovrsinaVseh = 0.0
        Try
            readercmd = cmd.ExecuteReader
            If readercmd.HasRows Then
                readercmd.Read()
                ' When no zone matches, SUM is NULL and the total stays 0.0.
                If Not readercmd.GetValue(0) Is Nothing AndAlso Not readercmd.GetValue(0) Is DBNull.Value Then
                    pNetoPovrsinaVseh = CDbl(readercmd.GetValue(0))
                End If
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi površino vseh>" + vbLf + ex.Message)
        Finally
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

End Class
