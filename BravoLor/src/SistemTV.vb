Imports System.IO

''' <summary>
''' Hot-water system of a project: its row in SistemTV, the zones it serves with their hot-water
''' need (SistemTVCona), and the generators, storage tanks and distribution systems that point at
''' it by idSistem. The monthly analysis is in SistemTV.Analiza.vb.
''' </summary>
Partial Public Class SistemTV
    Private pId As Integer = -1
    Private pPodatki As New Hashtable
    Private pNov As Boolean = False
    Private pProjekt As Projekt
    Private pgt As GeneratorjiTV
    Private pht As HranilnikiToploteTV
    Private prs As RazvodniSistemiTV

    ''' <summary>
    ''' One row per served zone, in the column order idCona, Naziv, PrikazVConi, SpecificnaToplota,
    ''' toplota, dni, …; setData addresses toplota and dni as columns 4 and 5. status is 0 for a
    ''' zone not yet stored, 1 for a stored one and 2 for a stored one that was changed.
    ''' </summary>
    Private tSistemCone As DataTable
    ''' <summary>
    ''' Stored zones taken off the system, deleted from SistemTVCona on the next Shrani.
    ''' </summary>
    Private brisaneCone As New ArrayList
    Private tmpQw As Double
    Private tmpZ As Double
    ''' <summary>
    ''' Monthly hot-water need, indices 0 to 11, filled by Qw.
    ''' </summary>
    Private pQw(11) As Double
    Private kljucZaSlike As String = ""

    ''' <summary>
    ''' Keyed by zone id; each entry holds the zone's yearly need QW, filled by Qw.
    ''' </summary>
    Public coneCollection As New SortedList
    ''' <summary>
    ''' True when a distribution system of this system has circulation; set by the analysis.
    ''' </summary>
    Public JeCirkulacija As Boolean

#Region "Lastnosti"

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property

    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property

    ''' <summary>
    ''' 0 for a system entered by hand, otherwise the idTipTV of the wizard's choice.
    ''' </summary>
    Public ReadOnly Property TipVnosa() As Integer
        Get
            Return CInt(pPodatki("TipVnosa"))
        End Get
    End Property

    Public ReadOnly Property SistemTVCone() As DataTable
        Get
            Return tSistemCone
        End Get
    End Property

    ''' <summary>
    ''' True when two generators other than the solar collector are stored for the system. Read
    ''' into a list of its own, so the system's list (GT) is not loaded before the wizard's later
    ''' screens store its generators.
    ''' </summary>
    Public ReadOnly Property DvaGeneratorja() As Boolean
        Get
            Dim g As New GeneratorjiTV(Me)
            g.Pridobi()
            Return g.stGen > 1
        End Get
    End Property

    ''' <summary>
    ''' Sum of Cona.LBN (length × width × floors) over the served zones.
    ''' </summary>
    Public ReadOnly Property LBN() As Double
        Get
            Dim vsota As Double = 0
            For Each r As DataRow In tSistemCone.Rows
                vsota += New Cona(pProjekt, CInt(r("idCona"))).LBN()
            Next
            Return vsota
        End Get
    End Property

#End Region

#Region "Inicializacija"

    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)
        pNov = nov
        pProjekt = projekt
        InitVrednosti()
        PridobiCone()
    End Sub

    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        InitVrednosti()
        Pridobi()
    End Sub

    Private Sub InitVrednosti()
        pPodatki("Naziv") = ""
        pPodatki("idCona") = ""
        pPodatki("NazivCone") = ""
        pPodatki("StGen") = 1
        pPodatki("StHra") = 1
        pPodatki("TipVnosa") = 0
        pPodatki("privzeteVrednosti") = False
        pPodatki("TempTV") = 55
        pPodatki("TempHV") = 10
        pPodatki("VolH1") = 0
        pPodatki("VolH2") = 0
        pPodatki("FilterV1") = ""
        pPodatki("FilterV2") = ""
        pPodatki("FilterG1") = ""
        pPodatki("FilterG2") = ""
        pPodatki("Qrwh") = 0
    End Sub

#End Region

#Region "Komponente sistema"

    ''' <summary>
    ''' The first call always loads; later calls reload unless reload is False.
    ''' </summary>
    Public Function GT(Optional ByVal reload As Boolean = True) As GeneratorjiTV
        If pgt Is Nothing Then
            pgt = New GeneratorjiTV(Me)
            pgt.Pridobi()
        ElseIf reload Then
            pgt.Pridobi()
        End If
        Return pgt
    End Function

    Public Function HT(Optional ByVal reload As Boolean = True) As HranilnikiToploteTV
        If pht Is Nothing Then
            pht = New HranilnikiToploteTV(Me)
            pht.Pridobi()
        ElseIf reload Then
            pht.Pridobi()
        End If
        Return pht
    End Function

    Public Function RS(Optional ByVal reload As Boolean = True) As RazvodniSistemiTV
        If prs Is Nothing Then
            prs = New RazvodniSistemiTV(Me)
            prs.Pridobi()
        ElseIf reload Then
            prs.Pridobi()
        End If
        Return prs
    End Function

#End Region

#Region "Baza"

    ''' <summary>
    ''' Reads the system row, the names of its zones, the zone table and, for a wizard system, the
    ''' filters of its type. A system without an id (a new one) keeps the values it holds. A NULL
    ''' column keeps its default.
    ''' </summary>
    Public Sub Pridobi()
        If pId = -1 Then Exit Sub
        Dim cmd As New OleDb.OleDbCommand("SELECT Naziv, idCona, StGen, StHra, TipVnosa, privzeteVrednosti, TempTV, TempHV, VolH1, VolH2 FROM SistemTV WHERE idSistem=?", skupni.con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Dim r As OleDb.OleDbDataReader = Nothing
        Try
            r = cmd.ExecuteReader
            If r.HasRows Then
                r.Read()
                For i As Integer = 0 To r.FieldCount - 1
                    If Not IsDBNull(r.GetValue(i)) Then pPodatki(r.GetName(i)) = r.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sistem tople vode>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try

        pPodatki("NazivCone") = ""
        If pPodatki("idCona") <> "" Then
            Dim seznam As New cone(pProjekt)
            seznam.PridobiPoVecId(pPodatki("idCona"))
            pPodatki("NazivCone") = seznam.VrniNazive()
        End If
        PridobiCone()
        If TipVnosa > 0 Then PridobiFiltre()
    End Sub

    ''' <summary>
    ''' Inserts a new system (and takes its id) or updates a stored one, then writes the zone table.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            VstaviSistem()
            pId = skupni.PridobiIdent()
            pNov = False
        Else
            AzurirajSistem()
        End If
        TabelaConeToDB()
    End Sub

    ''' <summary>
    ''' Deletes the system with its zones, generators, storage tanks and distribution systems.
    ''' </summary>
    Public Sub Brisi()
        For Each tabela As String In New String() {"SistemTVCona", "GeneratorTV", "HranilnikToploteTV", "RazvodniSistemTV", "SistemTV"}
            Dim cmd As New OleDb.OleDbCommand("DELETE FROM " & tabela & " WHERE idSistem = ?", skupni.con)
            cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("<Briši sistem tople vode>" & vbLf & ex.Message)
            End Try
        Next
    End Sub

    Private Sub VstaviSistem()
        Dim cmd As New OleDb.OleDbCommand("INSERT INTO SistemTV (idProjekt, Naziv, idCona, StGen, StHra, TipVnosa, privzeteVrednosti, TempTV, TempHV, VolH1, VolH2) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", skupni.con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        DodajParametre(cmd)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi sistem tople vode>" & vbLf & ex.Message)
        End Try
    End Sub

    Private Sub AzurirajSistem()
        Dim cmd As New OleDb.OleDbCommand("UPDATE SistemTV SET Naziv = ?, idCona = ?, StGen = ?, StHra = ?, TipVnosa = ?, privzeteVrednosti = ?, TempTV = ?, TempHV = ?, VolH1 = ?, VolH2 = ? WHERE idSistem = ?", skupni.con)
        DodajParametre(cmd)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj sistem tople vode>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The ten columns INSERT and UPDATE share, in their order (parameters bind by position).
    ''' </summary>
    Private Sub DodajParametre(ByVal cmd As OleDb.OleDbCommand)
        cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar).Value = pPodatki("Naziv")
        cmd.Parameters.Add("idCona", OleDb.OleDbType.VarChar).Value = pPodatki("idCona")
        cmd.Parameters.Add("StGen", OleDb.OleDbType.Integer).Value = pPodatki("StGen")
        cmd.Parameters.Add("StHra", OleDb.OleDbType.Integer).Value = pPodatki("StHra")
        cmd.Parameters.Add("TipVnosa", OleDb.OleDbType.Integer).Value = pPodatki("TipVnosa")
        cmd.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean).Value = pPodatki("privzeteVrednosti")
        cmd.Parameters.Add("TempTV", OleDb.OleDbType.Double).Value = pPodatki("TempTV")
        cmd.Parameters.Add("TempHV", OleDb.OleDbType.Double).Value = pPodatki("TempHV")
        cmd.Parameters.Add("VolH1", OleDb.OleDbType.Double).Value = pPodatki("VolH1")
        cmd.Parameters.Add("VolH2", OleDb.OleDbType.Double).Value = pPodatki("VolH2")
    End Sub

    ''' <summary>
    ''' Copies the filters of the wizard type (TipVnosa) into the system; without a row they stay.
    ''' </summary>
    Public Sub PridobiFiltre()
        Dim cmd As New OleDb.OleDbCommand("SELECT FilterV1, FilterV2, FilterG1, FilterG2 FROM TipTV WHERE idTipTV = ?", skupni.con)
        cmd.Parameters.Add("idTipTV", OleDb.OleDbType.Integer).Value = pPodatki("TipVnosa")
        Dim r As OleDb.OleDbDataReader = Nothing
        Try
            r = cmd.ExecuteReader()
            If r.HasRows Then
                r.Read()
                For i As Integer = 0 To r.FieldCount - 1
                    pPodatki(r.GetName(i)) = r.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi filtre sistema tople vode>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The picture of the analysis: the one stored for the analysis key (SistemSlike), else the
    ''' wizard type's picture with "_oznake" added to its name; "" when there is none.
    ''' </summary>
    Public Function PridobiPotSlikeAnaliza() As String
        If pId = -1 Then Return ""
        Try
            Dim cmd As New OleDb.OleDbCommand("SELECT PotSlika FROM SistemSlike WHERE Kljuc=?", skupni.con)
            cmd.Parameters.Add("Kljuc", OleDb.OleDbType.VarChar).Value = kljucZaSlike
            Dim pot As String = CStr(cmd.ExecuteScalar)
            If pot <> "" Then Return "." & pot
            If TipVnosa <= 0 Then Return ""
            cmd = New OleDb.OleDbCommand("SELECT PotSlika FROM TipTV WHERE idTipTV=?", skupni.con)
            cmd.Parameters.Add("idTipTV", OleDb.OleDbType.Integer).Value = TipVnosa
            pot = CStr(cmd.ExecuteScalar)
            Return "." & Path.Combine(Path.GetDirectoryName(pot), Path.GetFileNameWithoutExtension(pot) & "_oznake" & Path.GetExtension(pot))
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region

#Region "Cone"

    Private Sub PridobiCone()
        If tSistemCone Is Nothing Then
            tSistemCone = New DataTable("SistemTVCone")
            With tSistemCone.Columns
                tSistemCone.PrimaryKey = {.Add("idCona", GetType(Integer))}
                .Add("Naziv", GetType(String))
                .Add("PrikazVConi", GetType(Integer))
                .Add("SpecificnaToplota", GetType(Double))
                .Add("toplota", GetType(Double))
                .Add("dni", GetType(Integer))
                .Add("SifraN", GetType(String))
                .Add("NazivN", GetType(String))
                .Add("status", GetType(Integer))
                .Add("RefPovrsina", GetType(Double))
                .Add("stStanovanj", GetType(Integer))
            End With
        Else
            tSistemCone.Clear()
        End If
        brisaneCone.Clear()

        Dim cmd As New OleDb.OleDbCommand("SELECT a.idCona, b.Naziv, c.PrikazVConi, c.SpecificnaToplota, a.toplota, a.dni, " &
            "c.Sifra as SifraN, c.Naziv as NazivN, 1 as status, b.RefPovrsina, b.stStanovanj " &
            "FROM (SistemTVCona a INNER JOIN Cona b ON a.idCona = b.idCona) INNER JOIN Namembnost c ON b.idNamembnost = c.idNamembnost " &
            "WHERE a.idSistem=?", skupni.con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Dim r As OleDb.OleDbDataReader = Nothing
        Try
            r = cmd.ExecuteReader()
            While r.Read()
                Dim vrstica As DataRow = tSistemCone.NewRow()
                For i As Integer = 0 To r.FieldCount - 1
                    vrstica(i) = r.GetValue(i)
                Next
                tSistemCone.Rows.Add(vrstica)
            End While
        Catch ex As Exception
            Throw New Exception("<Pridobi cone sistema tople vode>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
        tSistemCone.AcceptChanges()
        ' A system whose zone rows were never written takes them from its idCona list.
        If tSistemCone.Rows.Count = 0 AndAlso pPodatki("idCona") <> "" Then UskladiTabeloCone(CStr(pPodatki("idCona")))
    End Sub

    ''' <summary>
    ''' Brings the zone table in line with a comma list of zone ids: a new zone gets a whole year
    ''' (365 days) and the specific need of its purpose when defaults are on (else 0); a zone no
    ''' longer listed is dropped, and a stored one is deleted on the next Shrani.
    ''' </summary>
    Public Sub UskladiTabeloCone(ByVal ids As String)
        Dim izbrane As New List(Of Integer)
        If ids <> "" Then
            For Each s As String In ids.Split(","c)
                izbrane.Add(CInt(s))
            Next
        End If
        For Each idCona As Integer In izbrane
            If Not tSistemCone.Rows.Contains(idCona) Then
                Dim vrstica As DataRow = tSistemCone.NewRow()
                vrstica("idCona") = idCona
                For Each par As DictionaryEntry In Cona.PridobiZaSistemTV(idCona)
                    vrstica(CStr(par.Key)) = par.Value
                Next
                vrstica("dni") = 365
                vrstica("toplota") = IIf(pPodatki("privzeteVrednosti"), vrstica("SpecificnaToplota"), 0)
                vrstica("status") = 0
                tSistemCone.Rows.Add(vrstica)
            End If
        Next
        For i As Integer = tSistemCone.Rows.Count - 1 To 0 Step -1
            Dim vrstica As DataRow = tSistemCone.Rows(i)
            If Not izbrane.Contains(CInt(vrstica("idCona"))) Then
                If vrstica("status") <> 0 Then brisaneCone.Add(vrstica("idCona"))
                tSistemCone.Rows.Remove(vrstica)
            End If
        Next
        tSistemCone.AcceptChanges()
        tmpQw = 0
    End Sub

    ''' <summary>
    ''' Sets one cell of the zone table: row is the zone's row, col the column (4 toplota, 5 dni).
    ''' </summary>
    Public Sub setData(ByVal row As Integer, ByVal col As Integer, ByVal data As Object)
        Dim vrstica As DataRow = tSistemCone.Rows(row)
        vrstica(col) = data
        If vrstica("status") = 1 Then vrstica("status") = 2
        tmpQw = 0
    End Sub

    Private Sub TabelaConeToDB()
        For Each vrstica As DataRow In tSistemCone.Rows
            Select Case CInt(vrstica("status"))
                Case 0 : IzvediCona(True, vrstica("toplota"), vrstica("dni"), vrstica("idCona"))
                Case 2 : IzvediCona(False, vrstica("toplota"), vrstica("dni"), vrstica("idCona"))
            End Select
            vrstica("status") = 1
        Next
        For Each idCona As Object In brisaneCone
            Dim cmd As New OleDb.OleDbCommand("DELETE FROM SistemTVCona WHERE idSistem = ? AND idCona = ?", skupni.con)
            cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
            cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer).Value = idCona
            cmd.ExecuteNonQuery()
        Next
        brisaneCone.Clear()
        tSistemCone.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Inserts (vstavi) or updates one zone row of this system in SistemTVCona.
    ''' </summary>
    Private Sub IzvediCona(ByVal vstavi As Boolean, ByVal toplota As Object, ByVal dni As Object, ByVal idCona As Object)
        Dim cmd As New OleDb.OleDbCommand(IIf(vstavi, "INSERT INTO SistemTVCona (toplota, dni, idSistem, idCona, idProjekt) VALUES (?, ?, ?, ?, ?)",
                                              "UPDATE SistemTVCona SET toplota = ?, dni = ? WHERE idSistem = ? AND idCona = ?"), skupni.con)
        cmd.Parameters.Add("toplota", OleDb.OleDbType.Double).Value = toplota
        cmd.Parameters.Add("dni", OleDb.OleDbType.Integer).Value = dni
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        cmd.Parameters.Add("idCona", OleDb.OleDbType.VarChar).Value = idCona
        If vstavi Then cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Zapiši cono sistema tople vode>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Yearly hot-water need, cached. recalc (or a cached 0) rebuilds the monthly needs and the
    ''' zones' shares in coneCollection from the zone table.
    ''' </summary>
    Public Function Qw(Optional ByVal recalc As Boolean = False) As Double
        If tmpQw = 0 OrElse recalc Then
            tmpQw = 0
            coneCollection.Clear()
            For mesec As Integer = 1 To 12
                pQw(mesec - 1) = 0
                For Each vrstica As DataRow In tSistemCone.Rows
                    Dim q As Double = QwCone(vrstica, mesec)
                    pQw(mesec - 1) += q
                    Dim delez As genericData = coneCollection(CInt(vrstica("idCona")))
                    If delez Is Nothing Then
                        delez = New genericData(CInt(vrstica("idCona")))
                        delez("QW") = 0
                        coneCollection.Add(delez.Id, delez)
                    End If
                    delez("QW") += q
                Next
                tmpQw += pQw(mesec - 1)
            Next
        End If
        Return tmpQw
    End Function

    ''' <summary>
    ''' One zone's need in a month (1 to 12) over the days it is used: toplota is per year in kWh/m²
    ''' when PrikazVConi is 3, otherwise per day in Wh/m². Example: 25 kWh/m²a, 365 days, 150 m²
    ''' give 25 / 365 × 31 × 150 ≈ 318.5 kWh in January.
    ''' </summary>
    Private Function QwCone(ByVal vrstica As DataRow, ByVal mesec As Integer) As Double
        Dim dniUporabe As Double = vrstica("dni") / 365 * skupni.stDniMesec(mesec - 1)
        If vrstica("PrikazVConi") = 3 Then
            Return vrstica("toplota") / 365 * dniUporabe * vrstica("RefPovrsina")
        Else
            Return vrstica("toplota") * dniUporabe * vrstica("RefPovrsina") / 1000
        End If
    End Function

    ''' <summary>
    ''' Shortest daily use (Cona.Z) of the served zones, cached; 0 without zones.
    ''' </summary>
    Public Function Z(Optional ByVal recalc As Boolean = False) As Double
        If tmpZ = 0 OrElse recalc Then
            tmpZ = 0
            For Each vrstica As DataRow In tSistemCone.Rows
                Dim d As Double = New Cona(pProjekt, CInt(vrstica("idCona"))).Z()
                If tmpZ = 0 OrElse d < tmpZ Then tmpZ = d
            Next
        End If
        Return tmpZ
    End Function

    ''' <summary>
    ''' Longest use of a served zone as a share of the year: 180 days give about 0.493.
    ''' </summary>
    Public Function MaxD() As Double
        Dim dni As Double = 0
        For Each vrstica As DataRow In tSistemCone.Rows
            dni = Math.Max(dni, CDbl(vrstica("dni")))
        Next
        Return dni / 365
    End Function

    ''' <summary>
    ''' Informative tank volume in litres, set as VolH1 and VolH2: the larger of the table volume
    ''' for the dwellings of zones with a yearly need (InfGenTV) and one day's need heated from
    ''' TempHV to TempHV (1.163 Wh per litre and kelvin). Example: 3750 kWh a year heated by 45 K
    ''' gives 10.27 / (0.001163 × 45) ≈ 196 l; one dwelling's 150 l is smaller.
    ''' </summary>
    Public Sub InformativniVolumenHranilnika()
        UskladiTabeloCone(CStr(pPodatki("idCona")))
        Dim stanovanj As Integer = 0
        For Each vrstica As DataRow In tSistemCone.Rows
            If vrstica("PrikazVConi") = 3 AndAlso Not IsDBNull(vrstica("stStanovanj")) Then stanovanj += CInt(vrstica("stStanovanj"))
        Next
        Dim dnevno As Double = Qw(True) / 365 / (0.001163 * (pPodatki("TempTV") - pPodatki("TempHV")))
        Dim vol As Double = Math.Round(Math.Max(skupni.InfGenTV(stanovanj), dnevno))
        pPodatki("VolH1") = vol
        pPodatki("VolH2") = vol
    End Sub

#End Region

#Region "Izvoz in uvoz"

    Private Function PridobiZaExport(ByVal tabela As String, ByVal ParamArray kljuc() As String) As DataTable
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM " & tabela & " WHERE idSistem = ?", skupni.con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Dim t As New DataTable(tabela)
        Dim r As OleDb.OleDbDataReader = Nothing
        Try
            r = cmd.ExecuteReader
            t.Load(r, LoadOption.OverwriteChanges)
            ' The key lets Merge replace a row already in the export set instead of adding it twice.
            t.PrimaryKey = Array.ConvertAll(kljuc, Function(k) t.Columns(k))
        Catch ex As Exception
            Throw New Exception("<Pridobi " & tabela & " za export>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
        Return t
    End Function

    Public Sub NewExport(ByVal eds As DataSet)
        For Each t As DataTable In New DataTable() {PridobiZaExport("SistemTV", "idSistem"), PridobiZaExport("SistemTVCona", "idSistem", "idCona")}
            If eds.Tables.Contains(t.TableName) Then
                eds.Tables(t.TableName).Merge(t)
            Else
                eds.Tables.Add(t)
            End If
        Next
        For Each r As DataRow In GT(True).Rows
            Dim g As New GeneratorTV(Me, CInt(r("idGTV")))
            g.NewExport(eds)
        Next
        For Each r As DataRow In HT(True).Rows
            Dim h As New HranilnikToploteTV(Me, CInt(r("idHTV")))
            h.NewExport(eds)
        Next
        For Each r As DataRow In RS(True).Rows
            Dim razvod As New RazvodniSistemTV(Me, CInt(r("idRSTV")))
            razvod.NewExport(eds)
        Next
    End Sub

    ''' <summary>
    ''' Inserts row rowNum of the exported SistemTV as a new system of this project, then its zone
    ''' rows, generators, distribution systems and tanks. Zone ids go through the import mirror;
    ''' generators are imported before the tanks, which take their new ids from
    ''' generatorjiTVIdMirror.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim t As DataTable = eds.Tables("SistemTV")
        For i As Integer = 1 To t.Columns.Count - 1
            pPodatki(t.Columns(i).Caption) = t.Rows(rowNum).Item(i)
        Next
        Dim idSistemStaro As Integer = CInt(t.Rows(rowNum).Item("idSistem"))
        pPodatki("idCona") = skupni.PridobiImportIdConaMulti(CStr(pPodatki("idCona")))
        t.AcceptChanges()

        VstaviSistem()
        pId = skupni.PridobiIdent()
        pNov = False

        If eds.Tables.Contains("SistemTVCona") Then
            For Each vrstica As DataRow In eds.Tables("SistemTVCona").Rows
                If CInt(vrstica("idSistem")) = idSistemStaro Then
                    IzvediCona(True, vrstica("toplota"), vrstica("dni"), skupni.PridobiImportIdCona(CStr(vrstica("idCona"))))
                End If
            Next
        End If
        If eds.Tables.Contains("GeneratorTV") Then
            For i As Integer = 0 To eds.Tables("GeneratorTV").Rows.Count - 1
                If CInt(eds.Tables("GeneratorTV").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim g As New GeneratorTV(Me, True)
                    g.NewImport(eds, i)
                    skupni.generatorjiTVIdMirror(eds.Tables("GeneratorTV").Rows(i).Item("idGTV").ToString()) = g.Id
                End If
            Next
        End If
        If eds.Tables.Contains("RazvodniSistemTV") Then
            For i As Integer = 0 To eds.Tables("RazvodniSistemTV").Rows.Count - 1
                If CInt(eds.Tables("RazvodniSistemTV").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim razvod As New RazvodniSistemTV(Me, True)
                    razvod.NewImport(eds, i)
                End If
            Next
        End If
        If eds.Tables.Contains("HranilnikToploteTV") Then
            For i As Integer = 0 To eds.Tables("HranilnikToploteTV").Rows.Count - 1
                If CInt(eds.Tables("HranilnikToploteTV").Rows(i).Item("idSistem")) = idSistemStaro Then
                    Dim h As New HranilnikToploteTV(Me, True)
                    h.NewImport(eds, i)
                End If
            Next
        End If
        PridobiCone()
    End Sub

#End Region

End Class
