''' <summary>
''' Defines DataTable subclasses that fill themselves from the TipTV and TipKonstrukcije tables over
''' the shared OleDb connection con. Each constructor builds the columns and an integer primary key.
''' Each Pridobi clears the rows and copies every reader field into a new row by position, so the
''' SELECT column order must match the column order built in New. TipiTV picks an id range from its
''' Vrsta property. TipKonstrukcije filters by construction kind and also offers shared lookups that
''' return one row as a Hashtable, or Nothing when no row matches.
''' </summary>
Public Class TipiTV : Inherits System.Data.DataTable

	Enum eVrsta
		ToplaVoda = 1
		Ogrevanje = 2
		OgrevanjeInToplaVoda = 3
		Hlajenje = 4
	End Enum

	Private pVrsta As eVrsta = eVrsta.ToplaVoda
	Public Property Vrsta() As eVrsta
		Get
			Return pVrsta
		End Get
		Set(ByVal Value As eVrsta)
			pVrsta = Value
		End Set
	End Property

	Public Sub New()
		Dim pk(0) As DataColumn
		Dim dc As DataColumn

		dc = Me.Columns.Add("idTipTV", System.Type.GetType("System.Int32"))
		dc.AllowDBNull = False

		pk(0) = dc

		dc = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))
		dc = Me.Columns.Add("GenCodes", System.Type.GetType("System.String"))
		dc = Me.Columns.Add("PotSlika", System.Type.GetType("System.String"))

		Me.PrimaryKey = pk
	End Sub

	Public Sub Pridobi()
		Dim i As Short, sql As String = ""
		' Each Vrsta maps to a block of ids. BETWEEN includes both ends, so ids 100, 200 and 300
		' fall into two neighbouring blocks. A value outside the enum leaves sql empty, and
		' ExecuteReader then fails and the error is rethrown.
		If pVrsta = eVrsta.ToplaVoda Then
			sql = "SELECT idTipTV, Naziv, GenCodes, PotSlika FROM TipTV " & _
				" WHERE idTipTV BETWEEN 1 AND 100 order by ZapSt"
		ElseIf pVrsta = eVrsta.Ogrevanje Then
			sql = "SELECT idTipTV, Naziv, GenCodes, PotSlika FROM TipTV " & _
				" WHERE idTipTV BETWEEN 100 AND 200 order by ZapSt"
		ElseIf pVrsta = eVrsta.OgrevanjeInToplaVoda Then
			sql = "SELECT idTipTV, Naziv, GenCodes, PotSlika FROM TipTV " & _
				" WHERE idTipTV BETWEEN 200 AND 300 order by ZapSt"
		ElseIf pVrsta = eVrsta.Hlajenje Then
			sql = "SELECT idTipTV, Naziv, GenCodes, PotSlika FROM TipTV " & _
			" WHERE idTipTV BETWEEN 300 AND 400 order by ZapSt"
		End If

		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim dr As System.Data.OleDb.OleDbDataReader = Nothing, row As DataRow
		' Rows are cleared before reading; if reading fails partway, the rows read so far remain.
		Me.Rows.Clear()

		Try
			dr = cm.ExecuteReader

			If dr.HasRows Then
				Do While dr.Read

					row = Me.NewRow
					For i = 0 To Me.Columns.Count - 1
						row(i) = dr.GetValue(i)
					Next
					' Rows.Add rejects a duplicate idTipTV because of the primary key.
					Me.Rows.Add(row)
				Loop
			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi tipe sistemov tople vode>" & vbNewLine & ex.Message)
		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try

	End Sub

End Class


Public Class TipKonstrukcije : Inherits DataTable

	''' <summary>
	''' Flags are combined in the Byte column Opcije; for example, Kalkulacije Or DolocitevSmeri is
	''' stored as 5.
	''' </summary>
	<Flags()> Enum Opcije
		Kalkulacije = 1
		DolocitevPrezracevanja = 2
		DolocitevSmeri = 4
		MejiNaCono = 8 'mejno vodilna cona je izpeljana iz params.MV 24.6.2013
	End Enum

	Public Sub New()
		Dim pk(0) As DataColumn
		Dim dc As DataColumn

		dc = Me.Columns.Add("idTipKonstrukcije", System.Type.GetType("System.Int32"))
		dc.AllowDBNull = False

		pk(0) = dc

		dc = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))
		dc = Me.Columns.Add("Opcije", System.Type.GetType("System.Byte"))
		dc = Me.Columns.Add("Rai", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Rae", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Udov", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("PotSlika", System.Type.GetType("System.String"))

		Me.PrimaryKey = pk
	End Sub

	Public Sub Pridobi(ByVal vrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije)
		' Lists only rows with Udov1 = 1, in ascending id order.
		Dim sql As String = "SELECT idTipKonstrukcije, Naziv, Opcije, Rai, Rae, Udov , PotSlika from TipKonstrukcije WHERE idVrstaKonstrukcije = ? and Udov1 = 1 order by idTipKonstrukcije asc"
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim dr As System.Data.OleDb.OleDbDataReader = Nothing, i As Short, row As DataRow, param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("idVrstaKonstrukcije", Data.OleDb.OleDbType.Integer)
		param.Value = vrstaKonstrukcije

		Me.Rows.Clear()

		Try
			dr = cm.ExecuteReader

			If dr.HasRows Then
				Do While dr.Read

					row = Me.NewRow
					For i = 0 To Me.Columns.Count - 1
						row(i) = dr.GetValue(i)
					Next
					Me.Rows.Add(row)
				Loop
			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi tip konstrukcije>" & vbNewLine & ex.Message)
		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try

	End Sub

	''' <summary>
	''' Returns Nothing when no row has this id, and otherwise a Hashtable keyed by column name.
	''' Each row read overwrites the values of the one before.
	''' </summary>
	Public Shared Function PridobiTipKonstrukcije(ByVal idTipKonstrukcije As Integer) As Hashtable
		Dim sql As String = "SELECT idTipKonstrukcije, Naziv, Opcije, Rai, Rae, Udov , PotSlika from TipKonstrukcije WHERE idTipKonstrukcije = ?"
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim dr As System.Data.OleDb.OleDbDataReader = Nothing, i As Integer, param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("idTipKonstrukcije", Data.OleDb.OleDbType.Integer)
		param.Value = idTipKonstrukcije

		Dim h As Hashtable = Nothing

		Try
			dr = cm.ExecuteReader

			If dr.HasRows Then
				h = New Hashtable

				Do While dr.Read
					For i = 0 To dr.FieldCount - 1
						h(dr.GetName(i)) = dr.GetValue(i)
					Next
				Loop
			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi tip konstrukcije>" & vbNewLine & ex.Message)
		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try
		Return h
	End Function

	''' <summary>
	''' Uses the same filter and order as Pridobi with top 1, so it returns the row that Pridobi
	''' would list first, or Nothing.
	''' </summary>
	Public Shared Function PridobiPrviTipKonstrukcije(ByVal vrstaKonstrukcije As cKonstrukcija.eVrstaKonstrukcije) As Hashtable
		Dim sql As String = "SELECT top 1 idTipKonstrukcije, Naziv, Opcije, Rai, Rae, Udov , PotSlika from TipKonstrukcije WHERE idVrstaKonstrukcije = ? and Udov1 = 1 order by idTipKonstrukcije asc"
		Dim cm As New System.Data.OleDb.OleDbCommand(sql, con)
		Dim dr As System.Data.OleDb.OleDbDataReader = Nothing, i As Integer, param As System.Data.OleDb.OleDbParameter

		param = cm.Parameters.Add("idVrstaKonstrukcije", Data.OleDb.OleDbType.Integer)
		param.Value = vrstaKonstrukcije

		Dim h As Hashtable = Nothing

		Try
			dr = cm.ExecuteReader

			If dr.HasRows Then
				h = New Hashtable

				Do While dr.Read
					For i = 0 To dr.FieldCount - 1
						h(dr.GetName(i)) = dr.GetValue(i)
					Next
				Loop
			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi prvi tip konstrukcije>" & vbNewLine & ex.Message)
		Finally
			If dr IsNot Nothing Then dr.Close()
		End Try
		Return h
	End Function

End Class
