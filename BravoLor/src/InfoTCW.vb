''' <summary>
''' Temperature classes read from a file. Columns 1 and 2 must be Tod and Tdo, because month values
''' start at column 3.
''' </summary>
Public Class InfoTCW
    Inherits DataTable

    'Konstruktor
    Public Sub New()
        ' The relative name resolves against the process's current working directory, so columns
        ' and rows come from a file found there when the object is built.
        MyBase.New()
        Me.ReadXml("infoTCW.xml")
    End Sub

    ''' <summary>
    ''' As the default member, tcw(i) yields the lower bound Tod of row i.
    ''' </summary>
    Default Public ReadOnly Property Tod(ByVal index As Integer) As Double
        Get
            Return Rows(index)("Tod")
        End Get
    End Property
    Public ReadOnly Property Tdo(ByVal index As Integer) As Double
        Get
            Return Rows(index)("Tdo")
        End Get
    End Property
    Public ReadOnly Property VrednostZaMesec(ByVal index As Integer, ByVal mesec As Integer) As Double
        Get
            ' Month 1 is column 3.
            Return Rows(index)(mesec + 2)
        End Get
    End Property
    Public ReadOnly Property ImeRazreda(ByVal index As Integer) As String
        Get
            ' Example: "W-7" becomes "moc7N", the same name InfoTCN gives to "W7N".
            Dim s As String = CStr(Rows(index)(0)).Replace("W", "moc")
            If s.Contains("-") Then
                Return s.Replace("-", "") + "N"
            Else
                ' Names without a dash keep no suffix: "W10" becomes "moc10".
                Return s
            End If
        End Get
    End Property

End Class

''' <summary>
''' Exposes the same accessors as InfoTCW but builds its rows in memory, so no file is read.
''' </summary>
Public Class InfoTCW1
    Inherits DataTable

    ''' <summary>
    ''' Built in code with the same class bounds as InfoTCN; tip 1 adds the fifth class, 15 to 32.
    ''' </summary>
    Public Sub New(ByVal tip As Integer)
        Dim cl As DataColumn

        cl = Me.Columns.Add("Razred", System.Type.GetType("System.String"))
        cl = Me.Columns.Add("Tod", System.Type.GetType("System.Int32"))
        cl = Me.Columns.Add("Tdo", System.Type.GetType("System.Int32"))
        ' Adds Mes1 to Mes12 at columns 3 to 14, so VrednostZaMesec with mesec 12 reads column 14.
        For i As Int16 = 1 To 12
            cl = Me.Columns.Add("Mes" & CStr(i), System.Type.GetType("System.Double"))
            ' Months left unset read as 0.
            cl.DefaultValue = 0
        Next
        Dim row As DataRow

        ' Each row holds name, Tod and Tdo; neighbouring classes share a bound, as W-7 ends at -2
        ' where W2 starts.
        row = NewRow()
        row(0) = "W-7"
        row(1) = -15
        row(2) = -2
        Me.Rows.Add(row)

        row = NewRow()
        row(0) = "W2"
        row(1) = -2
        row(2) = 4
        Me.Rows.Add(row)

        row = NewRow()
        row(0) = "W7"
        row(1) = 4
        row(2) = 8
        Me.Rows.Add(row)

        row = NewRow()
        row(0) = "W10"
        row(1) = 8
        row(2) = 15
        Me.Rows.Add(row)

        ' Any other tip leaves four rows, indexes 0 to 3.
        If tip = 1 Then
            row = NewRow()
            row(0) = "W20"
            row(1) = 15
            row(2) = 32
            Me.Rows.Add(row)
        End If
    End Sub

    ''' <summary>
    ''' Default member, as in InfoTCW: the lower bound of row index.
    ''' </summary>
    Default Public ReadOnly Property Tod(ByVal index As Integer) As Double
        Get
            Return Rows(index)("Tod")
        End Get
    End Property
    Public ReadOnly Property Tdo(ByVal index As Integer) As Double
        Get
            Return Rows(index)("Tdo")
        End Get
    End Property
    Public ReadOnly Property VrednostZaMesec(ByVal index As Integer, ByVal mesec As Integer) As Double
        Get
            Return Rows(index)(mesec + 2)
        End Get
    End Property
    Public ReadOnly Property ImeRazreda(ByVal index As Integer) As String
        Get
            ' Same renaming as InfoTCW, so "W-7" gives "moc7N" and "W20" gives "moc20".
            Dim s As String = CStr(Rows(index)(0)).Replace("W", "moc")
            If s.Contains("-") Then
                Return s.Replace("-", "") + "N"
            Else
                Return s
            End If
        End Get
    End Property

End Class
