''' <summary>
''' Holds the project's heating systems from table SistemOgrevanje as id and name rows keyed by
''' idSistem. The constructor defines the columns and stores the project, and Pridobi reloads every
''' row for the project's Id in ascending id order. Values are copied by column position, so the
''' table's columns and the query's must stay in step.
''' </summary>
Public Class SistemiOgrevanja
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
        Dim stavek As String = "SELECT idSistem, Naziv FROM SistemOgrevanje " &
                                  "WHERE idProjekt=? order by idSistem asc "
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Dim readercmd As OleDb.OleDbDataReader = Nothing
        ' Existing rows are removed first, so each call gives a fresh copy of the stored systems.
        Rows.Clear()
        Try
            readercmd = cmd.ExecuteReader
            If readercmd.HasRows Then
                Do While readercmd.Read
                    'Vnos v tabelo
                    Dim row As DataRow
                    row = NewRow()
                    ' Copies by index, so the SELECT must list its fields in the DataTable's
                    ' column order, idSistem then Naziv; adding a column here without extending
                    ' the query would make GetValue go past the reader's last field.
                    For i As Short = 0 To Columns.Count - 1
                        row(i) = readercmd.GetValue(i)
                    Next
                    Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            ' The error is rethrown with a tag for this load and the original message.
            Throw New Exception("<Pridobi sisteme ogrevanja>" + vbLf + ex.Message)
        Finally
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

End Class
