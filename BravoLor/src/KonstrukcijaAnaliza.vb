''' <summary>
''' A DataTable with a string label column "Ime" and twelve Double columns, P01 to P12, that default
''' to 0. The constructor builds these columns and then adds one row per rowHeaders label. It also
''' stores the object it was given, which the Konstrukcija property hands back as a Konstrukcija.
''' ClearData zeroes every value cell but keeps the labels.
''' </summary>
Public Class KonstrukcijaAnaliza
	Inherits DataTable

#Region "Constructors"

	Public Sub New(ByVal Konstrukcija As Object)
		Dim oCol As DataColumn

		oCol = Me.Columns.Add("Ime", Type.GetType("System.String"))

		For i As Integer = 1 To 12
			Dim sIndex As String

			' The "00" format pads to two digits, so i=3 gives "P03" and i=12 gives "P12".
			sIndex = String.Format("{0:00}", i)
			oCol = Columns.Add("P" + sIndex, Type.GetType("System.Double"))
			oCol.DefaultValue = 0
		Next

		' Runs after the columns exist, so NewRow gets the full schema and the P columns start at
		' 0.
		NapolniInitVrednosti()

		pKonstrukcija = Konstrukcija
	End Sub

#End Region

#Region "Accessors"

	Public Property Konstrukcija() As Konstrukcija
		Get
			Dim obj As Konstrukcija

			obj = pKonstrukcija

			Return obj
		End Get
		Set(ByVal obj As Konstrukcija)
			pKonstrukcija = obj
		End Set
	End Property

#End Region

#Region "Methods"

	Private Sub NapolniInitVrednosti()
		Dim nPodatkov As Integer = rowHeaders.Length - 1

		For i As Int16 = 0 To nPodatkov
			Dim oRow As DataRow

			oRow = Me.NewRow
			oRow("Ime") = rowHeaders(i)
			Rows.Add(oRow)
		Next
	End Sub

	Public Sub ClearData()
		For i As Integer = 0 To Rows.Count - 1
			' Starts at 1 to skip "Ime" at column 0, so the labels survive.
			For j As Integer = 1 To Columns.Count - 1
				Rows(i)(j) = 0
			Next
		Next
	End Sub

#End Region

#Region "Fields"

	Private pKonstrukcija As Object

	''' <summary>
	''' Each label becomes one row in this order, giving nine rows.
	''' </summary>
	Private rowHeaders() As String = {"Zunanja temperatura Te[°C]", _
									  "Vlažnost zunaj [%]", _
									  "Notranja temperatura Ti[°C]", _
									  "Vlažnost znotraj [%]", _
									  "Temperatura na površini [°C]", _
									  "Faktor površinske temperature fRsi[-]", _
									  "Min faktor površinske temperature fRsimin[-]", _
									  "Skupna količina kondenzata Ma [kg/m²]", _
									  "Mesečna količina kondenzata gc [kg/m²]"}

#End Region

End Class
