''' <summary>
''' Loads construction records from the OleDb database into in-memory DataTables, and copies a
''' construction together with its layers. Konstrukcije is bound to one project and zone through its
''' properties, and it refills its five columns with one of three queries. Pridobi loads
''' constructions of one kind and PridobiVseTipe loads every kind, both counting constructions
''' linked to the zone through idPovezanaCona; PridobiZaCono loads only those assigned directly to
''' the zone. KonstrukcijePick lists constructions of one kind for selection, either across all
''' projects or within the project held in sTermo. Its KopijaKonstrukcije inserts a renamed copy
''' into the selected zone and project, then copies the layers under the new id. The queries use
''' positional ? markers, so parameters must be added in the order the markers appear.
''' </summary>
Public Class Konstrukcije
    Inherits DataTable

    ''' <summary>
    ''' Project and zone whose Id values become the idProjekt and idCona filters. Both must be set
    ''' before any Pridobi call, because .Id is read outside the Try and a Nothing reference would
    ''' raise an unwrapped NullReferenceException.
    ''' </summary>
    Private pProjekt As Projekt
    Private pCona As Cona
    ''' <summary>
    ''' Kind filter used only by Pridobi. When the two-argument constructor is used, it keeps the
    ''' enum's default zero value until the property is set.
    ''' </summary>
    Private pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property

    Public Property Cona() As Cona
        Get
            Return (pCona)
        End Get
        Set(ByVal Value As Cona)
            pCona = Value
        End Set
    End Property

    Public Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Get
            Return (pVrstaKonstrukcije)
        End Get
        Set(ByVal Value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the schema through the two-argument constructor first, then stores the kind filter.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, _
    ByVal vrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije)
        Me.New(projekt, cona)
        pVrstaKonstrukcije = vrstaKonstrukcije
    End Sub

    ''' <summary>
    ''' Column order here matters. The Pridobi methods copy reader values by position, so these five
    ''' columns must match the first five columns of each SELECT.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona)
        Dim colId As DataColumn
        Dim keys(0) As DataColumn

        colId = Columns.Add("idKonstrukcija", _
        System.Type.GetType("System.Int32"))
        colId.AllowDBNull = False
        keys(0) = colId
        Columns.Add("Naziv", _
        System.Type.GetType("System.String"))
        Columns.Add("Ucalc", _
        System.Type.GetType("System.Double"))
        Columns.Add("Povrsina", _
        System.Type.GetType("System.Double"))
        Columns.Add("Status", _
        System.Type.GetType("System.String"))
        ' idKonstrukcija is the primary key, so a duplicate id in a result would make Rows.Add
        ' throw, which the Pridobi methods report through their wrapped exception.
        PrimaryKey = keys

        pProjekt = projekt
        pCona = cona
    End Sub


    ''' <summary>
    ''' Refills the table with constructions of the current kind that belong to the project and
    ''' either sit in the zone or are linked to it via idPovezanaCona, ordered by id.
    ''' </summary>
    Public Sub Pridobi()
        Dim cmd As OleDb.OleDbCommand
        Dim parCona, parPovezanaCona, parProjekt, parVrstaKonstrukcije As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        ' Temp and Vlaznost are selected as the sixth and seventh columns, but the copy loop stops
        ' at Columns.Count - 1, so only the first five values reach the table.
        strSelect = "SELECT a.idKonstrukcija, a.Naziv, a.Ucalc, a.Povrsina, a.Status, a.Temp, a.Vlaznost" & _
                    " FROM Konstrukcija a INNER JOIN TipKonstrukcije b " & _
                    "ON a.idTipKonstrukcije = b.idTipKonstrukcije " & _
                    " WHERE a.idProjekt=? and (a.idCona = ? or a.idPovezanaCona = ?) and b.idVrstaKonstrukcije = ? order by idKonstrukcija asc"
        cmd = New OleDb.OleDbCommand(strSelect, con)

        ' OleDb binds by position and ignores parameter names, so these Add calls must follow the
        ' order of the ? markers: project, zone, linked zone, kind.
        parProjekt = cmd.Parameters.Add("idProjekt", _
         OleDb.OleDbType.Integer)
        parProjekt.Value = pProjekt.Id
        parCona = cmd.Parameters.Add("idCona", _
        OleDb.OleDbType.Integer)
        parCona.Value = pCona.Id
        ' The zone id is bound a second time for the idPovezanaCona marker, so a construction
        ' matches if it lies in the zone or has the zone as its linked zone.
        parPovezanaCona = cmd.Parameters.Add("idPovezanaCona", _
        OleDb.OleDbType.Integer)
        parPovezanaCona.Value = pCona.Id
        parVrstaKonstrukcije = cmd.Parameters.Add("idVrstaKonstrukcije", _
        OleDb.OleDbType.Integer)
        parVrstaKonstrukcije.Value = pVrstaKonstrukcije
        ' Rows are cleared before the query runs, so a failed read leaves the table empty or
        ' holding only the rows added before the error.
        Rows.Clear()
        Try
            ' Requires the shared connection con to be open; otherwise ExecuteReader fails and the
            ' error is rethrown with this method's tag.
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read
                    row = NewRow
                    ' Copies values by ordinal index. With five columns the loop runs i = 0 to 4,
                    ' matching idKonstrukcija, Naziv, Ucalc, Povrsina and Status.
                    For i = 0 To CType(Columns.Count - 1, Int16)
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex
            ' Wraps any failure in a new exception whose message is a tag line followed by the
            ' original message; the original exception is not attached as InnerException.
            Throw New Exception("<Pridobi konstrukcije>" & vbLf & ex.Message)
        Finally
            ' Closes the reader after success and failure alike, freeing the connection for the
            ' next command.
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same load as Pridobi but without the kind condition, so constructions of every kind that are
    ''' in or linked to the zone are loaded.
    ''' </summary>
    Public Sub PridobiVseTipe()
        Dim cmd As OleDb.OleDbCommand
        Dim parCona, parPovezanaCona, parProjekt, parVrstaKonstrukcije As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        strSelect = "SELECT a.idKonstrukcija, a.Naziv, a.Ucalc, a.Povrsina, a.Status, a.Temp, a.Vlaznost" & _
                    " FROM Konstrukcija a INNER JOIN TipKonstrukcije b " & _
                    "ON a.idTipKonstrukcije = b.idTipKonstrukcije " & _
                    " WHERE a.idProjekt=? and (a.idCona = ? or a.idPovezanaCona = ?) order by idKonstrukcija asc"
        cmd = New OleDb.OleDbCommand(strSelect, con)

        parProjekt = cmd.Parameters.Add("idProjekt", _
         OleDb.OleDbType.Integer)
        parProjekt.Value = pProjekt.Id
        parCona = cmd.Parameters.Add("idCona", _
        OleDb.OleDbType.Integer)
        parCona.Value = pCona.Id
        parPovezanaCona = cmd.Parameters.Add("idPovezanaCona", _
        OleDb.OleDbType.Integer)
        parPovezanaCona.Value = pCona.Id
        parVrstaKonstrukcije = cmd.Parameters.Add("idVrstaKonstrukcije", _
        OleDb.OleDbType.Integer)
        parVrstaKonstrukcije.Value = pVrstaKonstrukcije
        Rows.Clear()
        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read
                    row = NewRow
                    For i = 0 To CType(Columns.Count - 1, Int16)
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex
            Throw New Exception("<Pridobi vse konstrukcije>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads only constructions whose idCona is the zone, without the linked-zone match or the
    ''' TipKonstrukcije join. No kind filter applies, and the SELECT returns exactly the five table
    ''' columns.
    ''' </summary>
    Public Sub PridobiZaCono()
        Dim cmd As OleDb.OleDbCommand
        Dim parCona, parProjekt As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        strSelect = "SELECT a.idKonstrukcija, a.Naziv, a.Ucalc, a.Povrsina, a.Status" & _
                    " FROM Konstrukcija a" & _
                    " WHERE a.idProjekt=? and a.idCona = ? order by idKonstrukcija asc"
        cmd = New OleDb.OleDbCommand(strSelect, con)

        parProjekt = cmd.Parameters.Add("idProjekt", _
         OleDb.OleDbType.Integer)
        parProjekt.Value = pProjekt.Id
        parCona = cmd.Parameters.Add("idCona", _
        OleDb.OleDbType.Integer)
        parCona.Value = pCona.Id
        Rows.Clear()
        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read
                    row = NewRow
                    For i = 0 To CType(Columns.Count - 1, Int16)
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex
            Throw New Exception("<Pridobi konstrukcije>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

End Class

''' <summary>
''' Pick list of constructions filled by Pridobi or PridobiTermo. The schema has no primary key, and
''' idKonstrukcija is the only column that rejects DBNull.
''' </summary>
Public Class KonstrukcijePick
    Inherits DataTable

    Private pVrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije

    Public Property VrstaKonstrukcije() As cKonstrukcija.eVrstaKonstrukcije
        Get
            Return (pVrstaKonstrukcije)
        End Get
        Set(ByVal Value As cKonstrukcija.eVrstaKonstrukcije)
            pVrstaKonstrukcije = Value
        End Set
    End Property

    ''' <summary>
    ''' The column order Projekt, Naziv, idKonstrukcija, Opis mirrors the SELECT column order,
    ''' because rows are filled by position.
    ''' </summary>
    Public Sub New(ByVal vrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije)
        Columns.Add("Projekt", Type.GetType("System.String"))
        Columns.Add("Naziv", Type.GetType("System.String"))
        Dim col As DataColumn = Columns.Add("idKonstrukcija", _
                        System.Type.GetType("System.Int32"))
        col.AllowDBNull = False
        col = Columns.Add("Opis", Type.GetType("System.String"))
        pVrstaKonstrukcije = vrstaKonstrukcije
    End Sub

    ''' <summary>
    ''' Lists constructions of the chosen kind from all projects, labelled with the project's Stavba
    ''' as Projekt and ordered by it.
    ''' </summary>
    Public Sub Pridobi()
        Dim cmd As OleDb.OleDbCommand
        Dim parVrstaKonstrukcije As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        strSelect = "SELECT b.Stavba as Projekt, a.Naziv, a.idKonstrukcija FROM (Konstrukcija AS a " & _
             "INNER JOIN Projekt AS b ON a.idProjekt = b.idProjekt) INNER JOIN TipKonstrukcije AS c " & _
             "ON a.idTipKonstrukcije = c.idTipKonstrukcije" & _
             " WHERE c.idVrstaKonstrukcije = ? ORDER by b.Stavba"
        cmd = New OleDb.OleDbCommand(strSelect, con)
        parVrstaKonstrukcije = cmd.Parameters.Add("idVrstaKonstrukcije", _
          OleDb.OleDbType.Integer)
        parVrstaKonstrukcije.Value = pVrstaKonstrukcije
        Rows.Clear()
        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read
                    row = NewRow
                    ' The query returns three columns, so the loop stops at Columns.Count - 2.
                    ' With four table columns it copies indices 0 to 2 and leaves Opis as DBNull.
                    For i = 0 To CType(Columns.Count - 2, Int16)  '("Projekt", "Naziv", "idKonstrukcija") za tip.
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex
            Throw New Exception("<Pridobi konstrukcije za izbiro>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Like Pridobi, but limited to the project whose id is held in sTermo; it also fills Opis and
    ''' orders by construction name.
    ''' </summary>
    Public Sub PridobiTermo()
        Dim cmd As OleDb.OleDbCommand
        Dim parVrstaKonstrukcije, parProjekt As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        strSelect = "SELECT b.Stavba as Projekt, a.Naziv, a.idKonstrukcija, a.Opis FROM (Konstrukcija AS a " & _
             "INNER JOIN Projekt AS b ON a.idProjekt = b.idProjekt) INNER JOIN TipKonstrukcije AS c " & _
             "ON a.idTipKonstrukcije = c.idTipKonstrukcije" & _
             " WHERE c.idVrstaKonstrukcije = ? and a.idProjekt = ? ORDER by a.Naziv"
        cmd = New OleDb.OleDbCommand(strSelect, con)
        ' Kind is added before project to match the order of the ? markers in the WHERE clause.
        parVrstaKonstrukcije = cmd.Parameters.Add("idVrstaKonstrukcije", OleDb.OleDbType.Integer)
        parVrstaKonstrukcije.Value = pVrstaKonstrukcije
        parProjekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        parProjekt.Value = sTermo

        Rows.Clear()
        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read
                    row = NewRow
                    ' Here the SELECT returns all four table columns, so the loop runs to
                    ' Columns.Count - 1 and copies indices 0 to 3.
                    For i = 0 To CType(Columns.Count - 1, Int16)  '("Projekt", "Naziv", "idKonstrukcija", "Opis") za tip.
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex
            Throw New Exception("<Pridobi konstrukcije za izbiro>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the renamed row, fetches its id, then copies the layers under that id; the order
    ''' matters because the layers need the new id. The steps run without a transaction, so if the
    ''' layer copy fails the new construction row remains.
    ''' </summary>
    Function KopijaKonstrukcije(ByVal idkonstrukcija As Int32, ByVal novNaziv As String) As Int32
        Dim newId As Int32

        Try
            NarediKopijoKonstrukcije(idkonstrukcija, novNaziv)
            'iskani Id, za kopije slojev
            newId = PridobiIdent()

            ' Must come after the id lookup, since the copied layer rows are inserted with newId
            ' as their idKonstrukcija.
            NarediKopijeSlojev(idkonstrukcija, newId)
            Return (newId)
        Catch ex As Exception
            ' Nested wrapping gives a failure in a step a message with both tags, for example
            ' "<Kopija konstrukcije>", then "<Kopiraj konstrukcijo>", then the database message,
            ' each on its own line.
            Throw New Exception("<Kopija konstrukcije>" & vbLf & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Inserts a copy of one Konstrukcija row with INSERT ... SELECT. Naziv, idCona and idProjekt
    ''' come from parameters, and every other listed column, including idPovezanaCona and the twelve
    ''' monthly Temp and Vlaznost values, comes from the source row. If idkonstrukcija matches no
    ''' row, nothing is inserted and no error is raised.
    ''' </summary>
    Private Sub NarediKopijoKonstrukcije(ByVal idkonstrukcija As Int32, ByVal novNaziv As String)
        Dim cmd As OleDb.OleDbCommand
        Dim parcona, paridprojekt, paridkSTA, paridNazKonstr As OleDb.OleDbParameter
        Dim strInsert As String

        strInsert = "INSERT INTO Konstrukcija ( Naziv, Prezracevana, Povrsina, Temp, Vlaznost, Smer, " & _
            "idTipKonstrukcije, Status, Ucalc, AnalizaOK, b, idNacinGradnje, Difuzija, idCona, idProjekt," & _
            "idPovezanaCona,Temp01, Temp02, Temp03, Temp04, Temp05, Temp06, Temp07, Temp08, Temp09, Temp10, Temp11, Temp12," & _
            "Vlaznost01, Vlaznost02, Vlaznost03, Vlaznost04, Vlaznost05, Vlaznost06, Vlaznost07, Vlaznost08, Vlaznost09, Vlaznost10, Vlaznost11, Vlaznost12, idTP ) " & _
            "SELECT ?, a.Prezracevana, a.Povrsina, a.Temp, a.Vlaznost, a.Smer, " & _
            "a.idTipKonstrukcije, a.Status, a.Ucalc, a.AnalizaOK, a.b, a.idNacinGradnje, a.Difuzija, ? , ?," & _
             "idPovezanaCona,Temp01, Temp02, Temp03, Temp04, Temp05, Temp06, Temp07, Temp08, Temp09, Temp10, Temp11, Temp12,Vlaznost01, Vlaznost02, Vlaznost03, Vlaznost04, Vlaznost05, Vlaznost06, Vlaznost07, Vlaznost08, Vlaznost09, Vlaznost10, Vlaznost11, Vlaznost12, idTP" & _
            " FROM Konstrukcija a" & _
            " Where idKonstrukcija  = ?"
        cmd = New OleDb.OleDbCommand(strInsert, con)
        paridNazKonstr = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 50)
        paridNazKonstr.Value = novNaziv

        ' The copy is placed in the currently selected zone and project (izbranaCona,
        ' izbraniProjekt), not in those of the source row.
        parcona = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer, 4)
        parcona.Value = izbranaCona.Id
        paridprojekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer, 4)
        paridprojekt.Value = izbraniProjekt.Id
        ' Bound last because the source id's marker sits in the WHERE clause, after the three
        ' markers in the SELECT list.
        paridkSTA = cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer, 4)
        paridkSTA.Value = idkonstrukcija

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Kopiraj konstrukcijo>" & vbLf & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Looks up a construction id by name within the selected zone and project. ExecuteScalar
    ''' returns the first column of the first row, so duplicate names yield one of the matches. With
    ''' no match it returns Nothing, and CInt turns that into 0.
    ''' </summary>
    Private Function PridobiIdNoveKonstrukcije(ByVal novNaziv As String) As Int32
        Dim cmd As OleDb.OleDbCommand
        Dim parcona, paridprojekt As OleDb.OleDbParameter
        Dim paridNazKonstr As OleDb.OleDbParameter
        Dim novIdKonstrukcije As Int32 = 0
        Dim selectId As String
        selectId = "SELECT idKonstrukcija from Konstrukcija WHERE Naziv =? AND idCona=? AND idProjekt=? "
        cmd = New OleDb.OleDbCommand(selectId, con)

        paridNazKonstr = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 50)
        paridNazKonstr.Value = novNaziv
        parcona = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        parcona.Value = izbranaCona.Id
        paridprojekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        paridprojekt.Value = izbraniProjekt.Id
        Try
            novIdKonstrukcije = CInt(cmd.ExecuteScalar)
        Catch ex As Exception
            Throw New Exception("<Pridobi ID nove konstrukcije>" & vbLf & ex.Message)
        End Try
        Return novIdKonstrukcije
    End Function

    ''' <summary>
    ''' Copies the layers of the source construction into the new one, taking only rows with idMode
    ''' = 0. Each copy keeps material, group, thickness, position and the analysis values; only
    ''' idKonstrukcija changes.
    ''' </summary>
    Private Sub NarediKopijeSlojev(ByVal oldIdKonstrukcija As Int32, ByVal novIdKonstrukcija As Int32)
        Dim cmd As OleDb.OleDbCommand
        Dim paridkSTA As OleDb.OleDbParameter
        Dim paridkSTAnew As OleDb.OleDbParameter
        Dim strInsert As String
        strInsert = "INSERT INTO Sloj ( idKonstrukcija, idMode, idMaterial, idSkupinaMat, Debelina, Pozicija, " & _
                   "AnalT, AnalP, qb ) " & _
                   "SELECT ? as NovId, a.idMode, a.idMaterial, a.idSkupinaMat, a.Debelina, a.Pozicija, " & _
                   "a.AnalT, a.AnalP, a.qb" & _
                   " FROM Sloj a" & _
                   " WHERE a.idMode=0 AND a.idKonstrukcija=?"
        cmd = New OleDb.OleDbCommand(strInsert, con)
        ' The new id is bound first because its ? appears in the SELECT list, before the WHERE
        ' marker for the source id.
        paridkSTAnew = cmd.Parameters.Add("NovId", OleDb.OleDbType.Integer, 4)
        paridkSTAnew.Value = novIdKonstrukcija
        paridkSTA = cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer, 4)
        paridkSTA.Value = oldIdKonstrukcija

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Kopiraj konstrukcijo>" & vbLf & ex.Message)

        End Try
    End Sub
End Class
