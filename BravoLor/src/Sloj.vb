' Represents one layer (Sloj) of a construction and moves it between the database, a Hashtable of
' fields and an export DataSet. PridobiSloj runs a join over Sloj, Materiali, MaterialVSkupini,
' SkupinaMaterialov and VrstaMaterialov, and stores every returned column under its name. Shrani
' inserts or updates the Sloj row from that table depending on the nov flag, and the insert
' refreshes pId. NewExport copies the raw Sloj row, and the layer's material when Material.JeRocni
' is set, into a DataSet. NewImport reverses this: it fills the fields from an exported row,
' imports the material, inserts a new Sloj and reloads it.
Imports System.Data
Imports System.Data.OleDb
Imports BravoLor.Skupni


<Serializable()> Public Class Sloj
    ''' <summary>
    ''' -1 means the layer is not stored; PridobiSloj then returns without querying and leaves the
    ''' layer invalid.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Maps field name to value. After PridobiSloj it holds exactly the columns of the join,
    ''' replacing anything set before.
    ''' </summary>
    Private pSloj As New Hashtable
    Private pValid As Boolean = False
    Private pNov As Boolean = False
    Private pKonstrukcijaId As Integer
    ''' <summary>
    ''' 0 is none of the eStatus values, so a fresh layer reports no status.
    ''' </summary>
    Private pStatus As Byte = 0
    ''' <summary>
    ''' VstaviSloj binds this field as idMode, not the idMode entry in pSloj.
    ''' </summary>
    Private pIdMode As Integer = 0

#Region "Properties"
    Public Property Id() As Integer
        Get
            Id = pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property
    Public Property Valid() As Boolean
        Get
            Valid = pValid
        End Get
        Set(ByVal Value As Boolean)
            pValid = Value
        End Set
    End Property
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Item = pSloj.Item(ime)
        End Get
        Set(ByVal Value As Object)     'vrednosc hasha nov
            pSloj.Item(ime) = Value
        End Set
    End Property
    Public Property KonstrukcijaId() As Integer
        Get
            KonstrukcijaId = pKonstrukcijaId
        End Get
        Set(ByVal Value As Integer)
            pKonstrukcijaId = Value
        End Set
    End Property
    ' The Status values KonstrukcijaTla.ShraniSloje acts on.
    Public Enum eStatus As Byte
        Shranjen = 1
        Popravljen = 2
        Izbrisan = 3
    End Enum
    Public Property Status() As Byte
        Get
            Status = pStatus
        End Get
        Set(ByVal Value As Byte)
            pStatus = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' A Boolean second argument selects this overload for a new layer, whose field table starts
    ''' from the Initvalues defaults.
    ''' </summary>
    Public Sub New(ByVal konstrukcijaId As Integer, ByVal nov As Boolean, Optional ByVal idMode As Integer = 0)
        pNov = nov
        pKonstrukcijaId = konstrukcijaId
        pIdMode = idMode
        Me.Initvalues()
    End Sub
    ''' <summary>
    ''' An Integer second argument selects this overload, which loads the layer immediately.
    ''' </summary>
    Public Sub New(ByVal konstrukcijaId As Integer, ByVal id As Integer, Optional ByVal idMode As Integer = 0)
        pId = id
        pKonstrukcijaId = konstrukcijaId
        pIdMode = idMode
        Pridobi()
    End Sub
    Public Sub Pridobi()        'Pridobi iz baze

        Try
            PridobiSloj()

        Catch ex As Exception
            ' Only the message survives; the new exception does not carry the original as
            ' InnerException.
            Throw New System.Exception(ex.Message)

        End Try
    End Sub
    Private Sub Initvalues()
        pSloj.Item("idMode") = 1            'ena predstoji actual case mode, mora bit a 1. Na novo dodan sloj je default A
        ' Numeric fields start at 0, so VstaviSloj has values for Debelina, Pozicija and qb even
        ' if the caller sets none; idMaterial and idSkupinaMat get no default.
        pSloj.Item("Debelina") = 0
        pSloj.Item("Pozicija") = 0
        pSloj.Item("AnalT") = 0
        pSloj.Item("AnalP") = 0
        pSloj.Item("qb") = 0
    End Sub
    Public Sub Shrani()
        If pNov Then
            ' VstaviSloj returns True or throws. On an exception pNov stays True, so a later
            ' Shrani tries the insert again.
            If VstaviSloj() Then
                pNov = False
            End If
        Else    'ce sloj ne obstaja se ne poskusi novo vstaviti
            ' The update writes only idMaterial, idSkupinaMat, Debelina and Pozicija; qb and
            ' idMode are written just on insert.
            AzurirajSloj()
        End If
    End Sub
    ''' <summary>
    ''' Deletes by pId alone and leaves the object's fields, pNov and pValid as they were; with pId
    ''' -1 no row matches.
    ''' </summary>
    Public Sub Brisi()
        Dim SQL As String = "DELETE FROM Sloj WHERE idSloj = ?"
        Dim cmd As OleDbCommand
        Dim par As OleDbParameter

        cmd = New OleDbCommand(SQL, con)
        par = cmd.Parameters.Add("idSloj", OleDbType.Integer)
        par.Value = pId

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<Briši sloj>" & Chr(10) & ex.Message)
        End Try


    End Sub

    Public Function Clone() As Sloj

        ' MemberwiseClone copies every field, including pId, pNov and pStatus, but the copy would
        ' share the Hashtable. Replacing it with pSloj.Clone gives the copy its own table, though
        ' the values in it are the same objects.
        Dim sloj As Sloj = DirectCast(Me.MemberwiseClone(), Sloj)
        sloj.pSloj = DirectCast(pSloj.Clone(), Hashtable)
        Return sloj

    End Function
    ''' <summary>
    ''' Pushes the listed fields from this layer into inSloj, overwriting its entries by key; a key
    ''' absent here is written as Nothing. Entries not listed, and inSloj's Status and
    ''' KonstrukcijaId, keep the values inSloj had.
    ''' </summary>
    Public Sub KopirajPodatke(ByVal inSloj As Sloj)       'Ne kopira idMode
        'treba natančno ukazati katera polja naj se prenesejo v nov sloj
        'če kopiraš s clone bi bilo treba nastavit idSloj = 0 novemu slo

        inSloj.Item("idVrstaMat") = pSloj.Item("idVrstaMat")
        inSloj.Item("VrstaMat") = pSloj.Item("VrstaMat")
        inSloj.Item("idSkupinaMat") = pSloj.Item("idSkupinaMat")
        inSloj.Item("SkupinaMat") = pSloj.Item("SkupinaMat")

        inSloj.Item("idSkupinaMat") = pSloj.Item("idSkupinaMat")
        inSloj.Item("idMaterial") = pSloj.Item("idMaterial")
        inSloj.Item("Debelina") = pSloj.Item("Debelina")

        inSloj.Item("DebelinaLock") = pSloj.Item("DebelinaLock")

        inSloj.Item("ime") = pSloj.Item("ime")
        inSloj.Item("lamb") = pSloj.Item("lamb")
        inSloj.Item("mi") = pSloj.Item("mi")
        inSloj.Item("ro") = pSloj.Item("ro")
        inSloj.Item("cp") = pSloj.Item("cp")
        inSloj.Item("Pozicija") = pSloj.Item("Pozicija")
        inSloj.Item("mvl") = pSloj.Item("mvl")
        inSloj.Item("mmvl") = pSloj.Item("mmvl")
        inSloj.Item("dopkon") = pSloj.Item("dopkon")
        inSloj.Item("kontrolavl") = pSloj.Item("kontrolavl")
        inSloj.Item("dr") = pSloj.Item("dr")
        inSloj.Item("r") = pSloj.Item("r")
        inSloj.Item("qb") = pSloj.Item("qb")


        ' inSloj takes this layer's id, so if inSloj was not created as new, its Shrani updates
        ' the same database row.
        inSloj.Id = pId

    End Sub
    ''' <summary>
    ''' Reads the stored Sloj row with all its columns, not the joined view, into a table named Sloj
    ''' keyed by idSloj.
    ''' </summary>
    Private Function PridobiSlojZaExport() As DataTable

        Dim SQL As String = "SELECT * from Sloj where idSloj = ?"
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader = Nothing
        Dim par As OleDbParameter
        Dim slojDT As DataTable

        'kreiranje ukaza
        cmd = New OleDbCommand(SQL, con)

        par = cmd.Parameters.Add("idSloj", OleDbType.Integer)
        par.Value = pId

        slojDT = New DataTable("Sloj")

        Try
            'prilagoditev DT
            reader = cmd.ExecuteReader()
            ' OverwriteChanges makes the loaded values both current and original, so the rows come
            ' out Unchanged rather than Added.
            slojDT.Load(reader, LoadOption.OverwriteChanges)
            ' The key lets a later Merge into an existing Sloj table replace a row with the same
            ' idSloj instead of adding a second one.
            slojDT.PrimaryKey = {slojDT.Columns("idSloj")}


        Catch ex As Exception
            Throw New Exception("<Pridobi Sloj za export>" & Chr(10) & ex.Message)

        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        Return slojDT

    End Function
    Public Sub NewExport(ByVal eds As DataSet)
        Dim slojDT As DataTable = PridobiSlojZaExport()

        Dim mat As Material

        If slojDT IsNot Nothing Then
            ' The first exported layer's table is added as is, and later layers are merged into
            ' it.
            If eds.Tables.Contains("Sloj") Then
                eds.Tables("Sloj").Merge(slojDT)
            Else
                eds.Tables.Add(slojDT)
            End If
        End If

        ' Loaded by idMaterial: a missing entry converts to 0, and a DBNull makes CInt throw.
        mat = New Material(CInt(Me.Item("idMaterial")))

        If eds.Tables.Contains("Materiali") Then
            ' A material already exported by another layer is skipped; Rows.Find requires the
            ' Materiali table to have a primary key.
            If eds.Tables("Materiali").Rows.Find(mat.Id) IsNot Nothing Then
                Exit Sub
            End If
        End If

        If mat.JeRocni Then
            mat.NewExport(eds)
        End If


    End Sub
    Public Sub NewImport(ByVal eds As DataSet, ByVal row As DataRow)       'NOV trenutnen - razločitev mod kot del identifikacije na je importni koda identična
        'id ključ Sloj v eds ni edini ključ identifikacije !!

        Dim i As Short

        ' Starts at index 1, so the table's first column is not copied. Each value is stored under
        ' the column's Caption, which equals its column name unless a caption was set.
        For i = 1 To eds.Tables("Sloj").Columns.Count - 1
            pSloj.Item(eds.Tables("Sloj").Columns(i).Caption) = row(i)
        Next

        Dim mat As Material = New Material(True, idVrstaMatMoji)

        ' Only a positive id returned by the material import replaces idMaterial; otherwise the
        ' exported value is kept.
        Dim idMaterial As Integer = mat.NewImport(eds, pSloj.Item("idMaterial"), pSloj.Item("idSkupinaMat"))
        If idMaterial > 0 Then
            pSloj.Item("idMaterial") = idMaterial
        End If

        ' Inserts with this object's pKonstrukcijaId and pIdMode, not values from the row, and
        ' sets pId from PridobiIdent.
        VstaviSloj()
        ' Reloading relies on the new pId and replaces the whole field table with the joined
        ' values.
        PridobiSloj()      'spremembe idMat, DebMat, idSkupinaMat...

    End Sub
    Private Sub PridobiSloj()        'Pridobi iz baze
        ' Because of the inner joins, a layer is found only when its material, a MaterialVSkupini
        ' row for it, its group and the group's type all exist; otherwise pValid stays False. The
        ' aliases give the keys SkupinaMat and VrstaMat, and if several MaterialVSkupini rows
        ' match, only the first returned is used.
        Dim SQL As String = "SELECT a.Pozicija, a.idMaterial, a.Debelina, c.DebelinaLock, b.ime, b.lamb, b.mi, b.ro, b.cp, b.mvl, b.mmvl, b.dopkon, b.kontrolavl, b.dr, a.idSkupinaMat, d.Naziv AS SkupinaMat, e.idVrstaMat,e.Naziv AS VrstaMat, a.qb " & _
                "FROM ((((Sloj a INNER JOIN Materiali b ON a.idMaterial = b.IDmaterial) INNER JOIN MaterialVSkupini c ON b.IDmaterial = c.idMaterial) INNER JOIN SkupinaMaterialov d ON a.idSkupinaMat = d.idSkupinaMat) INNER JOIN VrstaMaterialov e ON d.idVrstaMat = e.idVrstaMat) where a.idSloj = ?"
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader = Nothing
        Dim i As Short
        Dim par As OleDbParameter

        pValid = False
        ' Clearing first also drops the Initvalues defaults and any idMode entry, since the join
        ' does not return idMode.
        pSloj.Clear()

        If pId = -1 Then
            Exit Sub        'lahko bi naredil da je id materiala lahko -1 v hashu, ampak potem bi moralo pri vstavljanju projekta poškrbeti da tisti sloj ne gre v bazo. To se ni smiselno
        End If

        'kreiranje ukaza
        cmd = New OleDbCommand(SQL, con)

        par = cmd.Parameters.Add("idSloj", OleDbType.Integer)
        par.Value = pId

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    pSloj.Item(reader.GetName(i)) = reader.GetValue(i)
                Next i
                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sloj>" & Chr(10) & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub
    Private Function VstaviSloj() As Boolean
        'klice se iz shrani. metoda je zasciti

        Dim SQL As String = "INSERT INTO Sloj (idMode, idKonstrukcija,idMaterial,idSkupinaMat,Debelina,Pozicija, qb) VALUES (?,?,?,?,?,?,?)"
        Dim cmd As OleDbCommand
        Dim parIdMaterial As OleDbParameter
        Dim parIdSkupinaMat As OleDbParameter
        Dim parDebelina As OleDbParameter
        Dim parIdKonstrukcija As OleDbParameter
        Dim parIdMode As OleDbParameter
        Dim parPozicija As OleDbParameter
        Dim parQb As OleDbParameter

        cmd = New OleDbCommand(SQL, con)

        ' Binding is positional, so parameters are added in the order of the VALUES list: idMode,
        ' idKonstrukcija, idMaterial, idSkupinaMat, Debelina, Pozicija, qb.
        parIdMode = cmd.Parameters.Add("idMode", OleDbType.Integer)
        parIdMode.Value = pIdMode

        parIdKonstrukcija = cmd.Parameters.Add("idKonstrukcija", OleDbType.Integer)
        parIdKonstrukcija.Value = pKonstrukcijaId

        parIdMaterial = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        parIdMaterial.Value = pSloj.Item("idMaterial")

        parIdSkupinaMat = cmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        parIdSkupinaMat.Value = pSloj.Item("idSkupinaMat")

        parDebelina = cmd.Parameters.Add("Debelina", OleDbType.Double)
        parDebelina.Value = pSloj.Item("Debelina")

        parPozicija = cmd.Parameters.Add("Pozicija", OleDbType.Integer)
        parPozicija.Value = pSloj.Item("Pozicija")

        parQb = cmd.Parameters.Add("qb", OleDbType.Integer)
        parQb.Value = pSloj.Item("qb")

        Try
            cmd.ExecuteNonQuery()
            ' The new id is read inside the same Try, so a failure there is reported as an insert
            ' failure too.
            pId = PridobiIdent()

        Catch ex As Exception
            Throw New Exception("<Vstavi sloj>" & Chr(10) & ex.Message)
        End Try

        Return True

    End Function
    Private Sub AzurirajSloj()
        'klice se iz shrani. metoda je zasciti
        Dim SQL As String = "UPDATE Sloj SET idMaterial = ?, idSkupinaMat = ?, Debelina=?,Pozicija=? WHERE idSloj = ?"
        Dim cmd As OleDbCommand
        Dim parId As OleDbParameter
        Dim parIdMaterial As OleDbParameter
        Dim ParIdSkupinaMat As OleDbParameter
        Dim parDebelina As OleDbParameter
        Dim parPozicija As OleDbParameter

        cmd = New OleDbCommand(SQL, con)

        ' The order matches the SET list, then the WHERE id; a column added to the SQL needs a
        ' parameter at the same position.
        parIdMaterial = cmd.Parameters.Add("idMaterial", OleDbType.Integer)
        parIdMaterial.Value = pSloj.Item("idMaterial")

        ParIdSkupinaMat = cmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        ParIdSkupinaMat.Value = pSloj.Item("idSkupinaMat")

        parDebelina = cmd.Parameters.Add("Debelina", OleDbType.Double)
        parDebelina.Value = pSloj.Item("Debelina")

        parPozicija = cmd.Parameters.Add("Pozicija", OleDbType.Integer)
        parPozicija.Value = pSloj.Item("Pozicija")

        parId = cmd.Parameters.Add("idSloj", OleDbType.Integer)
        parId.Value = pId

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<Azuriraj sloj>" & Chr(10) & ex.Message)
        End Try

    End Sub
End Class
