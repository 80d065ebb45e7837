''' <summary>
''' Loads rows of table TipOkno into memory and runs lookups against that table through skupni.con.
''' The constructor only defines the eight columns, with idTipOkno as primary key. Pridobi must be
''' called to fill them, optionally after placeholder rows. PridobiPoLastnostih and
''' NewPridobiPoLastnostih look for a stored type matching a TipOkno record. When none fits, they
''' use the private EnakNaziv to count how many generated names are already taken. MoznostBrisanja
''' reports whether a type may be deleted.
''' </summary>
Public Class TipiOkno
    Inherits DataTable

#Region "Konstruktorji"

    Public Sub New()
        Dim kolona As DataColumn
        Dim pk(0) As DataColumn

        kolona = Me.Columns.Add("idTipOkno", System.Type.GetType("System.Int32"))
        kolona.AllowDBNull = False
        pk(0) = kolona

        kolona = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))

        kolona = Me.Columns.Add("TopPrehZasteklitve", System.Type.GetType("System.Double"))
        kolona = Me.Columns.Add("TopPrehOkvirja", System.Type.GetType("System.Double"))
        kolona = Me.Columns.Add("EnergPrehZasteklitve", System.Type.GetType("System.Double"))
        kolona = Me.Columns.Add("Vrsta", System.Type.GetType("System.String"))
        kolona = Me.Columns.Add("JeOkno", System.Type.GetType("System.Boolean"))
        kolona = Me.Columns.Add("TopPrehVrat", System.Type.GetType("System.Double"))


        Me.PrimaryKey = pk
	End Sub

#End Region

#Region "Funkcije"
	''' <summary>
	''' Placeholder rows are added before the database rows, so they come first. Only rows with
	''' Prioriteta below 1000 are loaded, sorted by Prioriteta and then Naziv.
	''' </summary>
	Public Sub Pridobi(Optional ByVal praznaVrstica As Boolean = True, Optional ByVal qbisairVrstica As Boolean = False)
		Dim cmd As OleDb.OleDbCommand
		Dim stavek As String
		Dim reader As OleDb.OleDbDataReader
		Dim novaVrstica As DataRow
		Dim stKoloneZaPrebrat As Short

        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT idTipOkno, Naziv, TopPrehZasteklitve, TopPrehOkvirja, EnergPrehZasteklitve, " &
                 "iif(isnull(vrsta),naziv,naziv & '; ' & vrsta), JeOkno, TopPrehOkna " &
                 "FROM TipOkno where Prioriteta < 1000 order by Prioriteta asc, Naziv asc"
        ' Values are copied by position. The sixth select expression therefore fills Vrsta with
        ' Naziv alone when vrsta is NULL and with "Naziv; vrsta" otherwise, and TopPrehOkna lands
        ' in column TopPrehVrat.
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)

        ' Izpraznimo datatable.
        Rows.Clear()

        Dim vrstica As DataRow
        If praznaVrstica Then
            vrstica = Me.NewRow
            ' The placeholder with key 0 keeps its text in both Naziv and Vrsta, so it reads like
            ' database rows. Its numeric columns stay NULL.
            vrstica(0) = 0
            vrstica(1) = "<Dodaj tip okna ali vrat>"
            vrstica(5) = "<Dodaj tip okna ali vrat>"
            Me.Rows.Add(vrstica)
        End If
        If qbisairVrstica Then
            vrstica = Me.NewRow
            ' Key -1 keeps this placeholder apart from key 0. A database row with idTipOkno 0 or
            ' -1 would violate the primary key, and the load would end in the Catch.
            vrstica(0) = -1
            vrstica(1) = "<Qbis Air>"
            vrstica(5) = "<Qbis Air>"
            Me.Rows.Add(vrstica)
        End If
        ' Prebermo vse vrstice iz tabele.
        reader = Nothing
		Try
			reader = cmd.ExecuteReader()

			If reader.HasRows Then

				While reader.Read
					' Ustvarimo novo vrstico v memorijski tabeli in v njo prebermo vrednosti.
					novaVrstica = Me.NewRow
					For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
						novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
					Next

					Me.Rows.Add(novaVrstica)

				End While

			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi tipe oken>" & vbNewLine & ex.Message)
		Finally
			If reader IsNot Nothing Then reader.Close()
		End Try

	End Sub
	''' <summary>
	''' Looks for a stored type equal to tOkno in the four numeric values and Preddefiniran. It
	''' returns that idTipOkno only when the first matching Naziv contains tOkno's Naziv. Otherwise
	''' it returns a code for a free name: 0 means Naziv itself, -1 means Naziv-Import, and -k for k
	''' of 2 or more means Naziv-Import followed by k-1.
	''' </summary>
	Public Function PridobiPoLastnostih(ByVal tOkno As TipOkno) As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
		Dim pTOPZast As OleDb.OleDbParameter
		Dim pTOPOkvir As OleDb.OleDbParameter
		Dim pEnergPreh As OleDb.OleDbParameter
        Dim pVrsta As OleDb.OleDbParameter
		Dim pPreddef As OleDb.OleDbParameter
		Dim stZaPreveri As String
		Dim stVData As String
		Dim j As Short

		' Select stavek prebere vse stolpce, zato je tu OK.
		stavek = "SELECT a.idTipOkno, a.Naziv FROM TipOkno a " &
				 "WHERE  (a.TopPrehZasteklitve = ?) AND (a.TopPrehOkvirja = ?) " &
				 "AND (a.EnergPrehZasteklitve = ?) AND (a.FaktorS = ?) AND (a.Preddefiniran = ?)"

		reader = Nothing
		cmd = New OleDb.OleDbCommand(stavek, skupni.con)
		' OleDb binds ? markers by position, so these Add calls must follow the order of the ?
		' marks in the WHERE clause. pVrsta carries FaktorS.
		pTOPZast = cmd.Parameters.Add("TopPrehZasteklitve", OleDb.OleDbType.Double)
		pTOPZast.Value = tOkno("TopPrehZasteklitve")
		pTOPOkvir = cmd.Parameters.Add("TopPrehOkvirja", OleDb.OleDbType.Double)
		pTOPOkvir.Value = tOkno("TopPrehOkvirja")
		pEnergPreh = cmd.Parameters.Add("EnergPrehZasteklitve", OleDb.OleDbType.Double)
        pEnergPreh.Value = tOkno("EnergPrehZasteklitve")
        pVrsta = cmd.Parameters.Add("FaktorS", OleDb.OleDbType.Double)
        pVrsta.Value = tOkno("FaktorS")
        pPreddef = cmd.Parameters.Add("Preddefiniran", OleDb.OleDbType.Boolean)
		pPreddef.Value = tOkno("Preddefiniran")

		stZaPreveri = tOkno("Naziv").ToString
		stVData = ""

		Try
			reader = cmd.ExecuteReader()

			If reader.HasRows Then
				reader.Read()
				stVData = reader.GetString(1)
				If stVData.Contains(stZaPreveri) Then
					' Only the first matching row is checked. Returning inside Try still runs
					' Finally, which closes the reader.
					Return reader.GetValue(0)
				End If
			End If

		Catch ex As Exception
			Throw New Exception("<Pridobi tipiOkno po lastnostih>" & vbNewLine & ex.Message)
		Finally
			If reader IsNot Nothing Then reader.Close()
		End Try

		j = 0
		While EnakNaziv(stZaPreveri)
			If j = 0 Then
                stZaPreveri = tOkno("Naziv") + "-Import"
            ElseIf j = -1 Then
                stZaPreveri &= "1"
            Else
                ' Example: with j = -2, Okno-Import1 becomes Okno-Import2 because Import1 is
                ' replaced by Import2. Replace changes every occurrence in the string.
                stZaPreveri = stZaPreveri.Replace("Import" & (((-j) - 1).ToString), "Import" & ((-CType(j.ToString, Double)).ToString))
            End If
            j -= 1
        End While

        ' Trace: if Okno and Okno-Import exist but Okno-Import1 does not, the loop runs twice and
        ' returns -2.
        Return j
    End Function
    ''' <summary>
    ''' Matches only on unid, so a stored row with the same Guid is returned without any Naziv
    ''' check. When none exists, it computes the same negative name code as PridobiPoLastnostih.
    ''' </summary>
    Public Function NewPridobiPoLastnostih(ByVal tOkno As TipOkno) As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim pUnid As OleDb.OleDbParameter
        Dim stZaPreveri As String
        Dim stVData As String
        Dim j As Short

        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT a.idTipOkno, a.Naziv FROM TipOkno a " &
                 "WHERE  (a.unid = ?)"

        reader = Nothing
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)
        pUnid = cmd.Parameters.Add("unid", OleDb.OleDbType.Guid)
        pUnid.Value = tOkno("unid")
        stZaPreveri = tOkno("Naziv").ToString
        stVData = ""

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                reader.Read()
                Return reader.GetValue(0)
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi tipiOkno po lastnostih>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        j = 0
        While EnakNaziv(stZaPreveri)
            If j = 0 Then
                stZaPreveri = tOkno("Naziv") + "-Import"
            ElseIf j = -1 Then
                stZaPreveri &= "1"
            Else
                Dim i As Short = 0
                ' Cuts the previous number's digits from the end and appends the new number, so j
                ' = -10 turns Okno-Import9 into Okno-Import10. Only the tail changes, so a Naziv
                ' that itself contains Import1 is left alone.
                stZaPreveri = stZaPreveri.Substring(0, stZaPreveri.Length - ((-j) - 1).ToString.Length) &
                       ((-CType(j.ToString, Double)).ToString)
            End If
            j -= 1
        End While

        Return j
    End Function
    ''' <summary>
    ''' Returns the idTipOkno of the first row the provider gives for this Prioriteta. With no row,
    ''' ExecuteScalar returns Nothing, which CType turns into 0. A NULL id also gives 0.
    ''' </summary>
    Public Function PridobiPoPrioriteti(ByVal prioriteta As Integer) As Integer

        Dim stavek As String = "SELECT a.idTipOkno FROM TipOkno a " &
                "WHERE  (a.prioriteta = ?)"
        Dim cmd As New OleDb.OleDbCommand(stavek, skupni.con)
        Dim pIdTipOkno As OleDb.OleDbParameter = cmd.Parameters.Add("prioriteta", OleDb.OleDbType.Integer)
        pIdTipOkno.Value = prioriteta

        Try
            Dim obj As Object = cmd.ExecuteScalar

            If obj Is DBNull.Value Then
                Return 0
            Else
                Return CType(obj, Integer)
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi tipiOkno po prioriteti>" & vbNewLine & ex.Message)
        Finally

        End Try

    End Function
    ''' <summary>
    ''' True when at least one TipOkno row has exactly this Naziv. The callers repeat it until a
    ''' generated name is free.
    ''' </summary>
    Private Function EnakNaziv(naziv As String) As Boolean
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim pnaziv As OleDb.OleDbParameter

        stavek = "SELECT a.idTipOkno FROM TipOkno a WHERE (a.Naziv = ?)"

        reader = Nothing
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)
        pnaziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        pnaziv.Value = naziv

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                reader.Read()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi Naziv tipa okna>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function
    Public Enum eMoznostiBrisanja
        PredDefiniran = 1
        Uporabljen = 2
        DovoljenZaBrisanje = 3
    End Enum
    ''' <summary>
    ''' Predefined types are reported first, even when rows in table Okno use them. Otherwise any
    ''' Okno row with this idTipOkno gives Uporabljen, and only a type with no such row gives
    ''' DovoljenZaBrisanje.
    ''' </summary>
    Public Function MoznostBrisanja(ByVal idTipOkno As Integer) As eMoznostiBrisanja
        Dim tipOkno As New TipOkno(idTipOkno)
        tipOkno.Pridobi()

        If tipOkno("Preddefiniran") Then
            Return eMoznostiBrisanja.PredDefiniran
        End If

        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim pTipOkno As OleDb.OleDbParameter

        stavek = "SELECT  idOkno FROM Okno WHERE idTipOkno = ?"

        reader = Nothing
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)
        pTipOkno = cmd.Parameters.Add("idTipOkno", OleDb.OleDbType.Integer)
        pTipOkno.Value = idTipOkno

        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                Return eMoznostiBrisanja.Uporabljen
            Else
                Return eMoznostiBrisanja.DovoljenZaBrisanje
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi uporabljena okna>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Fixed option texts held as shared arrays. The three pPropustnost arrays have four, four and
    ''' three entries, and pDimenzije ends with a free-entry option.
    ''' </summary>
    Public Shared pVrstePanelov() As String =
        {"Tri komorno izolativno jedro", "Pet komorno izolativno jedro", "Šest komorno izolativno jedro"}
    Public Shared pPropustnost3() As String =
        {"g=0,25; LT = 0,5", "g=0,20; LT= 0,4", "g=0,15; LT = 0,3", "g=0,10; LT = 0,2"}
    Public Shared pPropustnost5() As String =
        {"g=0,25; LT= 0,45", "g=0,20; LT= 0,35", "g=0,15; LT= 0,25", "g=0,10; LT= 0,15"}
    Public Shared pPropustnost6() As String =
        {"g=0,15; LT= 0,25", "g=0,10; LT=0,16", "g=0,05; LT= 0,08"}
    Public Shared pDimenzije() As String =
        {"višina = 4 m; širina = 1,5 m", "višina = 3 m; širina = 1,5 m", "višina = 1,5 m; širina = 1,5 m",
         "višina = 4 m; širina = 1,25 m", "višina = 3 m; širina = 1,25 m", "višina = 1,5 m; širina = 1,25 m",
         "višina = 4 m; širina = 1 m", "višina = 3 m; širina = 1 m", "višina = 1,5 m; širina = 1 m",
         "vpiši poljubno dimenzijo"}
End Class
