''' <summary>
''' Holds the windows of one project zone as an in-memory table keyed on idOkno. The constructor
''' fixes the column layout and stores the Projekt and Cona whose Id values Pridobi uses as query
''' filters, so both must be non-Nothing before Pridobi runs. Pridobi refills the rows from the Okno
''' table through the shared connection Con.
''' </summary>
Public Class Okna
    Inherits DataTable

    Private pProjekt As Projekt
    Private pCona As Cona

    Public Property Projekt As Projekt
        Get
            Return pProjekt
        End Get
        Set(value As Projekt)
            pProjekt = value
        End Set
    End Property

    Public Property Cona As Cona
        Get
            Return pCona
        End Get
        Set(value As Cona)
            pCona = value
        End Set
    End Property

    Public Sub New(projekt As Projekt, cona As Cona)
        Dim keys(0) As DataColumn
        Dim col As DataColumn
        ' idOkno
        col = Me.Columns.Add("idOkno", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        keys(0) = col
        ' Naziv
        col = Me.Columns.Add("Naziv", Type.GetType("System.String"))
        ' TopPrehOkna
        col = Me.Columns.Add("TopPrehOkna", Type.GetType("System.Double"))
        ' Povrsina
        col = Me.Columns.Add("Povrsina", Type.GetType("System.Double"))
        ' Zascita
        col = Me.Columns.Add("Zascita", Type.GetType("System.Double"))
        ' Status
        col = Me.Columns.Add("Status", Type.GetType("System.String"))

        ' idOkno is the primary key, so Rows.Add raises on a second row with the same idOkno.
        Me.PrimaryKey = keys
        pProjekt = projekt
        pCona = cona
    End Sub


    Public Sub Pridobi()
        Dim command As System.Data.OleDb.OleDbCommand
        Dim i As Int16
        Dim readStr As String
        Dim parNamen As System.Data.OleDb.OleDbParameter
        Dim parVrsta As System.Data.OleDb.OleDbParameter
        Dim row As DataRow
        Dim r As OleDb.OleDbDataReader

        readStr = "SELECT a.idOkno, a.Naziv, a.TopPrehOkna, a.Povrsina, a.Zascita, a.Status" &
                    " FROM Okno AS a" &
                    " WHERE a.idProjekt=? and a.idCona = ?" &
                    " order by idOkno"

        r = Nothing

        command = New System.Data.OleDb.OleDbCommand(readStr, Con)

        ' OleDb binds ? markers by position, not by name, so idProjekt must be added before idCona
        ' to match the WHERE clause.
        parVrsta = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        parVrsta.Value = pProjekt.Id
        parNamen = command.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        parNamen.Value = pCona.Id

        ' Clearing first means a failed query leaves the table empty rather than holding the
        ' previous zone's rows.
        Me.Rows.Clear()
        Try
            r = command.ExecuteReader()
            If (r.HasRows) Then
                While r.Read()
                    row = Me.NewRow()
                    ' Copies by ordinal, relying on the SELECT listing its six fields in the same
                    ' order as the constructor added the columns.
                    For i = 0 To Columns.Count - 1
                        row(i) = r.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi okna>" & vbLf & ex.Message)
        Finally
            ' Runs on both success and failure, so the reader is released either way.
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub
End Class
