''' <summary>
''' Holds the project's cooling systems as a DataTable of id and name, keyed by idSistem. The
''' constructor only builds the schema and stores the project. Pridobi then fills the rows from
''' table SistemHlajenja for that project's Id, in ascending id order, replacing whatever the table
''' held before.
''' </summary>
Public Class SistemiHlajenja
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
        ' idSistem becomes the primary key, so a second row with the same id would be rejected
        ' when added.
        pk(0) = column
        'naziv
        column = Columns.Add("Naziv", Type.GetType("System.String"))


        'Primary key
        Me.PrimaryKey = pk


        'Atributi
        pProjekt = projekt
    End Sub

    Public Sub Pridobi()
        Dim stavek As String = "SELECT idSistem, Naziv FROM SistemHlajenja " &
                                  "WHERE idProjekt=? order by idSistem asc "
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        ' The single positional parameter fills the one ? in the statement with the project's Id.
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Dim readercmd As OleDb.OleDbDataReader = Nothing
        ' Clearing before the query makes each call a full reload, so calling Pridobi twice never
        ' doubles the rows.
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
            ' Only the original message is kept, prefixed with a tag naming this load and a line
            ' feed.
            Throw New Exception("<Pridobi sisteme hlajenja>" + vbLf + ex.Message)
        Finally
            ' Finally runs on success and on failure, so the reader is closed even when a read or
            ' Rows.Add throws.
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

End Class
