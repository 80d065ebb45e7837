''' <summary>
''' Holds the materials that belong to one material group as a DataTable keyed by idMaterial. The
''' constructor builds the columns and stores the group id. Pridobi and PridobiIme2 then clear and
''' refill the rows from a join of MaterialVSkupini and Materiali, filtered by that id, copying each
''' reader field into the column at the same position. PridobiPoLastnostih and
''' NewPridobiPoLastnostih leave the rows untouched; they look up an existing material id in
''' Materiali, by property values or by unid, and return 0 when nothing matches. All queries run on
''' the connection con.
''' </summary>
Public Class Materiali
    Inherits DataTable

    ''' <summary>
    ''' Group id fixed at construction; it is the only parameter value used by both fill methods.
    ''' </summary>
    Private pIdSkupinaMat As Integer

    Sub New(ByVal idSkupinaMat As Integer)
        Dim dcs(0) As DataColumn
        Dim dc As DataColumn


        ' idMaterial is the sole primary key column and rejects nulls, so adding a row with a
        ' duplicate id throws a ConstraintException.
        dc = Me.Columns.Add("idMaterial", Type.GetType("System.Int32"))
        dc.AllowDBNull = False
        dcs(0) = dc

        ' Column order must match the SELECT lists, because rows are filled by position: for
        ' example, field mvl lands in Xosn and mmvl lands in Xdov.
        dc = Me.Columns.Add("Naziv", Type.GetType("System.String"))
        dc = Me.Columns.Add("lamb", Type.GetType("System.Double"))
        dc = Me.Columns.Add("mi", Type.GetType("System.Double"))
        dc = Me.Columns.Add("ro", Type.GetType("System.Double"))
        dc = Me.Columns.Add("cp", Type.GetType("System.Double"))
        dc = Me.Columns.Add("Debelina", Type.GetType("System.Double"))
        dc = Me.Columns.Add("DebelinaLock", Type.GetType("System.Boolean"))
        dc = Me.Columns.Add("Xosn", Type.GetType("System.Double"))
        dc = Me.Columns.Add("Xdov", Type.GetType("System.Double"))
        dc = Me.Columns.Add("dopkon", Type.GetType("System.Boolean"))
        dc = Me.Columns.Add("kontrolavl", Type.GetType("System.Boolean"))
        dc = Me.Columns.Add("dr", Type.GetType("System.Double"))

        Me.PrimaryKey = dcs

        pIdSkupinaMat = idSkupinaMat

    End Sub

    ''' <summary>
    ''' Refills the table with the group's materials, sorted by name, optionally preceded by a
    ''' placeholder row.
    ''' </summary>
    Sub Pridobi(Optional ByVal praznaVrstica As Boolean = False)
        Dim sql As String = "SELECT b.IDmaterial, b.ime, b.lamb, b.mi, b.ro, b.cp, a.Debelina, a.DebelinaLock, b.mvl, b.mmvl, b.dopkon, b.kontrolavl, b.dr FROM (MaterialVSkupini a INNER JOIN Materiali b ON a.idMaterial = b.IDmaterial) WHERE (a.idSkupinaMat = ?) ORDER BY b.ime"
        Dim rdr As OleDb.OleDbDataReader = Nothing

        Dim com As New OleDb.OleDbCommand(sql, con)
        Dim p As OleDb.OleDbParameter = com.Parameters.Add("idSkupinaMat", OleDb.OleDbType.Integer)
        p.Value = pIdSkupinaMat

        ' Old rows are dropped before the query runs, so they are lost even if the query then
        ' fails.
        Rows.Clear()

        If praznaVrstica Then
            Dim nVrstica As DataRow = NewRow()
            ' The placeholder gets id 0 and a label, and every other column stays DBNull. If the
            ' group contains a material whose id is 0, that row collides with the placeholder key
            ' and the add fails.
            nVrstica(0) = 0
            nVrstica(1) = "<Dodaj material>"
            Rows.Add(nVrstica)
        End If

        Try
            rdr = com.ExecuteReader()

            If (rdr.HasRows = True) Then
                While rdr.Read()
                    Dim nVrstica As DataRow = NewRow()
                    ' Copies the first Columns.Count fields (13) by index; DBNull values are
                    ' stored unchanged.
                    For i As Short = 0 To Columns.Count - 1
                        nVrstica(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(nVrstica)
                End While
            End If
        Catch ex As Exception
            ' The original exception type and stack trace are not kept; only its message survives,
            ' behind a tag.
            Throw New Exception("<Pridobi materiale>" & vbLf & ex.Message)
        Finally
            ' Closing the reader in Finally releases the connection for the next command even when
            ' reading throws.
            If rdr IsNot Nothing Then rdr.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same as Pridobi, but the name comes from ime2 (aliased to ime) and rows are ordered by id.
    ''' Errors carry the same tag as Pridobi.
    ''' </summary>
    Sub PridobiIme2(Optional ByVal praznaVrstica As Boolean = False)
        Dim sql As String = "SELECT b.IDmaterial, b.ime2 as ime, b.lamb, b.mi, b.ro, b.cp, a.Debelina, a.DebelinaLock, b.mvl, b.mmvl, b.dopkon, b.kontrolavl, b.dr FROM (MaterialVSkupini a INNER JOIN Materiali b ON a.idMaterial = b.IDmaterial) WHERE (a.idSkupinaMat = ?) ORDER BY b.IDMaterial"
        Dim rdr As OleDb.OleDbDataReader = Nothing

        Dim com As New OleDb.OleDbCommand(sql, con)
        Dim p As OleDb.OleDbParameter = com.Parameters.Add("idSkupinaMat", OleDb.OleDbType.Integer)
        p.Value = pIdSkupinaMat

        Rows.Clear()

        If praznaVrstica Then
            Dim nVrstica As DataRow = NewRow()
            nVrstica(0) = 0
            nVrstica(1) = "<Dodaj material>"
            Rows.Add(nVrstica)
        End If

        Try
            rdr = com.ExecuteReader()

            If (rdr.HasRows = True) Then
                While rdr.Read()
                    Dim nVrstica As DataRow = NewRow()
                    For i As Short = 0 To Columns.Count - 1
                        nVrstica(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(nVrstica)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi materiale>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try

    End Sub
    ''' <summary>Poišče eksistenco določenega materiala glede na lastnosti. Vrne vrednost idMaterial (0 = ne obstaja), če najde.</summary>
    Function PridobiPoLastnostih(ByVal mat As Material) As Integer
        ' Requires an exact match on all ten values. Doubles are compared for strict equality, and
        ' a null value in mat matches nothing because "= NULL" is never true in SQL.
        Dim sql As String = "SELECT a.idMaterial FROM Materiali a WHERE (a.ime = ?) AND (a.ro = ?) AND (a.cp = ?) AND (a.lamb = ?) AND (a.mi = ?) AND (a.mvl = ?) AND (a.mmvl = ?) AND (a.dr = ?) AND (a.dopkon = ?) AND (a.kontrolavl = ?)"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim com As New OleDb.OleDbCommand(sql, con)

        ' OleDb binds ? placeholders by position, not by name, so these Adds must stay in the same
        ' order as the WHERE clause.
        Dim p_ime As OleDb.OleDbParameter = com.Parameters.Add("ime", OleDb.OleDbType.VarChar)
        p_ime.Value = mat("ime")
        Dim p_ro As OleDb.OleDbParameter = com.Parameters.Add("ro", OleDb.OleDbType.Double)
        p_ro.Value = mat("ro")
        Dim p_cp As OleDb.OleDbParameter = com.Parameters.Add("cp", OleDb.OleDbType.Double)
        p_cp.Value = mat("cp")
        Dim p_lamb As OleDb.OleDbParameter = com.Parameters.Add("lamb", OleDb.OleDbType.Double)
        p_lamb.Value = mat("lamb")
        Dim p_mi As OleDb.OleDbParameter = com.Parameters.Add("mi", OleDb.OleDbType.Double)
        p_mi.Value = mat("mi")
        Dim p_mvlev As OleDb.OleDbParameter = com.Parameters.Add("mvl", OleDb.OleDbType.Double)
        p_mvlev.Value = mat("mvl")
        Dim p_mmvlev As OleDb.OleDbParameter = com.Parameters.Add("mmvl", OleDb.OleDbType.Double)
        p_mmvlev.Value = mat("mmvl")
        Dim p_dr As OleDb.OleDbParameter = com.Parameters.Add("dr", OleDb.OleDbType.Double)
        p_dr.Value = mat("dr")
        Dim p_dopkon As OleDb.OleDbParameter = com.Parameters.Add("dopkon", OleDb.OleDbType.Boolean)
        p_dopkon.Value = mat("dopkon")
        Dim p_kontrolavl As OleDb.OleDbParameter = com.Parameters.Add("kontrolavl", OleDb.OleDbType.Boolean)
        p_kontrolavl.Value = mat("kontrolavl")

        Try
            rdr = com.ExecuteReader()

            ' If several rows match, only the first one read is returned; without ORDER BY, the
            ' database decides which row that is.
            If rdr.HasRows Then
                rdr.Read()
                PridobiPoLastnostih = rdr.GetValue(0)
            Else
                PridobiPoLastnostih = 0
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi materiale po lastnostih>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Looks up the material by its unid Guid alone, ignoring all other properties.
    ''' </summary>
    Public Function NewPridobiPoLastnostih(ByVal mat As Material) As Integer
        Dim sql As String = "SELECT a.idMaterial FROM Materiali a WHERE (a.unid = ?) "
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim com As New OleDb.OleDbCommand(sql, con)

        Dim unid As OleDb.OleDbParameter = com.Parameters.Add("unid", OleDb.OleDbType.Guid)
        unid.Value = mat("unid")

        Try
            rdr = com.ExecuteReader()

            If rdr.HasRows Then
                rdr.Read()
                NewPridobiPoLastnostih = rdr.GetValue(0)
            Else
                ' 0 signals "not found", the same convention PridobiPoLastnostih uses.
                NewPridobiPoLastnostih = 0
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi materiale po lastnostih>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Function
End Class
