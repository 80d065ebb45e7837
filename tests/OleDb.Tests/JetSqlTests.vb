Imports System.Data.OleDb

' The rules of the OleDb stand-in that the programs' SQL rests on, run with the programs' own
' statements (file:line) on an SQLite file named the way Jet's connection string names it.
Public Class JetSqlTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder per test instance; the "N" format gives 32 hex digits with no dashes. Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly mapa As String = Path.Combine(Path.GetTempPath(), "oledb" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The relative Data Source baza\t.mdb is found through the current directory, which the
    ''' constructor sets before Open.
    ''' </summary>
    Private ReadOnly con As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=baza\t.mdb;Jet OLEDB:Database Password=x")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(mapa, "baza"))
        ' The file must exist before Open. Create returns an open stream, which is closed at once
        ' so the file is not held.
        File.Create(Path.Combine(mapa, "baza", "t.mdb")).Close()
        Environment.CurrentDirectory = mapa
        con.Open()
        ' The schema is SQLite syntax with Jet type names. NOCASE on Naziv and vrsta makes their
        ' comparisons ignore case. "As" is quoted because AS is a keyword.
        For Each stavek In {
            "CREATE TABLE TipOkno (idTipOkno INTEGER PRIMARY KEY AUTOINCREMENT, Naziv VARCHAR(50) COLLATE NOCASE, vrsta TEXT COLLATE NOCASE, TopPrehZasteklitve DOUBLE, TopPrehOkvirja DOUBLE, EnergPrehZasteklitve DOUBLE, DelezZasteklitve DOUBLE, FaktorS DOUBLE, TopPrehOkna DOUBLE, EnergPrehOkna DOUBLE, Preddefiniran BIT, JeOkno BIT, unid GUID, Prioriteta INTEGER)",
            "CREATE TABLE Okno (idOkno INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER, idTipOkno INTEGER, Naziv TEXT, Povrsina DOUBLE, ""As"" DOUBLE, TopPrehOkna DOUBLE, EnergPrehOkna DOUBLE, FaktorSencenja DOUBLE, Smer TEXT, Naklon TINYINT)",
            "CREATE TABLE Energenti (Id INTEGER PRIMARY KEY AUTOINCREMENT, Energent TEXT, Enota TEXT, filter INTEGER)",
            "CREATE TABLE KonstrukcijaTla (idKonstrukcijaTla INTEGER PRIMARY KEY AUTOINCREMENT, idLinkKonstrukcija INTEGER)",
            "CREATE TABLE ZunanjiOvoj (idZunanjiOvoj INTEGER PRIMARY KEY AUTOINCREMENT, Povrsina DOUBLE, Ucalc DOUBLE, idCona INTEGER, idProjekt INTEGER)"}
            Ukaz(stavek).ExecuteNonQuery()
        Next
    End Sub

    ' A command with parameters given as pairs of type and value.
    Private Function Ukaz(sql As String, ParamArray p As Object()) As OleDbCommand
        Dim cmd As New OleDbCommand(sql, con)
        For i = 0 To p.Length - 1 Step 2
            cmd.Parameters.Add("p" & i, p(i)).Value = p(i + 1)
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' There are 11 columns and 11 placeholders, but 12 pairs are passed; the trailing Integer 99
    ''' is the extra one. Preddefiniran is always -1.
    ''' </summary>
    Private Function VstaviTipOkno(naziv As Object, jeOkno As Object, unid As Guid) As OleDbCommand
        ' TipOkno.vb:216
        Return Ukaz("INSERT INTO TipOkno ( Naziv, TopPrehZasteklitve, TopPrehOkvirja, EnergPrehZasteklitve, DelezZasteklitve, FaktorS, TopPrehOkna, EnergPrehOkna, Preddefiniran, JeOkno, unid ) VALUES(?,?,?,?,?,?,?,?,?,?,?)",
            OleDbType.VarChar, naziv, OleDbType.Double, 1.1, OleDbType.Double, 1.6, OleDbType.Double, 0.6, OleDbType.Double, 0.7,
            OleDbType.Double, 1, OleDbType.Double, 1.3, OleDbType.Double, 0.5, OleDbType.Boolean, -1, OleDbType.Boolean, jeOkno,
            OleDbType.Guid, unid, OleDbType.Integer, 99)
    End Function

    <Fact>
    Public Sub ParametersBindByPositionAsTheirType()
        Dim g = Guid.NewGuid()
        VstaviTipOkno(12, 0, g).ExecuteNonQuery()   ' text from a number, Boolean -1 and 0, one extra
        ' ZunanjiOvoj.vb:259, an Integer given a Double
        Ukaz("INSERT INTO ZunanjiOvoj (Povrsina, Ucalc, idCona, idProjekt) VALUES (?, ?, ?, ?)",
             OleDbType.Double, 10, OleDbType.Double, 0.3, OleDbType.Integer, 2.6, OleDbType.Integer, "4").ExecuteNonQuery()

        ' Preddefiniran was stored from -1 and must still match True.
        Dim rdr = Ukaz("SELECT Naziv, Preddefiniran, JeOkno FROM TipOkno WHERE unid = ? AND Preddefiniran = True", OleDbType.Guid, g).ExecuteReader()
        Assert.True(rdr.Read())
        ' A VarChar given the number 12 reads back as the string "12". Boolean -1 reads True and 0
        ' reads False.
        Assert.Equal({"12", True, False}, {rdr.GetValue(0), rdr.GetValue(1), rdr.GetValue(2)})
        rdr.Close()
        ' Guid.ToString gives the lowercase dashed form, and it matches the stored GUID with no
        ' parameter.
        Assert.Equal(1, Ukaz("SELECT count(*) FROM TipOkno WHERE unid = '" & g.ToString() & "'").ExecuteScalar())   ' as a script writes it
        Assert.Equal("3 4", Ukaz("SELECT idCona || ' ' || idProjekt FROM ZunanjiOvoj").ExecuteScalar())
    End Sub

    <Fact>
    Public Sub JetSqlRunsRewritten()
        VstaviTipOkno("dvojno", -1, Guid.NewGuid()).ExecuteNonQuery()
        VstaviTipOkno("vrata", 0, Guid.NewGuid()).ExecuteNonQuery()
        ' Two autoincrement inserts make the last identity 2, read back as an Integer.
        Assert.Equal(2, Ukaz("SELECT @@IDENTITY").ExecuteScalar())   ' skupni.vb:165
        ' Prioriteta becomes 1 and 2, both under 1000, so dvojno sorts first.
        Ukaz("UPDATE TipOkno SET vrsta = 'PVC', Prioriteta = idTipOkno").ExecuteNonQuery()
        ' With vrsta NULL for vrata, the iif below yields Naziv alone.
        Ukaz("UPDATE TipOkno SET vrsta = NULL WHERE idTipOkno = 2").ExecuteNonQuery()
        ' TipiOkno.vb:48: isnull(x) and &
        Dim rdr = Ukaz("SELECT idTipOkno, Naziv, TopPrehZasteklitve, TopPrehOkvirja, EnergPrehZasteklitve, iif(isnull(vrsta),naziv,naziv & '; ' & vrsta), JeOkno, TopPrehOkna FROM TipOkno where Prioriteta < 1000 order by Prioriteta asc, Naziv asc").ExecuteReader()
        Dim nazivi As New List(Of Object)
        While rdr.Read()
            nazivi.Add(rdr.GetValue(5))
        End While
        Assert.Equal({"dvojno; PVC", "vrata"}, nazivi)

        ' TipEnergent.vb:41: + beside a string literal; a NULL part gives NULL
        Ukaz("INSERT INTO Energenti (Energent, Enota, filter) VALUES ('plin', 'm3', 3), ('les', NULL, 3)").ExecuteNonQuery()
        ' No row has filter 1, so only the filter = 3 rows return. With Enota NULL, the whole +
        ' expression for les is NULL.
        rdr = Ukaz("SELECT Id, Energent + ' ('+Enota+')' as Energent from Energenti where filter = ? or filter = 3 order by id asc", OleDbType.Integer, 1).ExecuteReader()
        rdr.Read() : Assert.Equal("plin (m3)", rdr.GetValue(1))
        ' A NULL part gives DBNull, not "les ()".
        rdr.Read() : Assert.Equal(DBNull.Value, rdr.GetValue(1))
        rdr.Close()

        ' KonstrukcijaTla.vb:838: top 1
        Ukaz("INSERT INTO KonstrukcijaTla (idLinkKonstrukcija) VALUES (7), (7)").ExecuteNonQuery()
        Dim t As New DataTable
        ' Two rows share idLinkKonstrukcija 7, and top 1 must cut the result to one.
        t.Load(Ukaz("SELECT top 1 idKonstrukcijaTla FROM KonstrukcijaTla WHERE idLinkKonstrukcija = ?", OleDbType.Integer, 7).ExecuteReader(), LoadOption.OverwriteChanges)
        Assert.Equal(1, t.Rows.Count)

        ' AnalizaKonstOvoj.vb:600: the unbracketed a.As
        Ukaz("INSERT INTO Okno (idProjekt, idCona, idTipOkno, Naziv, ""As"") VALUES (1, 2, 1, 'O1', 0.25)").ExecuteNonQuery()
        ' The Okno row points at idTipOkno 1, which is dvojno.
        rdr = Ukaz("SELECT a.idOkno, a.Naziv, b.Naziv as NazivTip, a.Povrsina, a.As, a.TopPrehOkna, a.EnergPrehOkna, a.FaktorSencenja, a.Smer, a.Naklon FROM Okno AS a INNER JOIN TipOkno AS b ON a.idTipOkno = b.idTipOkno WHERE a.idProjekt=? and a.idCona = ? order by idOkno",
                   OleDbType.Integer, 1, OleDbType.Integer, 2).ExecuteReader()
        rdr.Read()
        Assert.Equal({"dvojno", 0.25}, {rdr.GetValue(2), rdr.GetValue(4)})
        rdr.Close()
    End Sub

    <Fact>
    Public Sub ReadersGiveJetTypes()
        VstaviTipOkno("enojno", -1, Guid.NewGuid()).ExecuteNonQuery()
        ' count(*) must read as Integer here, where SQLite would give a Long.
        Dim rdr = Ukaz("SELECT idTipOkno, Naziv, TopPrehZasteklitve, JeOkno, unid, count(*) FROM TipOkno").ExecuteReader()
        Assert.True(rdr.HasRows)
        rdr.Read()
        Assert.Equal({GetType(Integer), GetType(String), GetType(Double), GetType(Boolean), GetType(Guid), GetType(Integer)},
                     Enumerable.Range(0, rdr.FieldCount).Select(Function(i) rdr.GetValue(i).GetType()))
        rdr.Close()

        Dim t As New DataTable
        t.Load(Ukaz("SELECT * FROM TipOkno").ExecuteReader(), LoadOption.OverwriteChanges)
        ' DataTable.Load keeps the Jet type, so the key column is Integer.
        Assert.Equal(GetType(Integer), t.Columns("idTipOkno").DataType)
        Assert.Equal(1, t.Rows(0)("idTipOkno"))

        ' With no matching row, ExecuteScalar gives Nothing, not DBNull.
        Assert.Null(Ukaz("SELECT Naziv FROM TipOkno WHERE idTipOkno = ?", OleDbType.Integer, 5).ExecuteScalar())
        Assert.False(Ukaz("SELECT Naziv FROM TipOkno WHERE idTipOkno = 5").ExecuteReader().HasRows)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing first releases the database file before its folder is deleted.
        con.Close()
        Directory.Delete(mapa, True)
    End Sub

End Class
