''' <summary>
''' Loads constructions from the KonstrukcijaTla table of the OleDb database into a DataTable bound
''' to one project and zone. The constructors define five columns with idKonstrukcija as the primary
''' key. Pridobi and PridobiZaCono clear these rows and refill them by position from the reader.
''' Pridobi also joins TipKonstrukcije to filter by the kind taken from cKonstrukcijaTla, while
''' PridobiZaCono returns every construction of the zone. Projekt and Cona must be set before either
''' load, because their Id values are read outside the error handling.
''' </summary>
Public Class KonstrukcijeTla
    Inherits DataTable

    ''' <summary>
    ''' Project and zone whose Id values filter both queries. Unlike Konstrukcije, only idCona is
    ''' matched; there is no linked-zone match.
    ''' </summary>
    Private pProjekt As Projekt
    Private pCona As Cona
    ''' <summary>
    ''' Kind filter for Pridobi, typed by the enum of cKonstrukcijaTla. It stays at the enum's zero
    ''' default when the two-argument constructor is used.
    ''' </summary>
    Private pVrstaKonstrukcije As cKonstrukcijaTla.eVrstaKonstrukcije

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

    Public Property VrstaKonstrukcije() As cKonstrukcijaTla.eVrstaKonstrukcije
        Get
            Return (pVrstaKonstrukcije)
        End Get
        Set(ByVal Value As cKonstrukcijaTla.eVrstaKonstrukcije)
            pVrstaKonstrukcije = Value
        End Set
    End Property

    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, _
    ByVal vrstaKonstrukcije As cKonstrukcijaTla.eVrstaKonstrukcije)
        Me.New(projekt, cona)
        pVrstaKonstrukcije = vrstaKonstrukcije
    End Sub

    ''' <summary>
    ''' The source key is idKonstrukcijaTla, yet this column is named idKonstrukcija. Values land in
    ''' it by position, not by name, so the names need not match.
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
        PrimaryKey = keys

        pProjekt = projekt
        pCona = cona
    End Sub


    Public Sub Pridobi()
        Dim cmd As OleDb.OleDbCommand
        Dim parCona, parProjekt, parVrstaKonstrukcije As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        ' Three markers, bound in the order project, zone, kind, which the Add calls below follow.
        strSelect = "SELECT a.idKonstrukcijaTla, a.Naziv, a.Ucalc, a.Povrsina, a.Status" & _
                    " FROM KonstrukcijaTla a INNER JOIN TipKonstrukcije b " & _
                    "ON a.idTipKonstrukcije = b.idTipKonstrukcije " & _
                    " WHERE a.idProjekt=? and a.idCona = ? and b.idVrstaKonstrukcije = ? order by idKonstrukcijaTla asc"
        cmd = New OleDb.OleDbCommand(strSelect, con)

        parProjekt = cmd.Parameters.Add("idProjekt", _
         OleDb.OleDbType.Integer)
        parProjekt.Value = pProjekt.Id
        parCona = cmd.Parameters.Add("idCona", _
        OleDb.OleDbType.Integer)
        parCona.Value = pCona.Id
        parVrstaKonstrukcije = cmd.Parameters.Add("idVrstaKonstrukcije", _
        OleDb.OleDbType.Integer)
        parVrstaKonstrukcije.Value = pVrstaKonstrukcije
        ' Cleared before querying, so a failure leaves an empty or partly filled table. A repeated
        ' idKonstrukcijaTla would break the primary key and surface through the wrapped exception.
        Rows.Clear()
        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                While reader.Read
                    row = NewRow
                    ' Copies ordinals 0 to 4, the five SELECT columns, into the five table
                    ' columns.
                    For i = 0 To CType(Columns.Count - 1, Int16)
                        row.Item(i) = reader.GetValue(i)
                    Next
                    Rows.Add(row)
                End While
            End If
        Catch ex
            Throw New Exception("<Pridobi konstrukcije za tla>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same load without the TipKonstrukcije join, so constructions of every kind in the zone are
    ''' returned.
    ''' </summary>
    Public Sub PridobiZaCono()
        Dim cmd As OleDb.OleDbCommand
        Dim parCona, parProjekt As OleDb.OleDbParameter
        Dim i As Short
        Dim strSelect As String
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim ex As Exception

        strSelect = "SELECT a.idKonstrukcijaTla, a.Naziv, a.Ucalc, a.Povrsina, a.Status" & _
                    " FROM KonstrukcijaTla a WHERE a.idProjekt=? and a.idCona = ? order by idKonstrukcijaTla asc"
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
            Throw New Exception("<Pridobi konstrukcije za tla>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
End Class
