' Holds one HranilnikToploteTV record of a system as a name-keyed Hashtable, loads it from that
' table joined to NamestitevGT, and writes it back by insert or update. Pridobi fills the table,
' then PridobiTabelaricneVrednosti adds the installation temperature, which the loss methods read
' together with volAku and topIzgubeAku. Qwsl and Qrwhs work over the generators the caller places
' in PovezaniGeneratorji. Qrwhs reuses the Qwsl value stored in the table, so Qwsl for the same
' month has to run first. Export and import move whole rows through a DataSet table of the same
' name.
Imports BravoLor.skupni

Public Class HranilnikToploteTV
    ''' <summary>
    ''' -1 marks a record without a database id, and Pridobi returns at once for it.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Every field of the record, keyed by column or derived name; Item, getData and setData read
    ''' and write it directly.
    ''' </summary>
    Private pPodatki As New Hashtable
    Private pValid As Boolean = False
    ''' <summary>
    ''' Set only by the constructor taking nov and cleared after the first insert; while True,
    ''' Shrani inserts instead of updating.
    ''' </summary>
    Private pNov As Boolean = False
    Private pSistem As SistemTV

    ''' <summary>
    ''' Keys shown in grid column 2, for row 1 and row 2 in that order.
    ''' </summary>
    Private col2Strings() As String = {"volAku", "topIzgubeAku"}

    Public Property Id() As Integer
        Get
            Return pId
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
    ''' A read of an absent key returns Nothing from the Hashtable; a write adds or replaces the
    ''' key.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property
    Public Property Sistem() As SistemTV
        Get
            Return pSistem
        End Get
        Set(ByVal Value As SistemTV)
            pSistem = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts from the defaults in InitVrednosti without touching the database; with nov True the
    ''' first Shrani inserts.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV, ByVal nov As Boolean)
        pNov = nov
        pSistem = sistem
        InitVrednosti()
    End Sub

    ''' <summary>
    ''' Loads the stored record with this id at once; pNov stays False, so Shrani updates that row.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV, ByVal id As Integer)
        pId = id
        pSistem = sistem
        Pridobi()
    End Sub

    ''' <summary>
    ''' Clears the table and refills it from the single row with idHTV = pId; Valid is True only
    ''' when that row was found.
    ''' </summary>
    Public Sub Pridobi()
        If pId = -1 Then
            Exit Sub
        End If

        Dim sql As String
        Dim com As OleDb.OleDbCommand
        Dim da As OleDb.OleDbParameter
        Dim i As Int16

        sql = "SELECT a.naziv, a.idNamestitev, b.Naziv as Namestitev, a.idGTV,  a.privzeteVrednosti, a.volAku, a.topIzgubeAku" & " FROM (HranilnikToploteTV a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id) " & "WHERE a.idHTV=?"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        pValid = False
        pPodatki.Clear()
        com = New OleDb.OleDbCommand(sql, con)
        da = com.Parameters.Add("idHTV", OleDb.OleDbType.Integer)
        da.Value = pId
        Try
            rdr = com.ExecuteReader()
            If rdr.HasRows Then
                rdr.Read()
                For i = 0 To rdr.FieldCount - 1
                    ' Database nulls become empty strings, so later tests such as idGTV <> ""
                    ' treat a null as no generators.
                    If IsDBNull(rdr.GetValue(i)) Then
                        pPodatki(rdr.GetName(i)) = ""
                    Else
                        pPodatki(rdr.GetName(i)) = rdr.GetValue(i)
                    End If
                Next
                pValid = True
            End If
            ' NazivGTV is derived from the generators listed in idGTV rather than read from the
            ' table.
            If pPodatki("idGTV") <> "" Then
                Dim gens As New GeneratorjiTV(pSistem)
                gens.PridobiPoVecId(pPodatki("idGTV"))
                pPodatki("NazivGTV") = gens.VrniNazive()
            End If
            PridobiTabelaricneVrednosti()
        Catch ex As Exception
            ' Wraps any failure with a tag naming the operation, keeping only the inner message.
            Throw New Exception("<Pridobi hranilnik toplote TV>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    Public Sub PridobiTabelaricneVrednosti()
        PridobiVrednostiNamestitevHT()
    End Sub

    ''' <summary>
    ''' Adds NotranjaTempHranilnik, the Temp of the NamestitevGT row matching idNamestitev; ids of 0
    ''' or less, such as the InitVrednosti default, give 0 without a query.
    ''' </summary>
    Public Sub PridobiVrednostiNamestitevHT()
        Dim sql As String
        Dim com As OleDb.OleDbCommand
        Dim da As OleDb.OleDbParameter
        Dim i As Int16

        sql = "SELECT a.Temp as NotranjaTempHranilnik FROM NamestitevGT a WHERE a.Id=?"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        If pPodatki("idNamestitev") <= 0 Then
            pPodatki("NotranjaTempHranilnik") = 0
            Exit Sub
        End If
        com = New OleDb.OleDbCommand(sql, con)
        da = com.Parameters.Add("Id", OleDb.OleDbType.Integer)
        da.Value = pPodatki("idNamestitev")
        Try
            rdr = com.ExecuteReader()
            ' When no row matches, NotranjaTempHranilnik keeps whatever value it already had.
            If rdr.HasRows Then
                rdr.Read()
                For i = 0 To rdr.FieldCount - 1
                    pPodatki(rdr.GetName(i)) = rdr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti Namestitev HT>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new record once and then takes the id PridobiIdent returns, so later calls update
    ''' that row; an existing record is updated by pId.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            If VstaviSistem() Then
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row with idHTV = pId; the values held in memory are left as they are.
    ''' </summary>
    Public Sub Brisi()
        Dim sql As String
        Dim com As OleDb.OleDbCommand
        Dim da As OleDb.OleDbParameter
        sql = "Delete FROM HranilnikToploteTV WHERE idHTV = ?"
        com = New OleDb.OleDbCommand(sql, con)
        da = com.Parameters.Add("idHTV", OleDb.OleDbType.Integer)
        da.Value = pId
        Try
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši hranilnik toplote TV>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds each generator listed in idGTV and returns the largest InformativneIzgubeHranilnika
    ''' for this volAku and NotranjaTempHranilnik, so results 1.2 and 3.4 give 3.4. Because rez
    ''' starts at 0, no generators or only negative results give 0.
    ''' </summary>
    Public Function InformativneIzgubeHranilnka() As Double
        Dim rez As Double = 0
        If pPodatki("idGTV") <> "" Then
            Dim gens As New GeneratorjiTV(pSistem)
            gens.PridobiPoVecId(pPodatki("idGTV"))
            Dim tmp As Double
            Dim i As Int16
            Dim gen As GeneratorTV
            For i = 0 To gens.Rows.Count - 1
                gen = New GeneratorTV(pSistem, CInt(gens.Rows(i)("idGTV")))
                tmp = gen.InformativneIzgubeHranilnika(pPodatki("volAku"), pPodatki("NotranjaTempHranilnik"))
                If tmp > rez Then
                    rez = tmp
                End If
            Next
            Return rez
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Adds Qwsl, only when idNamestitev is 2, to a quarter of Wsaux from each linked generator
    ''' whose own idNamestitev is 2, and stores the sum as Qrwhs. Example: Qwsl 50 with two such
    ''' generators at Wsaux 40 and 20 gives 50 + 10 + 5 = 65.
    ''' </summary>
    Public Function Qrwhs(ByVal mesec As Integer) As Double
        Dim Wsl As Double = 0
        Dim Wsauxt As Double = 0

        If pPodatki("idNamestitev") = 2 Then
            ' Reads the value stored by the last Qwsl call, so Qwsl must already have run for this
            ' month.
            Wsl = pPodatki("Qwsl")
        Else
            Wsl = 0
        End If

        ' Only the generators in PovezaniGeneratorji are summed; a non-empty idGTV just enables
        ' the loop.
        If pPodatki("idGTV") <> "" Then
            Dim i As Int16
            Dim gen As GeneratorTV
            For i = 0 To povezaniG.Count - 1
                gen = povezaniG.Item(i)
                If gen.Item("idNamestitev") = 2 Then
                    Wsauxt = Wsauxt + gen.Item("Wsaux") * 0.25
                End If
            Next
        End If
        pPodatki("Qrwhs") = Wsl + Wsauxt
        Return pPodatki("Qrwhs")
    End Function
    ''' <summary>
    ''' Takes the largest QwslHranilnika among the linked generators for this month, with a floor of
    ''' 0, and stores it as Qwsl for Qrwhs to use.
    ''' </summary>
    Public Function Qwsl(ByVal mesec As Integer) As Double
        Dim rez As Double = 0
        Dim tmp As Double
        If pPodatki("idGTV") <> "" Then
            Dim i As Int16
            Dim gen As GeneratorTV
            For i = 0 To povezaniG.Count - 1
                gen = povezaniG.Item(i)
                tmp = gen.QwslHranilnika(mesec, pPodatki("topIzgubeAku"), pPodatki("NotranjaTempHranilnik"), pPodatki("volAku"))
                If tmp > rez Then
                    rez = tmp
                End If
            Next
            pPodatki("Qwsl") = rez
        Else
            pPodatki("Qwsl") = 0
        End If
        Return pPodatki("Qwsl")
    End Function

    ''' <summary>
    ''' Defaults for a new record: an empty idGTV means no generators, and idNamestitev 0 makes
    ''' PridobiVrednostiNamestitevHT set the temperature to 0.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idSistem") = -1
        pPodatki("idProjekt") = -1
        pPodatki("idHT") = -1
        pPodatki("naziv") = ""
        pPodatki("idGTV") = ""
        pPodatki("NazivGTV") = ""
        pPodatki("idNamestitev") = 0
        pPodatki("Namestitev") = ""
        pPodatki("privzeteVrednosti") = False

        pPodatki("volAku") = 0
        pPodatki("topIzgubeAku") = 0
        pPodatki("NotranjaTempHranilnik") = 0
    End Sub

    ''' <summary>
    ''' OleDb binds ? placeholders by position, not by parameter name, so the Add calls must follow
    ''' the column order of the INSERT; the numbering of the da variables does not matter.
    ''' </summary>
    Private Function VstaviSistem() As Boolean
        Dim sql As String
        Dim com As OleDb.OleDbCommand
        Dim da1, da2, da3, da4, da5, da6, da7, da8, da9 As OleDb.OleDbParameter

        sql = "INSERT INTO HranilnikToploteTV (idSistem, idProjekt, idHT, Naziv, idNamestitev, idGTV, privzeteVrednosti, volAku, topIzgubeAku) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        com = New OleDb.OleDbCommand(sql, con)
        da1 = com.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        da1.Value = pSistem.Id
        da2 = com.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        ' pSistem and its Projekt must be set before inserting.
        da2.Value = pSistem.Projekt.Id
        da3 = com.Parameters.Add("idHT", OleDb.OleDbType.Integer)
        da3.Value = pPodatki("idHT")
        da4 = com.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        da4.Value = pPodatki("naziv")
        da5 = com.Parameters.Add("idNamestitev", OleDb.OleDbType.Integer)
        da5.Value = pPodatki("idNamestitev")
        da6 = com.Parameters.Add("idGTV", OleDb.OleDbType.VarChar)
        da6.Value = pPodatki("idGTV")

        da7 = com.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        da7.Value = pPodatki("privzeteVrednosti")
        da9 = com.Parameters.Add("volAku", OleDb.OleDbType.Double)
        da9.Value = pPodatki("volAku")
        da8 = com.Parameters.Add("topIzgubeAku", OleDb.OleDbType.Double)
        da8.Value = pPodatki("topIzgubeAku")

        Try
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi hranilnik toplote>" & vbLf & ex.Message)
        End Try
        ' Returns True whenever no exception is thrown, so Shrani always goes on to read the new
        ' id.
        Return True
    End Function

    ''' <summary>
    ''' Same positional rule as the insert: idHTV is added last because its placeholder is in the
    ''' WHERE clause.
    ''' </summary>
    Private Sub AzurirajSistem()
        Dim sql As String
        Dim com As OleDb.OleDbCommand
        Dim da1, da2, da3, da4, da5, da6, da7 As OleDb.OleDbParameter

        sql = "UPDATE HranilnikToploteTV SET Naziv=?, idNamestitev=?, idGTV=?, privzeteVrednosti=?, volAku=?, topIzgubeAku = ? WHERE idHTV = ?"
        com = New OleDb.OleDbCommand(sql, con)
        da2 = com.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        da2.Value = pPodatki("naziv")
        da3 = com.Parameters.Add("idNamestitev", OleDb.OleDbType.Integer)
        da3.Value = pPodatki("idNamestitev")
        da4 = com.Parameters.Add("idGTV", OleDb.OleDbType.VarChar)
        da4.Value = pPodatki("idGTV")
        da5 = com.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        da5.Value = pPodatki("privzeteVrednosti")
        da7 = com.Parameters.Add("volAku", OleDb.OleDbType.Double)
        da7.Value = pPodatki("volAku")
        da6 = com.Parameters.Add("topIzgubeAku", OleDb.OleDbType.Double)
        da6.Value = pPodatki("topIzgubeAku")
        da1 = com.Parameters.Add("idHTV", OleDb.OleDbType.Integer)
        da1.Value = pId
        Try
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj hranilnik toplote>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a grid cell to a key; cells outside column 2 read as an empty string. Example:
    ''' getData(2, 2) looks up col2Strings(1), which is topIzgubeAku.
    ''' </summary>
    Public Function getData(ByVal row As Int16, ByVal col As Int16) As Object
        If RowColName(row, col) = "" Then
            Return ""
        Else
            Return pPodatki(RowColName(row, col))
        End If
    End Function
    ''' <summary>
    ''' Writes through the same mapping as getData.
    ''' </summary>
    Public Sub setData(ByVal row As Int16, ByVal col As Int16, ByVal data As Object)
        pPodatki(RowColName(row, col)) = data
    End Sub
    ''' <summary>
    ''' Rows are 1-based, so row must be 1 or 2 when col is 2.
    ''' </summary>
    Private Function RowColName(ByVal row As Int16, ByVal col As Int16) As String
        If col <> 2 Then
            Return ""
        End If
        Return col2Strings(row - 1)
    End Function

    ''' <summary>
    ''' Loads every column of this record into a new table named like the database table, with idHTV
    ''' as its primary key.
    ''' </summary>
    Private Function PridobiHranilnikToploteTVZaExport() As DataTable
        Dim sql As String
        sql = "SELECT * from HranilnikToploteTV where idHTV = ?"
        Dim com As New OleDb.OleDbCommand(sql, con)

        Dim da = com.Parameters.Add("idHTV", OleDb.OleDbType.Integer)
        da.Value = pId

        Dim table As DataTable
        Dim rdr As OleDb.OleDbDataReader = Nothing
        table = New DataTable("HranilnikToploteTV")
        Try
            rdr = com.ExecuteReader()
            table.Load(rdr, LoadOption.OverwriteChanges)
            ' The key lets Merge in NewExport match rows by idHTV, updating an exported row rather
            ' than adding it twice.
            table.PrimaryKey = New DataColumn() {table.Columns("idHTV")}
            Return table
        Catch ex As Exception
            Throw New Exception("<Pridobi HranilnikToploteTV za export>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds the table on the first export and merges into it on later ones, so many records can
    ''' share one DataSet.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim NewData As DataTable
        NewData = PridobiHranilnikToploteTVZaExport()
        If NewData IsNot Nothing Then
            If eds.Tables.Contains("HranilnikToploteTV") Then
                eds.Tables("HranilnikToploteTV").Merge(NewData)
            Else
                eds.Tables.Add(NewData)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies row rowNum of the imported table into the Hashtable, skipping column 0. It then maps
    ''' idGTV through PridobiImportIdGeneratorTVMulti, inserts the values as a new row and takes the
    ''' new id from PridobiIdent.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Int32)
        Dim i As Int16
        Dim tbl As DataTable
        tbl = eds.Tables("HranilnikToploteTV")

        For i = 1 To tbl.Columns.Count - 1
            ' Keys come from each column's Caption, which equals the column name unless it was
            ' changed.
            pPodatki(tbl.Columns(i).Caption) = tbl.Rows(rowNum).Item(i)
        Next
        pPodatki("idGTV") = PridobiImportIdGeneratorTVMulti(pPodatki("idGTV"))

        tbl.AcceptChanges()
        tbl = Nothing

        ' Inserts directly, whatever pNov is.
        VstaviSistem()
        pId = PridobiIdent()
    End Sub

    ''' <summary>
    ''' Filled by the caller through PovezaniGeneratorji; Qwsl and Qrwhs read its items as
    ''' GeneratorTV.
    ''' </summary>
    Dim povezaniG As ArrayList
    Public ReadOnly Property PovezaniGeneratorji() As ArrayList
        Get
            ' Created lazily, so the property never returns Nothing.
            If povezaniG Is Nothing Then povezaniG = New ArrayList
            Return povezaniG
        End Get
    End Property

    Public zaporedna As Integer = 0

End Class
