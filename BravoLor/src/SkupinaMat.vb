' Loads, edits and saves one material group row of SkupinaMaterialov (SkupinaMat), and fills lists
' of such groups into a keyed DataTable (SkupineMat), all through OleDb commands on con.
' SkupinaMat keeps the row's fields in a Hashtable exposed through the default Item property.
' Pridobi fills that table by id, callers change it through Item, and Shrani writes it back as an
' INSERT or an UPDATE depending on the nov flag. SkupineMat is bound to one idVrstaMat and refills
' its own rows on each Pridobi or PridobiVse call. Database errors are rethrown as a new Exception
' with a bracketed context prefix and only the inner message, not the original exception object.
Imports System.Data.OleDb


Public Class SkupinaMat
    ''' <summary>
    ''' -1 means there is no database row yet; Pridobi then returns with an empty, invalid record.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Maps column name to value, keyed exactly as the reader returns the names (Naziv, RGB) or as
    ''' callers set them through Item.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' True only after a row was read or inserted.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Decides in Shrani whether to INSERT or UPDATE, and is cleared after a successful insert.
    ''' </summary>
    Private pNov As Boolean = False
    ''' <summary>
    ''' Written only by Vstavi; Pridobi does not read it back.
    ''' </summary>
    Private pIdVrstaMat As Integer

#Region "Properties"

    Public Property Id() As Integer
        Get
            Id = pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property
    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property
    ''' <summary>
    ''' A Boolean first argument selects this overload for a group not yet stored. With nov False,
    ''' pId stays -1, so Shrani's UPDATE matches no row unless Id is set first.
    ''' </summary>
    Public Sub New(ByVal nov As Boolean, ByVal idVrstaMat As Integer)

        pNov = nov
        pIdVrstaMat = idVrstaMat

    End Sub
    ''' <summary>
    ''' An Integer first argument selects this overload, which loads the row at once.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal idVrstaMat As Integer)

        pId = id
        pIdVrstaMat = idVrstaMat

        Pridobi()

    End Sub
    Public Sub Pridobi()        'Pridobi iz baze
        Dim SQL As String = "SELECT Naziv, RGB FROM skupinaMaterialov WHERE (idSkupinaMat = ?) "
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader = Nothing
        Dim i As Short
        Dim par As OleDbParameter

        ' Resetting first means a failed or empty lookup never leaves the previous group's values
        ' marked valid.
        pValid = False
        pPodatki.Clear()

        If pId = -1 Then
            Exit Sub
        End If

        'kreiranje ukaza
        cmd = New OleDbCommand(SQL, con)

        par = cmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        par.Value = pId

        Try
            reader = cmd.ExecuteReader()

            ' Only the first row is read. For id 5 with a row found, the table ends as {Naziv,
            ' RGB} with pValid True; with no row it stays empty and pValid stays False.
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    pPodatki(reader.GetName(i)) = reader.GetValue(i)
                Next i
                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi skupino materiala>" & Chr(10) & ex.Message)
        Finally
            ' Runs on success and on failure, so the reader is closed before another command uses
            ' con.
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reading a missing key gives Nothing, and setting an unknown key adds it; Vstavi and Azuriraj
    ''' read only Naziv and RGB from here.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Item = pPodatki.Item(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki.Item(ime) = Value
        End Set
    End Property
#End Region

    Public Sub Shrani()
        If pNov Then
            Try
                Vstavi()
                ' The id is taken right after the insert. If either step throws, pNov stays True
                ' and the next Shrani inserts again.
                pId = PridobiIdent()

                If Not pValid Then
                    pValid = True
                End If

                pNov = False

            Catch ex As Exception
                Throw New Exception("Shrani skupino materiala" & vbLf & ex.Message)
            End Try
        Else
            Try
                ' Updates the row whose id is pId; an object that was never loaded or inserted
                ' still has -1 there.
                Azuriraj()

            Catch ex As Exception
                Throw New Exception("Shrani skupino materiala" & vbLf & ex.Message)
            End Try
        End If

    End Sub
    Private Function Vstavi() As Boolean
        'klice se iz shrani. metoda je zasciti
        Dim SQL As String = "INSERT INTO SkupinaMaterialov (Naziv, idVrstaMat, RGB) VALUES (?,?,?)"
        Dim cmd As OleDbCommand
        Dim parIdVrstaMat As OleDbParameter
        Dim parNaziv As OleDbParameter
        Dim parRGB As OleDbParameter


        cmd = New OleDbCommand(SQL, con)

        ' OleDb binds ? markers by position, not by name, so parameters must be added in the SQL's
        ' column order: Naziv, idVrstaMat, RGB.
        parNaziv = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 50)
        parNaziv.Value = pPodatki.Item("Naziv")

        parIdVrstaMat = cmd.Parameters.Add("idVrstaMat", OleDbType.Integer)
        parIdVrstaMat.Value = pIdVrstaMat

        parRGB = cmd.Parameters.Add("RGB", OleDbType.Integer, 4)
        parRGB.Value = pPodatki.Item("RGB")


        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<Vstavi skupino materiala>" & Chr(10) & ex.Message)
        End Try

        ' Returns True whenever it does not throw, and Shrani ignores the value.
        Return True
    End Function
    Private Sub Azuriraj()
        'klice se iz shrani. metoda je zasciti
        Dim SQL As String = "UPDATE SkupinaMaterialov SET Naziv=?, RGB = ? WHERE idSkupinaMat = ?"
        Dim cmd As OleDbCommand
        Dim par As OleDbParameter
        Dim parNaziv As OleDbParameter
        Dim parRGB As OleDbParameter


        cmd = New OleDbCommand(SQL, con)

        ' The positional order here is Naziv, RGB, then the id for WHERE; an update never changes
        ' idVrstaMat.
        parNaziv = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 50)
        parNaziv.Value = pPodatki.Item("Naziv")

        parRGB = cmd.Parameters.Add("RGB", OleDbType.Integer, 4)
        parRGB.Value = pPodatki.Item("RGB")

        par = cmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        par.Value = pId

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<Azuriraj skupino materiala>" & Chr(10) & ex.Message)
        End Try

    End Sub
End Class

Public Class SkupineMat
    Inherits DataTable
    Private pIdVrstaMat As Integer


    ''' <summary>
    ''' Builds the schema once. idSkupinaMat is a non-null primary key, so Rows.Add throws on a
    ''' duplicate id and Rows.Find can look groups up by id.
    ''' </summary>
    Public Sub New(ByVal idVrstaMat As Integer)

        Dim col As DataColumn
        Dim key(0) As DataColumn

        col = Me.Columns.Add("idSkupinaMat", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        key(0) = col

        col = Me.Columns.Add("Naziv", Type.GetType("System.String"))
        col = Me.Columns.Add("RGB", Type.GetType("System.Int32"))

        Me.PrimaryKey = key

        pIdVrstaMat = idVrstaMat

    End Sub
    Public Sub Pridobi(Optional ByVal praznaVrstica As Boolean = False)        'Pridobi iz baze

        ' Selects only groups of this type with a non-zero SortOrder; a NULL SortOrder also fails
        ' the <> test and is left out. Only two columns are read, so RGB stays DBNull in these
        ' rows.
        Dim SQL As String = "SELECT idSkupinaMat, Naziv from SkupinaMaterialov WHERE idVrstaMat = ? AND SortOrder <> 0  ORDER BY SortOrder asc"
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader = Nothing
        Dim i As Short
        Dim par As OleDbParameter

        cmd = New OleDbCommand(SQL, con)

        par = cmd.Parameters.Add("idVrstaMat", OleDbType.Integer)
        par.Value = pIdVrstaMat

        ' Each call replaces the previous contents rather than appending to them.
        Me.Rows.Clear()

        ' As in Materiali, the placeholder row with id 0 comes first; pickSkupinaMat opens
        ' frmSkupinaMat for a new group on it.
        If praznaVrstica Then
            Dim nVrstica As DataRow = NewRow()
            nVrstica(0) = 0
            nVrstica(1) = "<Dodaj skupino>"
            Rows.Add(nVrstica)
        End If

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                Dim row As DataRow

                Do While reader.Read()

                    row = NewRow()
                    For i = 0 To reader.FieldCount - 1
                        ' Values are copied by ordinal: reader column 0 goes to idSkupinaMat and 1
                        ' to Naziv, so the SELECT order must match the table's column order.
                        row.Item(i) = reader.GetValue(i)
                    Next i

                    Me.Rows.Add(row)
                Loop

            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi material v skupini>" & Chr(10) & ex.Message)
        Finally

            If reader IsNot Nothing Then reader.Close()

        End Try

    End Sub
    Public Function PridobiPoImenu(ByVal imeSkupine As String) As Integer        'Vrne idSkupinaMat

        ' Searches groups of every type; when several share the name, the first returned row's id
        ' wins, and 0 means no match.
        Dim SQL As String = "SELECT idSkupinaMat FROM SkupinaMaterialov WHERE (Naziv = ?) "
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader = Nothing
        Dim parIme As OleDbParameter

        'kreiranje ukaza
        cmd = New OleDbCommand(SQL, con)

        parIme = cmd.Parameters.Add("Naziv", OleDbType.VarChar)
        parIme.Value = imeSkupine

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                reader.Read()
                ' The Finally block still closes the reader after this Return.
                Return reader.GetValue(0)

            Else
                Return 0
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi skupino materiala po imenu>" & Chr(10) & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function
    Public Sub PridobiVse()        'Pridobi iz baze vse skupine materialov

        ' Selects every group of every type, in id order, with all three columns.
        Dim SQL As String = "SELECT idSkupinaMat, Naziv, RGB from SkupinaMaterialov order by idSkupinaMat asc"
        Dim cmd As OleDbCommand
        Dim reader As OleDbDataReader = Nothing
        Dim i As Short
        Dim par As OleDbParameter

        cmd = New OleDbCommand(SQL, con)

        par = cmd.Parameters.Add("idVrstaMat", OleDbType.Integer)
        par.Value = pIdVrstaMat

        Me.Rows.Clear()

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                Dim row As DataRow

                Do While reader.Read()

                    row = NewRow()
                    ' The loop runs over the table's three columns, which here match the three
                    ' selected fields one to one.
                    For i = 0 To Me.Columns.Count - 1
                        row.Item(i) = reader.GetValue(i)
                    Next i

                    Me.Rows.Add(row)
                Loop

            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi material v skupini>" & Chr(10) & ex.Message)
        Finally

            If reader IsNot Nothing Then reader.Close()

        End Try

    End Sub

End Class
