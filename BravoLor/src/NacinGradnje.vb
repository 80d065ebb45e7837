' Loads the NacinGradnje table into this DataTable, keyed by idNacinGradnje and sorted by Sifra,
' and offers a shared lookup of one record's Sifra and Naziv by id. Pridobi replaces the table
' rows each time it runs. PridobiPoId needs no instance and returns a Hashtable instead of filling
' any table.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb


Public Class NacinGradnje
	Inherits DataTable

	Public Sub New()
		Dim c As DataColumn
		Dim pk(0) As DataColumn

		c = Columns.Add("idNacinGradnje", Type.GetType("System.Int32"))
		c.AllowDBNull = False
		pk(0) = c

		c = Columns.Add("Sifra", Type.GetType("System.String"))
		c = Columns.Add("Naziv", Type.GetType("System.String"))

		PrimaryKey = pk
	End Sub

	Public Sub Pridobi()
		Dim sqlString As String = "SELECT idNacinGradnje, Sifra, Naziv from NacinGradnje order by sifra asc"
		Dim rdr As OleDbDataReader = Nothing
		Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
		Dim row As DataRow
		Dim j As Short
		Rows.Clear()

		Try
			rdr = cmd.ExecuteReader()
			If rdr.HasRows Then
				While rdr.Read()
					row = NewRow()

					For j = 0 To Columns.Count - 1
						' Reader column j goes into table column j, so the SELECT list order must
						' match the constructor's column order.
						row(j) = rdr.GetValue(j)
					Next

					Rows.Add(row)
				End While
			End If
		Catch exp As Exception
			Throw New Exception("<Pridobi sifrant Način gradnje>" + vbLf + exp.Message)
		Finally
			If rdr IsNot Nothing Then rdr.Close()
		End Try
	End Sub

	''' <summary>
	''' The keys are the column names the reader reports (Sifra, Naziv). An unknown id returns an
	''' empty Hashtable, and if several rows matched, the last row's values would overwrite the
	''' earlier ones.
	''' </summary>
	Public Shared Function PridobiPoId(ByVal idNacin As Integer) As HashTable
		Dim sqlString As String = "SELECT Sifra, Naziv from NacinGradnje where idNacinGradnje = ?"
		Dim rdr As OleDbDataReader = Nothing
		Dim result As HashTable = New HashTable
		Dim cmd As OleDbCommand = New OleDbCommand(sqlString, skupni.con)
		Dim par As OleDbParameter
		Dim j As Short

		' OleDb binds "?" placeholders by position, so the parameter name serves only as a label.
		par = cmd.Parameters.Add("idNacinGradnje", OleDbType.Integer)
		par.Value = idNacin

		Try
			rdr = cmd.ExecuteReader()
			If rdr.HasRows Then
				While rdr.Read()
					For j = 0 To rdr.FieldCount - 1
						result(rdr.GetName(j)) = rdr.GetValue(j)
					Next
				End While
			End If
		Catch exp As Exception
			Throw New Exception("<Pridobi sifrant Način gradnje>" + vbLf + exp.Message)
		Finally
			If rdr IsNot Nothing Then rdr.Close()
		End Try
		
		Return result
	End Function

End Class
