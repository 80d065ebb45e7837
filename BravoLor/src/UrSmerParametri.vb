' Holds hourly parameters per hour and direction, read from the UrSmerParameter table and keyed by
' the pair Ura and Smer. The constructor defines the columns and the composite key, then loads
' every row through the open shared connection skupni.con. Each property builds a two-part key in
' the same order as the primary key, finds the row, and reads a column whose name is a prefix plus
' the numeric values of its enum arguments.
Imports System.Data.OleDb

Public Class UrSmerParametri
	Inherits System.Data.DataTable

	Default Public ReadOnly Property Sa(ByVal ura As Int16, ByVal Smer As String, ByVal nacGradnje As skupni.eNacinGradnje, ByVal sencila As skupni.eSencila) As Double
		Get
			' Rows.Find with an array matches the values to the key columns in order, Ura first
			' and then Smer. A pair that is not in the table yields Nothing, and the following
			' Item call throws.
			Dim key(1) As Object
			key(0) = ura
			key(1) = Smer
			' For example, nacGradnje 2 with sencila 2 reads Sa22, which is loaded from SaSn.
			Dim colName As String = "Sa" & CShort(nacGradnje).ToString & CShort(sencila).ToString
			Dim r As System.Data.DataRow = Me.Rows.Find(key)
			Return CDbl(r.Item(colName))
		End Get
	End Property

	Public ReadOnly Property DtStena(ByVal ura As Int16, ByVal Smer As String, ByVal nacGradnje As skupni.eNacinGradnje, ByVal prezrac As skupni.ePrezracevanje) As Double
		Get
			Dim key(1) As Object
			key(0) = ura
			key(1) = Smer
			' For example, nacGradnje 1 with prezrac 2 reads DtStena12, which is loaded from
			' DtStenaLp.
			Dim colName As String = "DtStena" & CShort(nacGradnje).ToString & CShort(prezrac).ToString
			Dim r As System.Data.DataRow = Me.Rows.Find(key)
			Return CDbl(r.Item(colName))
		End Get
	End Property


	Public ReadOnly Property Lmax(ByVal idPodnebje As Int16, ByVal smer As String) As Double
		Get
			Dim key(1) As Object
			key(0) = idPodnebje
			key(1) = smer
			Dim colName As String = "Lmax"
			Dim r As System.Data.DataRow = Me.Rows.Find(key)
			Return CDbl(r.Item(colName))
		End Get
	End Property


	Public ReadOnly Property Iok(ByVal ura As Int16, ByVal Smer As String, ByVal naklon As skupni.eNaklonIok) As Double
		Get
			Dim key(1) As Object
			key(0) = ura
			key(1) = Smer
			' Naklon 1, 2 and 3 read Iok1, Iok2 and Iok3, which are loaded from Iok0, Iok45 and
			' Iok90.
			Dim colName As String = "Iok" & CShort(naklon).ToString
			Dim r As System.Data.DataRow = Me.Rows.Find(key)
			Return CDbl(r.Item(colName))
		End Get
	End Property

	Sub New()

		'STRUKTURA
		Dim dc As System.Data.DataColumn
		Dim prk(1) As System.Data.DataColumn

		dc = Me.Columns.Add("Ura", System.Type.GetType("System.Int32"))
		dc.AllowDBNull = False
		prk(0) = dc
		dc = Me.Columns.Add("Smer", System.Type.GetType("System.String"))
		prk(1) = dc
		dc = Me.Columns.Add("Sa11", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Sa12", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Sa21", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Sa22", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Sa31", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Sa32", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("DtStena11", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("DtStena12", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("DtStena21", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("DtStena22", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("DtStena31", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("DtStena32", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Lmax", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Iok1", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Iok2", System.Type.GetType("System.Double"))
		dc = Me.Columns.Add("Iok3", System.Type.GetType("System.Double"))

		Me.PrimaryKey = prk

		pridobi()
	End Sub


	Private Sub pridobi()

		Dim i As Int16
		Const selStSS As String = _
		   "SELECT Ura, Smer," & _
		   " SaLz, SaLn," & _
		   " SaSz, SaSn," & _
		   " SaTz, SaTn," & _
		   " DtStenaLn, DtStenaLp," & _
		   " DtStenaSn, DtStenaSp," & _
		   " DtStenaTn, DtStenaTp," & _
		   " Lmax," & _
		   " Iok0, Iok45, Iok90" & _
		   " FROM UrSmerParameter" & _
		" order by Ura ASC, smer asc "

		Dim cmdSS As New OleDbCommand(selStSS, skupni.con)

		Dim drSS As OleDbDataReader = Nothing
		Dim r As System.Data.DataRow

		Me.Rows.Clear()

		Try
			drSS = cmdSS.ExecuteReader()

			If (drSS.HasRows = True) Then

				Do While drSS.Read
					r = Me.NewRow

					' Copying is by position, so the eighteen selected fields must match the
					' eighteen columns in order. Each Sa pair is ordered z then n, and each
					' DtStena pair n then p.
					For i = 0 To Me.Columns.Count - 1
						r.Item(i) = drSS.GetValue(i)
					Next

					Me.Rows.Add(r)
				Loop
			End If

		Catch ex As System.Exception
			' Callers get a plain Exception whose message is this tag, a line feed and the
			' original message. This covers query failures, read failures and a duplicate Ura and
			' Smer pair.
			Throw New System.Exception("<Pridobi UrSmerParametri>" & vbLf &
			   ex.Message)
		Finally
			If drSS IsNot Nothing Then drSS.Close()
		End Try
	End Sub

End Class
