''' <summary>
''' Lists the project's systems from table SistemTV as id and name rows keyed by idSistem. Pridobi
''' reloads them for the project in ascending id order, copying values by column position.
''' ToObjectCollection then builds one SistemTV object per loaded row, so Pridobi must run first or
''' the collection is empty.
''' </summary>
Public Class SistemiTV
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
        Dim stavek As String = "SELECT idSistem, Naziv FROM SistemTV " &
                                  "WHERE idProjekt=? order by idSistem asc "
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Dim readercmd As OleDb.OleDbDataReader = Nothing
        ' Existing rows are dropped first, so the table mirrors the stored records after each
        ' call.
        Rows.Clear()
        Try
            readercmd = cmd.ExecuteReader
            If readercmd.HasRows Then
                Do While readercmd.Read
                    'Vnos v tabelo
                    Dim row As DataRow
                    row = NewRow()
                    ' This is a positional copy, so the SELECT's field order has to match the two
                    ' DataColumns.
                    For i As Short = 0 To Columns.Count - 1
                        row(i) = readercmd.GetValue(i)
                    Next
                    Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            ' Only the message survives, prefixed with this load's tag.
            Throw New Exception("<Pridobi sisteme tople vode>" + vbLf + ex.Message)
        Finally
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each row yields a SistemTV built from this table's project and the row's idSistem, in table
    ''' order. The collection therefore has exactly as many items as the table has rows, and is
    ''' empty for an empty table.
    ''' </summary>
    Public Function ToObjectCollection() As ArrayList
        Dim col As New ArrayList()
        For i As Short = 0 To Me.Rows.Count - 1
            col.Add(New SistemTV(Me.Projekt, CInt(Rows(i)("idSistem"))))
        Next
        Return col
    End Function
End Class
