''' <summary>
''' Lists the project's systems stored in table SistemOVE as rows of id and name, with idSistem as
''' primary key. The constructor sets up the two columns and keeps the project. Each Pridobi call
''' empties the rows and reads that project's systems again, sorted by id.
''' </summary>
Public Class SistemiOVE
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
        'naziv
        column = Columns.Add("Naziv", Type.GetType("System.String"))


        'Primary key
        Me.PrimaryKey = pk


        'Atributi
        pProjekt = projekt
    End Sub

    Public Sub Pridobi()
        Dim stavek As String = "SELECT idSistem, Naziv FROM SistemOVE " &
                                  "WHERE idProjekt=? order by idSistem asc "
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Dim readercmd As OleDb.OleDbDataReader = Nothing
        ' The rows are emptied before the query, so a failing read leaves the table empty rather
        ' than holding stale rows.
        Rows.Clear()
        Try
            readercmd = cmd.ExecuteReader
            If readercmd.HasRows Then
                Do While readercmd.Read
                    'Vnos v tabelo
                    Dim row As DataRow
                    row = NewRow()
                    row(0) = readercmd.GetValue(0)  'idSistem
                    row(1) = readercmd.GetValue(1)  'naziv
                    Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            ' A new exception carries the tag and the original message; the original exception
            ' object is not attached.
            Throw New Exception("<Pridobi sisteme OVE>" + vbLf + ex.Message)
        Finally
            ' Closing in Finally frees the reader on both paths.
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

End Class
