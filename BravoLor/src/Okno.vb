' Holds one window record from an OleDb database as a Hashtable of column values, filled from a
' joined query, from defaults for a new window, or from an imported DataSet row. Shrani first
' serializes the attached DorvinoOkno object into the "XML" entry and then inserts or updates the
' row. Pridobi reads the row back and rebuilds that object from the same entry. The derived values
' Fs, Fc, Zascita, As_ and Status are computed from the hashtable and the zone's "SifraN" code,
' and each save writes them into the row. Every command runs on the shared connection con, and
' failures are rethrown with a tag naming the operation at the start of the message.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Public Class Okno

#Region " Lastnosti "

    ''' <summary>
    ''' -1 means there is no database row: PridobiOkno then clears the data and returns without
    ''' querying, and delete or update commands match no row.
    ''' </summary>
    Private pId As Integer = -1
    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property

    ''' <summary>
    ''' Keys are column names or aliases from the queries in PridobiOkno and OsveziTipOkna, or
    ''' column captions from an import table. The default Item property exposes the table directly,
    ''' so callers can read or set any key, and a key that was never set reads as Nothing.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Becomes True only when PridobiOkno or OsveziTipOkna finds a row. PridobiOkno resets it to
    ''' False before querying.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' The underlying values 0, 1 and 2 are stored in the SencilaStalno column as an unsigned tiny
    ''' int, and Fc and FcOgrevanje compare the stored value against these members.
    ''' </summary>
    Public Enum SencilaEnum
        SpuscenaPoleti
        SpuscenaStalno
        SpuscenaNikoli
    End Enum

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property


    Private pProjekt As Projekt
    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property


    Private pCona As Cona
    Public Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal Value As Cona)
            pCona = Value
        End Set
    End Property

    ''' <summary>
    ''' Shrani inserts while this is True and clears it after a successful insert, so later saves on
    ''' the same object update instead.
    ''' </summary>
    Private pNov As Boolean = False
    Public ReadOnly Property Nova() As Boolean
        Get
            Return pNov
        End Get
    End Property

    ''' <summary>
    ''' This object travels through the "XML" entry: a serialized string when set, and an empty
    ''' string when it is Nothing.
    ''' </summary>
    Public tso As DorvinoOkno = Nothing
#End Region

#Region " Metode "

    ''' <summary>
    ''' Constructor for a new window: it only fills defaults, does not touch the database, and
    ''' leaves Id at -1.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal nov As Boolean)
        pNov = nov

        pProjekt = projekt
        pCona = cona

        InitPodatki()
    End Sub

    ''' <summary>
    ''' Constructor for an existing window: it loads the row and its XML object at once, so database
    ''' or deserialization errors surface from New.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        pCona = cona

        Pridobi()
    End Sub

    Public Sub Pridobi()
        ' PridobiOkno must run first, because it fills the XML key that DeSerializeDorvinoOkno
        ' reads.
        Try
            PridobiOkno()
            DeSerializeDorvinoOkno()
        Catch ex As Exception
            ' Only the message is kept, so callers see a plain Exception without the original type
            ' or stack trace.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Serializing must come first because both VstaviOkno and AzurirajOkno send the current "XML"
    ''' entry. If the insert throws, pNov stays True.
    ''' </summary>
    Public Sub Shrani()
        SerializeDorvinoOkno()
        If pNov Then
            ' VstaviOkno either returns True or throws, so the flag is cleared only after the
            ' insert ran.
            If VstaviOkno() Then
                pNov = False
            End If
        Else
            AzurirajOkno()
        End If
    End Sub

    Public Sub Brisi()
        BrisiOkno()
    End Sub

    ''' <summary>
    ''' With an empty direction the factor is 1. Otherwise only the first character of Smer is
    ''' passed, together with Kot1, Kot2 and Kot3, to VrednostFh, VrednostFo and VrednostFf, and the
    ''' three results are multiplied: returns of 0.9, 0.8 and 1 give 0.72. The result is also cached
    ''' in FaktorSencenja, which As_ reads.
    ''' </summary>
    Public Function Fs() As Double
        Dim smer As String = pPodatki("Smer")
        Dim fs_ As Double
        If smer = "" Then
            fs_ = 1
        Else
            smer = smer.Substring(0, 1)
            fs_ = VrednostFh(pPodatki("Kot1"), smer) * VrednostFo(pPodatki("Kot2"), smer) * VrednostFf(pPodatki("Kot3"), smer)
        End If

        pPodatki("FaktorSencenja") = fs_
        Return fs_
    End Function

    ''' <summary>
    ''' Returns 1 for zone code "000", for shades that are never lowered, or when reading or
    ''' multiplying the stored factors throws, for example on DBNull. Otherwise it returns FcZnotraj
    ''' * FcZunaj, so 0.5 and 0.6 give 0.3.
    ''' </summary>
    Public Function Fc() As Double
        Dim fc_ As Double = 1
        If pCona("SifraN") <> "000" Then
            Try
                If pPodatki("SencilaStalno") = SencilaEnum.SpuscenaNikoli Then
                    fc_ = 1
                Else
                    fc_ = pPodatki("FcZnotraj") * pPodatki("FcZunaj")
                End If
            Catch ex As Exception
                fc_ = 1
            End Try
        End If
        Return fc_
    End Function

    ''' <summary>
    ''' The heating factor uses Fc only when the shades are permanently lowered and is 1 in every
    ''' other case. The cooling factor below always equals Fc. Both are written on save.
    ''' </summary>
    Private Function FcOgrevanje() As Double
        If pCona("SifraN") <> "000" Then
            If pPodatki("SencilaStalno") = SencilaEnum.SpuscenaStalno Then
                Return Fc()
            Else
                Return 1
            End If
        Else
            Return 1
        End If
    End Function

    Private Function FcHlajenje() As Double
        Return Fc()
    End Function

    ''' <summary>
    ''' For example, EnergPrehZasteklitve 0.6 with Fs 0.72 and Fc 0.3 gives about 0.13. Because it
    ''' calls Fs, each call also rewrites FaktorSencenja.
    ''' </summary>
    Public Function Zascita() As Double
        If pCona("SifraN") <> "000" Then
            Return pPodatki("EnergPrehZasteklitve") * Fs() * Fc()
        Else
            Return 0.0
        End If
    End Function

    ''' <summary>
    ''' Returns 2 or 1, and the rule depends on the selected project's regulation. Under
    ''' Pravilnik2010 the result is 2 when Zascita exceeds 0.5 and the whole Smer string is not "S".
    ''' Under any other regulation the result is 2 when Zascita exceeds 0.5 and Povrsina exceeds
    ''' 0.5. A Zascita of 0.13 therefore gives 1 under either rule.
    ''' </summary>
    Public Function Status() As Byte
        Status = 2

        If izbraniProjekt("Pravilnik") = PravilnikEnum.Pravilnik2010 Then
            If Zascita() > 0.5 AndAlso pPodatki("Smer") <> "S" Then
                Status = 2
            Else
                Status = 1
            End If
        Else
            ' And evaluates both sides, so Povrsina is read and converted even when Zascita is at
            ' most 0.5.
            If Zascita() > 0.5 And pPodatki("Povrsina") > 0.5 Then
                Status = 2
            Else
                Status = 1
            End If
        End If
    End Function

    ''' <summary>
    ''' Uses the cached FaktorSencenja and does not call Fs: Povrsina 2, FaktorSencenja 0.72 and
    ''' EnergPrehOkna 0.5 give 2 * 0.72 * 0.5 * 0.9 = 0.648. Zone code "000" gives 0.
    ''' </summary>
    Public ReadOnly Property As_() As Double
        Get
            If pCona("SifraN") <> "000" Then
                Return pPodatki("Povrsina") * pPodatki("FaktorSencenja") * pPodatki("EnergPrehOkna") * 0.9
            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reloads the row (and the XML object), recomputes Status, and writes only the Status column,
    ''' and only when the new value differs from the loaded one.
    ''' </summary>
    Public Sub AzurirajPoPravilniku()
        Pridobi()
        Dim statusZac As String = pPodatki("Status")
        pPodatki("Status") = Status()

        If pPodatki("Status") <> statusZac Then
            AzurirajStatusOkna()
        End If
    End Sub

    ''' <summary>
    ''' Copies the whole row into a DataTable named "Okno" and keys it on idOkno, so that a Merge in
    ''' NewExport matches rows by id. An id with no row yields an empty table.
    ''' </summary>
    Private Function PridobiOknoZaExport() As DataTable
        Dim sqlC As String = "SELECT * from Okno where idOkno = ?"
        Dim reader As OleDbDataReader = Nothing

        Dim cmd As New OleDbCommand(sqlC, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idOkno", OleDbType.Integer)
        par.Value = pId
        Dim Okno As New DataTable("Okno")

        Try
            reader = cmd.ExecuteReader
            Okno.Load(reader, LoadOption.OverwriteChanges)

            Okno.PrimaryKey = New DataColumn() {Okno.Columns("idOkno")}

            Return Okno
        Catch ex As Exception
            Throw New Exception("<Pridobi Okno za export>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Function

    Public Sub NewExport(ByVal eds As DataSet)
        Dim dt As DataTable = PridobiOknoZaExport()

        ' A table named "Okno" already in the DataSet is merged into, and otherwise this table is
        ' added. The window type follows only when it is not predefined, which relies on idTipOkno
        ' having been loaded.
        If Not dt Is Nothing Then
            If eds.Tables.Contains("Okno") Then
                eds.Tables("Okno").Merge(dt)
            Else
                eds.Tables.Add(dt)
            End If
            Dim [to] As New TipOkno(CInt(pPodatki("idTipOkno")))
            If [to]("Preddefiniran") = False Then
                [to].NewExport(eds)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies row rowNum of the import table into the hashtable by column caption, starting at
    ''' column 1 so column 0 is not copied. It then imports the window type and inserts the window
    ''' under this object's project and zone. Finally it takes the new id from PridobiIdent, reloads
    ''' the joined row, and updates it so that the computed columns are written.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Short)
        Dim dt As DataTable = eds.Tables("Okno")
        Dim j As Int16

        For j = 1 To dt.Columns.Count - 1
            pPodatki(dt.Columns(j).Caption) = dt.Rows(rowNum).Item(j)
        Next
        dt.AcceptChanges()
        dt = Nothing

        Dim [to] As New TipOkno(True)
        ' A positive id returned by the type import replaces the type id from the imported row.
        ' Otherwise the imported id is kept.
        Dim idtip As Integer = [to].NewImport(eds, pPodatki("idTipOkno"))
        If idtip > 0 Then pPodatki("idTipOkno") = idtip
        VstaviOkno()
        pId = PridobiIdent()
        ' PridobiOkno clears the hashtable and refills it from the joined query, so only the
        ' database values survive into the following update.
        PridobiOkno()
        AzurirajOkno()
    End Sub

    ''' <summary>
    ''' No indentation and no newline handling keep the serialized object as a single-line string in
    ''' the XML column.
    ''' </summary>
    Public Sub SerializeDorvinoOkno()
        If tso Is Nothing Then
            pPodatki("XML") = ""
        Else
            Dim xmlWriterSettings As New XmlWriterSettings()
            xmlWriterSettings.Indent = False
            xmlWriterSettings.NewLineHandling = NewLineHandling.None
            Dim swo As New StringWriter
            Dim xmlTextWriter As XmlWriter = XmlWriter.Create(swo, xmlWriterSettings)
            Dim SerializerObj As New XmlSerializer(GetType(DorvinoOkno))
            SerializerObj.Serialize(xmlTextWriter, Me.tso)
            pPodatki("XML") = swo.ToString()
        End If
    End Sub

    ''' <summary>
    ''' A DBNull from the database is normalised to an empty string first, so the empty check below
    ''' covers both cases. After deserializing, InitExtra is called with the object's own id.
    ''' </summary>
    Public Sub DeSerializeDorvinoOkno()
        If IsDBNull(pPodatki("XML")) Then pPodatki("XML") = ""
        If pPodatki("XML") = "" Then
            tso = Nothing
        Else
            Dim sro As New StringReader(pPodatki("XML"))
            Dim SerializerObj As New XmlSerializer(GetType(DorvinoOkno))
            Me.tso = CType(SerializerObj.Deserialize(sro), DorvinoOkno)
            tso.InitExtra(tso.id)
        End If
    End Sub

#Region " Privatne metode "

    ''' <summary>
    ''' These are the defaults for a new window: Povrsina and Smer start as empty strings, so Fs
    ''' returns 1. Both shades point to id 1 with matching names, both shade factors are 1, and
    ''' glazing share is 0.7.
    ''' </summary>
    Private Sub InitPodatki()
        pPodatki("Naziv") = ""
        pPodatki("Povrsina") = ""
        pPodatki("Smer") = ""
        pPodatki("Naklon") = 90
        pPodatki("Kot1") = 0
        pPodatki("Kot2") = 0
        pPodatki("Kot3") = 0
        pPodatki("idSencilaZunaj") = 1 'Privzeto: Okno brez senčila
        pPodatki("SenciloZunaj") = "Okno brez senčila" 'Privzeto: Okno brez senčila
        pPodatki("idSencilaZnotraj") = 1 'Privzeto: Okno brez senčila
        pPodatki("SenciloZnotraj") = "Okno brez senčila" 'Privzeto: Okno brez senčila
        pPodatki("FcZnotraj") = 1
        pPodatki("FcZunaj") = 1
        pPodatki("FaktorSencenja") = 0
        pPodatki("SencilaStalno") = SencilaEnum.SpuscenaPoleti
        pPodatki("As") = 0
        pPodatki("FcOgrevanje") = 0
        pPodatki("FcHlajenje") = 0
        pPodatki("Zascita") = 0
        pPodatki("Status") = 1
        pPodatki("DelezZasteklitve") = 0.7
        pPodatki("TopPrehOkna") = 0
        pPodatki("EnergPrehOkna") = 0

        pPodatki("XML") = ""
    End Sub

    ''' <summary>
    ''' The inner joins return no row when the type or either shade is missing, leaving pValid False
    ''' and the hashtable empty. The aliases NazivTip, SenciloZnotraj, SenciloZunaj and TopPrehVrat
    ''' become hashtable keys, and only the first row is read.
    ''' </summary>
    Private Sub PridobiOkno()
        Dim sqlC As String = "SELECT a.Naziv, a.Povrsina, a.Smer, a.Naklon, a.Kot1, a.Kot2, a.Kot3, a.FaktorSencenja, a.XML, a.idTipOkno, a.idSencilaZunaj, a.idSencilaZnotraj, " & _
         "a.SencilaStalno, a.As, b.Naziv as NazivTip, a.TopPrehOkna, a.EnergPrehOkna, a.DelezZasteklitve, c.Naziv AS SenciloZnotraj, c.FcZnotraj, " & _
         "d.Naziv AS SenciloZunaj, d.FcZunaj, a.FcOgrevanje, a.FcHlajenje, a.Zascita, a.Status, b.TopPrehZasteklitve, " & _
         "b.TopPrehOkvirja, b.EnergPrehZasteklitve, b.JeOkno, b.TopPrehOkna as TopPrehVrat " & _
         "FROM (((Okno a INNER JOIN TipOkno b ON a.idTipOkno = b.idTipOkno) " & _
         "INNER JOIN Sencilo c ON a.idSencilaZnotraj = c.idSencilo) " & _
         "INNER JOIN Sencilo d ON a.idSencilaZunaj = d.idSencilo) WHERE a.idOkno = ?"
        Dim i As Int16
        Dim reader As OleDbDataReader = Nothing
        pValid = False
        ' Clearing first keeps keys from an earlier load or from InitPodatki from surviving a
        ' reload.
        pPodatki.Clear()
        If pId = -1 Then Exit Sub

        Dim cmd As New OleDbCommand(sqlC, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idOkno", OleDbType.Integer)
        par.Value = pId

        Try
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    pPodatki(reader.GetName(i)) = reader.GetValue(i)
                Next i
                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi okno>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so the order of the Add calls must match the
    ''' column list, and parameter names are ignored. For example, Povrsina goes through the
    ''' parameter named Prehodnost. As, FcOgrevanje, FcHlajenje and Status are computed here, while
    ''' Zascita is taken from the hashtable.
    ''' </summary>
    Private Function VstaviOkno() As Boolean

        Dim sqlC As String = "INSERT INTO Okno " & _
        "(Naziv, Povrsina, Smer, Naklon, Kot1, Kot2, Kot3, " & _
        "FaktorSencenja, idTipOkno, idSencilaZunaj, idSencilaZnotraj, SencilaStalno, [As], idCona, idProjekt, FcOgrevanje, " & _
        "FcHlajenje, Zascita, Status, DelezZasteklitve, TopPrehOkna, EnergPrehOkna, XML) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
        "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        Dim cmd As New OleDbCommand(sqlC, con)
        Dim parNaziv As OleDbParameter = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 100)
        parNaziv.Value = pPodatki("Naziv")
        Dim parPrehodnost As OleDbParameter = cmd.Parameters.Add("Prehodnost", OleDbType.Double)
        parPrehodnost.Value = pPodatki("Povrsina")
        Dim parSmer As OleDbParameter = cmd.Parameters.Add("Smer", OleDbType.VarChar, 2)
        parSmer.Value = pPodatki("Smer")
        Dim parNaklon As OleDbParameter = cmd.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        parNaklon.Value = pPodatki("Naklon")
        Dim parKot1 As OleDbParameter = cmd.Parameters.Add("Kot1", OleDbType.UnsignedTinyInt)
        parKot1.Value = pPodatki("Kot1")
        Dim parKot2 As OleDbParameter = cmd.Parameters.Add("Kot2", OleDbType.UnsignedTinyInt)
        parKot2.Value = pPodatki("Kot2")
        Dim parKot3 As OleDbParameter = cmd.Parameters.Add("Kot3", OleDbType.UnsignedTinyInt)
        parKot3.Value = pPodatki("Kot3")
        Dim parFaktorSencenja As OleDbParameter = cmd.Parameters.Add("FaktorSencenja", OleDbType.Double)
        parFaktorSencenja.Value = pPodatki("FaktorSencenja")
        Dim parIdTipOkno As OleDbParameter = cmd.Parameters.Add("idTipOkno", OleDbType.Integer)
        parIdTipOkno.Value = pPodatki("idTipOkno")
        Dim parIdSencilaZunaj As OleDbParameter = cmd.Parameters.Add("idSencilaZunaj", OleDbType.Integer)
        parIdSencilaZunaj.Value = pPodatki("idSencilaZunaj")
        Dim parIdSencilaZnotraj As OleDbParameter = cmd.Parameters.Add("idSencilaZnotraj", OleDbType.Integer)
        parIdSencilaZnotraj.Value = pPodatki("idSencilaZnotraj")
        Dim parSencilaStalno As OleDbParameter = cmd.Parameters.Add("SencilaStalno", OleDbType.UnsignedTinyInt)
        parSencilaStalno.Value = pPodatki("SencilaStalno")
        Dim parAs As OleDbParameter = cmd.Parameters.Add("As", OleDbType.Double)
        parAs.Value = As_
        Dim parIdCona As OleDbParameter = cmd.Parameters.Add("idCona", OleDbType.Integer)
        parIdCona.Value = pCona.Id
        Dim parIdProjekt As OleDbParameter = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        parIdProjekt.Value = pProjekt.Id
        Dim parFcOgrevanje As OleDbParameter = cmd.Parameters.Add("FcOgrevanje", OleDbType.Double)
        parFcOgrevanje.Value = FcOgrevanje()
        Dim parFcHlajenje As OleDbParameter = cmd.Parameters.Add("FcHlajenje", OleDbType.Double)
        parFcHlajenje.Value = FcHlajenje()
        Dim parZascita As OleDbParameter = cmd.Parameters.Add("Zascita", OleDbType.Double)
        parZascita.Value = pPodatki("Zascita")
        Dim parStatus As OleDbParameter = cmd.Parameters.Add("Status", OleDbType.UnsignedTinyInt)
        ' Status runs Zascita and Fs, which rewrite FaktorSencenja in the hashtable after that
        ' value and As were already bound above.
        parStatus.Value = Status()
        Dim parDelezZasteklitve As OleDbParameter = cmd.Parameters.Add("DelezZasteklitve", OleDbType.Double)
        parDelezZasteklitve.Value = pPodatki("DelezZasteklitve")
        Dim parTopPrehOkna As OleDbParameter = cmd.Parameters.Add("TopPrehOkna", OleDbType.Double)
        parTopPrehOkna.Value = pPodatki("TopPrehOkna")
        Dim parEnergPrehOkna As OleDbParameter = cmd.Parameters.Add("EnergPrehOkna", OleDbType.Double)
        parEnergPrehOkna.Value = pPodatki("EnergPrehOkna")
        Dim parXML As OleDbParameter = cmd.Parameters.Add("XML", OleDbType.VarChar)
        parXML.Value = pPodatki("XML")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi okno>" & vbLf & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' It uses the same positional order as VstaviOkno, without idCona and idProjekt, with idOkno
    ''' bound last for the WHERE clause. FaktorSencenja and As are bound before Zascita runs Fs, so
    ''' they carry the value held before this save.
    ''' </summary>
    Private Sub AzurirajOkno()
        Dim sqlC As String = "UPDATE Okno " & _
        "SET Naziv = ?, Povrsina = ?, Smer = ?, Naklon = ?, Kot1 = ?, Kot2 = ?, Kot3 = ?, " & _
        "FaktorSencenja = ?, idTipOkno = ?, idSencilaZunaj = ?, idSencilaZnotraj = ? , SencilaStalno = ?, [As] = ?, FcOgrevanje = ?, " & _
        "FcHlajenje = ?, Zascita = ?, Status = ?, DelezZasteklitve = ?, TopPrehOkna = ?, EnergPrehOkna = ?, XML = ? WHERE idOkno = ?"

        Dim cmd As New OleDbCommand(sqlC, con)
        Dim parNaziv As OleDbParameter = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 100)
        parNaziv.Value = pPodatki("Naziv")
        Dim parPrehodnost As OleDbParameter = cmd.Parameters.Add("Prehodnost", OleDbType.Double)
        parPrehodnost.Value = pPodatki("Povrsina")
        Dim parSmer As OleDbParameter = cmd.Parameters.Add("Smer", OleDbType.VarChar, 2)
        parSmer.Value = pPodatki("Smer")
        Dim parNaklon As OleDbParameter = cmd.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        parNaklon.Value = pPodatki("Naklon")
        Dim parKot1 As OleDbParameter = cmd.Parameters.Add("Kot1", OleDbType.UnsignedTinyInt)
        parKot1.Value = pPodatki("Kot1")
        Dim parKot2 As OleDbParameter = cmd.Parameters.Add("Kot2", OleDbType.UnsignedTinyInt)
        parKot2.Value = pPodatki("Kot2")
        Dim parKot3 As OleDbParameter = cmd.Parameters.Add("Kot3", OleDbType.UnsignedTinyInt)
        parKot3.Value = pPodatki("Kot3")
        Dim parFaktorSencenja As OleDbParameter = cmd.Parameters.Add("FaktorSencenja", OleDbType.Double)
        parFaktorSencenja.Value = pPodatki("FaktorSencenja")
        Dim parIdTipOkno As OleDbParameter = cmd.Parameters.Add("idTipOkno", OleDbType.Integer)
        parIdTipOkno.Value = pPodatki("idTipOkno")
        Dim parIdSencilaZunaj As OleDbParameter = cmd.Parameters.Add("idSencilaZunaj", OleDbType.Integer)
        parIdSencilaZunaj.Value = pPodatki("idSencilaZunaj")
        Dim parIdSencilaZnotraj As OleDbParameter = cmd.Parameters.Add("idSencilaZnotraj", OleDbType.Integer)
        parIdSencilaZnotraj.Value = pPodatki("idSencilaZnotraj")
        Dim parSencilaStalno As OleDbParameter = cmd.Parameters.Add("SencilaStalno", OleDbType.UnsignedTinyInt)
        parSencilaStalno.Value = pPodatki("SencilaStalno")
        Dim parAs As OleDbParameter = cmd.Parameters.Add("As", OleDbType.Double)
        parAs.Value = As_
        Dim parFcOgrevanje As OleDbParameter = cmd.Parameters.Add("FcOgrevanje", OleDbType.Double)
        parFcOgrevanje.Value = FcOgrevanje()
        Dim parFcHlajenje As OleDbParameter = cmd.Parameters.Add("FcHlajenje", OleDbType.Double)
        parFcHlajenje.Value = FcHlajenje()
        Dim parZascita As OleDbParameter = cmd.Parameters.Add("Zascita", OleDbType.Double)
        parZascita.Value = Zascita()
        Dim parStatus As OleDbParameter = cmd.Parameters.Add("Status", OleDbType.UnsignedTinyInt)
        parStatus.Value = Status()
        Dim parDelezZasteklitve As OleDbParameter = cmd.Parameters.Add("DelezZasteklitve", OleDbType.Double)
        parDelezZasteklitve.Value = pPodatki("DelezZasteklitve")
        Dim parTopPrehOkna As OleDbParameter = cmd.Parameters.Add("TopPrehOkna", OleDbType.Double)
        parTopPrehOkna.Value = pPodatki("TopPrehOkna")
        Dim parEnergPrehOkna As OleDbParameter = cmd.Parameters.Add("EnergPrehOkna", OleDbType.Double)
        parEnergPrehOkna.Value = pPodatki("EnergPrehOkna")
        Dim parXML As OleDbParameter = cmd.Parameters.Add("XML", OleDbType.VarChar)
        parXML.Value = pPodatki("XML")
        Dim parId As OleDbParameter = cmd.Parameters.Add("idOkno", OleDbType.Integer)
        parId.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj okno>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by pId only, so with -1 no row matches and no error is raised.
    ''' </summary>
    Private Sub BrisiOkno()
        Dim sqlC As String = "DELETE FROM Okno WHERE (idOkno = ?) "

        Dim cmd As New OleDbCommand(sqlC, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idOkno", OleDbType.Integer)
        par.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši okno>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes only the cached Status entry, leaving every other column untouched.
    ''' </summary>
    Private Sub AzurirajStatusOkna()
        Dim sqlC As String = "UPDATE Okno SET Status = ? WHERE (idOkno = ?)"

        Dim cmd As New OleDbCommand(sqlC, con)
        Dim parStatus As OleDbParameter = cmd.Parameters.Add("Status", OleDbType.UnsignedTinyInt)
        parStatus.Value = pPodatki("Status")
        Dim par As OleDbParameter = cmd.Parameters.Add("idOkno", OleDbType.Integer)
        par.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj status okna>" & vbLf & ex.Message)
        End Try
    End Sub

#End Region

#End Region

#Region " Osveži "

    ''' <summary>
    ''' Refreshes only the type-derived fields, for example after idTipOkno is changed, using the
    ''' same aliases as PridobiOkno so the same keys are overwritten. It exits when the type id is
    ''' not positive. When a row is found it sets pValid to True, and it never sets it to False.
    ''' </summary>
    Public Sub OsveziTipOkna()
        Dim sqlC As String = "SELECT Naziv as NazivTip, TopPrehZasteklitve, TopPrehOkvirja, EnergPrehZasteklitve, TopPrehOkna as TopPrehVrat, JeOkno " & _
            " FROM TipOkno WHERE idTipOkno = ?"

        Dim reader As OleDbDataReader = Nothing
        If pPodatki("idTipOkno") <= 0 Then Exit Sub
        Dim cmd As New OleDbCommand(sqlC, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idTipOkno", OleDbType.Integer)
        par.Value = pPodatki("idTipOkno")
        Dim i As Int16

        Try
            reader = cmd.ExecuteReader
            If reader.HasRows Then
                reader.Read()
                For i = 0 To reader.FieldCount - 1
                    pPodatki(reader.GetName(i)) = reader.GetValue(i)
                Next i
                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<OsveziTipOkna>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

#End Region
End Class
