' Models one distribution system of a heating system (SistemOgrevanja) and computes its monthly
' losses. Every column value and every computed result lives in one Hashtable keyed by name, which
' Pridobi fills from the RazvodniSistem table through `con` and which Shrani writes back as an
' insert or an update. On the heating side, Qhdl runs PrepareTm and then the Qhdl* components,
' which share the ptm and tBeta fields. Qrhhd then reads the component values that Qhdl stored, so
' Qhdl must run first for the same month. On the hot-water side, Qrwhd reads the cached Qwdl* and
' Wdaux values, so Qwdl and Wdaux must be called before it.
Imports System.Data.OleDb

Public Class RazvodniSistem
	''' <summary>
	''' -1 marks a record not yet in the table: Pridobi does nothing while it holds -1, and Shrani
	''' replaces it after an insert.
	''' </summary>
	Private pId As Integer = -1
	''' <summary>
	''' Holds the loaded columns, the lookup names, NazivCone and every computed result, all reached
	''' through Item; a missing key reads as Nothing.
	''' </summary>
	Private pPodatki As New Hashtable
	Private pValid As Boolean = False
	''' <summary>
	''' Decides in Shrani whether the record is inserted or updated.
	''' </summary>
	Private pNov As Boolean = False
	Private pSistem As SistemOgrevanja
	''' <summary>
	''' Maps grid rows 1 to 8 to data keys for getData and setData; an empty entry in col4Strings
	''' means that cell has no field.
	''' </summary>
	Private col2Strings() As String = {"mocCrpalka", "lv", "ls", "lsl", "topPrehHor", "topPrehDvig", "topPrehPriklj", "delezVNP"}
	Private col4Strings() As String = {"stCrpalka", "", "", "", "", "", "", ""}
	''' <summary>
	''' Keyed by integer zone id with Cona values; it is rebuilt by PridobiCone and read by Ti.
	''' </summary>
	Private pPovezaneCone As New Hashtable

	''' <summary>
	''' Cache for pSistem.MaxD; 0 means not fetched yet.
	''' </summary>
	Private td As Double = 0
	''' <summary>
	''' Mean pipe temperature for the month, set by PrepareTm and read by the Qhdl* components.
	''' </summary>
	Private ptm As Double = 0
	''' <summary>
	''' Load ratio set by PrepareTm; it stays 0 until that runs, so Whde returns 0 before the first
	''' PrepareTm call.
	''' </summary>
	Private tBeta As Double = 0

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

	Default Public Property Item(ByVal ime As String) As Object
		Get
			Return pPodatki(ime)
		End Get
		Set(ByVal Value As Object)
			pPodatki(ime) = Value
		End Set
	End Property

	Public Property Sistem() As SistemOgrevanja
		Get
			Return pSistem
		End Get
		Set(ByVal Value As SistemOgrevanja)
			pSistem = Value
		End Set
	End Property

	Public ReadOnly Property PovezaneCone() As Hashtable
		Get
			Return pPovezaneCone
		End Get
	End Property

	''' <summary>
	''' True only when izgubeRS is above 0 and lv is 0. Example: izgubeRS 10 with lv 0 takes the
	''' flat percentage path, while any nonzero lv selects the detailed per-pipe calculation.
	''' </summary>
	Public ReadOnly Property IzracunQwdlZIzgubami As Boolean
		Get
			If Not pPodatki("izgubeRS") > 0 OrElse Not pPodatki("lv") = 0 Then
				Return False
			Else
				Return True
			End If
		End Get
	End Property

	''' <summary>
	''' Starts a record from the defaults in InitVrednosti without touching the database; pass nov =
	''' True so that Shrani inserts it.
	''' </summary>
	Public Sub New(ByVal sistem As SistemOgrevanja, ByVal nov As Boolean)
		pNov = nov
		pSistem = sistem
		InitVrednosti()
	End Sub

	''' <summary>
	''' Loads an existing record at once; Valid tells whether the row was found.
	''' </summary>
	Public Sub New(ByVal sistem As SistemOgrevanja, ByVal id As Integer)
		pId = id
		pSistem = sistem
		Pridobi()
	End Sub

	'GET/SET
	Public Sub Pridobi()
		If pId = -1 Then
			Exit Sub
		End If

		Dim sql As String = "SELECT a.idCona, a.naziv" & _
						",  a.pogoniVProstoru, a.mocCrpalka, a.stCrpalka, a.izgubeRS, a.delezVNP" & _
						", a.idNacinDelovanja, b.Naziv as NacinDelovanja" & _
						", a.idVrstaRS, c.Naziv as VrstaRS, a.cirkulacija, a.idLegaRazvoda, d.Naziv as LegaRazvoda" & _
						", a.izoliraniCevovodi, a.lv, a.ls, a.lsl, a.topPrehHor, a.topPrehDvig, a.topPrehPriklj" & _
						",  a.privzeteVrednosti " & _
						"FROM (((RazvodniSistem a INNER JOIN NacinDelovanja b on a.idNacinDelovanja = b.Id) INNER JOIN VrstaRS c on a.idVrstaRS = c.Id) INNER JOIN LegaRazvoda d on a.IdLegaRazvoda = d.Id) " & _
						"WHERE a.idRS=?"
		Dim readeris As OleDbDataReader = Nothing
		Dim oleDbCmd As OleDbCommand
		Dim param As OleDbParameter
		Dim i As Int16
		' Cleared first so that an id with no row leaves Valid False and no stale values behind.
		pValid = False
		pPodatki.Clear()

		oleDbCmd = New OleDbCommand(sql, con)
		param = oleDbCmd.Parameters.Add("idRS", OleDbType.Integer)
		param.Value = pId

		Try
			readeris = oleDbCmd.ExecuteReader

			If readeris.HasRows Then
				' Only the first returned row is used.
				readeris.Read()

				For i = 0 To readeris.FieldCount - 1
					If Not IsDBNull(readeris.GetValue(i)) Then
						pPodatki(readeris.GetName(i)) = readeris.GetValue(i)
					Else
						pPodatki(readeris.GetName(i)) = ""
					End If
				Next
				pValid = True
			End If
			Dim cona As cone
			' idCona is a comma-separated list of zone ids; with an empty list no zone names or
			' linked zones are loaded.
			If pPodatki("idCona") <> "" Then
				cona = New cone(Me.pSistem.Projekt)
				cona.PridobiPoVecId(pPodatki("idCona"))
				pPodatki("NazivCone") = cona.VrniNazive
			End If
			PridobiCone()
			PridobiTabelaricneVrednosti()

		Catch ex As Exception
			' Only the message is carried on, with a tag prefixed; the original exception is not
			' attached.
			Throw New Exception("<Pridobi razvodni sistem>" & ControlChars.Lf & ex.Message)
		Finally
			If readeris IsNot Nothing Then readeris.Close()
		End Try
	End Sub

	Public Sub PridobiTabelaricneVrednosti()
	End Sub

	''' <summary>
	''' Builds one Cona per id in idCona. A repeated id makes Hashtable.Add throw, and a non-numeric
	''' entry makes CInt throw.
	''' </summary>
	Public Sub PridobiCone()
		pPovezaneCone.Clear()

		If pPodatki("idCona") <> "" Then
			Dim array() As String = Split(pPodatki("idCona"), ",")
			Dim povezanaCona As Cona

			For i As Int16 = 0 To array.Count - 1
				povezanaCona = New Cona(Sistem.Projekt, CInt(array(i)))
				pPovezaneCone.Add(CInt(array(i)), povezanaCona)
			Next
		End If
	End Sub

	''' <summary>
	''' After a successful insert the new identity is read back and the record switches to update
	''' mode, so a second Shrani updates rather than inserting again.
	''' </summary>
	Public Sub Shrani()
		If pNov Then
			If VstaviSistem() Then
				pId = PridobiIdent()
				pNov = False
			End If
		Else
			AzurirajSistem()
		End If
	End Sub

	''' <summary>
	''' Deletes by pId alone; the in-memory data is left unchanged.
	''' </summary>
	Public Sub Brisi()
		Dim sql As String = "Delete FROM RazvodniSistem WHERE idRS = ?"
		Dim oleDbCmd As New OleDbCommand(sql, con)
		Dim param As OleDbParameter
		param = oleDbCmd.Parameters.Add("idRS", OleDbType.Integer)
		param.Value = pId

		Try
			oleDbCmd.ExecuteNonQuery()

		Catch ex As Exception
			Throw New Exception("<Briši razvodni sistem>" & ControlChars.Lf & ex.Message)
		End Try
	End Sub

	Public Function PogoniVProstoru() As Double
		Return pPodatki("pogoniVProstoru")
	End Function

	''' <summary>
	''' Percentage mode: (1 - delezVNP/100) * Qhdl, for example delezVNP 30 and Qhdl 200 give 140.
	''' Detailed mode sums the Qhdlw0, Qhdls and Qhdla values cached by the last Qhdl call, leaving
	''' out Qhdlvn. A quarter of Whde is added when the pumps stand in the space.
	''' </summary>
	Public Function Qrhhd(ByVal mesec As Integer, ByVal qnh As Double) As Double
		Dim qr As Double
		If IzracunQwdlZIzgubami Then
			'<Qrhhd mesec="1">=(1-(B44/100))*Q6hd1
			qr = (1 - pPodatki("delezVNP") / 100) * Qhdl(mesec, qnh)
		Else
			qr = pPodatki("Qhdlw0") + pPodatki("Qhdls") + pPodatki("Qhdla")
		End If

		Dim wde As Double
		If pPodatki("pogoniVProstoru") Then
			wde = Whde(mesec, qnh) * 0.25
		Else
			wde = 0
		End If

		pPodatki("Qrhhd") = qr + wde

		Return pPodatki("Qrhhd")
	End Function

	''' <summary>
	''' Always a quarter of Whde, whatever the value of pogoniVProstoru.
	''' </summary>
	Public Function Qhdrhhaux(ByVal mesec As Integer, ByVal qnh As Double) As Double
		pPodatki("Qhdrhhaux") = Whde(mesec, qnh) * 0.25
		Return pPodatki("Qhdrhhaux")
	End Function

	''' <summary>
	''' Pump power in kW times Sistem.X200 for the month times the pump count, times 0.6 for
	''' intermittent heating, then times tBeta. Example: 80 W, X200 720, 2 pumps, continuous, tBeta
	''' 0.5 gives 0.08*720*2*1*0.5 = 57.6.
	''' </summary>
	Public Function Whde(ByVal mesec As Integer, ByVal qnh As Double) As Double
		'<td1 mesec="1">=24-F2</td1>
		'<h1 mesec="1">=F6*1000*(24-C44)</h1>
		'<tbeta1 mesec="1">=((SISTEMI!C49)+(SISTEMI!K49))/(C35*K43)  'Qhem + Qnh
		'--------------------------------------------------------------
		'<Whde mesec="1">=((C13/1000)*K43*D14*Ibd1)*C30
		Dim osnova As Double
		Dim ogrevano As Double = IIf(Sistem.OgrevanoSPrekinitvami, 0.6, 1)

		osnova = ((pPodatki("mocCrpalka") / 1000) * Sistem.X200(mesec, False) * pPodatki("stCrpalka") * ogrevano)

		pPodatki("Whde") = osnova * tBeta

		Return pPodatki("Whde")
	End Function

	''' <summary>
	''' The heating-side month argument is shifted by one before Ti, while the hot-water methods
	''' pass mesec to Ti unchanged. Example: Temperatura 55, Ti 20, tBeta 0.25, FaktorNRazvod 2 give
	''' ptm = 35*0.25^0.5 + 20 = 37.5.
	''' </summary>
	Public Sub PrepareTm(ByVal mesec As Integer, ByVal Qnh As Double)
		tBeta = (Qnh + pSistem("Qheml")) / (pSistem.Qn(False, False) * pSistem.X200(mesec, False))

		ptm = (pSistem.Temperatura - Ti(mesec + 1)) * tBeta ^ (1 / pSistem.FaktorNRazvod) + Ti(mesec + 1)
	End Sub

	''' <summary>
	''' PrepareTm must run before the components, since they all read ptm; it also refreshes tBeta
	''' for a later Whde call.
	''' </summary>
	Public Function Qhdl(ByVal mesec As Integer, ByVal Qnh As Double) As Double
		If IzracunQwdlZIzgubami Then
			'<Qhdl mesec="1">=(B37/100)*F6
			pPodatki("Qhdl") = (pPodatki("izgubeRS") / 100) * Qnh
		Else
			PrepareTm(mesec, Qnh)

			pPodatki("Qhdl") = Qhdlw0(mesec) + Qhdlvn(mesec) + Qhdls(mesec) + Qhdla(mesec)
		End If

		Return pPodatki("Qhdl")
	End Function

	''' <summary>
	''' Length-weighted mean of the three transfer coefficients. Example: lv 10 at 0.2, ls 5 at 0.3,
	''' lsl 5 at 0.4 give (2 + 1.5 + 2)/20 = 0.275. A total length of 0 returns 0 before the
	''' division.
	''' </summary>
	Public Function U() As Double
		'<U2>=IF(SUM(B30+B31+B32=0);0;(((B28*B30)+(B27*B31)+(B29*B32))/(B30+B31+B32)))
		If pPodatki("lv") + pPodatki("ls") + pPodatki("lsl") = 0 Then
			Return 0
		End If
		Return ((pPodatki("topPrehHor") * pPodatki("lv")) + (pPodatki("topPrehDvig") * pPodatki("ls")) + (pPodatki("topPrehPriklj") * pPodatki("lsl"))) / (pPodatki("lv") + pPodatki("ls") + pPodatki("lsl"))
	End Function

	''' <summary>
	''' Covers only the horizontal share outside delezVNP, and a pipe cooler than the rooms counts
	''' as 0 rather than negative.
	''' </summary>
	Public Function Qhdlw0(ByVal mesec As Integer) As Double
		'<Q06hd1>=(H46*C28*K43*(MAKS.2(0;SISTEMI!H44-K54))*(1-(C46/100)))/1000
		pPodatki("Qhdlw0") = pPodatki("topPrehHor") * pPodatki("lv") * Math.Max(0, ptm - Ti(mesec + 1)) * pSistem.X200(mesec, False) * (1 - (pPodatki("delezVNP") / 100)) / 1000
		Return pPodatki("Qhdlw0")
	End Function

	''' <summary>
	''' The delezVNP share is measured against a fixed 13 instead of Ti and is not clamped at 0.
	''' </summary>
	Public Function Qhdlvn(ByVal mesec As Integer) As Double
		'<Q6hdvn1>=(H46*C28*(SISTEMI!H13-13)*K43*(C46/100))/1000
		pPodatki("Qhdlvn") = (pPodatki("topPrehHor") * pPodatki("lv") * (ptm - 13) * pSistem.X200(mesec, False) * (pPodatki("delezVNP") / 100)) / 1000
		Return pPodatki("Qhdlvn")
	End Function

	''' <summary>
	''' Vertical pipes use their full length, with no delezVNP split.
	''' </summary>
	Public Function Qhdls(ByVal mesec As Integer) As Double
		'<Q6hds1>=(($H47*$C29*(MAKS.2(0;$H44-K55))*K44)/1000)
		pPodatki("Qhdls") = ((pPodatki("topPrehDvig") * pPodatki("ls") * Math.Max(0, ptm - Ti(mesec + 1)) * pSistem.X200(mesec, False)) / 1000)
		Return pPodatki("Qhdls")
	End Function

	Public Function Qhdla(ByVal mesec As Integer) As Double
		'<Q6hdl1>=(($H48*$B31*(MAKS.2(0;$H44-K55))*K44)/1000)
		pPodatki("Qhdla") = ((pPodatki("topPrehPriklj") * pPodatki("lsl") * Math.Max(0, ptm - Ti(mesec + 1)) * pSistem.X200(mesec, False)) / 1000)
		Return pPodatki("Qhdla")
	End Function

	Public Function Ti(ByVal mesec As Integer) As Double
		' Months 6 to 9 return 22 without looking at the linked zones.
		If (mesec >= 6 AndAlso mesec <= 9) Then
			Return 22
		End If

		Dim ret As Double = 0
		Dim pbVolumen As Double = 0
		Dim entry As DictionaryEntry
		Dim povezanaCona As Cona

		For Each entry In pPovezaneCone
			povezanaCona = entry.Value
			' Volume-weighted mean. Example: 300 at 20 and 100 at 24 give 8400 / 400 = 21.
			' With no linked volume there is nothing to weigh, and 0 is returned, as U does.
			ret += povezanaCona("BrutoVolumen") * povezanaCona("NotranjaTemp")
			pbVolumen += povezanaCona("BrutoVolumen")
		Next

		If pbVolumen = 0 Then Return 0
		Return ret / pbVolumen
	End Function

	''' <summary>
	''' Without circulation the value is 23 * 0.255^-0.2, about 30.2.
	''' </summary>
	Public Function Tvm() As Double
		If pPodatki("cirkulacija") Then
			'<tvm>=50
			Return 50
		Else
			'<Tvm>=(23*(0,255^(-0,2)))
			Return 23 * (0.255 ^ (-0.2))
		End If
	End Function

	''' <summary>
	''' A negative 24 - Z returns 24, not 0. Example: Z 6 gives 18, and Z 30 gives 24.
	''' </summary>
	Public Function Thd() As Double
		If pPodatki("cirkulacija") Then
			'<thd>=24-SISTEMI!D67
			Dim zg As Double = 24 - pSistem.Z(False)
			If zg < 0 Then
				Return 24
			Else
				Return zg
			End If

		Else
			Return 24
		End If
	End Function

	''' <summary>
	''' The value is fetched again whenever it is 0, so a genuine 0 from MaxD is never cached.
	''' </summary>
	Private Function maxD(Optional ByVal recalc As Boolean = False) As Double
		If recalc OrElse td = 0 Then
			td = pSistem.MaxD()
		End If
		Return td
	End Function

	''' <summary>
	''' In percentage mode the loss is a share of qw, for example qw 500 and izgubeRS 8 give 40;
	''' otherwise the sum of four per-pipe terms, each of which stores its own value.
	''' </summary>
	Public Function Qwdl(ByVal mesec As Integer, ByVal qw As Double) As Double
		If IzracunQwdlZIzgubami Then
			'<Qwdl mesec="1">=K44*C37/100
			pPodatki("Qwdl") = qw * pPodatki("izgubeRS") / 100
		Else
			pPodatki("Qwdl") = Qwdlw0(mesec) + Qwdlvn(mesec) + Qwdls(mesec) + Qwdlsl(mesec)
		End If

		Return pPodatki("Qwdl")
	End Function

	''' <summary>
	''' Here mesec is used directly for Ti and as mesec - 1 for stDniMesec, so stDniMesec is indexed
	''' from 0.
	''' </summary>
	Public Function Qwdlw0(ByVal mesec As Integer) As Double
		'<Qw0hd1>=(H46*B28*(MAKS.2(2;$N$8-K54))*(SISTEMI!G5:G16)*(SISTEMI!Q4:Q15)*(1-(C46/100)))/1000
		pPodatki("Qwdlw0") = pPodatki("topPrehHor") * pPodatki("lv") * Math.Max(0, Tvm() - Ti(mesec)) * maxD() * stDniMesec(mesec - 1) * Thd() * (1 - (pPodatki("delezVNP") / 100)) / 1000
		Return pPodatki("Qwdlw0")
	End Function

	''' <summary>
	''' Like Qhdlvn, the delezVNP share uses a fixed 13 with no clamp.
	''' </summary>
	Public Function Qwdlvn(ByVal mesec As Integer) As Double
		'<Qw6hdvn1>=(H46*B28*($N$8-13)*(SISTEMI!G5:G16)*(SISTEMI!Q4:Q15)*(C46/100))/1000
		pPodatki("Qwdlvn") = (pPodatki("topPrehHor") * pPodatki("lv") * (Tvm() - 13) * maxD() * stDniMesec(mesec - 1) * Thd() * (pPodatki("delezVNP") / 100)) / 1000
		Return pPodatki("Qwdlvn")
	End Function

	Public Function Qwdls(ByVal mesec As Integer) As Double
		'<Qw6hds1>=(H47*B29*(MAKS.2(2;$N$8-K55))*(SISTEMI!G5:G16)*(SISTEMI!Q4:Q15))/1000
		pPodatki("Qwdls") = (pPodatki("topPrehDvig") * pPodatki("ls") * Math.Max(0, Tvm() - Ti(mesec)) * maxD() * stDniMesec(mesec - 1) * Thd()) / 1000
		Return pPodatki("Qwdls")
	End Function

	Public Function Qwdlsl(ByVal mesec As Integer) As Double
		'<Qw6hdl1>=(H48*B31*(MAKS.2(2;$N$8-2-K55))*(SISTEMI!G5:G16)*(SISTEMI!Q4:Q15))/1000
		pPodatki("Qwdlsl") = (pPodatki("topPrehPriklj") * pPodatki("lsl") * Math.Max(0, Tvm() - Ti(mesec)) * maxD() * stDniMesec(mesec - 1) * Thd()) / 1000
		Return pPodatki("Qwdlsl")
	End Function

	Private Function Fr() As Double
		Return 1
	End Function

	''' <summary>
	''' Pump power times count, days of the month and Z, divided by 1000. Example: 80 W, 2 pumps, 31
	''' days, Z 6 give 29.76.
	''' </summary>
	Public Function Wdaux(ByVal mesec As Integer) As Double
		'<Wdaux1>=(K43*B13*B14*SISTEMI!Q4:Q15*SISTEMI!D67)/1000
		pPodatki("Wdaux") = pPodatki("mocCrpalka") * pPodatki("stCrpalka") * stDniMesec(mesec - 1) * pSistem.Z(False) * 0.001
		Return pPodatki("Wdaux")
	End Function

	''' <summary>
	''' Reads only cached values: Qwdl (or its components) and Wdaux must have been computed for the
	''' same month first, otherwise earlier results or the 0 defaults are used. Detailed mode leaves
	''' out Qwdlvn.
	''' </summary>
	Public Function Qrwhd(ByVal mesec As Integer) As Double
		Dim wdr As Double

		If IzracunQwdlZIzgubami Then
			'How18 = Qw18 * (1 - p18)
			wdr = pPodatki("Qwdl") * (1 - pPodatki("delezVNP") / 100)
		Else
			wdr = pPodatki("Qwdlw0") + pPodatki("Qwdls") + pPodatki("Qwdlsl")
		End If

		Dim wae As Double
		If pPodatki("pogoniVProstoru") Then
			wae = 0.25 * pPodatki("Wdaux")
		Else
			wae = 0
		End If

		Return wdr + wae
	End Function

	''' <summary>
	''' Lists the system's zones not yet taken by any distribution system of the same system and
	''' operating mode, then appends this record's own zones, which the query also returned and so
	''' were removed. Example: system "1,2,3", rows "1" and "2", own "2" give "3,2".
	''' </summary>
	Public Function NeuporabljeneCone() As String
		Dim result As String = ""
		Dim izbraneCone As String = ""
		Dim vsaIzbranaCona As String = Sistem("idCona")
		Dim vseCone() As String = vsaIzbranaCona.Split(",")

		Dim sql As String = "SELECT idCona FROM RazvodniSistem WHERE idSistem = ? and idNacinDelovanja = ?"
		Dim readeris As OleDbDataReader = Nothing
		Dim oleDbCmd As New OleDbCommand(sql, con)
		Dim param As OleDbParameter
		param = oleDbCmd.Parameters.Add("idSistem", OleDbType.Integer)
		param.Value = pSistem.Id
		param = oleDbCmd.Parameters.Add("idNacinDelovanja", OleDbType.Integer)
		param.Value = pPodatki("idNacinDelovanja")

		Try
			readeris = oleDbCmd.ExecuteReader

			If readeris.HasRows Then
				While readeris.Read
					' A stored list such as "1,2" is appended as it stands; the Split below
					' separates its ids again.
					izbraneCone &= readeris.GetValue(0) + ","
				End While
			End If
		Catch ex As Exception
			Throw New Exception("<Pridobi razvodne sisteme>" & ControlChars.Lf & ex.Message)
		Finally
			If readeris IsNot Nothing Then readeris.Close()
		End Try

		' The trailing comma is dropped so that Split yields no empty final entry.
		If izbraneCone.Length > 0 Then
			izbraneCone = izbraneCone.Substring(0, izbraneCone.Length - 1)
		End If
		Dim comboIzbraneCone() As String = izbraneCone.Split(",")

		For Each conaId As String In vseCone
			If Not comboIzbraneCone.Contains(conaId) Then
				result &= conaId & ","
			End If
		Next
		' With no own zones the trailing comma is trimmed; otherwise the own list follows that
		' comma directly.
		If Me("idCona") = "" Then
			If result.Length > 0 Then
				result = result.Substring(0, result.Length - 1)
			End If
		Else
			result &= Me("idCona")
		End If
		Return result
	End Function

	'PRIVATE SUBS & FUNCS
	Private Sub InitVrednosti()
		pPodatki("idSistem") = -1
		pPodatki("idProjekt") = -1
		pPodatki("idCona") = ""
		pPodatki("naziv") = ""
		pPodatki("pogoniVProstoru") = False
		pPodatki("mocCrpalka") = 0
		pPodatki("stCrpalka") = 1
		pPodatki("izgubeRS") = 0
		pPodatki("delezVNP") = 0
		pPodatki("RNZ1") = 0
		pPodatki("TVA") = 0
		pPodatki("TRA") = 0
		pPodatki("TipOgrevala") = 0
		pPodatki("RNZ2") = 0
		pPodatki("RNN") = 0
		pPodatki("PNN2") = 0
		pPodatki("RNG") = 0
		pPodatki("PNG") = 0
		pPodatki("PNZ") = 0
		pPodatki("PNN1") = 0
		pPodatki("MocR") = 0
		pPodatki("MocV") = 0
		pPodatki("idNacinDelovanja") = 1
		pPodatki("NacinDelovanja") = ""
		pPodatki("idVrstaRS") = 0
		pPodatki("VrstaRS") = ""
		pPodatki("cirkulacija") = False
		pPodatki("idLegaRazvoda") = 0
		pPodatki("LegaRazvoda") = ""
		pPodatki("izoliraniCevovodi") = False
		pPodatki("lv") = 0
		pPodatki("ls") = 0
		pPodatki("lsl") = 0
		pPodatki("topPrehHor") = 0
		pPodatki("topPrehDvig") = 0
		pPodatki("topPrehPriklj") = 0
		pPodatki("Qrhhd") = 0
		pPodatki("Qhdl") = 0
		pPodatki("Qwdl") = 0
		pPodatki("Qheml") = 0
		pPodatki("privzeteVrednosti") = False
	End Sub

	''' <summary>
	''' OleDb binds ? markers by position, so the parameters must be added in the column order of
	''' the SQL. The function returns True or throws.
	''' </summary>
	Private Function VstaviSistem() As Boolean
		Dim sql As String = "INSERT INTO RazvodniSistem " & _
		"(idSistem, idProjekt, idCona, naziv, pogoniVProstoru, mocCrpalka," & _
		" stCrpalka, izgubeRS, delezVNP, idNacinDelovanja, idVrstaRS," & _
		" cirkulacija, izoliraniCevovodi, idLegaRazvoda, lv, ls, lsl," & _
		" topPrehHor, topPrehDvig, topPrehPriklj, privzeteVrednosti" & _
		") VALUES " & _
		"(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

		Dim oleDbCmd As New OleDbCommand(sql, con)
		Dim param As OleDbParameter
		param = oleDbCmd.Parameters.Add("idSistem", OleDbType.Integer)
		param.Value = Sistem.Id
		param = oleDbCmd.Parameters.Add("idProjekt", OleDbType.Integer)
		param.Value = Sistem.Projekt.Id
		param = oleDbCmd.Parameters.Add("idCona", OleDbType.VarChar)
		param.Value = pPodatki("idCona")
		param = oleDbCmd.Parameters.Add("Naziv", OleDbType.VarChar)
		param.Value = pPodatki("naziv")
		param = oleDbCmd.Parameters.Add("pogoniVProstoru", OleDbType.Boolean)
		param.Value = pPodatki("pogoniVProstoru")
		param = oleDbCmd.Parameters.Add("mocCrpalka", OleDbType.Double)
		param.Value = pPodatki("mocCrpalka")
		param = oleDbCmd.Parameters.Add("stCrpalka", OleDbType.Integer)
		param.Value = pPodatki("stCrpalka")
		param = oleDbCmd.Parameters.Add("izgubeRS", OleDbType.Double)
		param.Value = pPodatki("izgubeRS")
		param = oleDbCmd.Parameters.Add("delezVNP", OleDbType.Double)
		param.Value = pPodatki("delezVNP")
		param = oleDbCmd.Parameters.Add("idNacinDelovanja", OleDbType.Integer)
		param.Value = pPodatki("idNacinDelovanja")
		param = oleDbCmd.Parameters.Add("idVrstaRS", OleDbType.Integer)
		param.Value = pPodatki("idVrstaRS")
		param = oleDbCmd.Parameters.Add("cirkulacija", OleDbType.Boolean)
		param.Value = pPodatki("cirkulacija")
		param = oleDbCmd.Parameters.Add("izoliraniCevovodi", OleDbType.Boolean)
		param.Value = pPodatki("izoliraniCevovodi")
		param = oleDbCmd.Parameters.Add("idLegaRazvoda", OleDbType.Integer)
		param.Value = pPodatki("idLegaRazvoda")
		param = oleDbCmd.Parameters.Add("lv", OleDbType.Double)
		param.Value = pPodatki("lv")
		param = oleDbCmd.Parameters.Add("ls", OleDbType.Double)
		param.Value = pPodatki("ls")
		param = oleDbCmd.Parameters.Add("lsl", OleDbType.Double)
		param.Value = pPodatki("lsl")
		param = oleDbCmd.Parameters.Add("topPrehHor", OleDbType.Double)
		param.Value = pPodatki("topPrehHor")
		param = oleDbCmd.Parameters.Add("topPrehDvig", OleDbType.Double)
		param.Value = pPodatki("topPrehDvig")
		param = oleDbCmd.Parameters.Add("topPrehPriklj", OleDbType.Double)
		param.Value = pPodatki("topPrehPriklj")
		param = oleDbCmd.Parameters.Add("privzeteVrednosti", OleDbType.Boolean)
		param.Value = pPodatki("privzeteVrednosti")

		Try
			oleDbCmd.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("<Vstavi razvodni sistem>" & ControlChars.Lf & ex.Message)
		End Try

		Return True
	End Function

	''' <summary>
	''' idRS is added last because it fills the WHERE marker, which comes after every SET marker.
	''' </summary>
	Private Sub AzurirajSistem()
		Dim sql As String = "UPDATE RazvodniSistem SET " & _
			"idCona = ?" & _
		", naziv=?" & _
		", pogoniVProstoru=?" & _
		", mocCrpalka=?" & _
		", stCrpalka=?" & _
		", izgubeRS=?" & _
		", delezVNP=?" & _
		", idNacinDelovanja=?" & _
		", idVrstaRS=?" & _
		", cirkulacija=?" & _
		", izoliraniCevovodi=?" & _
		", idLegaRazvoda=?" & _
		", lv=?" & _
		", ls=?" & _
		", lsl=?" & _
		", topPrehHor=?" & _
		", topPrehDvig=?" & _
		", topPrehPriklj=?" & _
		", privzeteVrednosti=? " & _
		" WHERE idRS = ?"

		Dim oleDbCmd As New OleDbCommand(sql, con)
		Dim param As OleDbParameter
		param = oleDbCmd.Parameters.Add("idCona", OleDbType.VarChar)
		param.Value = pPodatki("idCona")
		param = oleDbCmd.Parameters.Add("Naziv", OleDbType.VarChar)
		param.Value = pPodatki("naziv")
		param = oleDbCmd.Parameters.Add("pogoniVProstoru", OleDbType.Boolean)
		param.Value = pPodatki("pogoniVProstoru")
		param = oleDbCmd.Parameters.Add("mocCrpalka", OleDbType.Double)
		param.Value = pPodatki("mocCrpalka")
		param = oleDbCmd.Parameters.Add("stCrpalka", OleDbType.Integer)
		param.Value = pPodatki("stCrpalka")
		param = oleDbCmd.Parameters.Add("izgubeRS", OleDbType.Double)
		param.Value = pPodatki("izgubeRS")
		param = oleDbCmd.Parameters.Add("delezVNP", OleDbType.Double)
		param.Value = pPodatki("delezVNP")
		param = oleDbCmd.Parameters.Add("idNacinDelovanja", OleDbType.Integer)
		param.Value = pPodatki("idNacinDelovanja")
		param = oleDbCmd.Parameters.Add("idVrstaRS", OleDbType.Integer)
		param.Value = pPodatki("idVrstaRS")
		param = oleDbCmd.Parameters.Add("cirkulacija", OleDbType.Boolean)
		param.Value = pPodatki("cirkulacija")
		param = oleDbCmd.Parameters.Add("izoliraniCevovodi", OleDbType.Boolean)
		param.Value = pPodatki("izoliraniCevovodi")
		param = oleDbCmd.Parameters.Add("idLegaRazvoda", OleDbType.Integer)
		param.Value = pPodatki("idLegaRazvoda")
		param = oleDbCmd.Parameters.Add("lv", OleDbType.Double)
		param.Value = pPodatki("lv")
		param = oleDbCmd.Parameters.Add("ls", OleDbType.Double)
		param.Value = pPodatki("ls")
		param = oleDbCmd.Parameters.Add("lsl", OleDbType.Double)
		param.Value = pPodatki("lsl")
		param = oleDbCmd.Parameters.Add("topPrehHor", OleDbType.Double)
		param.Value = pPodatki("topPrehHor")
		param = oleDbCmd.Parameters.Add("topPrehDvig", OleDbType.Double)
		param.Value = pPodatki("topPrehDvig")
		param = oleDbCmd.Parameters.Add("topPrehPriklj", OleDbType.Double)
		param.Value = pPodatki("topPrehPriklj")
		param = oleDbCmd.Parameters.Add("privzeteVrednosti", OleDbType.Boolean)
		param.Value = pPodatki("privzeteVrednosti")
		param = oleDbCmd.Parameters.Add("idRS", OleDbType.Integer)

		param.Value = pId

		Try
			oleDbCmd.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("<Azuriraj razvodni sistem>" & ControlChars.Lf & ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Only columns 2 and 4 are mapped; other columns return "". A row outside 1 to 8 makes the
	''' array index throw.
	''' </summary>
	Public Function getData(ByVal row As Int16, ByVal col As Int16) As Object
		Dim rowcol As String = RowColName(row, col)
		If rowcol = "" Then
			Return ""
		End If

		Return pPodatki(rowcol)
	End Function

	''' <summary>
	''' The name is not checked, so any cell without a mapped field is stored under the empty key.
	''' </summary>
	Public Sub setData(ByVal row As Int16, ByVal col As Int16, ByVal data As Object)
		Dim rowcol As String = RowColName(row, col)

		pPodatki(rowcol) = data
	End Sub

	Private Function RowColName(ByVal row As Int16, ByVal col As Int16) As String
		If col = 2 Then
			Return col2Strings(row - 1)
		ElseIf col = 4 Then
			Return col4Strings(row - 1)
		End If
		Return ""
	End Function

	'IMPORT/EXPORT
	Private Function PridobiRazvodniSistemZaExport() As DataTable
		Dim sql As String = "SELECT * from RazvodniSistem where idRS = ?"
		Dim oleDbCmd As New OleDbCommand(sql, con)
		Dim param As OleDbParameter
		param = oleDbCmd.Parameters.Add("idRS", OleDbType.Integer)
		param.Value = pId

		Dim readeris As OleDbDataReader = Nothing
		Dim dt As New DataTable("RazvodniSistem")

		Try
			readeris = oleDbCmd.ExecuteReader()

			dt.Load(readeris, LoadOption.OverwriteChanges)
			dt.PrimaryKey = New DataColumn() {dt.Columns("idRS")}

			Return dt

		Catch ex As Exception
			Throw New Exception("<Pridobi RazvodniSistem za export>" & ControlChars.Lf & ex.Message)
		Finally
			If readeris IsNot Nothing Then readeris.Close()
		End Try
	End Function

	Public Sub NewExport(ByVal eds As DataSet)
		Dim dt As DataTable = PridobiRazvodniSistemZaExport()

		If Not dt Is Nothing Then
			If eds.Tables.Contains("RazvodniSistem") Then
				eds.Tables("RazvodniSistem").Merge(dt)
			Else
				eds.Tables.Add(dt)
			End If
		End If
	End Sub

	''' <summary>
	''' Copies row rowNum by column caption, skipping column 0, and remaps idCona through
	''' PridobiImportIdConaMulti. It then inserts a new row under the current Sistem and reads back
	''' its id, leaving pNov unchanged.
	''' </summary>
	Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
		Dim dt As DataTable = eds.Tables("RazvodniSistem")
		Dim i As Int16

		For i = 1 To dt.Columns.Count - 1
			pPodatki(dt.Columns(i).Caption) = dt.Rows(rowNum)(i)
		Next

		pPodatki("idCona") = PridobiImportIdConaMulti(pPodatki("idCona"))

		dt.AcceptChanges()
		dt = Nothing
		VstaviSistem()
		pId = PridobiIdent()
	End Sub

	''' <summary>
	''' Delegates to the system with its second argument fixed to False.
	''' </summary>
	Public Function Qn(Optional ByVal recalc As Boolean = False) As Double
		Return pSistem.Qn(recalc, False)
	End Function
End Class
