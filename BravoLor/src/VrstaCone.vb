' Holds the list of zone types from the Vrsta table, keyed by idVrsta and ordered by Sifra. New
' only defines the columns, so the table stays empty until Pridobi is called. Each call to Pridobi
' clears the table and reloads it through skupni.con.
Imports System.Data.OleDb
Public Class VrstaCone
    Inherits System.Data.DataTable

#Region " VrstaCone table"

    Sub New()
        'DataTable 


        Dim col As DataColumn
        Dim pk(0) As DataColumn

        col = Me.Columns.Add("idVrsta", System.Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col

        col = Me.Columns.Add("Sifra", System.Type.GetType("System.String"))
        col = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))
        col = Me.Columns.Add("NazivCona", System.Type.GetType("System.String"))

        Me.PrimaryKey = pk
    End Sub

    Sub Pridobi()

        Const selStSpec As String = _
           "SELECT idVrsta, Sifra, Naziv, NazivCona from Vrsta order by sifra asc"

        Dim cmdSelV As New OleDbCommand(selStSpec, skupni.con)

        Dim drSV As OleDbDataReader = Nothing
        Dim r As DataRow

        Me.Rows.Clear()

        Try
            drSV = cmdSelV.ExecuteReader()

            If (drSV.HasRows = True) Then

                Do While drSV.Read
                    r = Me.NewRow

                    Dim i As Int16
                    ' The four selected fields fill the four columns by position. A repeated
                    ' idVrsta makes Rows.Add fail, and that failure is reported with the tag
                    ' below.
                    For i = 0 To Me.Columns.Count - 1
                        r.Item(i) = drSV.GetValue(i)
                    Next
                    Me.Rows.Add(r)
                Loop
            End If

        Catch ex As System.Exception
            Throw New System.Exception("<Pridobi sifrant Vrsta cone>" & vbLf &
                 ex.Message)
        Finally
            If drSV IsNot Nothing Then drSV.Close()
        End Try
    End Sub

#End Region

End Class
