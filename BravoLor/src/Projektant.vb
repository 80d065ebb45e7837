''' <summary>
''' Loads, holds and saves one designer record from the Projektant table, and lists designers and
''' projects through DataTable subclasses that run per-project queries. All commands run on the
''' shared connection con, which must already be open. A designer's fields live in a Hashtable keyed
''' by column name. Pridobi fills that table from the database, and the default Item property reads
''' and writes it. Shrani either inserts a new row and then reads back its id by Sifra, or updates
''' the existing row by id. The list classes clear and refill their rows on each fetch, copying
''' reader columns by position into their predefined columns.
''' </summary>
Public Class Projektant
    ''' <summary>
    ''' The value -1 means no record is chosen; Pridobi exits early and leaves Valid False.
    ''' </summary>
    Dim pId As Integer = -1
    ''' <summary>
    ''' Keys are the column names returned by Pridobi's SELECT; insert and update read back the same
    ''' keys.
    ''' </summary>
    Dim pProjektant As New Hashtable
    ''' <summary>
    ''' Becomes True only after Pridobi finds a row or after a successful insert in Shrani.
    ''' </summary>
    Dim pValid As Boolean = False
    ''' <summary>
    ''' Makes Shrani insert instead of update; it is cleared once the insert and id lookup succeed.
    ''' </summary>
    Dim pNov As Boolean = False
    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            ' Setting the id does not reload the fields; call Pridobi afterwards to refresh them.
            pId = value
        End Set
    End Property
    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property
    'Konstruktor za nov projektant
    Public Sub New(ByVal nov As Boolean)
        ' pId stays -1 and the field table stays empty, so the caller must fill the fields through
        ' Item before calling Shrani.
        pNov = nov
    End Sub
    'Konstruktor za obstojeci
    Public Sub New(ByVal id As Integer)
        ' An id with no matching row leaves Valid False and does not throw.
        pId = id
        'Izpolni pProjektant
        Pridobi()
    End Sub
    'Pridobi lastnosti projektnta izbran pId
    Public Sub Pridobi()
        Dim pridobiSQL As String = "SELECT Sifra,ImePriimek,Naslov,Kraj,Telefon,GSM,Fax " & _
            "FROM Projektant " & _
            "WHERE (idProjektant = ?) "
        Dim command As OleDb.OleDbCommand
        Dim i As Int16
        Dim reader As OleDb.OleDbDataReader = Nothing

        ' The fields are reset before the lookup so that an empty result cannot leave old values
        ' marked valid.
        pValid = False
        pProjektant.Clear()

        If pId = -1 Then
            Exit Sub
        End If

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(pridobiSQL, con)

        With command.Parameters
            ' OleDb binds ? placeholders by position, not by parameter name, so the order of Add
            ' calls is what matters.
            .Add("idProjektant", OleDb.OleDbType.Integer).Value = pId
        End With

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                ' Only the first row is read, so idProjektant is expected to identify one
                ' designer.
                reader.Read()

                For i = 0 To reader.FieldCount - 1
                    ' Each column name becomes a key, for example "Sifra" or "ImePriimek", holding
                    ' that column's value, which may be DBNull.
                    pProjektant(reader.GetName(i)) = reader.GetValue(i)
                Next

                pValid = True
            End If
        Catch ex As Exception
            ' Only the message is kept, with a tag prefix added; the inner exception's type and
            ' stack are not passed on.
            Throw New Exception("<Pridobi projektant>" & vbLf & ex.Message)
        Finally
            ' Closing the reader in Finally frees the shared connection for the next command,
            ' whether or not the read failed.
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    'Podajanje get/set na pProjektant
    Default Public Property Item(ByVal ime As String) As Object
        Get
            ' A Hashtable returns Nothing for a missing key rather than throwing.
            Return pProjektant(ime)
        End Get
        Set(ByVal value As Object)
            ' Changes stay in memory until Shrani writes them.
            pProjektant(ime) = value
        End Set
    End Property
    ''' <summary>
    ''' A new designer is inserted and its id fetched back; an existing one is updated by pId. Any
    ''' failure is rethrown with a "Shrani projektant" prefix.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            Try
                'Vstavi podatke
                VstaviProjektant()
                'Pridobi Id
                PridobiIdProjekt()
                ' After this point the instance behaves as an existing record, so the next Shrani
                ' call performs an update.
                If Not pValid Then pValid = True
                pNov = False
            Catch ex As Exception
                Throw New Exception("Shrani projektant" & vbLf & ex.Message)
            End Try
        Else
            Try
                'Posodobi obstojeci
                AzurirajProjektant()
            Catch ex As Exception
                Throw New Exception("Shrani projektant" & vbLf & ex.Message)
            End Try
        End If
    End Sub
    'Vstavi nov projektant
    Private Function VstaviProjektant() As Boolean
        ' unid gets a fresh Guid on every insert and is never stored in the field table.
        Dim VstaviSQL As String = "INSERT INTO Projektant (Sifra,ImePriimek,Naslov,Kraj,Telefon,GSM,Fax, unid) VALUES (?,?,?,?,?,?,?,?)"
        Dim command As OleDb.OleDbCommand

        command = New OleDb.OleDbCommand(VstaviSQL, con)

        With command.Parameters
            ' The parameter sizes (20, 100, 50) bound the text lengths sent; the same sizes appear
            ' in the update and search queries.
            .Add("Sifra", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Sifra")
            .Add("ImePriimek", OleDb.OleDbType.VarChar, 100).Value = pProjektant("ImePriimek")
            .Add("Naslov", OleDb.OleDbType.VarChar, 50).Value = pProjektant("Naslov")
            .Add("Kraj", OleDb.OleDbType.VarChar, 50).Value = pProjektant("Kraj")
            .Add("Telefon", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Telefon")
            .Add("GSM", OleDb.OleDbType.VarChar, 20).Value = pProjektant("GSM")
            .Add("Fax", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Fax")
            .Add("unid", OleDb.OleDbType.Guid).Value = Guid.NewGuid
        End With

        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi projektant>" & vbLf & ex.Message)
        End Try

        ' The function always returns True; failures reach the caller only as exceptions.
        Return True
    End Function
    'Pridobi zadnjo vstavljen id
    Private Sub PridobiIdProjekt()
        ' The new row's id is found by Sifra alone. If several rows share a Sifra, ExecuteScalar
        ' returns the id from the first row the query yields.
        Dim pridobiId As String = "SELECT idProjektant FROM Projektant " & _
            "WHERE (Sifra = ?) "
        Dim command As OleDb.OleDbCommand

        'Uporabi sifra
        command = New OleDb.OleDbCommand(pridobiId, con)

        With command.Parameters
            .Add("Sifra", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Sifra")
        End With

        Try
            ' ExecuteScalar returns an Object that is converted implicitly; when no row matches it
            ' returns Nothing, which converts to 0.
            pId = command.ExecuteScalar
        Catch ex As Exception
            Throw New Exception("<Pridobi ID projektant>" & vbLf & ex.Message)
        End Try
    End Sub
    Private Sub AzurirajProjektant()
        Dim SpremeniSQL As String = "UPDATE Projektant " & _
            "SET Sifra=?,ImePriimek=?,Naslov=?,Kraj=?,Telefon=?,GSM=?,Fax=? " & _
            "WHERE idProjektant = ?"
        Dim command As OleDb.OleDbCommand

        'Posodobi podatke v hash
        command = New OleDb.OleDbCommand(SpremeniSQL, con)

        With command.Parameters
            .Add("Sifra", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Sifra")
            .Add("ImePriimek", OleDb.OleDbType.VarChar, 100).Value = pProjektant("ImePriimek")
            .Add("Naslov", OleDb.OleDbType.VarChar, 50).Value = pProjektant("Naslov")
            .Add("Kraj", OleDb.OleDbType.VarChar, 50).Value = pProjektant("Kraj")
            .Add("Telefon", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Telefon")
            .Add("GSM", OleDb.OleDbType.VarChar, 20).Value = pProjektant("GSM")
            .Add("Fax", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Fax")
            ' idProjektant is added last because its placeholder in the WHERE clause follows the
            ' seven SET placeholders.
            .Add("idProjektant", OleDb.OleDbType.Integer).Value = pId
        End With

        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj projektant>" & vbLf & ex.Message)
        End Try
    End Sub
    'Iskanje po podatkih
    Private Function PridobiPoLastnostih() As Integer
        Dim IskanjeSQL As String = "SELECT a.idProjektant " & _
            "FROM Projektant a " & _
            "WHERE (a.Sifra = ?) AND (a.ImePriimek = ?) AND (a.Naslov = ?) AND (a.Kraj = ?)"
        Dim command As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader = Nothing

        command = New OleDb.OleDbCommand(IskanjeSQL, con)

        With command.Parameters
            .Add("Sifra", OleDb.OleDbType.VarChar, 20).Value = pProjektant("Sifra")
            .Add("ImePriimek", OleDb.OleDbType.VarChar, 100).Value = pProjektant("ImePriimek")
            .Add("Naslov", OleDb.OleDbType.VarChar, 50).Value = pProjektant("Naslov")
            .Add("Kraj", OleDb.OleDbType.VarChar, 50).Value = pProjektant("Kraj")
        End With

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                reader.Read()

                ' The Object value is converted implicitly to the Integer return type. Finally
                ' still closes the reader after this Return.
                Return reader.GetValue(0)
            Else
                Return 0
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi Projektant po lastnostih>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Function
End Class
''' <summary>
''' A lookup list of designers (id, code, name) sorted by name, keyed on idProjektant.
''' </summary>
Public Class Projektanti
    Inherits DataTable

    Public Sub New()
        Dim col As DataColumn
        Dim primKey(0) As DataColumn

        ' Marking idProjektant as the primary key makes Rows.Add throw on a duplicate id.
        col = Me.Columns.Add("idProjektant", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        primKey(0) = col
        col = Me.Columns.Add("Sifra", Type.GetType("System.String"))
        col = Me.Columns.Add("ImePriimek", Type.GetType("System.String"))

        Me.PrimaryKey = primKey
    End Sub
    ''' <summary>
    ''' With praznaVrstica True, a placeholder row with id 0 and the text "&lt;Dodaj
    ''' projektanta&gt;" comes first, ahead of the database rows. That row uses key 0, so no real
    ''' designer row may also have id 0.
    ''' </summary>
    Public Sub Pridobi(Optional ByVal praznaVrstica As Boolean = True)
        Dim pridobiSQL As String = "SELECT idProjektant, Sifra, ImePriimek from Projektant " & _
            "order by ImePriimek asc"
        Dim command As OleDb.OleDbCommand
        Dim i As Int16
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(pridobiSQL, con)

        ' Clearing first lets repeated calls refill the table without primary-key clashes.
        Me.Rows.Clear()

        'Prazna vrstica
        If praznaVrstica Then
            row = Me.NewRow()
            row(0) = 0
            row(1) = ""
            row(2) = "<Dodaj projektanta>"
            Me.Rows.Add(row)
        End If

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                Do While reader.Read()
                    row = Me.NewRow()
                    ' Values are copied by position, so the SELECT column order must match the
                    ' column order idProjektant, Sifra, ImePriimek.
                    For i = 0 To Me.Columns.Count - 1
                        row(i) = reader.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi projektante>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
End Class
''' <summary>
''' A list of projects ordered from newest id to oldest, keyed on idProjekt.
''' </summary>
Public Class Projekti
    Inherits DataTable

    Public Sub New()
        Dim col As DataColumn
        Dim primKey(0) As DataColumn

        col = Me.Columns.Add("idProjekt", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        primKey(0) = col
        ' The "Projekt" column is filled by position from the Stavba column of Projekt.
        col = Me.Columns.Add("Projekt", Type.GetType("System.String"))
        col = Me.Columns.Add("Datum", Type.GetType("System.DateTime"))

        Me.PrimaryKey = primKey
    End Sub
    Public Sub PridobiProjekte()
        Dim pridobiSQL As String = "SELECT idProjekt, Stavba, Datum from Projekt " & _
            "WHERE idProjekt > ? order by idProjekt desc"
        Dim command As OleDb.OleDbCommand
        Dim i As Int16
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim param As OleDb.OleDbParameter

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(pridobiSQL, con)

        param = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        ' A fixed value of 0 keeps only rows with idProjekt greater than 0.
        param.Value = 0

        Me.Rows.Clear()

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                Do While reader.Read()
                    row = Me.NewRow()
                    For i = 0 To Me.Columns.Count - 1
                        row(i) = reader.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi projekte>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the idProjekt of the first project whose Stavba equals projektName, or 0 when there
    ''' is none.
    ''' </summary>
    Public Function exists(ByVal projektName As String) As Integer
        Dim pridobiSQL As String = "SELECT idProjekt from Projekt " & _
            "WHERE Stavba = ?"
        Dim command As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim param As OleDb.OleDbParameter

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(pridobiSQL, con)

        param = command.Parameters.Add("Stavba", OleDb.OleDbType.VarChar)
        param.Value = projektName

        ' This also empties the table's loaded rows, so a list filled by PridobiProjekte must be
        ' fetched again afterwards.
        Me.Rows.Clear()

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                reader.Read()
                ' Assigning to the function name sets the return value, which is returned after
                ' Finally closes the reader.
                exists = CType(reader.GetValue(0), Integer)
            Else
                Return 0
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi projekte>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Function
End Class
''' <summary>
''' A project list for export that carries Kraj and unid, plus two per-project queries.
''' </summary>
Public Class ProjektiService
    Inherits DataTable

    Public Sub New()
        Dim col As DataColumn
        Dim primKey(0) As DataColumn

        col = Me.Columns.Add("idProjekt", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        primKey(0) = col
        col = Me.Columns.Add("Stavba", Type.GetType("System.String"))
        col = Me.Columns.Add("Kraj", Type.GetType("System.String"))
        col = Me.Columns.Add("unid", Type.GetType("System.Guid"))

        Me.PrimaryKey = primKey
    End Sub
    Public Sub PridobiProjekte()
        ' Every row gets the constant text 'Slovenija' in the Stavba column, not the project's own
        ' Stavba value.
        Dim pridobiSQL As String = "SELECT idProjekt, 'Slovenija' as Stavba, Kraj, unid from Projekt " & _
            "WHERE idProjekt > ? order by idProjekt desc"
        Dim command As OleDb.OleDbCommand
        Dim i As Int16
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim row As DataRow
        Dim param As OleDb.OleDbParameter

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(pridobiSQL, con)

        param = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param.Value = 0

        Me.Rows.Clear()

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                Do While reader.Read()
                    row = Me.NewRow()
                    For i = 0 To Me.Columns.Count - 1
                        row(i) = reader.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi projekte>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts the layers for each distinct positive qb across all constructions of a project. For
    ''' example, layers with qb 3, 3 and 5 give the rows (3, 2) and (5, 1). The unnamed count column
    ''' goes into Stevec by position.
    ''' </summary>
    Public Function DorvinoElementi(ByVal idProjekt As Integer) As DataTable
        Dim DorvinoSQL As String = "SELECT a.qb, count(a.qb) from Sloj a " & _
            "inner join Konstrukcija b " & _
            "on a.idKonstrukcija = b.idKonstrukcija " & _
            "where b.idProjekt = ? " & _
            "and a.qb > 0 " & _
            "group by a.qb"
        Dim command As OleDb.OleDbCommand
        Dim i As Integer
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim tabElementi As DataTable
        Dim row As DataRow
        Dim param As OleDb.OleDbParameter
        Dim colI As DataColumn

        tabElementi = New DataTable

        colI = tabElementi.Columns.Add("qb", Type.GetType("System.Int32"))
        colI = tabElementi.Columns.Add("Stevec", Type.GetType("System.Int32"))

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(DorvinoSQL, con)

        param = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param.Value = idProjekt

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                Do While reader.Read()
                    row = tabElementi.NewRow()
                    For i = 0 To tabElementi.Columns.Count - 1
                        row(i) = reader.GetValue(i)
                    Next
                    tabElementi.Rows.Add(row)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi števce qb>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        Return tabElementi
    End Function
    ''' <summary>
    ''' The table starts with NetoPovrsina 0 and Naziv "", so callers still get both keys when no
    ''' zone matches. Otherwise it holds the values from the zone with the lowest idCona whose
    ''' Namembnost sifra is not '000'.
    ''' </summary>
    Public Function Podatkicona(ByVal idProjekt As Integer) As Hashtable
        Dim IzrisSQL As String = "SELECT top 1 a.NetoPovrsina, b.Naziv " & _
            "FROM Cona a " & _
            "INNER JOIN Namembnost b ON a.idNamembnost = b.idNamembnost " & _
            "WHERE idProjekt=? AND b.sifra <> '000' " & _
            "order by idCona asc"
        Dim command As OleDb.OleDbCommand
        Dim i As Integer
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim hp As New Hashtable

        hp("NetoPovrsina") = 0
        hp("Naziv") = ""

        'Razvrsti podatke v hash
        command = New OleDb.OleDbCommand(IzrisSQL, con)

        Dim param As OleDb.OleDbParameter = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param.Value = idProjekt

        Try
            reader = command.ExecuteReader()

            If reader.HasRows Then
                Do While reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        ' Because of top 1, this loop runs at most once, overwriting the defaults
                        ' under the reader's column names.
                        hp(reader.GetName(i)) = reader.GetValue(i)
                    Next
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi podatke o vrsti>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        Return hp
    End Function
End Class
