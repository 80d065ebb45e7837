''' <summary>
''' Holds one lighting system of a project as a Hashtable of named values. The values are loaded
''' from SistemRazsvet, joined with its zone and its use type, saved back with INSERT or UPDATE, and
''' moved in and out through an exchange DataSet. The floor area comes from the system's zone, or
''' from all zones together when no zone applies. Reading Energija recomputes the annual energy and
''' stores it under "Energija". PrimarnaEnergija, CO2, EnergijaProjekt and Shrani all use that
''' stored figure, so Energija should be read after inputs change and before those are used.
''' </summary>
Public Class SistemRazsvet
    ''' <summary>
    ''' Stays -1 until a load or an insert supplies a real id, and Pridobi skips the query while it
    ''' is -1.
    ''' </summary>
    Private pId As Integer = -1
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Set only by Pridobi, and only when a matching row was found.
    ''' </summary>
    Private pValid As Boolean = False
    Private pNov As Boolean = False
    Private pProjekt As Projekt
    Private pCona As Cona
    ''' <summary>
    ''' Used by Energija in place of the zone area when idCona is 0, and filled only through
    ''' PovrsinaStavbe.
    ''' </summary>
    Private pPovrsinaStavba As Double = 0

    ''' <summary>
    ''' For a system not yet stored: Shrani will insert it. NetoPovrsina is the zone's, so the
    ''' figures follow the inputs before the first save.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal idCona As Integer, ByVal nov As Boolean)
        pNov = nov
        pProjekt = projekt
        pCona = New Cona(projekt, idCona)
        InitVrednosti()
        PridobiNetoPovrsino()
    End Sub

    ''' <summary>
    ''' Loads an existing system by id and then builds its zone from the loaded idCona. Pridobi runs
    ''' before pCona exists, so it first takes the all-zones area, and the second
    ''' PridobiNetoPovrsino replaces that with the zone's own area.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        pId = id
        pProjekt = projekt

        InitVrednosti()
        Pridobi()
        Dim idCona As Integer = pPodatki("idCona")
        pCona = New Cona(projekt, idCona)
        PridobiNetoPovrsino()
    End Sub

    ''' <summary>
    ''' Gives each key a default, so the arithmetic and the save parameters find a value before
    ''' anything is loaded or imported.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("Naziv") = ""
        pPodatki("NetoPovrsina") = 0
        pPodatki("idCona") = -1
        pPodatki("idNamembnost") = 0
        pPodatki("DovoljenoZaRazsvetljavo") = 0
        pPodatki("pSvetilk") = 0
        pPodatki("tDan") = 0
        pPodatki("tNoc") = 0
        pPodatki("Fd") = 0
        pPodatki("Fo") = 0
        pPodatki("Status") = 0
        pPodatki("Energija") = 0
        pPodatki("EnergijaProjekt") = 0
    End Sub

    ''' <summary>
    ''' A missing zone or a zone id below 1 (including 0) falls back to the summed net area of all
    ''' zones in the project.
    ''' </summary>
    Private Sub PridobiNetoPovrsino()
        If pCona Is Nothing OrElse pCona.Id < 1 Then
            Dim cone As New cone(pProjekt)
            cone.PridobiVolumenInPovrsinoVseh()
            pPodatki("NetoPovrsina") = cone.NetoPovrsinaVseh
        Else
            pPodatki("NetoPovrsina") = pCona("NetoPovrsina")
        End If
    End Sub

    ''' <summary>
    ''' Clears every value and refills it from the row, keyed by the query's column names and
    ''' aliases such as NazivCone and Namembnost. Keys that are not in the SELECT, such as
    ''' NetoPovrsina, must be restored separately, which is why the area is re-read here.
    ''' </summary>
    Public Sub Pridobi()
        Dim strSQL As String = "SELECT s.idCona, c.Naziv As NazivCone, s.idNamembnost, s.pSvetilk, s.tDan, s.tNoc, s.Fd, s.Fo, s.Status, s.Energija, n.NazivCona as Namembnost, n.DovoljenoZaRazsvetljavo FROM (SistemRazsvet s LEFT JOIN Cona c ON c.idCona = s.idCona) LEFT OUTER JOIN Namembnost n ON s.IdNamembnost = n.idNamembnost WHERE s.idSistem=?"
        Dim cmd As OleDb.OleDbCommand
        Dim param As OleDb.OleDbParameter
        Dim reader As OleDb.OleDbDataReader = Nothing

        pValid = False
        pPodatki.Clear()
        PridobiNetoPovrsino()

        ' A system that was never stored has nothing to read, so the cleared table keeps only the
        ' area.
        If pId = -1 Then Exit Sub

        cmd = New OleDb.OleDbCommand(strSQL, skupni.con)
        param = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param.Value = pId

        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                Dim i As Short
                For i = 0 To reader.FieldCount - 1
                    pPodatki(reader.GetName(i)) = reader.GetValue(i)
                Next
                pValid = True
            End If

            ' A stored idCona of 0 stands for the whole building and gets the label "Vse cone". A
            ' zone row missing from the LEFT JOIN gets an empty name instead of DBNull.
            If pPodatki("idCona") = 0 Then
                pPodatki("NazivCone") = "Vse cone"
            Else
                If pPodatki("idCona") Is DBNull.Value OrElse pPodatki("NazivCone") Is DBNull.Value Then
                    pPodatki("NazivCone") = ""
                End If
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi sistem razsvetljave>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The insert either returns True or throws, so pNov is cleared and the new id is taken only
    ''' after a successful insert. Later calls then UPDATE the same row.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            If VstaviSistem() Then
                pId = skupni.PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If


    End Sub
    ''' <summary>
    ''' Deletes only the stored row, and the in-memory values and pId are left unchanged.
    ''' </summary>
    Public Sub Brisi()
        Dim strSQL As String = "Delete FROM SistemRazsvet WHERE idSistem = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim param As OleDb.OleDbParameter
        cmd = New OleDb.OleDbCommand(strSQL, skupni.con)
        param = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši sistem razsvetljave>" & vbLf & ex.Message)
        End Try
    End Sub

    Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property
    ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property


    ''' <summary>
    ''' Gives open access to every stored value by key. A key that was never set reads as Nothing.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal vr As Object)
            pPodatki(ime) = vr
        End Set
    End Property

    Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputes from the current inputs and caches the result: hours = tDan·Fd·Fo + tNoc·Fo,
    ''' energy = hours·area·pSvetilk/1000. Example: tDan 2000, Fd 0.5, Fo 1, tNoc 500 gives 1500
    ''' hours, and with an area of 100 and pSvetilk 10 the result is 1500·100·10/1000 = 1500.
    ''' </summary>
    ReadOnly Property Energija() As Double
        Get
            Dim netoP As Double = pPodatki("NetoPovrsina")
            If pPodatki("idCona") = 0 Then
                netoP = pPovrsinaStavba
            End If
            Dim dnevneUre As Double = pPodatki("tDan") * pPodatki("Fd") * pPodatki("Fo") + pPodatki("tNoc") * pPodatki("Fo")
            pPodatki("Energija") = dnevneUre * netoP * pPodatki("pSvetilk") / 1000
            Return pPodatki("Energija")
        End Get
    End Property

    ''' <summary>
    ''' Reads the cached value, so it is 0 until Energija has been read at least once.
    ''' </summary>
    ReadOnly Property PrimarnaEnergija() As Double
        Get
            Return pPodatki("Energija") * 2.5
        End Get
    End Property

    WriteOnly Property PovrsinaStavbe() As Double
        Set(ByVal value As Double)
            pPovrsinaStavba = value
        End Set
    End Property

    ''' <summary>
    ''' Also reads the cached value, and the Integer return type rounds the product to a whole
    ''' number.
    ''' </summary>
    ReadOnly Property CO2() As Integer
        Get
            Return pPodatki("Energija") * 0.53
        End Get
    End Property

    ''' <summary>
    ''' Adds this system's fresh energy to the stored energy of the project's systems in other
    ''' zones. Format rounds the sum to two decimals before it is converted back to Double. Example:
    ''' 1500 here plus stored 300 and 200 elsewhere gives 2000.00.
    ''' </summary>
    ReadOnly Property EnergijaProjekt() As Double

        Get
            pPodatki("EnergijaProjekt") = 1.0# * Energija + VsotaEnergij()
            Return Format(pPodatki("EnergijaProjekt"), "#0.00")
        End Get
    End Property

    ''' <summary>
    ''' Queried on every read, so it follows the current idNamembnost even if that changed after
    ''' loading.
    ''' </summary>
    ReadOnly Property MocDovoljeno() As Double
        Get
            Dim result As Double = GetDovoljenoZaRazsvet()
            Return result
        End Get
    End Property


    Private Function GetDovoljenoZaRazsvet() As Double
        Dim strSQL As String = "SELECT DovoljenoZaRazsvetljavo FROM Namembnost WHERE idNamembnost =?"
        Dim cmd As OleDb.OleDbCommand
        Dim param As OleDb.OleDbParameter
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim dovoljeno As Double = 0
        cmd = New OleDb.OleDbCommand(strSQL, skupni.con)
        param = cmd.Parameters.Add("idNamembnost", OleDb.OleDbType.Integer)
        param.Value = pPodatki("idNamembnost")
        Try
            reader = cmd.ExecuteReader()
            ' An unknown use type leaves the allowance at 0.
            If reader.HasRows Then
                reader.Read()
                dovoljeno = reader.GetValue(0)
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi dovoljeno za razsvetljavo>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
        Return (dovoljeno)
    End Function


    ''' <summary>
    ''' OleDb binds the ? markers by position, so the parameters must be added in the same order as
    ''' the column list: project, zone, use type, power, hours, factors, status, energy.
    ''' </summary>
    Private Function VstaviSistem() As Boolean
        Dim strSQL As String = "INSERT INTO SistemRazsvet (idProjekt, idCona, idNamembnost, pSvetilk, tDan, tNoc, Fd, Fo, Status, Energija) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim cmd As New OleDb.OleDbCommand(strSQL, skupni.con)
        Dim param1 As OleDb.OleDbParameter 'energija
        Dim param2 As OleDb.OleDbParameter 'idFd
        Dim param3 As OleDb.OleDbParameter 'idFo
        Dim param4 As OleDb.OleDbParameter 'idCona
        Dim param5 As OleDb.OleDbParameter 'idNamembnost
        Dim param6 As OleDb.OleDbParameter 'idProjekt

        Dim param7 As OleDb.OleDbParameter 'pSvetilk
        Dim param8 As OleDb.OleDbParameter 'Status
        Dim param9 As OleDb.OleDbParameter 'tDan
        Dim param10 As OleDb.OleDbParameter 'tNoc

        param6 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param6.Value = pProjekt.Id
        param4 = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        param4.Value = pPodatki("idCona")
        param5 = cmd.Parameters.Add("idNamembnost", OleDb.OleDbType.Integer)
        param5.Value = pPodatki("idNamembnost")
        param7 = cmd.Parameters.Add("pSvetilk", OleDb.OleDbType.Double)
        param7.Value = pPodatki("pSvetilk")
        param9 = cmd.Parameters.Add("tDan", OleDb.OleDbType.Double)
        param9.Value = pPodatki("tDan")
        param10 = cmd.Parameters.Add("tNoc", OleDb.OleDbType.Double)
        param10.Value = pPodatki("tNoc")
        param2 = cmd.Parameters.Add("Fd", OleDb.OleDbType.Double)
        param2.Value = pPodatki("Fd")
        param3 = cmd.Parameters.Add("Fo", OleDb.OleDbType.Double)
        param3.Value = pPodatki("Fo")
        param8 = cmd.Parameters.Add("Status", OleDb.OleDbType.Double)
        param8.Value = pPodatki("Status")
        param1 = cmd.Parameters.Add("Energija", OleDb.OleDbType.Double)
        param1.Value = pPodatki("Energija")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi sistem prezracevanja>" & vbLf & ex.Message)
        End Try

        Return True


    End Function

    ''' <summary>
    ''' Same positional binding as the insert, but without idProjekt, and with idSistem added last
    ''' to match the WHERE clause. Energija is written as last cached, not recomputed.
    ''' </summary>
    Private Sub AzurirajSistem()
        Dim strSQL As String = "UPDATE SistemRazsvet SET idCona = ?, idNamembnost = ?, pSvetilk = ?, tDan =?, tNoc = ?, Fd = ?,Fo = ?, Status  = ?, Energija  = ? WHERE idSistem = ?"
        Dim cmd As New OleDb.OleDbCommand(strSQL, skupni.con)
        Dim param1 As OleDb.OleDbParameter 'energija
        Dim param2 As OleDb.OleDbParameter 'idFd
        Dim param3 As OleDb.OleDbParameter 'idFo
        Dim param4 As OleDb.OleDbParameter 'idCona
        Dim param5 As OleDb.OleDbParameter 'idNamembnost

        Dim param7 As OleDb.OleDbParameter 'pSvetilk
        Dim param8 As OleDb.OleDbParameter 'Status
        Dim param9 As OleDb.OleDbParameter 'tDan
        Dim param10 As OleDb.OleDbParameter 'tNoc


        param4 = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        param4.Value = pPodatki("idCona")
        param5 = cmd.Parameters.Add("idNamembnost", OleDb.OleDbType.Integer)
        param5.Value = pPodatki("idNamembnost")
        param7 = cmd.Parameters.Add("pSvetilk", OleDb.OleDbType.Double)
        param7.Value = pPodatki("pSvetilk")
        param9 = cmd.Parameters.Add("tDan", OleDb.OleDbType.Double)
        param9.Value = pPodatki("tDan")
        param10 = cmd.Parameters.Add("tNoc", OleDb.OleDbType.Double)
        param10.Value = pPodatki("tNoc")
        param2 = cmd.Parameters.Add("Fd", OleDb.OleDbType.Double)
        param2.Value = pPodatki("Fd")
        param3 = cmd.Parameters.Add("Fo", OleDb.OleDbType.Double)
        param3.Value = pPodatki("Fo")
        param8 = cmd.Parameters.Add("Status", OleDb.OleDbType.Double)
        param8.Value = pPodatki("Status")
        param1 = cmd.Parameters.Add("Energija", OleDb.OleDbType.Double)
        param1.Value = pPodatki("Energija")


        Dim param As OleDb.OleDbParameter
        param = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj sistem razsvetljave>" & vbLf & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Excludes every row with this system's idCona, including this system's own row, so its energy
    ''' counts only once through EnergijaProjekt. With no matching rows SUM returns NULL, and the
    ''' total stays 0.
    ''' </summary>
    Private Function VsotaEnergij() As Double
        Dim vsota As Double = 0
        Dim strSQL As String = "SELECT sum(Energija) from SistemRazsvet where idProjekt = ? and idCona <> ?"
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(strSQL, skupni.con)
        Dim param As OleDb.OleDbParameter
        Dim param2 As OleDb.OleDbParameter
        param = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param.Value = pProjekt.Id
        param2 = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        param2.Value = pPodatki("idCona")

        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                If Not reader.GetValue(0) Is DBNull.Value Then
                    vsota = reader.GetValue(0)
                End If
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi vsoto Energij>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        Return vsota
    End Function

    ''' <summary>
    ''' Returns all stored columns of this one row, keyed on idSistem.
    ''' </summary>
    Private Function PridobiSistemZaExport() As DataTable
        Dim strSQL As String = "SELECT * from SistemRazsvet where idSistem = ?"
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(strSQL, skupni.con)
        Dim param As OleDb.OleDbParameter
        param = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param.Value = pId
        Dim dt As New DataTable("SistemRazsvet")

        Try
            reader = cmd.ExecuteReader()
            dt.Load(reader, LoadOption.OverwriteChanges)

            ' The primary key lets NewExport's Merge match rows by idSistem when the table already
            ' exists in the DataSet.
            dt.PrimaryKey = New DataColumn() {dt.Columns("idSistem")}
            Return dt
        Catch ex As Exception
            Throw New Exception("<Pridobi SistemRazsvet za export>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function

    ''' <summary>
    ''' Exporting several systems into one DataSet builds up a single SistemRazsvet table, with one
    ''' row per system.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)

        Dim dt As DataTable = PridobiSistemZaExport()
        If Not dt Is Nothing Then
            If eds.Tables.Contains("SistemRazsvet") Then
                eds.Tables("SistemRazsvet").Merge(dt)
            Else
                eds.Tables.Add(dt)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Fills the values from row rowNum of the imported table and stores them as a new record,
    ''' whatever pNov is. Column 0 is skipped, and the rest are keyed by their captions.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)

        Dim dt As DataTable = eds.Tables("SistemRazsvet")
        Dim j As Short
        For j = 1 To dt.Columns.Count - 1
            pPodatki(dt.Columns(j).Caption) = dt.Rows(rowNum).Item(j)
        Next

        'popravek naslednje vrstice
        pPodatki("idCona") = skupni.PridobiImportIdCona(pPodatki("idCona"))

        ' An empty mapped zone id is stored as 0, the value that Pridobi and Energija treat as the
        ' whole building.
        If pPodatki("idCona") = "" Then pPodatki("idCona") = 0

        dt.AcceptChanges()
        dt = Nothing
        ' The id of the freshly inserted row becomes this object's id, so later Shrani calls go to
        ' that row through UPDATE only if pNov is False.
        VstaviSistem()
        pId = skupni.PridobiIdent()


    End Sub

End Class
