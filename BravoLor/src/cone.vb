''' <summary>
''' Holds a project's zones as an in-memory table of id, name, volume and area, filled from the Cona
''' table through OleDb commands on the connection con and scoped to the project given in the
''' constructor. Each loader clears the rows and then copies reader fields into table columns by
''' position, so every SELECT list must match the column order built in the constructor. The heated,
''' unheated and unlit loaders first call PridobiVolumenInPovrsinoVseh. That call stores project
''' totals in two fields, which then replace the values of any row whose id is null or 0, and that
''' row is renamed "Vse cone". Shared helpers work without an instance: they filter comma-separated
''' id lists down to integers, and they compute a maximum height, an area-weighted mean height, or
''' id lists split at a height of 4.
''' </summary>
Public Class cone
    Inherits DataTable

    Private pProjekt As Projekt
    Public Property Projekt() As Projekt
        Get
            Projekt = pProjekt
        End Get
        Set(
            ByVal vData As Projekt)
            pProjekt = vData
        End Set
    End Property

    ''' <summary>
    ''' Sum of NetoVolumen over the project's zones whose Namembnost code is not '000'. Only
    ''' PridobiVolumenInPovrsinoVseh sets it, so it stays 0 until that method runs.
    ''' </summary>
    Private pNetoVolumenVseh As Double = 0
    Public ReadOnly Property NetoVolumenVseh() As Double
        Get
            NetoVolumenVseh = pNetoVolumenVseh
        End Get
    End Property

    ''' <summary>
    ''' Matching sum of NetoPovrsina, set in the same call as pNetoVolumenVseh.
    ''' </summary>
    Private pNetoPovrsinaVseh As Double = 0
    Public ReadOnly Property NetoPovrsinaVseh() As Double
        Get
            NetoPovrsinaVseh = pNetoPovrsinaVseh
        End Get
    End Property

    ''' <summary>
    ''' Builds the fixed four-column schema. Every loader copies reader fields into these columns by
    ''' index, so the order idCona, Naziv, Volumen, Povrsina must match each SELECT list.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt)
        Dim col As DataColumn
        Dim pk(0) As DataColumn

        col = Columns.Add("idCona", System.Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col

        col = Columns.Add("Naziv", System.Type.GetType("System.String"))

        col = Columns.Add("Volumen", System.Type.GetType("System.Double"))

        col = Columns.Add("Povrsina", System.Type.GetType("System.Double"))

        ' With idCona as the key, Rows.Add throws a ConstraintException when a query returns the
        ' same id twice, and it rejects a null id.
        PrimaryKey = pk
        pProjekt = projekt
    End Sub

    '*******************************************************************
    'seznam id-jev pretvori v seznam celih stevil, ločenih z vejico
    '*******************************************************************
    Private Shared Function PreveriSeznamId(ByVal ids As String) As String
        ' Keeps only the pieces that parse as integers and rebuilds each one from its parsed
        ' value, so only integer text reaches the SQL IN lists built from the result. For example,
        ' " 3, x,05" becomes "3,5", and a null or empty input gives "".
        If String.IsNullOrEmpty(ids) Then Return ""
        Dim veljavni As New List(Of String)
        Dim id As Integer
        For Each kos As String In ids.Split(","c)
            If Integer.TryParse(kos.Trim(), id) Then veljavni.Add(id.ToString())
        Next
        Return String.Join(",", veljavni)
    End Function

    '********************************************************************************
    'pridobi const vseh
    '********************************************************************************
    Public Sub Pridobi()
        ' Reader fields map to table columns by position, so NetoVolumen fills Volumen and
        ' NetoPovrsina fills Povrsina.
        Dim cmdstr As String = "SELECT idCona, Naziv, NetoVolumen, NetoPovrsina " & _
                                "FROM Cona WHERE idProjekt=? order by idCona asc"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter

        prm = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm.Value = pProjekt.Id

        ' Rows are cleared before the read, so a failed query leaves the table empty rather than
        ' still holding earlier rows.
        Rows.Clear()
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                Dim dr As DataRow
                Dim i As Int16
                While rdr.Read()
                    dr = NewRow()
                    For i = 0 To Columns.Count - 1
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            ' Wraps any failure in a message tagged with the operation. Only the original message
            ' is carried over, not the exception itself.
            Throw New Exception("<Pridobi cone>" & vbLf & ex.Message)
        Finally
            ' rdr is still Nothing if ExecuteReader throws, hence the check before closing.
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    Public Sub PridobiPoVecId(ByVal ids As String)
        ' When the input holds no valid integers, the table is emptied and the method returns
        ' without running a query.
        If PreveriSeznamId(ids) = "" Then
            Rows.Clear()
            Return
        End If
        ' Listed ids that belong to another project are dropped by the idProjekt condition.
        ' PreveriSeznamId runs a second time here to build the list.
        Dim cmdstr As String = "SELECT idCona, Naziv, NetoVolumen, NetoPovrsina " & _
                                "FROM Cona WHERE idProjekt=? and idCona in (" & PreveriSeznamId(ids) & ") order by idCona asc"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter

        prm = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm.Value = pProjekt.Id

        Rows.Clear()
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                Dim dr As DataRow
                Dim i As Int16
                While rdr.Read()
                    dr = NewRow()
                    For i = 0 To Columns.Count - 1
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi cone>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Joins the Naziv column of all rows with ", " in row order. For example, rows "A", "B", "C"
    ''' give "A, B, C", and an empty table gives "".
    ''' </summary>
    Public Function VrniNazive() As String
        If Rows.Count > 0 Then
            Dim nazivConcatenated As String = Rows.Item(0).Item(1)
            For i As Int16 = 1 To Rows.Count - 1
                nazivConcatenated = nazivConcatenated + (", " + Rows.Item(i).Item(1))
            Next
            Return nazivConcatenated
        Else
            Return ""
        End If
    End Function

    Public Sub PridobiSamoOgrevane()
        ' Code '000' in Namembnost marks the zones left out here. PridobiSamoNegrevane selects
        ' exactly those zones, so together the two cover every zone that has a matching Namembnost
        ' row.
        Dim cmdstr As String = "SELECT a.idCona, a.Naziv, a.NetoVolumen, a.NetoPovrsina " & _
                                "FROM Cona a INNER JOIN Namembnost b ON a.idNamembnost =" & _
                                            " b.idNamembnost WHERE idProjekt=? AND b.sifra <> '000' " & _
                                            "order by idCona asc"

        Dim rdr As OleDb.OleDbDataReader = Nothing

        ' Must run before the reader loop, because it resets and refills the totals used for the
        ' "Vse cone" row. It also clears Rows.
        PridobiVolumenInPovrsinoVseh()

        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter


        prm = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm.Value = pProjekt.Id

        Rows.Clear()
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                Dim dr As DataRow
                Dim i As Int16
                While rdr.Read()
                    dr = NewRow()
                    For i = 0 To Columns.Count - 1
                        dr.Item(i) = rdr.GetValue(i)

                        ' The test runs only after the last column is copied, so dr.Item(0)
                        ' already holds the id. OrElse checks for DBNull before the numeric
                        ' comparison with 0.
                        If i = Columns.Count - 1 Then
                            If dr.Item(0) Is Nothing OrElse dr.Item(0) Is DBNull.Value OrElse dr.Item(0) = 0 Then
                                ' A row with id 0 or no id stands for the whole project, so its
                                ' name and values are replaced. For example, totals of 1200 and
                                ' 400 make that row read "Vse cone", 1200, 400.
                                dr.Item(1) = "Vse cone"
                                dr.Item(2) = pNetoVolumenVseh
                                dr.Item(3) = pNetoPovrsinaVseh
                            End If
                        End If

                    Next
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi cone>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    '*****************************************************************************
    'pridobi samo negrevane
    '*****************************************************************************
    Public Sub PridobiSamoNegrevane()
        Dim cmdstr As String = "SELECT a.idCona, a.Naziv, a.NetoVolumen, a.NetoPovrsina " & _
                                "FROM Cona a INNER JOIN Namembnost b ON a.idNamembnost =" & _
                                            " b.idNamembnost WHERE idProjekt=? AND b.sifra = '000' " & _
                                            "order by idCona asc"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        ' The totals still come from zones whose code is not '000', so the "Vse cone" row here
        ' carries those totals, not a sum over the '000' zones.
        PridobiVolumenInPovrsinoVseh()

        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter

        prm = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm.Value = pProjekt.Id

        Rows.Clear()
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                Dim dr As DataRow
                Dim i As Int16
                While rdr.Read()
                    dr = NewRow()
                    For i = 0 To Columns.Count - 1
                        dr.Item(i) = rdr.GetValue(i)

                        If i = Columns.Count - 1 Then
                            If dr.Item(0) Is Nothing OrElse dr.Item(0) Is DBNull.Value OrElse dr.Item(0) = 0 Then
                                dr.Item(1) = "Vse cone"
                                dr.Item(2) = pNetoVolumenVseh
                                dr.Item(3) = pNetoPovrsinaVseh
                            End If
                        End If
                    Next
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi neogrevane cone>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub
    '****************************************************************************
    'pridobi nerazsvetljene cone,ki niso opredeljene v Namembnosti = 000 
    'ali pa preko parametra tudi tisto dolocene cono
    '***************************************************************************
    Public Sub PridobiSamoNerazsvetljene(Optional ByVal idCona As Integer = -1)
        ' AND binds tighter than OR, so the condition reads (code not '000' AND project AND no
        ' lighting system) OR idCona equals the parameter. The zone passed in is returned whatever
        ' its project, code or lighting. With the default -1, the second branch adds rows only if
        ' an id of -1 exists. The loop copies only the first four reader fields, so
        ' DovoljenoZaRazsvetljavo lands in Povrsina and NazivCona is not stored.
        Dim cmdstr As String = "SELECT c.idCona, c.Naziv, c.NetoVolumen, " & _
                                        "b.DovoljenoZaRazsvetljavo, b.NazivCona " & _
                                "FROM (Cona c INNER JOIN Namembnost b " & _
                                            "ON c.idNamembnost = b.idNamembnost)" & _
                                            " LEFT OUTER  JOIN SistemRazsvet s" & _
                                            " ON c.idCona=s.idCona" & _
                                            " WHERE b.sifra <> '000' AND c.idProjekt = ?" & _
                                            " AND s.idSistem is Null" & _
                                            " OR c.idCona = ? "
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim i As Int16
        PridobiVolumenInPovrsinoVseh()

        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter
        Dim prm1 As OleDb.OleDbParameter

        ' OleDb binds ? placeholders by order, not by name, so idProjekt must be added before
        ' idCona.
        prm1 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm1.Value = pProjekt.Id

        prm = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        prm.Value = idCona

        Rows.Clear()
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                Dim dr As DataRow
                While rdr.Read()
                    dr = NewRow()
                    For i = 0 To Columns.Count - 1
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    ' After a For loop finishes, its counter is one past the last index, so this
                    ' test holds for every row. Only the name and volume are replaced here.
                    If i = Columns.Count Then
                        If dr.Item(0) Is Nothing OrElse dr.Item(0) Is DBNull.Value OrElse dr.Item(0) = 0 Then
                            dr.Item(1) = "Vse cone"
                            dr.Item(2) = pNetoVolumenVseh
                        End If
                    End If
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi nerazsvetljene cone>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    Public Sub PridobiVolumenInPovrsinoVseh()
        ' The totals cover the project's zones whose Namembnost code is not '000'. Zones without a
        ' matching Namembnost row are left out by the inner join.
        Dim cmdstr As String = "SELECT SUM(c.NetoVolumen), SUM(c.NetoPovrsina) FROM " & _
                                " (Cona c INNER JOIN Namembnost b" & _
                                " ON c.idNamembnost = b.idNamembnost) " & _
                                " WHERE b.sifra <> '000' AND c.idProjekt = ?"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter

        prm = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm.Value = pProjekt.Id

        ' This also empties the table, so callers must load their rows after this call, as the
        ' loaders do.
        Rows.Clear()
        pNetoVolumenVseh = 0
        pNetoPovrsinaVseh = 0
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                rdr.Read()
                ' SUM gives null when the project has no heated zones. The totals then stay at
                ' 0, as they are reset above.
                If rdr.GetValue(0) IsNot Nothing AndAlso rdr.GetValue(0) IsNot DBNull.Value Then
                    ' Only the volume sum is tested for null; the area sum is assigned directly
                    ' through late-bound conversion.
                    pNetoVolumenVseh = rdr.GetValue(0)
                    pNetoPovrsinaVseh = rdr.GetValue(1)
                End If
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi volumen in površino vseh con>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    Public Shared Function PridobiMaxVisino(ByVal seznamCon As String) As Double
        ' The ids are not limited to one project. MAX gives null when no listed id matches, and
        ' the method returns 0 in that case.
        Dim cmdstr As String = "SELECT max (Visina) as VisinaCone From cona where idCona in  (" & PreveriSeznamId(seznamCon) & ")"
        Dim rdr As OleDb.OleDbDataReader = Nothing

        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        ' The reader opens before the Try, so an ExecuteReader failure skips the Finally block and
        ' reaches the caller unwrapped.
        rdr = cmd.ExecuteReader()
        Try
            If rdr.HasRows Then
                rdr.Read()
                If rdr.IsDBNull(0) Then Return 0
                Return rdr.GetDouble(0)
            Else
                Return 0
            End If
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function PridobiIdConaPoVisinah(ByVal projektId As Integer) As Hashtable
        ' Both keys are present even when the project has no zones; each then holds "".
        Dim list As New Hashtable
        list("0") = ""
        list("4") = ""

        Dim cmdstr As String = "Select idCona, Visina FROM Cona Where idProjekt = ? ORDER BY Visina Asc"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
        Dim prm As OleDb.OleDbParameter

        prm = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prm.Value = projektId

        rdr = cmd.ExecuteReader()
        If rdr.HasRows Then
            Dim visina As Double
            While rdr.Read()
                visina = rdr.GetDouble(1)
                ' Heights under 4 go under key "0", and heights of 4 or more go under key "4".
                ' Each id is appended after a comma, and the leading comma is stripped after the
                ' loop. For example, ids 7 (2.5), 9 (3.0) and 12 (5.0) give "0" = "7,9" and "4" =
                ' "12".
                If visina < 4 Then
                    list("0") &= "," + rdr.GetInt32(0).ToString
                Else
                    list("4") &= "," + rdr.GetInt32(0).ToString
                End If


            End While
        End If
        rdr.Close()


        ' A length above 0 means at least one id was appended, so the first character is always
        ' the leading comma.
        If list("0").ToString.Length > 0 Then list("0") = list("0").ToString.Substring(1)
        If list("4").ToString.Length > 0 Then list("4") = list("4").ToString.Substring(1)


        Return list

    End Function

    ''' <summary>
    ''' Returns the area-weighted mean height: the sum of height times area, divided by the total
    ''' area. For example, heights 3 and 5 with areas 100 and 50 give (300+250)/150 ≈ 3.67.
    ''' </summary>
    Public Shared Function PridobiPovprecnoVisino(ByVal seznamCon As String) As Double
        Dim povprecnoVisina As Double = 0

        Dim visina As Double
        Dim povrsina As Double
        Dim sumVisina As Double = 0
        Dim sumPovrsina As Double = 0
        Dim stContZaIzpis As Integer = 0

        Dim rdr As OleDb.OleDbDataReader = Nothing
        Try
            Dim cmdstr As String = "SELECT Visina, NetoPovrsina From cona where idCona in (" & PreveriSeznamId(seznamCon) & ")"

            Dim cmd As New OleDb.OleDbCommand(cmdstr, con)
            rdr = cmd.ExecuteReader()
            ' When no zone matches, the result stays 0.
            If rdr.HasRows Then
                While rdr.Read()
                    stContZaIzpis += 1
                    visina = rdr.GetDouble(0)
                    povrsina = rdr.GetDouble(1)
                    sumVisina += visina * povrsina
                    sumPovrsina += povrsina
                End While

                ' With a single row, that row's height is returned directly, so an area of 0 does
                ' not enter a division. With several rows that all have area 0, the Double
                ' division yields NaN.
                If stContZaIzpis > 1 Then
                    povprecnoVisina = sumVisina / sumPovrsina
                Else
                    povprecnoVisina = visina
                End If
            End If
        Catch ex As Exception
            ' Any failure, including GetDouble on a null height or area, makes the result 0
            ' instead of throwing.
            povprecnoVisina = 0
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try

        Return povprecnoVisina

    End Function
End Class
