' Provides material groups from VrstaMaterialov in two ways: an instance table keyed by idVrstaMat
' that Pridobi fills, and a shared lookup that returns one group's fields in a Hashtable. New
' defines only the schema, so Pridobi must be called before the table holds rows.
Imports System.Data.OleDb
Public Class VrsteMat
    Inherits System.Data.DataTable

#Region " VrsteMat table"

    Sub New()

        Dim col As DataColumn
        Dim pk(0) As DataColumn

        col = Me.Columns.Add("idVrstaMat", System.Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col
        col = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))

        Me.PrimaryKey = pk
    End Sub

    Sub Pridobi()

        Const selStSpec As String = _
           "SELECT idVrstaMat, Naziv from VrstaMaterialov where idVrstaMat < 4 order by idVrstaMat asc"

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
                    For i = 0 To Me.Columns.Count - 1
                        r.Item(i) = drSV.GetValue(i)
                    Next
                    Me.Rows.Add(r)
                Loop
            End If

        Catch ex As System.Exception
            Throw New System.Exception("<Pridobi skupine materialov>" & vbLf &
                 ex.Message)
        Finally
            If drSV IsNot Nothing Then drSV.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when no row matches. Otherwise each field is stored under the column name
    ''' the reader reports, so callers look up idVrstaMat and Naziv by name.
    ''' </summary>
    Public Shared Function PridobiVrstoMateriala(ByVal idVrstaMat As Integer) As Hashtable

        Const selStSpec As String = _
           "SELECT idVrstaMat, Naziv from VrstaMaterialov where idVrstaMat = ?"

        Dim cmdSelV As New OleDbCommand(selStSpec, skupni.con)
        Dim izbVrsta As OleDbParameter = cmdSelV.Parameters.Add("idVrstaMat", OleDbType.Integer)
        izbVrsta.Value = idVrstaMat

        Dim drSV As OleDbDataReader = Nothing

        Dim i As Integer
        Dim myHash As Hashtable = Nothing

        Try
            drSV = cmdSelV.ExecuteReader()

            If (drSV.HasRows = True) Then
                myHash = New Hashtable

                Do While drSV.Read
                    For i = 0 To drSV.FieldCount - 1
                        ' If several rows matched, later rows overwrite earlier values under the
                        ' same keys, so the last row read wins.
                        myHash(CStr(drSV.GetName(i))) = drSV.GetValue(i)
                    Next
                Loop
            End If

        Catch ex As System.Exception
            Throw New System.Exception("<Pridobi vrsto materiala>" & vbLf &
                 ex.Message)
        Finally
            If drSV IsNot Nothing Then drSV.Close()
        End Try

        Return myHash

    End Function

#End Region

End Class
