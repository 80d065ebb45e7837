''' <summary>
''' Lists windows joined to their project for picking, and copies a chosen window into the current
''' zone and project. Pridobi fills three columns (building name, window name, idOkno) from a join
''' of Okno with Projekt, sorted by building. KopijaOkna takes the picked idOkno, has
''' NarediKopijoOkna insert a duplicate row under a new name, and returns the value of PridobiIdent.
''' The copy's zone and project come from izbranaCona and izbraniProjekt, not from the source row.
''' </summary>
Public Class OknaPick
    Inherits DataTable

    Public Sub New()
        Dim col As DataColumn
        ' Naziv projekta
        col = Me.Columns.Add("Projekt", Type.GetType("System.String"))
        ' Naziv
        col = Me.Columns.Add("Naziv", Type.GetType("System.String"))
        ' idOkno
        col = Me.Columns.Add("idOkno", Type.GetType("System.Int32"))
        ' A row whose idOkno is DBNull is rejected on Rows.Add. No primary key is set, so
        ' duplicate ids are allowed.
        col.AllowDBNull = False

    End Sub


    Public Sub Pridobi()
        Dim command As System.Data.OleDb.OleDbCommand
        Dim i As Int16
        Dim readStr As String
        Dim row As DataRow
        Dim r As OleDb.OleDbDataReader

        readStr = "SELECT b.Stavba as Projekt, a.Naziv, a.idOkno" &
                    " FROM (Okno AS a INNER JOIN Projekt AS b ON a.idProjekt = b.idProjekt) ORDER by b.Stavba "

        r = Nothing

        command = New System.Data.OleDb.OleDbCommand(readStr, Con)

        Me.Rows.Clear()
        Try
            r = command.ExecuteReader()
            If (r.HasRows) Then
                While r.Read()
                    row = Me.NewRow()
                    ' The ordinal copy works because Projekt, Naziv and idOkno come back in the
                    ' column order set in the constructor.
                    For i = 0 To Columns.Count - 1
                        row(i) = r.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi okna za izbiro>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    Function KopijaOkna(ByVal idOkno As Integer, ByVal novNaziv As String) As Integer
        Try
            ' The insert runs first, and PridobiIdent is called only if it succeeds.
            NarediKopijoOkna(idOkno, novNaziv)
            Dim idNovo As Integer = PridobiIdent()
            Return idNovo
        Catch exp As Exception
            ' Errors are wrapped twice, so a failed insert reports "<Kopija okna>", a newline,
            ' "<Kopiraj okno>", a newline, and then the provider message.
            Throw New Exception("<Kopija okna>" & vbLf & exp.Message)
        End Try

    End Function

    Private Sub NarediKopijoOkna(ByVal idOkno As Integer, ByVal novNaziv As String)
        Dim command As System.Data.OleDb.OleDbCommand
        Dim paridMesto As System.Data.OleDb.OleDbParameter
        Dim paridProjekt As System.Data.OleDb.OleDbParameter
        Dim paridOkno As System.Data.OleDb.OleDbParameter
        Dim parNaziv As System.Data.OleDb.OleDbParameter

        ' The copy takes every listed field from the source row except Naziv, idCona and
        ' idProjekt, which come from parameters. idOkno is not in the list, so the source's key is
        ' not copied.
        Dim StrInsert As String = "INSERT INTO Okno " &
                    "(Naziv, Povrsina, Smer, Naklon, Kot1, Kot2, Kot3, FaktorSencenja, idTipOkno, idSencilaZunaj, idSencilaZnotraj, " &
                    "SencilaStalno, [As], idCona, idProjekt, FcOgrevanje, FcHlajenje, Zascita, Status, DelezZasteklitve, TopPrehOkna, EnergPrehOkna, XML) " &
                    "SELECT ?, a.Povrsina, a.Smer, a.Naklon, a.Kot1, a.Kot2, a.Kot3, a.FaktorSencenja, a.idTipOkno, a.idSencilaZunaj, " &
                    "a.idSencilaZnotraj, a.SencilaStalno, a.[As], ?, ?, a.FcOgrevanje, a.FcHlajenje, a.Zascita, a.Status, " &
                    "DelezZasteklitve, TopPrehOkna, EnergPrehOkna, XML " &
                    "FROM Okno a Where idOkno = ?"


        command = New System.Data.OleDb.OleDbCommand(StrInsert, Con)

        ' Parameters bind by position: Naziv, idCona and idProjekt fill the three ? markers in the
        ' SELECT list in that order, and idOkno fills the WHERE marker last.
        parNaziv = command.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 50)
        parNaziv.Value = novNaziv
        paridMesto = command.Parameters.Add("idCona", OleDb.OleDbType.Integer, 4)
        paridMesto.Value = izbranaCona.Id
        paridProjekt = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer, 4)
        paridProjekt.Value = izbraniProjekt.Id
        paridOkno = command.Parameters.Add("idOkno", OleDb.OleDbType.Integer, 4)
        paridOkno.Value = idOkno
        Try
            ' If idOkno matches no row, the SELECT yields nothing and no row is inserted, without
            ' an error, and KopijaOkna still goes on to PridobiIdent.
            command.ExecuteNonQuery()
        Catch exp As Exception
            Throw New Exception("<Kopiraj okno>" & vbLf & exp.Message)
        End Try
    End Sub

End Class
