''' <summary>
''' Holds the rows of the Sencilo table in memory. The constructor builds four columns keyed on
''' idSencilo, and Pridobi clears the table and refills it by reading through the OleDb connection
''' con. No rows exist until Pridobi is called.
''' </summary>
Public Class Sencila : Inherits DataTable
    Public Sub New()
        Dim Col As DataColumn
        Dim Pk(0) As DataColumn

        Col = Me.Columns.Add("idSencilo", System.Type.GetType("System.Int32"))
        Col.AllowDBNull = False : Pk(0) = Col
        Col = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))
        Col = Me.Columns.Add("FcZnotraj", System.Type.GetType("System.Double"))
        Col = Me.Columns.Add("FcZunaj", System.Type.GetType("System.Double"))
        Me.PrimaryKey = Pk
    End Sub
    Public Sub Pridobi()
        Dim SQLquery As String = "SELECT idSencilo, Naziv, FcZnotraj, FcZunaj FROM Sencilo " & _
                                 "order by idSencilo"
        Dim DR As OleDb.OleDbDataReader = Nothing
        Dim Command As New OleDb.OleDbCommand(SQLquery, con)
        Dim row As DataRow
        Dim i As Int16
        Me.Rows.Clear()
        Try
            DR = Command.ExecuteReader
            If DR.HasRows Then
                Do While DR.Read
                    row = Me.NewRow
                    For i = 0 To Me.Columns.Count - 1
                        ' Values are copied by position, so the SELECT list must name the columns
                        ' in the same order the constructor adds them.
                        row.Item(i) = DR.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            ' Only the caught error's message is kept, prefixed with a tag and a line feed.
            Throw New Exception("<Pridobi senčila>" & vbLf & ex.Message)
        Finally
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub
End Class
