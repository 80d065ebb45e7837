''' <summary>
''' Holds one SistemMoj database record in two places: scalar fields in a hashtable keyed by column
''' name, and twelve monthly toplota/energija values in a DataTable with one row per month. The id
''' constructor loads the record through Pridobi, while the nov constructor starts from defaults
''' with pId at -1. Shrani later inserts or updates depending on pNov. Load, insert, update and
''' import all map a column name ending in a two-digit month to table row month minus one. NewExport
''' and NewImport move the record through a DataSet table named SistemMoj, and getData/setData map
''' grid cells onto hashtable keys.
''' </summary>
Public Class SistemMoj
    ''' <summary>
    ''' -1 marks a record with no database row: Pridobi returns early on it, and Shrani replaces it
    ''' after a successful insert.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Keys come from InitVrednosti, from the reader column names in Pridobi, or from column
    ''' captions in NewImport; reading a key that is not present yields Nothing.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Pridobi sets this back to False on every call and sets it to True only after it has read a
    ''' row.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Decides between insert and update in Shrani; it is cleared after an insert, so later saves
    ''' update the same row.
    ''' </summary>
    Private pNov As Boolean = False
    Private pProjekt As Projekt

    'Priprava tabel za analizo
    ' Analiza sistema priprava tabel in objektov
    Private tAnaliza As DataTable 'Table fo analiza sistema

    ''' <summary>
    ''' Row index i holds month i+1, so the suffix "01" maps to row 0 and "12" maps to row 11.
    ''' </summary>
    Private pMesecniPodatki As DataTable

    ''' <summary>
    ''' The first call builds the table with twelve zeroed rows; later calls keep the same rows and
    ''' only overwrite their values.
    ''' </summary>
    Public Sub PripraviTabeloMesecniPodatki()

        If pMesecniPodatki Is Nothing Then
            pMesecniPodatki = New DataTable("MesecniPodatki")
            Dim c As DataColumn
            c = pMesecniPodatki.Columns.Add("Mesec", Type.GetType("System.String"))
            c = pMesecniPodatki.Columns.Add("toplota", Type.GetType("System.Double"))
            c = pMesecniPodatki.Columns.Add("energija", Type.GetType("System.Double"))
            Dim r As DataRow
            ' The loop runs over 0 to 11, giving exactly twelve rows to match the twelve two-digit
            ' column suffixes used by the SQL.
            For i As Int16 = 0 To 11
                r = pMesecniPodatki.NewRow
                r("Mesec") = Meseci(i)
                r("toplota") = 0
                r("energija") = 0
                pMesecniPodatki.Rows.Add(r)
            Next
        Else
            ' The rows already exist here, so their values are reset in place by index rather than
            ' added again.
            For i As Int16 = 0 To 11
                pMesecniPodatki(i).Item("toplota") = 0
                pMesecniPodatki(i).Item("energija") = DefaultVlaznost(i)
            Next
        End If
    End Sub

    Public ReadOnly Property AnalizaSistema As DataTable
        Get
            Return tAnaliza
        End Get
    End Property


#Region "PUBLIC PROPERTIES"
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

    ''' <summary>
    ''' Default property, so obj("Naziv") reads or writes the hashtable directly; writing an unknown
    ''' name adds a new key.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal value As Object)
            pPodatki(ime) = value
        End Set
    End Property

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property


    'Priprava energijskih tabel  ---- energija tabele na ravni sistema
    Public OVE(11) As Double
    ''' <summary>
    ''' An upper bound of 11 gives twelve elements, indexed 0 to 11 like the monthly table rows.
    ''' </summary>
    Public Toplota(11) As Double
    Public ElektricnaEnergija(11) As Double

    Public primarnaEnergijaLeto As Double = 0
    Public sumco2Leto As Double = 0
    Public sumOVELeto As Double = 0

#End Region

#Region "CONSTRUCTORS"
    ''' <summary>
    ''' No database read happens here; the object keeps its defaults and pId stays -1 until Shrani
    ''' inserts it.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)
        'System ni vezan na array sistemi ampak na projekt
        pNov = nov
        pProjekt = projekt
        InitVrednosti()
    End Sub

    ''' <summary>
    ''' pNov keeps its False default, so a later Shrani updates the row with this id instead of
    ''' inserting.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        'System ni vezan na array sistemi ampak na projekt
        pId = id
        pProjekt = projekt
        InitVrednosti()
        Pridobi()
    End Sub
#End Region

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' These defaults matter only for an object built with the nov constructor, because Pridobi
    ''' clears the hashtable before it fills it.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idProjekt") = -1
        pPodatki("Naziv") = ""
        pPodatki("Opis") = ""
        pPodatki("idVrsta") = 0
        pPodatki("Vrsta") = ""
        pPodatki("emisijeCO2") = 0
        pPodatki("faktorPretvorbe") = 0
        pPodatki("delezOVE") = 0
        PripraviTabeloMesecniPodatki()

    End Sub

    ''' <summary>
    ''' Reads at most one row for pId and splits it: monthly columns go to pMesecniPodatki and every
    ''' other column goes to pPodatki under its reader name, including the joined alias Vrsta.
    ''' </summary>
    Public Sub Pridobi()
        Dim sql As String = "SELECT a.Naziv, a.Opis, a.idVrsta, b.Naziv as Vrsta, a.emisijeCO2, a.faktorPretvorbe, a.delezOVE, a.energija01, a.energija02, a.energija03, a.energija04, a.energija05, a.energija06, a.energija07, a.energija08, a.energija09,a.energija10, a.energija11, a.energija12, a.toplota01, a.toplota02, a.toplota03, a.toplota04, a.toplota05, a.toplota06,a.toplota07, a.toplota08, a.toplota09, a.toplota10, a.toplota11, a.toplota12 from SistemMoj a INNER JOIN VrstaSistema AS b ON a.idVrsta = b.Id where a.idSistem = ?"

        Dim cmd As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim i As Int16
        Dim p As OleDb.OleDbParameter

        pValid = False
        ' After this clear, an id of -1 or an id with no matching row leaves the hashtable empty
        ' and Valid False.
        pPodatki.Clear()
        'Init vrednosti
        If pId = -1 Then Exit Sub
        cmd = New OleDb.OleDbCommand(sql, con)

        p = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        p.Value = pId

        Try
            rs = cmd.ExecuteReader()
            ' Only the first row is read, since the query filters on a single idSistem.
            If rs.HasRows Then
                'Pridobi parametre
                rs.Read()
                For i = 0 To rs.FieldCount - 1
                    'Ločeno za mesečne podatke
                    If rs.GetName(i).StartsWith("toplota") Then
                        ' Example: "toplota03".Substring(7, 2) is "03", which converts to 3, so
                        ' the value goes to row 2; "energija11".Substring(8, 2) gives 11 and row
                        ' 10.
                        pMesecniPodatki(CInt(rs.GetName(i).Substring(7, 2)) - 1).Item("toplota") = rs.GetValue(i)
                    ElseIf rs.GetName(i).StartsWith("energija") Then
                        pMesecniPodatki(CInt(rs.GetName(i).Substring(8, 2)) - 1).Item("energija") = rs.GetValue(i)
                    Else
                        pPodatki(rs.GetName(i)) = rs.GetValue(i)
                    End If
                Next
                pValid = True
            End If
        Catch ex As Exception
            ' Only the message of the original exception is carried into the new one, prefixed
            ' with a tag naming the operation.
            Throw New Exception("<Pridobi moj sistem>" & vbLf & ex.Message)
        Finally
            ' Runs on both success and failure, so the reader is always closed before the
            ' connection is used again.
            If rs IsNot Nothing Then rs.Close()
        End Try

    End Sub

    Public Sub Shrani()
        If pNov Then
            If VstaviSistem() Then
                ' pId and pNov change only if VstaviSistem returns; if it throws, the object stays
                ' marked as new.
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
    End Sub

    Public Sub Brisi()
        ' Removes the row matching pId; the object's fields and monthly values are left unchanged.
        Dim sql As String = "Delete FROM SistemMoj WHERE idSistem = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim p As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)

        p = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        p.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši moj sistem>" & vbLf & ex.Message)
        End Try

    End Sub

#End Region

#Region "PRIVATE METHODS"
    Private Function VstaviSistem() As Boolean
        ' OleDb binds ? placeholders by position, not by parameter name, so the Add calls below
        ' must follow the column order of this statement exactly.
        Dim sql As String = "INSERT INTO SistemMoj (idProjekt, Naziv, Opis, idVrsta, emisijeCO2, faktorPretvorbe, delezOVE, energija01, energija02, energija03, energija04, energija05, energija06, energija07, energija08, energija09,energija10, energija11, energija12, toplota01, toplota02, toplota03, toplota04, toplota05, toplota06,toplota07, toplota08, toplota09, toplota10, toplota11, toplota12) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim cmd As OleDb.OleDbCommand
        Dim pfaktor, pco2, pdezoe, pidvrsta, ppnaziv, ppopis, pidprojekt As OleDb.OleDbParameter
        cmd = New OleDb.OleDbCommand(sql, con)

        pidprojekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        ' idProjekt comes from the owning Projekt, not from pPodatki.
        pidprojekt.Value = pProjekt.Id
        ppnaziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 255)
        ppnaziv.Value = pPodatki("Naziv")
        ppopis = cmd.Parameters.Add("Opis", OleDb.OleDbType.LongVarWChar)
        ppopis.Value = pPodatki("Opis")
        pidvrsta = cmd.Parameters.Add("idVrsta", OleDb.OleDbType.SmallInt)
        pidvrsta.Value = pPodatki("idVrsta")
        pco2 = cmd.Parameters.Add("emisijeCO2", OleDb.OleDbType.Double)
        pco2.Value = pPodatki("emisijeCO2")
        pfaktor = cmd.Parameters.Add("faktorPretvorbe", OleDb.OleDbType.Double)
        pfaktor.Value = pPodatki("faktorPretvorbe")
        pdezoe = cmd.Parameters.Add("delezOVE", OleDb.OleDbType.Double)
        pdezoe.Value = pPodatki("delezOVE")

        Dim p As OleDb.OleDbParameter
        ' The parameters go in as energija01 to energija12 and then toplota01 to toplota12, the
        ' same order as in the column list.
        For i As Int16 = 1 To 12
            p = cmd.Parameters.Add("energija" & Format(i, "00"), OleDb.OleDbType.Double)
            p.Value = pMesecniPodatki(i - 1).Item("energija")
        Next
        For i As Int16 = 1 To 12
            p = cmd.Parameters.Add("toplota" & Format(i, "00"), OleDb.OleDbType.Double)
            p.Value = pMesecniPodatki(i - 1).Item("toplota")
        Next

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi moj sistem>" & vbLf & ex.Message)
        End Try
        ' A database error is rethrown rather than returned, so any completed call returns True.
        Return True
    End Function

    Private Sub AzurirajSistem()
        ' Uses the same positional binding as the insert, with idSistem bound last for the WHERE
        ' clause.
        Dim sql As String = "UPDATE SistemMoj SET Naziv = ?, Opis = ?, idVrsta =?, emisijeCO2 = ?, faktorPretvorbe = ?, delezOVE = ?, energija01=?, energija02=?, energija03=?, energija04=?, energija05=?, energija06=?, energija07=?, energija08=?, energija09=?,energija10=?, energija11=?, energija12=?, toplota01=?, toplota02=?, toplota03=?, toplota04=?, toplota05=?, toplota06=?,toplota07=?, toplota08=?, toplota09=?, toplota10=?, toplota11=?, toplota12=? WHERE idSistem = ?"
        Dim cmd As OleDb.OleDbCommand
        Dim pfaktor, pco2, pdezoe, pidvrsta, ppnaziv, ppopis As OleDb.OleDbParameter
        Dim p As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)

        ppnaziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 255)
        ppnaziv.Value = pPodatki("Naziv")
        ppopis = cmd.Parameters.Add("Opis", OleDb.OleDbType.LongVarWChar)
        ppopis.Value = pPodatki("Opis")
        pidvrsta = cmd.Parameters.Add("idVrsta", OleDb.OleDbType.SmallInt)
        pidvrsta.Value = pPodatki("idVrsta")
        pco2 = cmd.Parameters.Add("emisijeCO2", OleDb.OleDbType.Double)
        pco2.Value = pPodatki("emisijeCO2")
        pfaktor = cmd.Parameters.Add("faktorPretvorbe", OleDb.OleDbType.Double)
        pfaktor.Value = pPodatki("faktorPretvorbe")
        pdezoe = cmd.Parameters.Add("delezOVE", OleDb.OleDbType.Double)
        pdezoe.Value = pPodatki("delezOVE")

        For i As Int16 = 1 To 12
            p = cmd.Parameters.Add("energija" & Format(i, "00"), OleDb.OleDbType.Double)
            p.Value = pMesecniPodatki(i - 1).Item("energija")
        Next
        For i As Int16 = 1 To 12
            p = cmd.Parameters.Add("toplota" & Format(i, "00"), OleDb.OleDbType.Double)
            p.Value = pMesecniPodatki(i - 1).Item("toplota")
        Next

        ' Must be added after the 24 monthly parameters, because it fills the final placeholder.
        p = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        p.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj sistem prezracevanja>" & vbLf & ex.Message)
        End Try
    End Sub

    Private Function PridobiSistemZaExport() As DataTable
        ' SELECT * exports every column, including idSistem, which the primary key below needs.
        Dim sql As String = "SELECT * from SistemMoj where idSistem = ?"

        Dim cmd As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim p As OleDb.OleDbParameter
        Dim t As DataTable

        cmd = New OleDb.OleDbCommand(sql, con)

        p = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        p.Value = pId
        t = New DataTable("SistemMoj")

        Try
            rs = cmd.ExecuteReader()
            t.Load(rs, LoadOption.OverwriteChanges)
            ' A key on idSistem lets Merge in NewExport update an existing row with the same id
            ' instead of adding a duplicate.
            t.PrimaryKey = New DataColumn() {t.Columns("idSistem")}
            Return t
        Catch ex As Exception
            Throw New Exception("<Pridobi SistemMoj za export>" & vbLf & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Function

    Public Sub NewExport(ByVal eds As DataSet)
        Dim t As DataTable = PridobiSistemZaExport()
        If t IsNot Nothing Then
            ' The first export creates the SistemMoj table in the DataSet; later exports merge
            ' into it, so several records can share one table.
            If eds.Tables.Contains("SistemMoj") Then
                eds.Tables("SistemMoj").Merge(t)
            Else
                eds.Tables.Add(t)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies row rowNum of the imported table into this object by column caption, starting from
    ''' column 1, then writes it as a new database row and takes a fresh id.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim t As DataTable = eds.Tables("SistemMoj")
        For i As Int16 = 1 To t.Columns.Count - 1
            If t.Columns(i).Caption.StartsWith("toplota") Then
                ' The same suffix rule as in Pridobi applies: caption "toplota07" writes its value
                ' to row 6.
                pMesecniPodatki(CInt(t.Columns(i).Caption.Substring(7, 2)) - 1).Item("toplota") = t.Rows(rowNum).Item(i)
            ElseIf t.Columns(i).Caption.StartsWith("energija") Then
                pMesecniPodatki(CInt(t.Columns(i).Caption.Substring(8, 2)) - 1).Item("energija") = t.Rows(rowNum).Item(i)
            Else
                ' Every other caption becomes a hashtable key, so the insert reads Naziv, Opis and
                ' the other fields from the imported values.
                pPodatki(t.Columns(i).Caption) = t.Rows(rowNum).Item(i)
            End If
        Next
        t.AcceptChanges()
        t = Nothing
        ' Inserts whatever the value of pNov, and pNov is left unchanged.
        VstaviSistem()
        pId = PridobiIdent()
    End Sub

#End Region


#Region "Mreza"

    ''' <summary>
    ''' Returns an empty string rather than Nothing for cells that are not mapped.
    ''' </summary>
    Public Function getData(ByVal row As Int16, ByVal col As Int16) As Object
        If RowColName(row, col) = "" Then Return ""
        Return pPodatki(RowColName(row, col))
    End Function

    Public Sub setData(ByVal row As Int16, ByVal col As Int16, ByVal data As Object)
        ' A cell that is not mapped resolves to the empty name, so its value is stored under the
        ' "" key.
        pPodatki(RowColName(row, col)) = data
    End Sub

    ''' <summary>
    ''' Only column 2, rows 1 to 4, map to field names; for example row 3, col 2 gives
    ''' "MocVentilator2", and every other cell gives "".
    ''' </summary>
    Private Function RowColName(ByVal row As Int16, ByVal col As Int16) As String
        If col = 2 Then
            Select Case row
                Case 1
                    Return "Volumen"
                Case 2
                    Return "MocVentilator"
                Case 3
                    Return "MocVentilator2"
                Case 4
                    Return "MocNaprava"
                Case Else
                    Return ""
            End Select
        End If
        Return ""
    End Function
#End Region


#Region "IZRAČUN IN ANALIZA SISTEMA"

    Public Sub PridobiQn(Optional ByVal reload As Boolean = False, Optional ByVal bQnh As Boolean = False)

    End Sub

    Public Sub AnalizirajSistem()

    End Sub
#End Region

#Region "PRIPRAVA OBJEKTOV ZA ANALIZO"
    'Analiza
    Public Sub PripraviObjekteZaAnalizo()

    End Sub

    ''' <summary>
    ''' Builds the columns Naziv, Mes1 to Mes12 and Vsota, with the numeric columns defaulting to 0,
    ''' and then adds four labelled rows.
    ''' </summary>
    Private Sub PripraviTabeloAnalizaSistema()
        'Pripravi vse stoplce
        If tAnaliza Is Nothing Then
            tAnaliza = New DataTable("AnalizaSistema")
            Dim c As DataColumn = Nothing
            Dim r As DataRow = tAnaliza.NewRow
            c = tAnaliza.Columns.Add("Naziv", Type.GetType("System.String"))
            For i As Int16 = 1 To 12
                c = tAnaliza.Columns.Add("Mes" & i, Type.GetType("System.Double"))
                c.DefaultValue = 0
            Next
            c = tAnaliza.Columns.Add("Vsota", Type.GetType("System.Double"))
            c.DefaultValue = 0
        Else
            ' On a rebuild the columns are kept and only the rows are removed, so the four rows
            ' below are not duplicated.
            tAnaliza.Rows.Clear()
        End If
        'V kolonah bentavimo mesece v stopisku pa opisujemo velicine (parameter - max se spreminja.)
        Dim r1 As DataRow = tAnaliza.NewRow
        ' The rows are added in a fixed order, so row index 0 to 3 identifies each quantity.
        r1(0) = "Zunanja temp."
        tAnaliza.Rows.Add(r1)

        Dim r2 As DataRow = tAnaliza.NewRow
        r2(0) = "Notranja temp."
        tAnaliza.Rows.Add(r2)

        Dim r3 As DataRow = tAnaliza.NewRow
        r3(0) = "Energija naprav"
        tAnaliza.Rows.Add(r3)

        Dim r4 As DataRow = tAnaliza.NewRow
        r4(0) = "Energija ventilatorjev"
        tAnaliza.Rows.Add(r4)

    End Sub

#End Region

    Private Sub PocistiVrednosti()
        'Za sedaj ni uporabe
    End Sub


End Class
