' Keeps one MEI building record in memory, loads it from and saves it to the MEI table through
' OleDb, and derives energy totals from two tables of energy sources. Scalar fields live in a
' Hashtable keyed by column name and are reached through the default item property. The two source
' tables are carried inside that record as XML text in the XML and XMLSO fields. New(Boolean)
' starts a blank record with empty tables, and Shrani inserts it once and updates it after that.
' New(Integer) and PonovnoPridobi first load the row and then rebuild both tables from its XML.
' AnalizaPodatkov reads both tables and fills the public sum and per-area fields, which
' RabaEnergije then combines.
Option Explicit On
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports System.IO

Public Class MEI

    ''' <summary>
    ''' -1 marks a record with no database row; Pridobi returns early on it and leaves the Hashtable
    ''' empty.
    ''' </summary>
    Private pId As Integer = -1

    ''' <summary>
    ''' Holds every scalar field under its column name, filled by InitValues or copied from the
    ''' reader in Pridobi; insert and update take all their parameter values from here.
    ''' </summary>
    Private pObjekt As New Hashtable
    ''' <summary>
    ''' Only Pridobi sets this True, and only when its query returns a row, so a record made with
    ''' New(Boolean) stays False even after it is saved.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Makes Shrani insert rather than update; a successful insert clears it so that later saves
    ''' update.
    ''' </summary>
    Private pNov As Boolean = False

    ''' <summary>
    ''' AnalizaPodatkov reads these tables. They persist only as the XML and XMLSO text in pObjekt,
    ''' and nothing here serializes them back, so a caller must store that text through item before
    ''' Shrani for table edits to be saved.
    ''' </summary>
    Private tEnergenti As DataTable
    Private tEnergentiSo As DataTable

    ''' <summary>
    ''' Results of the last AnalizaPodatkov run; each run zeroes them first, so they go stale
    ''' whenever the tables change until it runs again.
    ''' </summary>
    Public sumPrimarna As Double = 0
    Public sumEmisije As Double = 0
    Public sumDovedenaOVENaStavbi As Double = 0
    Public sumDovednaOVE As Double = 0
    Public sumDovedena As Double = 0


    ''' <summary>
    ''' Amounts supplied but not used in the building, taken from Porabljeno in the first table and
    ''' from OdvedenoT/OdvedenoE in the second.
    ''' </summary>
    Public sumOdvedenaToplota As Double = 0
    Public sumOdvedenaElektrika As Double = 0

    Public sumDovedenaToplota As Double = 0
    Public sumDovedenaElektrika As Double = 0


    ''' <summary>
    ''' Per-area figures, each divided by Povrsina at the end of AnalizaPodatkov.
    ''' </summary>
    Public dovedenaToplotaNaPovrsino As Double
    Public dovedenaElektrikaNaPovrsino As Double

    Public primarnaEnergijaNaPovrsino As Double
    Public emisijeNaPovrsino As Double

    ''' <summary>
    ''' Builds a blank record with empty tables; nov = True makes the first Shrani insert.
    ''' </summary>
    Public Sub New(ByVal nov As Boolean)
        pNov = nov
        Call InitValues()
        Call PripraviTabeloEnergentov()
        Call PripraviTabeloEnergentovSo()

    End Sub

    ''' <summary>
    ''' Sets a default for every field the insert reads. ZadnjeLetoVnos becomes the previous
    ''' calendar year, and idNamembnost 1 makes VrstaStavbe report stanovanjska. Povrsina starts at
    ''' 0, which matters for the per-area division in AnalizaPodatkov.
    ''' </summary>
    Public Sub InitValues()

        pObjekt("Stavba") = ""
        pObjekt("Leto") = 0
        pObjekt("ZadnjeLetoVnos") = Year(Today) - 1
        pObjekt("Povrsina") = 0
        pObjekt("Ulica") = ""
        pObjekt("Kraj") = ""
        pObjekt("Parcela") = ""
        pObjekt("Datum") = Now
        pObjekt("idKatastrskaObcina") = 0
        pObjekt("idNamembnost") = 1
        pObjekt("Namembnost") = ""
        pObjekt("LokacijaX") = 0
        pObjekt("LokacijaY") = 0
        ' VstaviMEI generates its own Guid for the unid column rather than reading this value.
        pObjekt("unid") = Guid.NewGuid()

        pObjekt("StElaborata") = ""
        pObjekt("Izdelovalec") = ""
        pObjekt("IzdEI") = ""
        pObjekt("IzdOdgEI") = ""
        pObjekt("IzdOdgStEI") = ""
        pObjekt("IzdeEI") = ""
        pObjekt("IzdeStEI") = ""

        ' Empty text makes the PridobiTabelo methods fall back to an empty table.
        pObjekt("XML") = ""
        pObjekt("XMLSO") = ""

    End Sub


    ''' <summary>
    ''' Loads an existing record; pNov keeps its default False, so Shrani updates. If no row
    ''' matches, Valid stays False and both tables come out empty.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        pId = id
        Call Pridobi()
        Call PridobiTabeloEnergentov()
        Call PridobiTabeloEnergentovSO()

    End Sub
    ''' <summary>
    ''' Rebuilds tEnergenti from the XML text that Pridobi loaded. DBNull, a missing key (Nothing
    ''' compares equal to "" here) or empty text hands over to PripraviTabeloEnergentov, which
    ''' creates a table only when none exists, so on a reload the previous table is kept. Otherwise
    ''' the deserialized table replaces the current one and keeps whatever schema the XML carries.
    ''' </summary>
    Private Sub PridobiTabeloEnergentov()

        If IsDBNull(pObjekt("XML")) OrElse pObjekt("XML") = "" Then
            Call PripraviTabeloEnergentov()
            Exit Sub
        End If

        Dim sr As New StringReader(pObjekt("XML"))
        Dim xs As New XmlSerializer(GetType(DataTable))
        tEnergenti = CType(xs.Deserialize(sr), DataTable)


    End Sub
    ''' <summary>
    ''' Same as PridobiTabeloEnergentov, but for XMLSO and tEnergentiSo.
    ''' </summary>
    Private Sub PridobiTabeloEnergentovSO()

        If IsDBNull(pObjekt("XMLSO")) OrElse pObjekt("XMLSO") = "" Then
            Call PripraviTabeloEnergentovSo()
            Exit Sub
        End If

        Dim sr As New StringReader(pObjekt("XMLSO"))
        Dim xs As New XmlSerializer(GetType(DataTable))
        tEnergentiSo = CType(xs.Deserialize(sr), DataTable)


    End Sub
    Public ReadOnly Property Valid() As Boolean
        Get
            Valid = pValid
        End Get
    End Property
    ''' <summary>
    ''' Creates the empty schema only if no table exists yet. idEnergent is column 0, non-null and
    ''' the primary key, so each source id appears at most once, and adding a duplicate raises a
    ''' constraint error. The three Input flags default to False for new rows.
    ''' </summary>
    Private Sub PripraviTabeloEnergentov()
        If tEnergenti Is Nothing Then

            tEnergenti = New DataTable("Energenti")
            Dim l As DataColumn

            l = tEnergenti.Columns.Add("idEnergent", System.Type.GetType("System.Int32"))
            l.AllowDBNull = False

            l = tEnergenti.Columns.Add("Energent", System.Type.GetType("System.String"))
            l = tEnergenti.Columns.Add("Enota", System.Type.GetType("System.String"))
            l = tEnergenti.Columns.Add("EnergentInEnota", System.Type.GetType("System.String"))
            l = tEnergenti.Columns.Add("Leto1", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("Leto2", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("Leto3", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("Kurilnost", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("KurilnostEnota", System.Type.GetType("System.String"))
            l = tEnergenti.Columns.Add("KurilnostInEnota", System.Type.GetType("System.String"))
            l = tEnergenti.Columns.Add("FaktorPrimarna", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("FaktorCO2", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("OVE", System.Type.GetType("System.Double"))
            ' Read as the percentage of the supply used in the building; AnalizaPodatkov counts
            ' the remaining percentage as exported.
            l = tEnergenti.Columns.Add("Porabljeno", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("Primarna", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("Emisije", System.Type.GetType("System.Double"))
            l = tEnergenti.Columns.Add("KurilnostInput", System.Type.GetType("System.Boolean"))
            l.DefaultValue = False
            l = tEnergenti.Columns.Add("OVEInput", System.Type.GetType("System.Boolean"))
            l.DefaultValue = False
            l = tEnergenti.Columns.Add("NazivInput", System.Type.GetType("System.Boolean"))
            l.DefaultValue = False
            tEnergenti.PrimaryKey = New DataColumn() {tEnergenti.Columns(0)}
        End If

    End Sub
    ''' <summary>
    ''' Same layout as tEnergenti, except that Porabljeno is replaced by PretvorjenoT/E (percentages
    ''' converted to heat or electricity) and OdvedenoT/E (absolute amounts removed), as the second
    ''' loop of AnalizaPodatkov reads them.
    ''' </summary>
    Private Sub PripraviTabeloEnergentovSo()
        If tEnergentiSo Is Nothing Then

            tEnergentiSo = New DataTable("EnergentiSo")
            Dim l As DataColumn


            l = tEnergentiSo.Columns.Add("idEnergent", System.Type.GetType("System.Int32"))
            l.AllowDBNull = False
            l = tEnergentiSo.Columns.Add("Energent", System.Type.GetType("System.String"))
            l = tEnergentiSo.Columns.Add("Enota", System.Type.GetType("System.String"))
            l = tEnergentiSo.Columns.Add("EnergentInEnota", System.Type.GetType("System.String"))
            l = tEnergentiSo.Columns.Add("Leto1", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("Leto2", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("Leto3", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("Kurilnost", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("KurilnostEnota", System.Type.GetType("System.String"))
            l = tEnergentiSo.Columns.Add("KurilnostInEnota", System.Type.GetType("System.String"))
            l = tEnergentiSo.Columns.Add("FaktorPrimarna", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("FaktorCO2", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("OVE", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("PretvorjenoT", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("PretvorjenoE", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("OdvedenoT", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("OdvedenoE", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("Primarna", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("Emisije", System.Type.GetType("System.Double"))
            l = tEnergentiSo.Columns.Add("KurilnostInput", System.Type.GetType("System.Boolean"))
            l.DefaultValue = False
            l = tEnergentiSo.Columns.Add("OVEInput", System.Type.GetType("System.Boolean"))
            l.DefaultValue = False
            l = tEnergentiSo.Columns.Add("NazivInput", System.Type.GetType("System.Boolean"))
            l.DefaultValue = False

            tEnergentiSo.PrimaryKey = New DataColumn() {tEnergentiSo.Columns(0)}
        End If

    End Sub
    ''' <summary>
    ''' Re-reads the row for the current pId. Pridobi has to run first because the table methods
    ''' read the XML fields it fills.
    ''' </summary>
    Public Sub PonovnoPridobi()

        Call Pridobi()
        Call PridobiTabeloEnergentov()
        Call PridobiTabeloEnergentovSO()

    End Sub

    ''' <summary>
    ''' Clears all fields first, so a record with no match ends up empty and invalid. Only the first
    ''' row is copied, and each result column name, including the aliases KatastrskaObcina and
    ''' Namembnost, becomes a key. Because of the INNER JOINs, a record whose idKatastrskaObcina or
    ''' idNamembnost has no match gets no row. unid is not selected, so a loaded record has no unid
    ''' key.
    ''' </summary>
    Private Sub Pridobi()

        Dim sql As String

        sql = "SELECT a.Stavba, a.Leto, a.Ulica, a.Kraj, a.Parcela, a.Datum, a.idKatastrskaObcina, a.idNamembnost, a.LokacijaX, a.LokacijaY, a.StElaborata, a.Izdelovalec, a.IzdEI, a.IzdOdgEI, a.IzdOdgStEI, a.IzdeEI, a.IzdeStEI, a.ZadnjeLetoVnos, a.Povrsina, a.XML, a.XMLSO, b.Ime as KatastrskaObcina, c.Naziv as Namembnost " & _
              "FROM ((MEI a INNER JOIN KatastrskaObcina b ON b.idKatastrskaObcina = a.idKatastrskaObcina) INNER JOIN Namembnost c ON a.idNamembnost = c.idNamembnost) WHERE (a.idMEI = ?)"

        Dim i As Short
        Dim cmd As OleDbCommand
        Dim r As OleDbDataReader = Nothing
        Dim p As OleDbParameter

        pValid = False
        Call pObjekt.Clear()


        If pId = -1 Then Exit Sub

        cmd = New OleDbCommand(sql, con)
        ' OleDb binds ? placeholders by position, so the parameter name is only a label.
        p = cmd.Parameters.Add("idMEI", OleDbType.Integer)
        p.Value = pId

        Try
            r = cmd.ExecuteReader()
            If r.HasRows Then
                r.Read()
                For i = 0 To r.FieldCount - 1
                    pObjekt(r.GetName(i)) = r.GetValue(i)
                Next
                pValid = True
            End If
        Catch ex As Exception
            ' The failure is rethrown as a plain Exception whose message is this tag line followed
            ' by the original message; Finally closes the reader in either case.
            Throw New Exception("<Pridobi MEI>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then Call r.Close()
        End Try

    End Sub

    ''' <summary>
    ''' VstaviMEI either returns True or throws, so pNov stays True only when the insert fails, and
    ''' the next Shrani tries the insert again.
    ''' </summary>
    Public Sub Shrani()

        If pNov Then
            If VstaviMEI() Then
                pNov = False
            End If
        Else
            AzurirajMEI()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the row with the current pId. The in-memory fields, pNov and pValid are left
    ''' unchanged.
    ''' </summary>
    Public Sub Brisi()

        Dim sql As String
        Dim cmd As OleDbCommand
        Dim par As OleDbParameter

        sql = "Delete From MEI WHERE idMEI = ?"

        cmd = New OleDbCommand(sql, con)
        par = cmd.Parameters.Add("idMEI", OleDbType.Integer)
        par.Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši MEI>" & vbLf & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Setting Id only changes which row a later update, delete or PonovnoPridobi targets; nothing
    ''' is reloaded.
    ''' </summary>
    Property Id() As Integer
        Get
            Id = pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property
    ''' <summary>
    ''' Values for the idEnergent column; AnalizaPodatkov treats SSE, PV and ElektricnaEnergija
    ''' specially.
    ''' </summary>
    Public Enum eEnergenti As Integer
        ZemeljskiPlin = 1
        UNPm3 = 2
        UNPkg = 3
        ELKO = 4
        Premog = 5
        DaljinskaToplota = 6
        DaljinskaToplotaKogeneracija = 7
        DaljinskaToplotaBiomasa = 8
        LesnaBiomasa = 9
        ElektricnaEnergija = 10
        SSE = 11
        PV = 12
        drugo = 13
    End Enum
    ''' <summary>
    ''' Placeholders are positional, so the 22 Add calls must follow the column list exactly. Datum
    ''' is written only here, because the update leaves it out.
    ''' </summary>
    Private Function VstaviMEI() As Boolean

        Dim sql As String
        Dim cmd As OleDbCommand
        Dim pDatum As OleDbParameter
        Dim pidKatastrskaObcina As OleDbParameter
        Dim pidNamembnost As OleDbParameter
        Dim pStElaborata As OleDbParameter
        Dim pIzdelovalec As OleDbParameter
        Dim pIzdEI As OleDbParameter
        Dim pIzdOdgEI As OleDbParameter
        Dim pIzdOdgStEI As OleDbParameter
        Dim pIzdeEI As OleDbParameter
        Dim pIzdeStEI As OleDbParameter

        Dim pStavba As OleDbParameter
        Dim pLeto As OleDbParameter
        Dim pUlica As OleDbParameter
        Dim pKraj As OleDbParameter
        Dim pParcela As OleDbParameter
        Dim pLokacijaX As OleDbParameter
        Dim pLokacijaY As OleDbParameter
        Dim punid As OleDbParameter
        Dim pPovrsina As OleDbParameter
        Dim pXML As OleDbParameter
        Dim pXMLSO As OleDbParameter

        Dim pZadnjeLVnosa As OleDbParameter


        sql = "INSERT INTO MEI " & _
              "(Stavba,Leto,Ulica,Kraj,Parcela,Datum,idKatastrskaObcina, idNamembnost,LokacijaX,LokacijaY,unid, StElaborata, Izdelovalec, IzdEI, IzdOdgEI, IzdOdgStEI, IzdeEI, IzdeStEI, ZadnjeLetoVnos, Povrsina, XML, XMLSO)" & _
              "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"


        cmd = New OleDbCommand(sql, con)

        pStavba = cmd.Parameters.Add("Stavba", OleDbType.VarChar, 100)
        pStavba.Value = pObjekt("Stavba")

        pLeto = cmd.Parameters.Add("Leto", OleDbType.VarChar, 100)
        pLeto.Value = pObjekt("Leto")


        pUlica = cmd.Parameters.Add("Ulica", OleDbType.VarChar, 50)
        pUlica.Value = pObjekt("Ulica")

        pKraj = cmd.Parameters.Add("Kraj", OleDbType.VarChar, 50)
        pKraj.Value = pObjekt("Kraj")

        pParcela = cmd.Parameters.Add("Parcela", OleDbType.VarChar, 50)
        pParcela.Value = pObjekt("Parcela")

        pDatum = cmd.Parameters.Add("Datum", OleDbType.DBTimeStamp)
        pDatum.Value = pObjekt("Datum")

        pidKatastrskaObcina = cmd.Parameters.Add("idKatastrskaObcina", OleDbType.Integer)
        pidKatastrskaObcina.Value = pObjekt("idKatastrskaObcina")

        pidNamembnost = cmd.Parameters.Add("idNamembnost", OleDbType.Integer)
        pidNamembnost.Value = pObjekt("idNamembnost")

        pLokacijaX = cmd.Parameters.Add("LokacijaX", OleDbType.Integer)
        pLokacijaX.Value = pObjekt("LokacijaX")

        pLokacijaY = cmd.Parameters.Add("LokacijaY", OleDbType.Integer)
        pLokacijaY.Value = pObjekt("LokacijaY")

        punid = cmd.Parameters.Add("unid", OleDbType.Guid)
        ' A new Guid is generated on every insert.
        punid.Value = Guid.NewGuid()

        pStElaborata = cmd.Parameters.Add("StElaborata", OleDbType.VarChar)
        pStElaborata.Value = pObjekt("StElaborata")

        pIzdelovalec = cmd.Parameters.Add("Izdelovalec", OleDbType.VarChar)
        pIzdelovalec.Value = pObjekt("Izdelovalec")

        pIzdEI = cmd.Parameters.Add("IzdEI", OleDbType.VarChar)
        pIzdEI.Value = pObjekt("IzdEI")

        pIzdOdgEI = cmd.Parameters.Add("IzdOdgEI", OleDbType.VarChar)
        pIzdOdgEI.Value = pObjekt("IzdOdgEI")

        pIzdOdgStEI = cmd.Parameters.Add("IzdOdgStEI", OleDbType.VarChar)
        pIzdOdgStEI.Value = pObjekt("IzdOdgStEI")

        pIzdeEI = cmd.Parameters.Add("IzdeEI", OleDbType.VarChar)
        pIzdeEI.Value = pObjekt("IzdeEI")

        pIzdeStEI = cmd.Parameters.Add("IzdeStEI", OleDbType.VarChar)
        pIzdeStEI.Value = pObjekt("IzdeStEI")

        pZadnjeLVnosa = cmd.Parameters.Add("ZadnjeLetoVnos", OleDbType.Integer)
        pZadnjeLVnosa.Value = pObjekt("ZadnjeLetoVnos")

        pPovrsina = cmd.Parameters.Add("Povrsina", OleDbType.Double)
        pPovrsina.Value = pObjekt("Povrsina")

        pXML = cmd.Parameters.Add("XML", OleDbType.VarChar)
        pXML.Value = pObjekt("XML")

        pXMLSO = cmd.Parameters.Add("XMLSO", OleDbType.VarChar)
        pXMLSO.Value = pObjekt("XMLSO")

        Try
            cmd.ExecuteNonQuery()
            ' The value returned by skupni.PridobiIdent becomes pId, so later updates and deletes
            ' target it.
            pId = skupni.PridobiIdent()
        Catch ex As Exception
            Throw New Exception("<Vstavi MEI>" & vbLf & ex.Message)

        End Try

        ' Reached only when nothing threw.
        VstaviMEI = True

    End Function

    ''' <summary>
    ''' Writes every field except Datum and unid to row pId. The 21 parameters must follow the SET
    ''' order, with idMEI last for the WHERE clause.
    ''' </summary>
    Private Sub AzurirajMEI()

        Dim sql As String
        Dim cmd As OleDbCommand
        Dim pidKatastrskaObcina As OleDbParameter
        Dim pidNamembnost As OleDbParameter

        Dim pidMEI As OleDbParameter
        Dim pStElaborata As OleDbParameter
        Dim pIzdelovalec As OleDbParameter
        Dim pIzdEI As OleDbParameter
        Dim pIzdOdgEI As OleDbParameter
        Dim pIzdOdgStEI As OleDbParameter
        Dim pIzdeEI As OleDbParameter
        Dim pIzdeStEI As OleDbParameter
        Dim pStavba As OleDbParameter
        Dim pLeto As OleDbParameter
        Dim pUlica As OleDbParameter
        Dim pKraj As OleDbParameter
        Dim pParcela As OleDbParameter
        Dim pLokacijaX As OleDbParameter
        Dim pLokacijaY As OleDbParameter
        Dim pPovrsina As OleDbParameter
        Dim pXML As OleDbParameter
        Dim pXMLSO As OleDbParameter
        Dim pZadnjeLVnosa As OleDbParameter

        sql = "UPDATE MEI SET Stavba=?,Leto=?,Ulica=?,Kraj=?,Parcela=?,idKatastrskaObcina=?, idNamembnost=?, LokacijaX=?,LokacijaY=?, StElaborata=?, Izdelovalec=?, IzdEI=?, IzdOdgEI=?, IzdOdgStEI=?, IzdeEI=?, IzdeStEI=?, ZadnjeLetoVnos =?, Povrsina=?, XML=?, XMLSO=? WHERE idMEI = ?"

        cmd = New OleDbCommand(sql, con)

        pStavba = cmd.Parameters.Add("Stavba", OleDbType.VarChar, 100)
        pStavba.Value = pObjekt("Stavba")


        pLeto = cmd.Parameters.Add("Leto", OleDbType.VarChar, 100)
        pLeto.Value = pObjekt("Leto")


        pUlica = cmd.Parameters.Add("Ulica", OleDbType.VarChar, 50)
        pUlica.Value = pObjekt("Ulica")

        pKraj = cmd.Parameters.Add("Kraj", OleDbType.VarChar, 50)
        pKraj.Value = pObjekt("Kraj")

        pParcela = cmd.Parameters.Add("Parcela", OleDbType.VarChar, 50)
        pParcela.Value = pObjekt("Parcela")

        pidKatastrskaObcina = cmd.Parameters.Add("idKatastrskaObcina", OleDbType.Integer)
        pidKatastrskaObcina.Value = pObjekt("idKatastrskaObcina")

        pidNamembnost = cmd.Parameters.Add("idNamembnost", OleDbType.Integer)
        pidNamembnost.Value = pObjekt("idNamembnost")

        pLokacijaX = cmd.Parameters.Add("LokacijaX", OleDbType.Integer)
        pLokacijaX.Value = pObjekt("LokacijaX")

        pLokacijaY = cmd.Parameters.Add("LokacijaY", OleDbType.Integer)
        pLokacijaY.Value = pObjekt("LokacijaY")


        pStElaborata = cmd.Parameters.Add("StElaborata", OleDbType.VarChar)
        pStElaborata.Value = pObjekt("StElaborata")

        pIzdelovalec = cmd.Parameters.Add("Izdelovalec", OleDbType.VarChar)
        pIzdelovalec.Value = pObjekt("Izdelovalec")

        pIzdEI = cmd.Parameters.Add("IzdEI", OleDbType.VarChar)
        pIzdEI.Value = pObjekt("IzdEI")

        pIzdOdgEI = cmd.Parameters.Add("IzdOdgEI", OleDbType.VarChar)
        pIzdOdgEI.Value = pObjekt("IzdOdgEI")

        pIzdOdgStEI = cmd.Parameters.Add("IzdOdgStEI", OleDbType.VarChar)
        pIzdOdgStEI.Value = pObjekt("IzdOdgStEI")

        pIzdeEI = cmd.Parameters.Add("IzdeEI", OleDbType.VarChar)
        pIzdeEI.Value = pObjekt("IzdeEI")

        pIzdeStEI = cmd.Parameters.Add("IzdeStEI", OleDbType.VarChar)
        pIzdeStEI.Value = pObjekt("IzdeStEI")

        pZadnjeLVnosa = cmd.Parameters.Add("ZadnjeLetoVnos", OleDbType.Integer)
        pZadnjeLVnosa.Value = pObjekt("ZadnjeLetoVnos")

        pPovrsina = cmd.Parameters.Add("Povrsina", OleDbType.Double)
        pPovrsina.Value = pObjekt("Povrsina")

        pXML = cmd.Parameters.Add("XML", OleDbType.VarChar)
        pXML.Value = pObjekt("XML")

        pXMLSO = cmd.Parameters.Add("XMLSO", OleDbType.VarChar)
        pXMLSO.Value = pObjekt("XMLSO")

        pidMEI = cmd.Parameters.Add("idMEI", OleDbType.Integer)
        pidMEI.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj MEI>" & vbLf & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' As the default property, it lets record("Povrsina") read or write the Hashtable directly.
    ''' Reading an unknown name returns Nothing and writing one adds a key, but only the names in
    ''' the INSERT and UPDATE lists are ever saved.
    ''' </summary>
    Default Property item(ByVal ime As String) As Object

        Get
            item = pObjekt(ime)
        End Get
        Set(ByVal value As Object)
            pObjekt(ime) = value
        End Set

    End Property

    ''' <summary>
    ''' Returns the live table rather than a copy, so edits made through it reach AnalizaPodatkov
    ''' directly.
    ''' </summary>
    Public ReadOnly Property Energenti() As DataTable
        Get
            Energenti = tEnergenti
        End Get
    End Property
    Public ReadOnly Property Energentiso() As DataTable
        Get
            Energentiso = tEnergentiSo
        End Get
    End Property
    Public ReadOnly Property VrstaStavbe() As String
        Get
            ' idNamembnost 1 or 2 gives stanovanjska; any other id, including a missing one, gives
            ' nestanovanjska.
            If pObjekt("idNamembnost") = 1 OrElse pObjekt("idNamembnost") = 2 Then
                Return "stanovanjska"
            Else
                Return "nestanovanjska"
            End If

        End Get
    End Property
    ReadOnly Property RabaEnergije() As Double
        Get
            ' Meaningful only after AnalizaPodatkov. Example: 3300 renewable plus 7700 other
            ' supplied and 2200 heat exported gives 3300 + 7700 - 2200 = 8800.
            Return sumDovedenaOVENaStavbi + sumDovednaOVE + sumDovedena - sumOdvedenaToplota - sumOdvedenaElektrika
        End Get
    End Property

    ''' <summary>
    ''' Recomputes every public total from both tables, then the per-area values. The arithmetic is
    ''' late-bound and does not handle DBNull, so the Leto, Kurilnost, OVE, Porabljeno and other
    ''' numeric columns it reads need values.
    ''' </summary>
    Public Sub AnalizaPodatkov()

        Dim st_let As Integer
        Dim sumnakurilno As Double
        Dim i As Integer
        Dim j As Integer

        Dim st_letso As Integer
        Dim sumnakurilnoso As Double
        Dim iSO As Integer
        Dim jSO As Integer

        sumPrimarna = 0
        sumEmisije = 0
        sumDovedenaOVENaStavbi = 0
        sumDovednaOVE = 0
        sumDovedena = 0

        sumOdvedenaToplota = 0
        sumOdvedenaElektrika = 0

        sumDovedenaToplota = 0
        sumDovedenaElektrika = 0

        ' Each row yields an annual amount: the Leto values averaged over the years that are
        ' positive, multiplied by Kurilnost.
        For i = 0 To tEnergenti.Rows.Count - 1
            st_let = 0
            For j = 1 To 3
                If tEnergenti.Rows(i)("Leto" & j) > 0 Then st_let = st_let + 1
            Next
            ' With no positive year the divisor is kept at 1, so an all-zero row gives 0 instead
            ' of dividing by zero.
            If st_let = 0 Then st_let = 1
            ' Example: Leto 1000, 0, 1200 gives st_let 2, and with Kurilnost 10 the amount is
            ' (2200 / 2) * 10 = 11000.
            sumnakurilno = ((tEnergenti.Rows(i)("Leto1") + tEnergenti.Rows(i)("Leto2") + tEnergenti.Rows(i)("Leto3")) / st_let) * tEnergenti.Rows(i)("Kurilnost")

            ' The OVE percentage of SSE and PV counts as renewable produced at the building; for
            ' every other source it counts as supplied renewable. Example: 11000 at OVE 30 adds
            ' 3300.
            If tEnergenti.Rows(i)("idEnergent") = eEnergenti.SSE Then
                sumDovedenaOVENaStavbi += (sumnakurilno * tEnergenti.Rows(i)("OVE")) / 100
            ElseIf tEnergenti.Rows(i)("idEnergent") = eEnergenti.PV Then
                sumDovedenaOVENaStavbi += (sumnakurilno * tEnergenti.Rows(i)("OVE")) / 100
            Else
                sumDovednaOVE += (sumnakurilno * tEnergenti.Rows(i)("OVE")) / 100
            End If
            ' The non-renewable remainder, e.g. 11000 * 70 / 100 = 7700.
            sumDovedena += (sumnakurilno * (100 - tEnergenti.Rows(i)("OVE"))) / 100

            ' The whole amount of ElektricnaEnergija and PV counts as electricity; every other
            ' source counts as heat.
            If tEnergenti.Rows(i)("idEnergent") = eEnergenti.ElektricnaEnergija Then
                sumDovedenaElektrika += sumnakurilno
            ElseIf tEnergenti.Rows(i)("idEnergent") = eEnergenti.PV Then
                sumDovedenaElektrika += sumnakurilno
            Else
                sumDovedenaToplota += sumnakurilno

            End If

            If tEnergenti.Rows(i)("idEnergent") = eEnergenti.PV OrElse tEnergenti.Rows(i)("idEnergent") = eEnergenti.ElektricnaEnergija Then
                ' The part not used in the building counts as exported, e.g. 11000 at Porabljeno
                ' 80 gives 2200.
                sumOdvedenaElektrika += (sumnakurilno * (100 - tEnergenti.Rows(i)("Porabljeno"))) / 100
            Else
                sumOdvedenaToplota += (sumnakurilno * (100 - tEnergenti.Rows(i)("Porabljeno"))) / 100
            End If

            ' Primarna and Emisije are summed as stored in the rows; nothing here computes them.
            sumPrimarna += tEnergenti.Rows(i)("Primarna")
            sumEmisije += tEnergenti.Rows(i)("Emisije")
        Next

        ' In this table the OVE split goes entirely to sumDovednaOVE. Heat and electricity are
        ' given as percentages of the amount, while the exported values are added as absolute
        ' numbers.
        For iSO = 0 To tEnergentiSo.Rows.Count - 1
            st_letSO = 0
            For jSO = 1 To 3
                If tEnergentiSo.Rows(iSO)("Leto" & jSO) > 0 Then st_letSO = st_letSO + 1
            Next
            If st_letSO = 0 Then st_letSO = 1
            sumnakurilnoSO = ((tEnergentiSo.Rows(iSO)("Leto1") + tEnergentiSo.Rows(iSO)("Leto2") + tEnergentiSo.Rows(iSO)("Leto3")) / st_letSO) * tEnergentiSo.Rows(iSO)("Kurilnost")
            sumDovednaOVE += (sumnakurilnoSO * tEnergentiSo.Rows(iSO)("OVE")) / 100
            sumDovedena += (sumnakurilnoSO * (100 - tEnergentiSo.Rows(iSO)("OVE"))) / 100
            sumDovedenaToplota += (sumnakurilnoSO * tEnergentiSo.Rows(iSO)("PretvorjenoT")) / 100
            sumDovedenaElektrika += (sumnakurilnoSO * tEnergentiSo.Rows(iSO)("PretvorjenoE")) / 100

            sumOdvedenaToplota += tEnergentiSo.Rows(iSO)("OdvedenoT")
            sumOdvedenaElektrika += tEnergentiSo.Rows(iSO)("OdvedenoE")

            sumPrimarna += tEnergentiSO.Rows(iSo)("Primarna")
            sumEmisije += tEnergentiSO.Rows(iSo)("Emisije")

        Next

        ' Povrsina defaults to 0, and floating-point division then gives Infinity or NaN rather
        ' than an error.
        dovedenaToplotaNaPovrsino = (sumDovedenaToplota - sumOdvedenaToplota) / pObjekt("Povrsina")
        dovedenaElektrikaNaPovrsino = (sumDovedenaElektrika - sumOdvedenaElektrika) / pObjekt("Povrsina")
        primarnaEnergijaNaPovrsino = sumPrimarna / pObjekt("Povrsina")
        emisijeNaPovrsino = sumEmisije / pObjekt("Povrsina")

    End Sub

End Class
