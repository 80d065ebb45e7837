''' <summary>
''' Lists the project's ventilation systems from table SistemPrezrac as id, name and type text,
''' keyed by idSistem. The constructor defines three columns and keeps the project. Pridobi reloads
''' the rows for that project in ascending id order, turning each stored type number into text on
''' the way in.
''' </summary>
Public Class SistemiPrezrac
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
        'Tip
        column = Columns.Add("Tip", Type.GetType("System.String"))

        'Primary key
        Me.PrimaryKey = pk


        'Atributi
        pProjekt = projekt
    End Sub

    Public Sub Pridobi()
        ' idTip is read as a number here and converted before it reaches the table.
        Dim stavek As String = "SELECT idSistem, Naziv, idTip FROM SistemPrezrac " &
                                  "WHERE idProjekt=? order by idSistem asc "
        Dim cmd As New OleDb.OleDbCommand(stavek, con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Dim readercmd As OleDb.OleDbDataReader = Nothing
        ' Clearing first makes Pridobi a full reload.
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
                    ' TipPrezracevanja is called with False here, whereas SistemPrezrac calls it
                    ' with True; the Tip column therefore holds text, not the id. A NULL idTip
                    ' makes CInt throw, which the Catch below rewraps.
                    row(2) = TipPrezracevanja(CInt(readercmd.GetValue(2)), False) 'tip
                    Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sisteme prezračevanja>" + vbLf + ex.Message)
        Finally
            ' The reader is closed in Finally, whether the loop ends or throws.
            If readercmd IsNot Nothing Then readercmd.Close()
        End Try
    End Sub

End Class
