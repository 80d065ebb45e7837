''' <summary>
''' Loads an Id/Naziv lookup list from the table named at construction, keeping rows with Id above
''' zero that also match an optional extra filter. The constructor defines the columns and key, then
''' calls Pridobi, so the list is filled on creation and can be reloaded later. The shared
''' PridobiVrednost fetches a single Naziv by Id.
''' </summary>
Public Class Sifrant : Inherits DataTable
    Private pImeTabele As String
    Private pFilterCriteria As String
    Public Sub New(ByVal imeTabele As String, Optional ByVal filterCriteria As String = "")
        pImeTabele = imeTabele
        ' The filter is appended directly after "Id > 0", so a non-empty filter must begin with a
        ' joining word such as AND.
        pFilterCriteria = filterCriteria
        Dim Col As DataColumn
        Dim Pk(0) As DataColumn

        Col = Me.Columns.Add("Id", System.Type.GetType("System.Int32"))
        Col.AllowDBNull = False : Pk(0) = Col
        Col = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))
        Me.PrimaryKey = Pk
        Me.Pridobi()
    End Sub
    Public Sub Pridobi()
        Dim SQLquery As String = "SELECT Id, Naziv FROM " & pImeTabele & " where Id > 0 " & pFilterCriteria & " order by Id"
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
                        row.Item(i) = DR.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sifrant> " & pImeTabele & vbLf & ex.Message)
        Finally
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub
    Public Shared Function PridobiVrednost(ByVal imePolja As String, ByVal id As Integer, Optional ByVal imeTab As String = "") As String
        Dim imeTabele As String = ""
        If imeTab = "" Then
            ' With no table given, the table name is the field name minus its first two
            ' characters, e.g. field "idX" gives table "X".
            imeTabele = imePolja.Substring(2)
        Else
            imeTabele = imeTab
        End If
        Dim query As String = "SELECT Naziv FROM " & imeTabele & " where Id = " & id
        Dim Command As New OleDb.OleDbCommand(query, con)
        Try
            Dim obj As Object = Command.ExecuteScalar
            If obj Is Nothing OrElse IsDBNull(obj) Then Return ""
            Return obj.ToString
        Catch ex As Exception
            ' Any failure yields an empty string instead of raising an error, the same result as a
            ' missing row or a null value.
            Return ""
        End Try
    End Function
End Class
