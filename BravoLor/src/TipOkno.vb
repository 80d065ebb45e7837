' Holds one TipOkno database record in a Hashtable keyed by column name and moves it between the
' OleDb connection con, callers and export DataSets. An instance is either built as new, with
' defaults from InitValues and pId of -1, or loaded by id through Pridobi. Shrani then inserts the
' first time and updates after that, because it clears pNov once the insert succeeds. NewExport
' copies the full row into a shared DataSet. NewImport reads it back, passes itself to
' TipiOkno.NewPridobiPoLastnostih and saves itself as a new, possibly renamed, record when that
' gives no positive id. Database errors are rethrown as new exceptions that carry only the inner
' message behind a prefix.
Option Explicit On

Imports System.Data.OleDb

Public Class TipOkno

	''' <summary>
	''' Column values keyed by column name; Item reads and writes this table directly, and a key
	''' that is not present reads back as Nothing.
	''' </summary>
	Private pPodatki As New Hashtable
	''' <summary>
	''' Becomes True only after Pridobi finds a row or Shrani inserts one.
	''' </summary>
	Private pValid As Boolean = False
	''' <summary>
	''' Chooses the Shrani path: True inserts a row, False updates the row with pId.
	''' </summary>
	Private pNov As Boolean = False
	''' <summary>
	''' -1 means no stored record; Pridobi returns at once for it.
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

	Public ReadOnly Property Valid() As Boolean
		Get
			Return pValid
		End Get
	End Property

	''' <summary>
	''' Builds a record in memory only; pId stays -1 until Shrani inserts it.
	''' </summary>
	Public Sub New(ByVal nov As Boolean)
		pNov = nov
		InitValues()
	End Sub

	''' <summary>
	''' Loads at once; if no row has this id, Valid stays False and the value table is empty.
	''' </summary>
	Public Sub New(ByVal id As Integer)
		pId = id
		Pridobi()
	End Sub

	Private Sub InitValues()
		pPodatki.Item("Naziv") = ""
		pPodatki.Item("TopPrehZasteklitve") = 0
		pPodatki.Item("TopPrehOkvirja") = 0
		pPodatki.Item("EnergPrehZasteklitve") = 0
		' DelezZasteklitve starts at 1 while the other numbers start at 0.
		pPodatki.Item("DelezZasteklitve") = 1
		pPodatki.Item("FaktorS") = 0
		pPodatki.Item("TopPrehOkna") = 0
		pPodatki.Item("EnergPrehOkna") = 0
		pPodatki.Item("Preddefiniran") = False
		pPodatki.Item("Vrsta") = ""
		pPodatki.Item("Prioriteta") = ""
		pPodatki.Item("unid") = ""
		pPodatki.Item("JeOkno") = True 'privzeto da je okno ne pa segment
	End Sub

	''' <summary>
	''' Reads the whole TipOkno row, including columns Pridobi leaves out, into a table keyed on
	''' idTipOkno so that Merge and Rows.Find can match rows by id. It returns the table or throws;
	''' an unknown id gives an empty table.
	''' </summary>
	Private Function PridobiTipOknoZaExport() As DataTable
		Dim sql As String = "SELECT * from TipOkno where idTipOkno= ?"		'pridobivanje podatkov očitno poteka nekoliko drugače
		'da se doseže vse stolpce (vključno z vrsto in prioriteto)
		Dim cm As New OleDbCommand(sql, con)
		Dim param As OleDbParameter = cm.Parameters.Add("idTipOkno", OleDbType.Integer)
		param.Value = pId
		Dim dt = New DataTable("TipOkno")
		Dim dr As OleDbDataReader = Nothing
		Try
			dr = cm.ExecuteReader
			dt.Load(dr, System.Data.LoadOption.OverwriteChanges)
			dt.PrimaryKey = {dt.Columns("idTipOkno")}
			Return dt
		Catch ex As Exception
			Throw New Exception("<Pridobi TipOkno za export>" & vbNewLine & ex.Message)
		Finally
			If Not dr Is Nothing Then dr.Close()
		End Try
	End Function

	Public Sub NewExport(ByVal eds As DataSet)
		'z novo metodo pridobivanje
		Dim pTipoOkno As DataTable
		pTipoOkno = PridobiTipOknoZaExport() 'preden se spet več deklarira
		If pTipoOkno Is Nothing Then Exit Sub
		' Merge matches on the primary key, so exporting the same id twice replaces that row
		' instead of adding a second one.
		If eds.Tables.Contains("TipOkno") Then
			eds.Tables("TipOkno").Merge(pTipoOkno)
		Else
			eds.Tables.Add(pTipoOkno)
		End If
	End Sub

	''' <summary>
	''' Returns 0 when the DataSet has no TipOkno table, the unchanged pId when the id is not in it,
	''' and otherwise the id from TipiOkno or the id of the newly inserted copy. Rows.Find needs the
	''' primary key that NewExport sets on the table.
	''' </summary>
	Public Function NewImport(ByVal eds As DataSet, ByVal pIdTipOkno As Integer) As Integer
		If eds.Tables("TipOkno") Is Nothing Then
			Exit Function
		End If
		Dim row As DataRow = eds.Tables("TipOkno").Rows.Find(pIdTipOkno)
		If Not row Is Nothing Then
			With (eds.Tables("TipOkno"))
				'given ID the data is complete for identification
				Dim i As Short
				For i = 1 To .Columns.Count - 1 'zacne pri 1 (0 je ID) in naprej, tako da tudi vse stolpce pridobi
					' Keys are taken from Caption, which equals ColumnName unless a caption was
					' set.
					pPodatki.Item(.Columns(i).Caption) = row.Item(.Columns(i).Caption)
				Next
				.AcceptChanges()
			End With

			' insert new component
			Dim objTip As New TipiOkno
			pId = objTip.NewPridobiPoLastnostih(Me)
			' A positive result is kept as the id. Otherwise the name gets a suffix from the
			' value: -1 adds "-Import", -3 adds "-Import2" (0 - (-3) - 1), and 0 adds nothing.
			If pId <= 0 Then
				If pId < 0 Then
					If pId = -1 Then
						pPodatki.Item("Naziv") += "-Import"
					Else
						pPodatki.Item("Naziv") += "-Import" & (0 - pId - 1)
					End If
				End If
				' ne shranjen, novo dodan
				Shrani(True)
				Pridobi()
			End If
		End If
		Return pId
	End Function


	''' <summary>
	''' Replaces all values with the listed columns of the row with pId. Vrsta, Prioriteta and unid
	''' are not among them, so they read back as Nothing afterwards.
	''' </summary>
	Public Sub Pridobi()
		Dim sql As String = "SELECT a.Naziv, a.TopPrehZasteklitve, a.TopPrehOkvirja, a.EnergPrehZasteklitve, a.DelezZasteklitve, a.FaktorS, a.TopPrehOkna, a.EnergPrehOkna, a.Preddefiniran, a.JeOkno " & _
		"FROM TipOkno AS a WHERE (a.idTipOkno=?)"
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim dr As System.Data.OleDb.OleDbDataReader = Nothing, i As Short, param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("idTipOkno", Data.OleDb.OleDbType.Integer)
		param.Value = pId

		' Reset before the query, so a missing row or a pId of -1 leaves the object invalid and
		' empty.
		pValid = False
		pPodatki.Clear()
		If pId = -1 Then Exit Sub

		Try
			dr = cm.ExecuteReader

			If dr.HasRows Then
				dr.Read()
				For i = 0 To dr.FieldCount - 1
					pPodatki.Item(dr.GetName(i)) = dr.GetValue(i)
				Next
				pValid = True
			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi tip okna>" & vbNewLine & ex.Message)
		Finally
			If Not dr Is Nothing Then dr.Close()
		End Try

	End Sub

	Default Public Property Item(ByVal ime As String) As Object
		Get
			Return pPodatki.Item(ime)
		End Get
		Set(ByVal Value As Object)
			pPodatki.Item(ime) = Value
		End Set
	End Property

	Public Sub Shrani(Optional ByVal imported As Boolean = False)
		If pNov Then
			Try
				Vstavi(imported)
				' pNov is cleared only after both steps succeed, so after a failed insert the
				' object is still new and a later call inserts again.
				pId = skupni.PridobiIdent()
				If pValid = False Then
					pValid = True
				End If
				pNov = False
			Catch ex As Exception
				Throw New Exception("Shrani tip okna" & vbNewLine & ex.Message)
			End Try
		Else
			Try
				Azuriraj()
				' After the update, skupni.AzurirajVsaOkna runs with the same id.
				skupni.AzurirajVsaOkna(pId)
			Catch ex As Exception
				Throw New Exception("Shrani tip okna" & vbNewLine & ex.Message)
			End Try
		End If
	End Sub

	''' <summary>
	''' Parameters must be added in the column order of the INSERT, because OleDb fills the ?
	''' placeholders by position. Returns True or throws.
	''' </summary>
	Private Function Vstavi(ByVal imported As Boolean) As Boolean
		Dim sql As String = "INSERT INTO TipOkno ( Naziv, TopPrehZasteklitve, TopPrehOkvirja, EnergPrehZasteklitve, DelezZasteklitve, FaktorS, TopPrehOkna, EnergPrehOkna, Preddefiniran, JeOkno, unid )" & _
		" VALUES(?,?,?,?,?,?,?,?,?,?,?)"
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("Naziv", Data.OleDb.OleDbType.VarChar, 50)
		param.Value = pPodatki.Item("Naziv")
		param = cm.Parameters.Add("TopPrehZasteklitve", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("TopPrehZasteklitve")
		param = cm.Parameters.Add("TopPrehOkvirja", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("TopPrehOkvirja")
		param = cm.Parameters.Add("EnergPrehZasteklitve", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("EnergPrehZasteklitve")
		param = cm.Parameters.Add("DelezZasteklitve", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("DelezZasteklitve")
		param = cm.Parameters.Add("FaktorS", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("FaktorS")
		param = cm.Parameters.Add("TopPrehOkna", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("TopPrehOkna")
		param = cm.Parameters.Add("EnergPrehOkna", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("EnergPrehOkna")
		param = cm.Parameters.Add("Preddefiniran", Data.OleDb.OleDbType.Boolean)
		param.Value = pPodatki.Item("Preddefiniran")
		param = cm.Parameters.Add("JeOkno", Data.OleDb.OleDbType.Boolean)
		param.Value = pPodatki.Item("JeOkno")
		param = cm.Parameters.Add("unid", Data.OleDb.OleDbType.Guid)
		' IIf evaluates both branches, so a Guid is created even when imported is True. In that
		' case the stored unid is written instead.
		param.Value = IIf(imported, pPodatki.Item("unid"), Guid.NewGuid) '3.4.2012

		Try
			cm.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("<Vstavi tip okna>" & vbNewLine & ex.Message)
		End Try

		Return True
	End Function

	''' <summary>
	''' unid is not updated, so a record keeps the value written on insert. idTipOkno is added last
	''' to match the placeholder in the WHERE clause.
	''' </summary>
	Private Sub Azuriraj()
		Dim sql As String = "UPDATE TipOkno SET Naziv=?, TopPrehZasteklitve=?, TopPrehOkvirja=?, EnergPrehZasteklitve=?, DelezZasteklitve=?, FaktorS=?, TopPrehOkna=?, EnergPrehOkna=?, Preddefiniran=?, JeOkno=? WHERE (idTipOkno = ?)"
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("Naziv", Data.OleDb.OleDbType.VarChar, 50)
		param.Value = pPodatki.Item("Naziv")
		param = cm.Parameters.Add("TopPrehZasteklitve", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("TopPrehZasteklitve")
		param = cm.Parameters.Add("TopPrehOkvirja", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("TopPrehOkvirja")
		param = cm.Parameters.Add("EnergPrehZasteklitve", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("EnergPrehZasteklitve")
		param = cm.Parameters.Add("DelezZasteklitve", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("DelezZasteklitve")
		param = cm.Parameters.Add("FaktorS", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("FaktorS")
		param = cm.Parameters.Add("TopPrehOkna", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("TopPrehOkna")
		param = cm.Parameters.Add("EnergPrehOkna", Data.OleDb.OleDbType.Double)
		param.Value = pPodatki.Item("EnergPrehOkna")
		param = cm.Parameters.Add("Preddefiniran", Data.OleDb.OleDbType.Boolean)
		param.Value = pPodatki.Item("Preddefiniran")
		param = cm.Parameters.Add("JeOkno", Data.OleDb.OleDbType.Boolean)
		param.Value = pPodatki.Item("JeOkno")
		param = cm.Parameters.Add("idTipOkno", Data.OleDb.OleDbType.Integer)
		param.Value = pId

		Try
			cm.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("<Azuriraj material>" & vbNewLine & ex.Message)
		End Try

	End Sub

	''' <summary>
	''' Deletes the row by pId; the in-memory values and flags stay as they were.
	''' </summary>
	Public Sub Brisi()
		Dim sql As String = "DELETE FROM TipOkno WHERE (idTipOkno = ?) "
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("idTipOkno", Data.OleDb.OleDbType.Integer)
		param.Value = pId

		Try
			cm.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("<Briši tip okna>" & vbNewLine & ex.Message)
		End Try
	End Sub

End Class
