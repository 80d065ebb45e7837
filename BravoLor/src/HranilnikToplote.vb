''' <summary>
''' Keeps one row of the HranilnikToplote table as a name-to-value Hashtable. Pridobi loads it
''' through a join with NamestitevGT and NacinDelovanja, then adds the linked generator names and
''' the NamestitevGT temperature. Shrani writes it back, inserting or updating depending on how the
''' object was constructed. The monthly methods Qhsl, Qrhhs, Qwsl and Qrwhs read the same Hashtable
''' and the connected generator list, and cache each result under its own key, so Qrhhs and Qrwhs
''' depend on Qhsl and Qwsl having run first. getData/setData expose two keys to a grid, and
''' NewExport/NewImport move the row through a DataSet.
''' </summary>
Public Class HranilnikToplote
    ''' <summary>
    ''' -1 means the object has no database row yet; Pridobi returns at once while it is -1.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Keys are the column names or aliases of the SELECTs plus computed results such as Qhsl,
    ''' Qrhhs, Qwsl and Qrwhs.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Becomes True only when Pridobi actually read a row.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Decides whether Shrani inserts (True) or updates (False).
    ''' </summary>
    Private pNov As Boolean = False
    Private pSistem As SistemOgrevanja
    ''' <summary>
    ''' Grid row 1 maps to volAku and row 2 to topIzgubeAku, both in column 2 only.
    ''' </summary>
    Private col2Strings() As String = {"volAku", "topIzgubeAku"}
    ''' <summary>
    ''' Created lazily by PovezaniGeneratorji, but Qhsl, Qwsl and Qrwhs read this field directly, so
    ''' the property must have been accessed before them whenever idGT is not empty.
    ''' </summary>
    Private povezaniG As ArrayList
    Public zaporedna As Integer = 0

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal value As Object)
            pPodatki(ime) = value
        End Set
    End Property

    Public Property Sistem() As SistemOgrevanja
        Get
            Return pSistem
        End Get
        Set(ByVal value As SistemOgrevanja)
            pSistem = value
        End Set
    End Property

    Public ReadOnly Property ZaOgrevanje() As Boolean
        Get
            ' idNacinDelovanja 1 or 3 counts as heating; 3 satisfies both this and ZaTV.
            Return (pPodatki("idNacinDelovanja") = 1 OrElse pPodatki("idNacinDelovanja") = 3)
        End Get
    End Property

    Public ReadOnly Property ZaTV() As Boolean
        Get
            ' idNacinDelovanja 2 or 3 counts as TV.
            Return (pPodatki("idNacinDelovanja") = 2 OrElse pPodatki("idNacinDelovanja") = 3)
        End Get
    End Property

    Public ReadOnly Property SamoZaTV() As Boolean
        Get
            ' Only 2 means TV alone; 3 returns False here although ZaTV is True.
            Return (pPodatki("idNacinDelovanja") = 2)
        End Get
    End Property

#Region "Konstruktorji"
    ''' <summary>
    ''' Creates an object with default values and no database read; pass nov True so the first
    ''' Shrani inserts.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemOgrevanja, ByVal nov As Boolean)
        pNov = nov
        pSistem = sistem

        InitVrednosti()
    End Sub

    ''' <summary>
    ''' Loads an existing row by id; pNov stays False, so Shrani will update that row.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemOgrevanja, ByVal id As Integer)
        pId = id
        pSistem = sistem

        InitVrednosti()
        Pridobi()
    End Sub
#End Region

    Public ReadOnly Property PovezaniGeneratorji() As ArrayList
        Get
            If povezaniG Is Nothing Then
                povezaniG = New ArrayList
            End If
            Return povezaniG
        End Get
    End Property

#Region "Insert,Update,Pridobi"
    ''' <summary>
    ''' Rebuilds the Hashtable from the database: the main row, then NazivGT from the linked
    ''' generators, then the installation temperature via PridobiTabelaricneVrednosti.
    ''' </summary>
    Public Sub Pridobi()
        If pId = -1 Then Exit Sub

        Dim cmd As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim cmdt As String = "SELECT a.naziv, a.idNamestitev, b.Naziv as Namestitev, a.idGT,  a.privzeteVrednosti, " & _
                          "a.volAku, a.topIzgubeAku, a.idNacinDelovanja, c.Naziv as NacinDelovanja FROM " & _
                          "((HranilnikToplote a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id) " & _
                          "INNER JOIN NacinDelovanja as c ON a.idNacinDelovanja = c.Id) WHERE a.idHT=?"
        Dim i As Short
        Dim p As OleDb.OleDbParameter
        Dim g As GeneratorjiToplote

        ' Clearing first means that when no row matches, the defaults from InitVrednosti are gone
        ' as well and Valid stays False.
        pValid = False
        pPodatki.Clear()

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)
        p = cmd.Parameters.Add("idHT", OleDb.OleDbType.Integer)
        p.Value = pId

        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    If IsDBNull(reader.GetValue(i)) Then
                        ' DBNull becomes "" so later string comparisons such as the idGT check do
                        ' not meet DBNull.
                        pPodatki(reader.GetName(i)) = ""
                    Else
                        pPodatki(reader.GetName(i)) = reader.GetValue(i)
                    End If
                Next
                pValid = True
            End If

            'Preberi lastnosti generatorja, ki je povezan s pečjo
            If (pPodatki("idGT") <> "") Then
                ' idGT is passed as a string to PridobiPoVecId, and the names it returns are
                ' stored as NazivGT.
                g = New GeneratorjiToplote(pSistem)
                g.PridobiPoVecId(CStr(pPodatki("idGT")))
                pPodatki("NazivGT") = g.VrniNazive()
            End If

            'Pridobi še tabelarične podatke

            PridobiTabelaricneVrednosti()
        Catch ex As Exception
            ' Only the message of the inner exception is kept, prefixed with a tag naming this
            ' operation.
            Throw New Exception("<Pridobi hranilnik toplote>" & vbLf & ex.Message)
        Finally
            ' The reader is closed on success and on error alike.
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Public Sub PridobiTabelaricneVrednosti()
        PridobiVrednostiNamestitevHT()
    End Sub

    ''' <summary>
    ''' Stores the installation temperature under the alias NotranjaTempHranilnik, which Qhsl and
    ''' Qwsl pass on to the generators.
    ''' </summary>
    Public Sub PridobiVrednostiNamestitevHT()
        Dim cmd As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim cmdt As String = "SELECT a.Temp as NotranjaTempHranilnik FROM NamestitevGT a WHERE a.Id=?"
        Dim i As Short
        Dim p As OleDb.OleDbParameter

        ' An idNamestitev of 0 or less skips the query and sets the temperature to 0; new objects
        ' take this path because InitVrednosti sets 0.
        If pPodatki("idNamestitev") <= 0 Then
            pPodatki("NotranjaTempHranilnik") = 0
            Exit Sub
        End If

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)
        p = cmd.Parameters.Add("Id", OleDb.OleDbType.Integer)
        p.Value = pPodatki("idNamestitev")

        Try
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    ' Unlike Pridobi, values are stored as read, so a DBNull temperature stays
                    ' DBNull.
                    pPodatki(reader.GetName(i)) = reader.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti Namestitev HT>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' After an insert, the new id is taken from skupni.PridobiIdent and pNov is cleared, so the
    ''' next call updates the same row.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            ' VstaviSistem returns True or throws, so this branch runs whenever no exception
            ' occurred.
            If VstaviSistem() Then
                pId = skupni.PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row with the current pId; the object's own data is left unchanged.
    ''' </summary>
    Public Sub Brisi()
        Dim cmdt As String = "Delete FROM HranilnikToplote WHERE idHT = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)

        p = cmd.Parameters.Add("idHT", OleDb.OleDbType.Integer)
        p.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši hranilnik toplote>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets defaults: idNacinDelovanja 1 (heating only), empty idGT so no generator work is done,
    ''' and Qwsl 0 so Qrwhs reads 0 before Qwsl has run.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idSistem") = -1
        pPodatki("idProjekt") = -1
        pPodatki("naziv") = ""
        pPodatki("idGT") = ""
        pPodatki("NazivGT") = ""
        pPodatki("idNamestitev") = 0
        pPodatki("Namestitev") = ""
        pPodatki("privzeteVrednosti") = False
        pPodatki("volAku") = 0
        pPodatki("topIzgubeAku") = 0
        pPodatki("NotranjaTempHranilnik") = 0
        pPodatki("idNacinDelovanja") = 1
        pPodatki("Qwsl") = 0
    End Sub

#Region "Insert,Update,Delete,Pridobi"
    ''' <summary>
    ''' OleDb binds ? placeholders by position, so the parameters must be added in the same order as
    ''' the column list; idSistem and idProjekt are written only here, never by the update.
    ''' </summary>
    Private Function VstaviSistem() As Boolean
        Dim cmdt As String = "INSERT INTO HranilnikToplote (idSistem, idProjekt, Naziv, idNamestitev, " & _
                                "idGT, privzeteVrednosti, volAku, topIzgubeAku, idNacinDelovanja) " & _
                                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim cmd As OleDb.OleDbCommand

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)

        Dim idGT, idNamestitev, topIzgubeAku, volAku, privzetePodrocje, zapSis, Naziv, idProjekt, idNacinDelovanja As OleDb.OleDbParameter

        zapSis = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        zapSis.Value = pSistem.Id

        idProjekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        idProjekt.Value = pSistem.Projekt.Id

        Naziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        Naziv.Value = pPodatki("naziv")

        idNamestitev = cmd.Parameters.Add("idNamestitev", OleDb.OleDbType.Integer)
        idNamestitev.Value = pPodatki("idNamestitev")

        idGT = cmd.Parameters.Add("idGT", OleDb.OleDbType.VarChar)
        idGT.Value = pPodatki("idGT")

        privzetePodrocje = cmd.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        privzetePodrocje.Value = pPodatki("privzeteVrednosti")

        volAku = cmd.Parameters.Add("volAku", OleDb.OleDbType.Double)
        volAku.Value = pPodatki("volAku")

        topIzgubeAku = cmd.Parameters.Add("topIzgubeAku", OleDb.OleDbType.Double)
        topIzgubeAku.Value = pPodatki("topIzgubeAku")

        idNacinDelovanja = cmd.Parameters.Add("idNacinDelovanja", OleDb.OleDbType.Integer)
        idNacinDelovanja.Value = pPodatki("idNacinDelovanja")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi hranilnik toplote>" & vbLf & ex.Message)
        End Try

        ' Reached only when ExecuteNonQuery did not throw.
        Return True
    End Function

    ''' <summary>
    ''' Writes the editable columns back to the row with the current pId.
    ''' </summary>
    Private Sub AzurirajSistem()
        Dim cmdt As String = "UPDATE HranilnikToplote SET Naziv=?, idNamestitev=?, idGT=?, privzeteVrednosti=?, volAku=?, " & _
                                "topIzgubeAku = ?, idNacinDelovanja = ? WHERE idHT = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim idHT As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)

        Dim idGT, idNamestitev, topIzgubeAku, volAku, privzetePodrocje, Naziv, idNacinDelovanja As OleDb.OleDbParameter

        Naziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        Naziv.Value = pPodatki("naziv")

        idNamestitev = cmd.Parameters.Add("idNamestitev", OleDb.OleDbType.Integer)
        idNamestitev.Value = pPodatki("idNamestitev")

        idGT = cmd.Parameters.Add("idGT", OleDb.OleDbType.VarChar)
        idGT.Value = pPodatki("idGT")

        privzetePodrocje = cmd.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        privzetePodrocje.Value = pPodatki("privzeteVrednosti")

        volAku = cmd.Parameters.Add("volAku", OleDb.OleDbType.Double)
        volAku.Value = pPodatki("volAku")

        topIzgubeAku = cmd.Parameters.Add("topIzgubeAku", OleDb.OleDbType.Double)
        topIzgubeAku.Value = pPodatki("topIzgubeAku")

        idNacinDelovanja = cmd.Parameters.Add("idNacinDelovanja", OleDb.OleDbType.Integer)
        idNacinDelovanja.Value = pPodatki("idNacinDelovanja")

        ' Added last because the WHERE placeholder is the last ? in the statement.
        idHT = cmd.Parameters.Add("idHT", OleDb.OleDbType.Integer)
        idHT.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj hranilnik toplote>" & vbLf & ex.Message)
        End Try
    End Sub

#End Region

#Region "get,set Vrednosti - za GenTable"

    ''' <summary>
    ''' Only column 2 maps to a key; every other column yields "". For example, row 1, column 2
    ''' returns volAku.
    ''' </summary>
    Public Function getData(ByVal row As Short, ByVal col As Short) As Object
        If RowColName(row, col) = "" Then Return ""
        Return pPodatki(RowColName(row, col))
    End Function

    ''' <summary>
    ''' For any column other than 2, RowColName returns "", so the value is stored under the empty
    ''' key.
    ''' </summary>
    Public Sub setData(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        pPodatki(RowColName(row, col)) = data
    End Sub

    Private Function RowColName(ByVal row As Short, ByVal col As Short) As String
        If col = 2 Then
            ' Rows are 1-based: row 2 reads index 1, topIzgubeAku.
            Return col2Strings(row - 1)
        End If
        Return ""
    End Function
#End Region

#Region "Export - Import"
    ''' <summary>
    ''' Loads the full row into a table named HranilnikToplote, keyed on idHT, so that Merge can
    ''' match rows by id.
    ''' </summary>
    Private Function PridobiHranilnikToploteZaExport() As DataTable
        Dim cmdt As String = "SELECT * from HranilnikToplote where idHT = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim dt As DataTable

        cmd = New OleDb.OleDbCommand(cmdt, skupni.con)

        p = cmd.Parameters.Add("idHT", OleDb.OleDbType.Integer)
        p.Value = pId

        dt = New DataTable("HranilnikToplote")

        Try
            reader = cmd.ExecuteReader()
            dt.Load(reader, LoadOption.OverwriteChanges)
            dt.PrimaryKey = New DataColumn() {dt.Columns("idHT")}
            Return dt
        Catch ex As Exception
            Throw New Exception("<Pridobi HranilnikToplote za export>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function

    ''' <summary>
    ''' The first export adds the table to the DataSet; later exports merge into it, and because of
    ''' the idHT primary key, a row with the same id is overwritten rather than duplicated.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim dt As DataTable = PridobiHranilnikToploteZaExport()

        If Not dt Is Nothing Then
            If eds.Tables.Contains("HranilnikToplote") Then
                eds.Tables("HranilnikToplote").Merge(dt)
            Else
                eds.Tables.Add(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the columns of row rowNum into the Hashtable by caption, inserts them as a new row
    ''' and takes the new id.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim dt As DataTable = eds.Tables("HranilnikToplote")
        Dim ii As Short

        ' Starting at 1 skips column 0, so the source row's id is not copied.
        For ii = 1 To dt.Columns.Count - 1
            pPodatki(dt.Columns(ii).Caption) = dt.Rows(rowNum).Item(ii)
        Next

        'Popravi idGT
        pPodatki("idGT") = skupni.PridobiImportIdGeneratorMulti(CStr(pPodatki("idGT")))
        dt.AcceptChanges()
        dt = Nothing

        ' The insert uses pSistem for idSistem and idProjekt, so the row is attached to the
        ' importing system, not to the exported one.
        VstaviSistem()
        pId = skupni.PridobiIdent()
    End Sub
#End Region

    ''' <summary>
    ''' Delegates to the system, always passing False as the second argument.
    ''' </summary>
    Public Function Qn(Optional ByVal recalc As Boolean = False) As Double
        Return pSistem.Qn(recalc, False)
    End Function

    ''' <summary>
    ''' Returns the largest value among the connected generators for month mesec and caches it as
    ''' Qhsl; with an empty idGT it returns 0.
    ''' </summary>
    Public Function Qhsl(ByVal mesec As Integer, Optional ByVal razmerjeVol As Double = 1.0) As Double
        pPodatki("Qhsl") = 0

        Dim najvecjeQhsl As Double = 0.0
        Dim qhslGen As Double
        Dim izgube As Double = (pPodatki("topIzgubeAku"))

        ' The volume ratio applies only to mode 3 (heating and TV); any other mode forces it to 1.
        If pPodatki("idNacinDelovanja") <> 3 Then
            razmerjeVol = 1
        End If

        ' With default values and a ratio other than 1, losses are recomputed from the scaled
        ' volume. For example, volAku 200 with ratio 0.5 gives 0.4 + 0.14·100^0.45 ≈ 1.51; with a
        ' ratio of 1, the stored topIzgubeAku is used unchanged.
        If razmerjeVol <> 1.0 Then
            If (pPodatki("privzeteVrednosti")) Then
                izgube = 0.4 + 0.14 * (CDbl(pPodatki("volAku") * razmerjeVol) ^ 0.45)
            Else
                izgube = izgube * razmerjeVol
            End If
        End If
        'Preveri
        If (pPodatki("idGT") <> "") Then
            Dim i As Short

            ' Each generator is given the scaled volume, the same losses and the installation
            ' temperature, and the maximum is kept.
            For i = 0 To povezaniG.Count - 1
                Dim g As GeneratorToplote = CType(povezaniG(i), GeneratorToplote)

                qhslGen = g.Qhsl(mesec, pPodatki("volAku") * razmerjeVol, izgube, pPodatki("NotranjaTempHranilnik"))

                If qhslGen > najvecjeQhsl Then
                    najvecjeQhsl = qhslGen
                End If
            Next
            pPodatki("Qhsl") = najvecjeQhsl
        Else
            pPodatki("Qhsl") = 0
        End If
        Return pPodatki("Qhsl")
    End Function

    ''' <summary>
    ''' idNamestitev below 2 gives 0. Otherwise, once Qhsl has stored a value, it is reused as is,
    ''' whatever mesec and razmerjeVol are passed; Qhsl is computed only if that key was never set.
    ''' </summary>
    Public Function Qrhhs(ByVal mesec As Integer, Optional ByVal razmerjeVol As Double = 1.0) As Double
        If pPodatki("idNamestitev") < 2 Then
            pPodatki("Qrhhs") = 0
        ElseIf pPodatki.ContainsKey("Qhsl") Then
            pPodatki("Qrhhs") = pPodatki("Qhsl")
        Else
            pPodatki("Qrhhs") = Qhsl(mesec, razmerjeVol)
        End If
        Return (pPodatki("Qrhhs"))
    End Function

    ''' <summary>
    ''' Like Qhsl, but with losses chosen for each generator: with default values, the generator's
    ''' own estimate for the scaled volume, otherwise topIzgubeAku times the ratio.
    ''' </summary>
    Public Function Qwsl(ByVal mesec As Integer, Optional ByVal razmerjeVol As Double = 1.0) As Double
        pPodatki("Qwsl") = 0

        Dim najvecjeQwsl As Double = 0.0
        Dim qwslGen As Double
        Dim izgube As Double = (pPodatki("topIzgubeAku"))

        If pPodatki("idNacinDelovanja") <> 3 Then
            razmerjeVol = 1
        End If

        If (pPodatki("idGT") <> "") Then
            Dim i As Short

            For i = 0 To povezaniG.Count - 1
                Dim g As GeneratorToplote = CType(povezaniG(i), GeneratorToplote)

                If pPodatki("privzeteVrednosti") Then
                    izgube = g.InformativneIzgubeHranilnika(pPodatki("volAku") * razmerjeVol, pPodatki("NotranjaTempHranilnik"))
                Else
                    izgube = CDbl(pPodatki("topIzgubeAku")) * razmerjeVol
                End If

                ' The largest result over the generators becomes Qwsl; with an empty idGT it is 0.
                qwslGen = g.QwslHranilnika(mesec, izgube, pPodatki("NotranjaTempHranilnik"), pPodatki("volAku") * razmerjeVol)

                If qwslGen > najvecjeQwsl Then
                    najvecjeQwsl = qwslGen
                End If
            Next

            pPodatki("Qwsl") = najvecjeQwsl
        Else
            pPodatki("Qwsl") = 0
        End If

        Return pPodatki("Qwsl")
    End Function

    ''' <summary>
    ''' Uses the Qwsl cached by the last Qwsl call and does not recompute it, and does so only when
    ''' idNamestitev is exactly 2 (Qrhhs also accepts higher values).
    ''' </summary>
    Public Function Qrwhs(ByVal mesec As Integer) As Double
        Dim Qsl As Double
        Dim Qaux As Double = 0.0

        If pPodatki("idNamestitev") = 2 Then
            Qsl = pPodatki("Qwsl")
        Else
            Qsl = 0.0
        End If

        If (pPodatki("idGT") <> "") Then
            Dim i As Short
            For i = 0 To povezaniG.Count - 1
                Dim g As GeneratorToplote = CType(povezaniG(i), GeneratorToplote)

                ' A quarter of Wsaux is added for each generator whose own idNamestitev is 2. For
                ' example, two such generators with Wsaux 40 and 20 give Qaux 15.
                If g("idNamestitev") = 2 Then
                    Qaux += g("Wsaux") * 0.25
                End If
            Next
        End If

        pPodatki("Qrwhs") = Qsl + Qaux
        Return pPodatki("Qrwhs")
    End Function

End Class
