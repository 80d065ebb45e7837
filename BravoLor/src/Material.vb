' Represents one building material as a Hashtable of field values keyed by column name. The
' material is loaded from and saved to the Materiali table and linked to a material group through
' MaterialVSkupini. The constructor chosen decides the path: a new material starts from defaults,
' while an existing id is read by Pridobi, or by PridobiVse when the group's thickness fields are
' also needed. Shrani inserts the material and its group link when the object was created as new,
' and otherwise updates it. NewExport and NewImport move a material through a DataSet table named
' Materiali, and import reuses a stored material with the same properties before creating one.
Imports System
Imports System.Data
Imports System.Math
Imports System.Collections
Imports System.Data.OleDb

Public Class Material
    ''' <summary>
    ''' Stays -1 until a material is loaded or inserted; Pridobi, PridobiVse and JeRocni return
    ''' early on -1 without querying.
    ''' </summary>
    Private pId As Int32 = -1
    ''' <summary>
    ''' Keys are the column names reported by the reader or those set by Initvalues and Item; a key
    ''' that was never set reads as Nothing.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Becomes True only after a row is found or an insert succeeds.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Chooses between insert and update in Shrani, and is cleared after the first insert.
    ''' </summary>
    Private pNov As Boolean = False
    Private pIdSkupinaMat As Int32



    Public Property Id() As Int32
        Get
            Return pId
        End Get
        Set(ByVal Value As Int32)
            pId = Value
        End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    'id-1 je nov material
    Public Sub New(ByVal nov As Boolean, ByVal idSkupinaMat As Int32)
        ' Only defaults are set here; nothing is read, so Valid stays False until Shrani inserts.
        pNov = nov
        pIdSkupinaMat = idSkupinaMat
        Initvalues()

    End Sub

    'pridobi material pod id s katerim je povezan idSkupinaMat
    Public Sub New(ByVal id As Int32, ByVal idSkupinaMat As Int32)
        pId = id
        pIdSkupinaMat = idSkupinaMat
        Pridobi()
    End Sub

    ''' <summary>
    ''' The debelina argument only selects this overload; its value is not read.
    ''' </summary>
    Public Sub New(ByVal id As Int32, ByVal idSkupinaMat As Int32, ByVal debelina As Boolean)
        pId = id
        pIdSkupinaMat = idSkupinaMat
        PridobiVse()
    End Sub

    ''' <summary>
    ''' Without a group id, pIdSkupinaMat stays 0; Pridobi does not use it, but VstaviPovezavo would
    ''' link to group 0.
    ''' </summary>
    Public Sub New(ByVal id As Int32)
        pId = id
        Pridobi()
    End Sub

    ' privzete vrednosti
    Private Sub Initvalues()
        ' These keys cover the columns VstaviMaterial writes, so a new material can be saved
        ' without setting every field; the unid default is not used, because the insert binds a
        ' fresh Guid.
        pPodatki("ime") = ""
        pPodatki("ro") = 0
        pPodatki("cp") = 0
        pPodatki("lamb") = 0
        pPodatki("mi") = 0
        pPodatki("mvl") = 0
        pPodatki("mmvl") = 0
        pPodatki("dr") = 0
        pPodatki("dopkon") = -1
        pPodatki("kontrolavl") = -1
        pPodatki("def") = 0
        pPodatki("unid") = Guid.Empty
    End Sub

    Public Sub Pridobi()
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim i As Int16
        ' This local parameter shadows the field, which is therefore reached as Me.pId throughout
        ' the method.
        Dim pId As OleDbParameter


        sql = "SELECT ime, ro, cp, lamb, mi, mvl, mmvl, dr, kontrolavl, dopkon FROM Materiali " & _
                "WHERE (idMaterial = ?)"

        dr = Nothing
        ' Valid and the field table are reset before the early exit, so an id of -1 or an id with
        ' no row leaves an empty table and Valid False.
        pValid = False
        pPodatki.Clear()
        If (Me.pId = -1) Then Exit Sub

        cmd = New OleDbCommand(sql, con)

        pId = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pId.Value = Me.pId

        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                ' Only the first returned row is read into the table.
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
                pValid = True
            End If
        Catch e As Exception
            Throw New Exception("<Pridobi material>" & vbLf & e.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Like Pridobi, but the inner join adds Debelina and DebelinaLock from the link for group
    ''' pIdSkupinaMat. A material not linked to that group yields no row, and Valid stays False.
    ''' </summary>
    Public Sub PridobiVse()
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim i As Int16
        Dim pId As OleDbParameter
        Dim pIdSkupinaMat As OleDbParameter


        sql = "SELECT a.ime, a.ro, a.cp, a.lamb, a.mi, a.mvl, a.mmvl, a.dr, a.kontrolavl, a.dopkon, b.Debelina," & _
            "  b.DebelinaLock " & _
            "FROM (Materiali a INNER JOIN MaterialVSkupini b ON a.idMaterial = b.idmaterial)" & _
            "WHERE(a.idMaterial = ? And b.idSkupinaMat = ?)"

        dr = Nothing
        pValid = False
        pPodatki.Clear()
        If (Me.pId = -1) Then Exit Sub

        cmd = New OleDbCommand(sql, con)

        pId = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pId.Value = Me.pId

        pIdSkupinaMat = cmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        pIdSkupinaMat.Value = Me.pIdSkupinaMat

        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
                pValid = True
            End If
        Catch e As Exception
            Throw New Exception("<Pridobi material>" & vbLf & e.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A write adds or overwrites the key, which is how NewImport fills a material column by
    ''' column.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property

    'ce ni valid => shrani kot novega
    Public Function Shrani() As Int32
        ' A new material runs VstaviMaterial first because it sets pId, which VstaviPovezavo then
        ' links to the group; clearing pNov makes the next Shrani update the same row. The update
        ' branch reaches no Return, so it returns 0 instead of the id.
        If (pNov) Then
            Try
                Me.VstaviMaterial()
                Me.VstaviPovezavo()
                'ce prej ni bil valid..sedaj pa je :-)
                If Not pValid Then pValid = True
                pNov = False
                Return (pId)
            Catch e As Exception
                Throw New Exception("Shrani material" & vbLf & e.Message)
            End Try
        Else
            Try
                Me.Azuriraj()
            Catch e As Exception
                Throw New Exception("Shrani material" & vbLf & e.Message)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Reads the whole row for pId into a table named Materiali, the name NewExport and NewImport
    ''' look up. The primary key on idMaterial lets Merge match rows by id instead of appending
    ''' duplicates, and lets Rows.Find in NewImport locate a row. An unknown id gives a table with
    ''' columns but no rows.
    ''' </summary>
    Private Function PridobiMaterialZaExport() As DataTable
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim idMaterial As OleDbParameter

        Dim DataTable1 As DataTable

        sql = "SELECT * from Materiali where idMaterial = ?"

        dr = Nothing

        cmd = New OleDbCommand(sql, con)

        idMaterial = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        idMaterial.Value = pId

        DataTable1 = New DataTable("Materiali")

        Try
            dr = cmd.ExecuteReader()
            DataTable1.Load(dr, LoadOption.OverwriteChanges)
            'nastavi primary key
            DataTable1.PrimaryKey = New DataColumn() {DataTable1.Columns("idMaterial")}

            Return DataTable1
        Catch e As Exception
            Throw New Exception("<Pridobi Material za export>" & vbLf & e.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function

    ' pridobi materiale, ki jih uporabi. Materiali se dodajo na obstojece
    Public Sub NewExport(ByVal eds As DataSet)
        Dim tabelaMateriali As DataTable

        tabelaMateriali = PridobiMaterialZaExport()
        If Not (tabelaMateriali Is Nothing) Then
            If eds.Tables.Contains("Materiali") Then
                eds.Tables("Materiali").Merge(tabelaMateriali)
            Else
                eds.Tables.Add(tabelaMateriali)
            End If
        End If

    End Sub


    'vrne id za vstavljen material, ce ga ni v tabeli pridobi naslednji id 
    Public Function NewImport(ByVal eds As DataSet, ByVal idMaterial As Int16, ByVal idSkupina As Int32) As Int32
        Dim idSkupinaMat As Int32
        Dim newMaterial As Material
        Dim rr As DataRow
        Dim col As DataColumn
        Dim Mats As Materiali


        idSkupinaMat = skupni.idVrstaMatMoji
        newMaterial = New Material(True, idSkupinaMat)
        Mats = New Materiali(idSkupinaMat)

        If eds.Tables.Contains("Materiali") Then
            rr = eds.Tables("Materiali").Rows.Find(idMaterial)

            If Not (rr Is Nothing) Then
                ' Every column is copied, including idMaterial and unid, but the insert still
                ' takes a fresh id from PridobiNextId and a new Guid. An exported id of 42 is
                ' therefore not reused.
                For Each col In eds.Tables("Materiali").Columns
                    newMaterial.Item(col.Caption) = rr(col.Caption)
                Next

                pId = Mats.NewPridobiPoLastnostih(newMaterial)
                If pId = 0 Then
                    ' Set directly so that VstaviPovezavo links the copy to idSkupina instead of
                    ' to the group used for the property search.
                    newMaterial.pIdSkupinaMat = idSkupina
                    pId = newMaterial.Shrani()
                End If
            End If
        End If

        Return (pId)

    End Function

    ' vrne ali je material  Rocni - Nerocni
    Public Function JeRocni() As Boolean
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim idMaterial As OleDbParameter
        Dim idVrsta As OleDbParameter

        sql = "SELECT b.idVrstaMat FROM MaterialVSkupini AS a INNER JOIN SkupinaMaterialov AS b ON a.idSkupinaMat = b.idSkupinaMat" & _
                " WHERE(a.idMaterial = ? And b.idVrstaMat = ?)"

        dr = Nothing

        If (Me.pId = -1) Then Exit Function

        cmd = New OleDbCommand(sql, con)

        idMaterial = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        idMaterial.Value = pId

        ' Both parameters are named idMaterial, but OleDb binds by position, so this second one
        ' fills the idVrstaMat condition.
        idVrsta = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        idVrsta.Value = skupni.idVrstaMatMoji


        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                'material je rocni
                Return True
            End If
            Return False

        Catch e As Exception
            Throw New Exception("<Je Rocni>" & vbLf & e.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function


    ''' <summary>
    ''' The id is chosen here, not by the database; VstaviMaterial calls this just before its
    ''' insert.
    ''' </summary>
    Private Function PridobiNextId() As Int32
        Dim cmd As OleDbCommand
        Dim sql As String
        Dim newId As Int32

        sql = "SELECT max(idMaterial) from Materiali"
        cmd = New OleDbCommand(sql, con)

        Try
            Dim maxId As Object = cmd.ExecuteScalar
            If Not Convert.IsDBNull(maxId) Then newId = CType(maxId, Int32)
            ' Ids never go below 10000: a maximum of 42 gives 10000, and 10005 gives 10006. On an
            ' empty table MAX returns DBNull, newId stays 0 and the first id is 10000.
            newId = Math.Max(10000, newId + 1)
        Catch e As Exception
            Throw New Exception("<Pridobi naslednji id za material>" & vbLf & e.Message)
        End Try

        Return (newId)
    End Function

    ''' <summary>
    ''' Binds the twelve values in the order of the column list, taking idMaterial from
    ''' PridobiNextId and always a new Guid for unid. pId is taken from the bound parameter only
    ''' after the insert succeeds, so a failed insert leaves pId unchanged.
    ''' </summary>
    Private Function VstaviMaterial() As Boolean
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim pIdMaterial As OleDbParameter
        Dim pIme As OleDbParameter
        Dim pRo As OleDbParameter
        Dim pCp As OleDbParameter
        Dim pLamb As OleDbParameter
        Dim pMi As OleDbParameter
        Dim pMvl As OleDbParameter
        Dim pMmvl As OleDbParameter
        Dim pDr As OleDbParameter
        Dim pKontrolaVlage As OleDbParameter
        Dim pDopKon As OleDbParameter
        Dim pGuid As OleDbParameter

        sql = "INSERT INTO Materiali (idMaterial, ime, ro, cp, lamb, mi, mvl, mmvl, dr, kontrolavl, dopkon, unid) " & _
            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        cmd = New OleDbCommand(sql, con)

        pIdMaterial = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pIdMaterial.Value = PridobiNextId()

        pIme = cmd.Parameters.Add("ime", OleDbType.VarChar, 50)
        pIme.Value = pPodatki("ime")

        pRo = cmd.Parameters.Add("ro", OleDbType.Double)
        pRo.Value = pPodatki("ro")

        pCp = cmd.Parameters.Add("cp", OleDbType.Double)
        pCp.Value = pPodatki("cp")

        pLamb = cmd.Parameters.Add("lamb", OleDbType.Double)
        pLamb.Value = pPodatki("lamb")

        pMi = cmd.Parameters.Add("mi", OleDbType.Double)
        pMi.Value = pPodatki("mi")

        pMvl = cmd.Parameters.Add("mvl", OleDbType.Double)
        pMvl.Value = pPodatki("mvl")

        pMmvl = cmd.Parameters.Add("mmvl", OleDbType.Double)
        ' mmvl is inserted with the held value.
        pMmvl.Value = pPodatki("mmvl")

        pDr = cmd.Parameters.Add("dr", OleDbType.Double)
        pDr.Value = pPodatki("dr")

        pKontrolaVlage = cmd.Parameters.Add("kontrolavl", OleDbType.Boolean)
        ' kontrolavl and dopkon go to Boolean parameters; a new material holds the -1 set by
        ' Initvalues in both.
        pKontrolaVlage.Value = pPodatki("kontrolavl")

        pDopKon = cmd.Parameters.Add("dopkon", OleDbType.Boolean)
        pDopKon.Value = pPodatki("dopkon")

        pGuid = cmd.Parameters.Add("unid", OleDbType.Guid)
        pGuid.Value = Guid.NewGuid()

        Try
            cmd.ExecuteNonQuery()
            pId = CInt(pIdMaterial.Value)
        Catch e As Exception
            Throw New Exception("<Vstavi material>" & vbLf & e.Message)
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Links Me.pId to Me.pIdSkupinaMat, so it must run after pId is set, as Shrani does.
    ''' </summary>
    Public Function VstaviPovezavo() As Boolean
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim pIdMaterial As OleDbParameter
        Dim pIdSkupinaMat As OleDbParameter

        sql = "INSERT INTO MaterialVSkupini (idSkupinaMat, idMaterial) " & _
                "VALUES (?, ?)"

        cmd = New OleDbCommand(sql, con)

        pIdSkupinaMat = cmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        pIdSkupinaMat.Value = Me.pIdSkupinaMat

        pIdMaterial = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pIdMaterial.Value = Me.pId

        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Vstavi material(povezava)>" & vbLf & e.Message)
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes the ten property fields back to the row of Me.pId; neither unid nor the id changes.
    ''' The id is added last to match the WHERE ?, and an id with no row updates nothing without
    ''' raising an error.
    ''' </summary>
    Private Sub Azuriraj()
        Dim sql As String
        Dim cmd As OleDbCommand

        Dim pId As OleDbParameter
        Dim pIme As OleDbParameter
        Dim pRo As OleDbParameter
        Dim pCp As OleDbParameter
        Dim pLamb As OleDbParameter
        Dim pMi As OleDbParameter
        Dim pMvl As OleDbParameter
        Dim pMmvl As OleDbParameter
        Dim pDr As OleDbParameter
        Dim pDopKon As OleDbParameter
        Dim pKontrolaVlage As OleDbParameter

        sql = "UPDATE Materiali SET ime = ?, ro = ?, cp = ?, lamb = ?, mi = ?, mvl = ?, mmvl = ?, dr = ?, kontrolavl = ?, dopkon = ? " & _
                "WHERE (idMaterial = ?)"

        cmd = New OleDbCommand(sql, con)

        pIme = cmd.Parameters.Add("ime", OleDbType.VarChar, 50)
        pIme.Value = pPodatki("ime")

        pRo = cmd.Parameters.Add("ro", OleDbType.Double)
        pRo.Value = pPodatki("ro")

        pCp = cmd.Parameters.Add("cp", OleDbType.Double)
        pCp.Value = pPodatki("cp")

        pLamb = cmd.Parameters.Add("lamb", OleDbType.Double)
        pLamb.Value = pPodatki("lamb")

        pMi = cmd.Parameters.Add("mi", OleDbType.Double)
        pMi.Value = pPodatki("mi")

        pMvl = cmd.Parameters.Add("mvl", OleDbType.Double)
        pMvl.Value = pPodatki("mvl")

        pMmvl = cmd.Parameters.Add("mmvl", OleDbType.Double)
        pMmvl.Value = pPodatki("mmvl")

        pDr = cmd.Parameters.Add("dr", OleDbType.Double)
        pDr.Value = pPodatki("dr")

        pKontrolaVlage = cmd.Parameters.Add("kontrolavl", OleDbType.Boolean)
        pKontrolaVlage.Value = pPodatki("kontrolavl")

        pDopKon = cmd.Parameters.Add("dopkon", OleDbType.Boolean)
        pDopKon.Value = pPodatki("dopkon")

        pId = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pId.Value = Me.pId

        Try
            cmd.ExecuteNonQuery()
        Catch e As Exception
            Throw New Exception("<Azuriraj material>" & vbLf & e.Message)
        End Try
    End Sub

End Class
