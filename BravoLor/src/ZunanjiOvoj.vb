''' <summary>
''' Keeps one ZunanjiOvoj database row, matched by the Id values of pProjekt and pCona, as a
''' Hashtable of column values, and reads, inserts, updates, deletes, exports and imports that row
''' through OleDb commands on con. The constructor stores both objects and looks the row up. If the
''' row is found, its columns fill pPodatki and Nov is False. If not, Ucalc and Povrsina start at 0
''' and Nov is True. Shrani then inserts or updates according to Nov, and after an insert the new id
''' is read back by the same project and zone pair.
''' </summary>
Public Class ZunanjiOvoj

    ''' <summary>
    ''' -1 means no row id has been read or assigned yet; delete, update and export all filter on
    ''' this value.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Column values keyed by column name; idProjekt and idCona are set in the constructor, the
    ''' rest come from the select, defaults or an import.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Set True only when PridobiPodatke finds a row, and reset to False at the start of every
    ''' lookup.
    ''' </summary>
    Private pValid As Boolean = False
    Private pNov As Boolean = False
    Private pProjekt As Projekt
    Private pCona As Cona

#Region "Lastnosti"

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property

    ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes pPodatki by key; a missing key reads as Nothing, and setting an unknown key
    ''' adds it, though only Povrsina and Ucalc are ever written to the database.
    ''' </summary>
    Default Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki.Item(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki.Item(ime) = Value
        End Set
    End Property

    Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property

    Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal Value As Cona)
            pCona = Value
        End Set
    End Property

    ReadOnly Property Nov() As Boolean
        Get
            Return pNov
        End Get
    End Property

#End Region

#Region "Konstruktor"
    ''' <summary>
    ''' Both arguments are dereferenced for their Id at once, so neither may be Nothing.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona)
        pProjekt = projekt
        pCona = cona

        pPodatki.Item("idProjekt") = pProjekt.Id
        pPodatki.Item("idCona") = pCona.Id

        ' pProjekt and pCona must be assigned before this call, because PridobiPodatke filters on
        ' their Id values.
        If PridobiPodatke() Then
            pNov = False
        Else
            pNov = True
            'Ustvari nov zapis in mu dodeli začetne vrednosti
            pPodatki.Item("Ucalc") = 0
            pPodatki.Item("Povrsina") = 0

        End If

    End Sub
#End Region

#Region "Javni metodi"

    ''' <summary>
    ''' The True/False result is discarded here, so pNov keeps its earlier value even if the row is
    ''' no longer found.
    ''' </summary>
    Public Sub Pridobi()
        Try
            PridobiPodatke()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' VstaviPodatke either returns True or throws, so after a successful insert PridobiId always
    ''' runs and pNov becomes False.
    ''' </summary>
    Public Sub Shrani()

        If pNov Then
            If VstaviPodatke() Then

                'dobi ident novega zapisa
                PridobiId()
                pNov = False
            End If
        Else
            AzurirajPodatke()
        End If

    End Sub

    ''' <summary>
    ''' Deletes by pId only; pId and pNov are left as they were.
    ''' </summary>
    Public Sub Brisi()
        Dim sql = "DELETE FROM ZunanjiOvoj WHERE (idZunanjiOvoj = ?) "

        Dim cmndDelete = New OleDb.OleDbCommand(sql, con)

        Dim prmId As OleDb.OleDbParameter = cmndDelete.Parameters.Add("idZunanjiOvoj", OleDb.OleDbType.Integer)
        prmId.Value = pId

        Try
            cmndDelete.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši zunanji ovoj>" & vbLf & ex.Message)
        End Try

    End Sub

#Region "Export_Import metode"

    ''' <summary>
    ''' Loads every column of the row with id pId into a table named like the database table, so
    ''' NewExport can find it by that name.
    ''' </summary>
    Private Function PridobiZunanjiOvojZaExport() As DataTable
        Dim sql As String = "SELECT * from ZunanjiOvoj where idZunanjiOvoj = ?"
        Dim reader As OleDb.OleDbDataReader = Nothing

        ' poizvedba in odpiralnik
        Dim cmndSelect As New OleDb.OleDbCommand(sql, con)

        'definiranje parametrov
        Dim prmId = cmndSelect.Parameters.Add("idZunanjiOvoj", OleDb.OleDbType.Integer)
        prmId.Value = pId

        Dim tabela As New DataTable("ZunanjiOvoj")

        Try
            reader = cmndSelect.ExecuteReader
            tabela.Load(reader, LoadOption.OverwriteChanges)
            ' The primary key lets Merge in NewExport match rows by id instead of appending a
            ' second copy of the same row.
            tabela.PrimaryKey = New DataColumn() {tabela.Columns("idZunanjiOvoj")}

            Return tabela
        Catch ex As Exception
            Throw New Exception("<Pridobi ZunanjiOvoj za export>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function

    ''' <summary>
    ''' The first export adds the table itself to eds; later exports merge their row into the
    ''' existing ZunanjiOvoj table.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim tabela As DataTable = PridobiZunanjiOvojZaExport()

        If tabela IsNot Nothing Then
            If eds.Tables.Contains("ZunanjiOvoj") Then eds.Tables("ZunanjiOvoj").Merge(tabela) Else eds.Tables.Add(tabela)
        End If

    End Sub

    ''' <summary>
    ''' Copies row rowNum into pPodatki by column caption, starting at column index 1, so column 0
    ''' is skipped. The insert then takes Povrsina and Ucalc from the imported values but idCona and
    ''' idProjekt from pCona and pProjekt.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim tabela As DataTable = eds.Tables("ZunanjiOvoj")

        ' prenos podatkov
        For i As Int16 = 1 To tabela.Columns.Count - 1
            pPodatki.Item(tabela.Columns.Item(i).Caption) = tabela.Rows(rowNum).Item(i)
        Next

        ' Marks every row of the caller's ZunanjiOvoj table as unchanged.
        tabela.AcceptChanges()
        tabela = Nothing

        'Vstavi podatke v DB
        VstaviPodatke()
        'Pridobi ID
        pId = PridobiIdent()
        pNov = False

    End Sub

#End Region

#End Region

#Region "Zasebne metode"

    ''' <summary>
    ''' Returns True only when a row exists for the project and zone pair; only the first returned
    ''' row is read, and its column names become the pPodatki keys.
    ''' </summary>
    Private Function PridobiPodatke() As Boolean

        Dim sql = "SELECT idZunanjiOvoj, Povrsina, Ucalc FROM ZunanjiOvoj " & _
                  "WHERE (idProjekt = ?) AND (idCona = ?)"
        Dim i As Int16

        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim vrni = False

        pValid = False

        Dim cmndSelect As New OleDb.OleDbCommand(sql, con)

        Dim prmIdProjekt = cmndSelect.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prmIdProjekt.Value = pProjekt.Id

        Dim prmIdOvoj = cmndSelect.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        prmIdOvoj.Value = pCona.Id

        Try
            reader = cmndSelect.ExecuteReader

            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    pPodatki.Item(reader.GetName(i)) = reader.GetValue(i)
                Next
                pValid = True

                ' Converts the stored column object to Integer implicitly.
                pId = pPodatki.Item("idZunanjiOvoj")
                vrni = True
            Else
                vrni = False
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi zunanji ovoj>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        Return vrni

    End Function

    ''' <summary>
    ''' OleDb matches ? placeholders by position, not by name, so the Add order must follow the
    ''' column list: Povrsina, Ucalc, idCona, idProjekt. The variable names do not follow the values
    ''' they hold.
    ''' </summary>
    Private Function VstaviPodatke() As Boolean

        Dim sql = "INSERT INTO ZunanjiOvoj (Povrsina, Ucalc, idCona, idProjekt) " & _
                  "VALUES     (?, ?, ?, ?)"

        Dim cmndInsert = New OleDb.OleDbCommand(sql, con)

        Dim prmIdOvoj As OleDb.OleDbParameter = cmndInsert.Parameters.Add("Povrsina", OleDb.OleDbType.Double)
        prmIdOvoj.Value = pPodatki.Item("Povrsina")

        Dim prmIdProjekt As OleDb.OleDbParameter = cmndInsert.Parameters.Add("Ucalc", OleDb.OleDbType.Double)
        prmIdProjekt.Value = pPodatki.Item("Ucalc")

        Dim prmSamo As OleDb.OleDbParameter = cmndInsert.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        prmSamo.Value = pCona.Id

        Dim prmPloskovna As OleDb.OleDbParameter = cmndInsert.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prmPloskovna.Value = pProjekt.Id

        Try
            cmndInsert.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi zunanji sloj>" & vbLf & ex.Message)
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Positional order here is Povrsina, Ucalc, then the id in the WHERE clause.
    ''' </summary>
    Private Sub AzurirajPodatke()

        Dim sql = "UPDATE ZunanjiOvoj SET Povrsina = ?, Ucalc = ? WHERE (idZunanjiOvoj = ?) "


        Dim cmndUpdate = New OleDb.OleDbCommand(sql, con)

        Dim prmPovrsina As OleDb.OleDbParameter = cmndUpdate.Parameters.Add("Povrsina", OleDb.OleDbType.Double)
        prmPovrsina.Value = pPodatki.Item("Povrsina")

        Dim prmNaziv As OleDb.OleDbParameter = cmndUpdate.Parameters.Add("Ucalc", OleDb.OleDbType.Double)
        prmNaziv.Value = pPodatki.Item("Ucalc")

        Dim prmId = cmndUpdate.Parameters.Add("idZunanjiOvoj", OleDb.OleDbType.Integer)
        prmId.Value = pId

        Try
            cmndUpdate.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj zunanji ovoj>" & vbLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first matching row. If no row matches it
    ''' returns Nothing, which becomes 0 when assigned to pId.
    ''' </summary>
    Private Sub PridobiId()

        Dim sql = "SELECT idZunanjiOvoj FROM ZunanjiOvoj " & _
                  "WHERE (idProjekt = ?) AND (idCona = ?)"

        Dim cmndSelect As New OleDb.OleDbCommand(sql, con)

        Dim prmIdProjekt = cmndSelect.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        prmIdProjekt.Value = pProjekt.Id

        Dim prmIdOvoj = cmndSelect.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        prmIdOvoj.Value = pCona.Id

        Try
            pId = cmndSelect.ExecuteScalar
        Catch ex As Exception
            Throw New Exception("<Pridobi ID zunanji ovoj>" & vbLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same DELETE as Brisi; only the error tag differs.
    ''' </summary>
    Public Sub BrisiPodatke()

        Dim sql = "DELETE FROM ZunanjiOvoj WHERE (idZunanjiOvoj = ?) "

        Dim cmndDelete = New OleDb.OleDbCommand(sql, con)

        Dim prmId As OleDb.OleDbParameter = cmndDelete.Parameters.Add("idZunanjiOvoj", OleDb.OleDbType.Integer)
        prmId.Value = pId

        Try
            cmndDelete.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Brisi zunanji ovoj>" & vbLf & ex.Message)
        End Try

    End Sub

#End Region


End Class
