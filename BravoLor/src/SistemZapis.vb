''' <summary>
''' What the cooling and ventilation systems share: one row of their table (idSistem, idProjekt
''' and the columns each names), saving, deleting, export and import, the input grid's column 2
''' and the monthly analysis table.
''' </summary>
Public MustInherit Class SistemZapis
    ''' <summary>
    ''' -1 means the record is not in the database yet.
    ''' </summary>
    Protected pId As Integer = -1
    Protected pPodatki As New Hashtable
    Protected pNov As Boolean = False
    Protected pProjekt As Projekt
    Protected tAnaliza As DataTable
    Private ReadOnly pTabela As String
    ''' <summary>
    ''' The stored columns after idSistem and idProjekt, in the order of every statement below.
    ''' </summary>
    Private ReadOnly pStolpci() As String
    ''' <summary>
    ''' The keys of the input grid's column 2, rows 1 onwards.
    ''' </summary>
    Private ReadOnly pMreza() As String

    Protected Sub New(ByVal projekt As Projekt, ByVal tabela As String, ByVal stolpci() As String, ByVal mreza() As String)
        pProjekt = projekt
        pTabela = tabela
        pStolpci = stolpci
        pMreza = mreza
    End Sub

    ''' <summary>
    ''' The parameter type of a stored column.
    ''' </summary>
    Protected MustOverride Function TipStolpca(ByVal ime As String) As OleDb.OleDbType

    Public ReadOnly Property Id() As Integer
        Get
            Return pId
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

    Public ReadOnly Property AnalizaSistema As DataTable
        Get
            Return tAnaliza
        End Get
    End Property

    ''' <summary>
    ''' Loads the stored record over the current values; a system not saved yet keeps its own.
    ''' </summary>
    Protected Sub PridobiZapis()
        If pId = -1 Then Return
        Dim cmd As New OleDb.OleDbCommand("SELECT " & String.Join(", ", pStolpci) & " FROM " & pTabela & " WHERE idSistem = ?", con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            rs = cmd.ExecuteReader()
            If rs.Read() Then
                For i As Integer = 0 To rs.FieldCount - 1
                    pPodatki(rs.GetName(i)) = rs.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi " & pTabela & ">" & vbLf & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Names of the zones in idCona, joined with ", ".
    ''' </summary>
    Protected Function NaziviCon() As String
        Dim seznamCon As New cone(pProjekt)
        If pPodatki("idCona") <> "" Then seznamCon.PridobiPoVecId(pPodatki("idCona"))
        Return seznamCon.VrniNazive()
    End Function

    Public Sub Shrani()
        If pNov Then
            VstaviSistem()
            pId = PridobiIdent()
            pNov = False
        Else
            Dim cmd As New OleDb.OleDbCommand("UPDATE " & pTabela & " SET " & String.Join(" = ?, ", pStolpci) & " = ? WHERE idSistem = ?", con)
            DodajParametre(cmd)
            cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
            Izvedi(cmd, "Azuriraj")
        End If
    End Sub

    Public Sub Brisi()
        Dim cmd As New OleDb.OleDbCommand("DELETE FROM " & pTabela & " WHERE idSistem = ?", con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Izvedi(cmd, "Briši")
    End Sub

    Private Sub VstaviSistem()
        Dim cmd As New OleDb.OleDbCommand("INSERT INTO " & pTabela & " (idProjekt, " & String.Join(", ", pStolpci) & ") VALUES (?" & String.Concat(Enumerable.Repeat(", ?", pStolpci.Length)) & ")", con)
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id
        DodajParametre(cmd)
        Izvedi(cmd, "Vstavi")
    End Sub

    ''' <summary>
    ''' One parameter per stored column, in the order of pStolpci.
    ''' </summary>
    Private Sub DodajParametre(ByVal cmd As OleDb.OleDbCommand)
        For Each ime As String In pStolpci
            cmd.Parameters.Add(ime, TipStolpca(ime)).Value = pPodatki(ime)
        Next
    End Sub

    Private Sub Izvedi(ByVal cmd As OleDb.OleDbCommand, ByVal korak As String)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<" & korak & " " & pTabela & ">" & vbLf & ex.Message)
        End Try
    End Sub

    Public Sub NewExport(ByVal eds As DataSet)
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM " & pTabela & " WHERE idSistem = ?", con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim t As New DataTable(pTabela)
        Try
            rs = cmd.ExecuteReader()
            t.Load(rs, LoadOption.OverwriteChanges)
            ' The key lets Merge update a system exported twice.
            t.PrimaryKey = New DataColumn() {t.Columns("idSistem")}
        Catch ex As Exception
            Throw New Exception("<Pridobi " & pTabela & " za export>" & vbLf & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
        End Try
        If eds.Tables.Contains(pTabela) Then
            eds.Tables(pTabela).Merge(t)
        Else
            eds.Tables.Add(t)
        End If
    End Sub

    ''' <summary>
    ''' Column 0 (idSistem) is skipped; the zone ids become those the imported zones got in this
    ''' project.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim t As DataTable = eds.Tables(pTabela)
        For i As Integer = 1 To t.Columns.Count - 1
            pPodatki(t.Columns(i).Caption) = t.Rows(rowNum).Item(i)
        Next
        t.AcceptChanges()
        pPodatki("idCona") = PridobiImportIdConaMulti(CStr(pPodatki("idCona")))
        VstaviSistem()
        pId = PridobiIdent()
        pNov = False
    End Sub

#Region "Mreza"
    Public Function getData(ByVal row As Integer, ByVal col As Integer) As Object
        If RowColName(row, col) = "" Then Return ""
        Return pPodatki(RowColName(row, col))
    End Function

    Public Sub setData(ByVal row As Integer, ByVal col As Integer, ByVal data As Object)
        If RowColName(row, col) <> "" Then pPodatki(RowColName(row, col)) = data
    End Sub

    Private Function RowColName(ByVal row As Integer, ByVal col As Integer) As String
        If col <> 2 OrElse row < 1 OrElse row > pMreza.Length Then Return ""
        Return pMreza(row - 1)
    End Function
#End Region

    ''' <summary>
    ''' A label column, the months Mes1 to Mes12 and the yearly Vsota, one row per label, all 0.
    ''' </summary>
    Protected Sub PripraviTabeloAnalizaSistema(ByVal nazivi() As String)
        If tAnaliza Is Nothing Then
            tAnaliza = New DataTable("AnalizaSistema")
            tAnaliza.Columns.Add("Naziv", GetType(String))
            For i As Integer = 1 To 12
                tAnaliza.Columns.Add("Mes" & i, GetType(Double)).DefaultValue = 0
            Next
            tAnaliza.Columns.Add("Vsota", GetType(Double)).DefaultValue = 0
        Else
            tAnaliza.Rows.Clear()
        End If
        For Each naziv As String In nazivi
            Dim r As DataRow = tAnaliza.NewRow
            r(0) = naziv
            tAnaliza.Rows.Add(r)
        Next
    End Sub

    ''' <summary>
    ''' Vsota of a row: the sum of its months.
    ''' </summary>
    Protected Sub SestejLeto(ByVal vrstica As Integer)
        Dim vsota As Double = 0
        For m As Integer = 1 To 12
            vsota += tAnaliza.Rows(vrstica)(m)
        Next
        tAnaliza.Rows(vrstica)("Vsota") = vsota
    End Sub

End Class
