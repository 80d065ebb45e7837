' Loads a table from infoTCN.xml and sums its values over temperature ranges. Row i is read as
' temperature i - 17, and column mesec holds the values for that month. PrepareNew shifts the rows
' to another reference temperature in a copy and prepares its five temperature classes. Tod, Tdo
' and ImeRazreda then read those classes by 0-based index.
Imports System.Collections.ArrayList

Public Class InfoTCN
    Inherits DataTable

#Region "Razredi moci in temperatur za obratovalni čas"

    ''' <summary>
    ''' Filled only by PripraviRazrede, so Tod, Tdo and ImeRazreda need it called first.
    ''' </summary>
    Private RazrediT As ArrayList
    Public ReferencnaTemp As Integer = -1
    Private pinfoTCW As InfoTCW1
    Private pinfoTCH As InfoTCW1

    'Konstruktor
    Public Sub New()
        MyBase.New()
        Me.ReadXml("infoTCN.xml")
    End Sub

    Public ReadOnly Property RazrediTV() As Integer
        Get
            Return 5
        End Get
    End Property
    Public ReadOnly Property RazrediOG() As Integer
        Get
            Return 4
        End Get
    End Property

    Public Sub PripraviRazrede()
        RazrediT = New ArrayList
        RazrediT.Add(New Razred("W7N", -15, -2))
        RazrediT.Add(New Razred("W2", -2, 4))
        RazrediT.Add(New Razred("W7", 4, 8))
        RazrediT.Add(New Razred("W10", 8, 15))
        RazrediT.Add(New Razred("W20", 15, 32))
    End Sub

    ''' <summary>
    ''' Moves every column except column 0 by dt rows in the copy and zeroes the rows left empty.
    ''' Example: ReferencnaTemp 20 and referenceTemp 22 give dt 2, so row i goes to row i + 2 and
    ''' rows 0 and 1 become 0. An equal temperature leaves the copy unchanged.
    ''' </summary>
    Public Function PrepareNew(ByVal referenceTemp As Integer) As InfoTCN
        Dim rez As InfoTCN = Copy()

        Dim dt As Integer
        If referenceTemp > ReferencnaTemp Then
            dt = referenceTemp - Me.ReferencnaTemp
            Dim i, j As Integer
            For i = Me.Rows.Count - 1 - dt To 0 Step -1
                For j = 1 To Me.Columns.Count - 1
                    rez.Rows(i + dt)(j) = Me.Rows(i)(j)
                Next
            Next
            For i = 0 To dt - 1
                For j = 1 To Me.Columns.Count - 1
                    rez.Rows(i)(j) = 0
                Next
            Next
        ElseIf referenceTemp < ReferencnaTemp Then
            dt = Me.ReferencnaTemp - referenceTemp
            Dim i, j As Integer
            For i = 0 To Me.Rows.Count - 1 - dt
                For j = 1 To Me.Columns.Count - 1
                    rez.Rows(i)(j) = Me.Rows(i + dt)(j)
                Next
            Next
            For i = Me.Rows.Count - dt To Me.Rows.Count - 1
                For j = 1 To Me.Columns.Count - 1
                    rez.Rows(i)(j) = 0
                Next
            Next
        End If

        rez.PripraviRazrede()
        Return rez
    End Function

    ''' <summary>
    ''' Vrne število stopinj dni
    ''' </summary>
    ''' <param name="lowerTemp">donja temperatura</param>
    ''' <param name="upperTemp">zgornja temperatura</param>
    Public Function Trazreda(ByVal mesec As Integer, ByVal lowerTemp As Integer, ByVal upperTemp As Integer) As Double
        Dim rez As Double = 0
        Dim i As Int16
        ' Sums the rows for temperatures above lowerTemp up to upperTemp; lowerTemp -2 and
        ' upperTemp 4 read rows 16 to 21.
        For i = CType(17 + lowerTemp + 1, Short) To CType(17 + upperTemp, Short)
            rez = rez + Rows(i)(mesec)
        Next
        Return rez
    End Function

    ''' <summary>
    ''' Vrne število ur obratovalnega časa
    ''' </summary>
    ''' <param name="upperTemp">zgornja temperatura</param>
    Public Function WTCRazreda(ByVal mesec As Integer, ByVal lowerTemp As Integer, ByVal upperTemp As Integer) As Double
        ' Divides by the hours in the month, stDniMesec(mesec - 1) days times 24, and rounds to
        ' four decimals.
        Return Math.Round(Trazreda(mesec, lowerTemp, upperTemp) / (stDniMesec(mesec - 1) * 24), 4)
    End Function

    ''' <summary>
    ''' Share of the CHDH sum up to 15 that falls between lowerTemp and upperTemp; a zero total
    ''' gives 0.
    ''' </summary>
    Public Function WTHRazreda(ByVal mesec As Integer, ByVal lowerTemp As Integer, ByVal upperTemp As Integer, ByVal tempProstora As Double) As Double

        Dim rordo, rgorno, rcelotno As Double
        rordo = CHDH(mesec, lowerTemp, tempProstora)
        rgorno = CHDH(mesec, upperTemp, tempProstora)
        rcelotno = CHDH(mesec, 15, tempProstora)
        If rcelotno = 0 Then Return 0
        Return (rgorno - rordo) / rcelotno

    End Function

    ''' <summary>
    ''' Weights each row up to temperature temp by tempProstora minus that row's temperature; temp
    ''' -15 reads rows 0 to 2.
    ''' </summary>
    Public Function CHDH(ByVal mesec As Integer, ByVal temp As Integer, ByVal tempProstora As Double) As Double
        Dim rez As Double = 0
        Dim i As Int32
        For i = 0 To 17 + temp
            rez = rez + Rows(i)(mesec) * (tempProstora - (i - 17))
        Next
        Return rez
    End Function

    Default Public ReadOnly Property Tod(ByVal index As Integer) As Double
        Get
            Return CType(RazrediT(index), Razred).pTod
        End Get
    End Property
    Public ReadOnly Property Tdo(ByVal index As Integer) As Double
        Get
            Return CType(RazrediT(index), Razred).pTdo
        End Get
    End Property
    Public ReadOnly Property ImeRazreda(ByVal index As Integer) As String
        Get
            ' For example, W7N becomes moc7N.
            Return CType(RazrediT(index), Razred).pime.Replace("W", "moc")
        End Get
    End Property
#End Region

End Class

''' <summary>
''' One temperature class: a name with lower and upper bounds.
''' </summary>
Public Class Razred
    Public pime As String
    Public pTod, pTdo As Integer

    Public Sub New(ByVal ime As String, ByVal Tod As Integer, ByVal Tdo As Integer)
        pime = ime
        pTod = Tod
        pTdo = Tdo
    End Sub
End Class
