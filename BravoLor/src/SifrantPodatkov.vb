' Holds integer-keyed lookup tables and the heating formulas that go with them. Tabela13 and
' Tabela14 add their columns and an Id primary key in the constructor, then call Pridobi, so
' creating one reads the same-named database table through skupni.con straight away. Their Temp
' and Fcor functions look a row up by Id and return 0 when the Id is absent. TempFc and the two
' efficiency functions of Tabela13 work from their arguments alone.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class Tabela12
    Inherits DataTable

    Sub New()
        Dim column As DataColumn
        Dim pk(0) As DataColumn

        column = Me.Columns.Add("Id", Type.GetType("System.Int32"))
        column.AllowDBNull = False
        pk(0) = column

        Me.PrimaryKey = pk

        Pridobi()
    End Sub
    Public Sub Pridobi()

    End Sub

    ''' <summary>
    ''' TempFc depends only on its arguments and never on rows in the table. For id 2 with Te 5, Tep
    ''' -15 and Ti 25 it returns (5 - -15)/(25 - -15) = 20/40 = 0.5. Id 1 and any other id give 0.
    ''' </summary>
    Public Function TempFc(ByVal id As Int32, Optional ByVal Te As Double = 0, _
                           Optional ByVal Tep As Double = 0, Optional ByVal Ti As Double = 0) As Double
        'Temperaturni korekcijski faktor v Tabela 12
        '1 - ogrevanje lokalov, priprava sanit. tople vode, topla voda v bazen,
        ' sušenje prostorov
        '2 - predgrevanje zraka

        Select Case id
            Case 1
                TempFc = 0
                Exit Function
            Case 2
                ' Guards the division: when Ti equals Tep the ratio is undefined, so 0 is returned
                ' instead of Infinity or NaN.
                If (Ti - Tep = 0) Then
                    TempFc = 0
                Else
                    TempFc = (Te - Tep) / (Ti - Tep)
                End If
            Case Else
                TempFc = 0
        End Select

    End Function
End Class

Public Class Tabela13
    Inherits DataTable
    Sub New()
        Dim column As DataColumn
        Dim pk(0) As DataColumn

        column = Me.Columns.Add("Id", Type.GetType("System.Int32"))
        column.AllowDBNull = False
        pk(0) = column

        column = Me.Columns.Add("Temp", Type.GetType("System.Double"))

        ' Rows.Find in Temp needs this primary key. In Pridobi, Rows.Add raises a constraint error
        ' for a repeated Id, and that error comes out through its catch.
        Me.PrimaryKey = pk

        Pridobi()
    End Sub
    Public Sub Pridobi()
        Dim cmd As OleDbCommand
        Dim dataReader As OleDbDataReader = Nothing
        Dim sqlIn As String
        Dim row As DataRow
        Dim i As Short

        sqlIn = "SELECT Id, Temp from Tabela13 order by Id"

        cmd = New OleDbCommand(sqlIn, skupni.con)

        ' Clearing first makes Pridobi a full reload, so calling it again does not duplicate rows.
        ' Values are copied by ordinal, so the SELECT column order must match the order in which
        ' the constructor added the columns.
        Me.Rows.Clear()
        Try
            dataReader = cmd.ExecuteReader()
            If dataReader.HasRows Then
                While dataReader.Read
                    row = Me.NewRow
                    For i = 0 To Me.Columns.Count - 1
                        row(i) = dataReader.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            ' Rethrown as a new exception whose message is a tag naming the table followed by the
            ' original message; the original exception object is not attached.
            Throw New Exception("<Pridobi sifrant Tabela13>" & vbLf & ex.Message)
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try
    End Sub

    Public Function Izkoristek100(ByVal id As Integer, ByVal qn As Double) As Double
        ' qn is capped at 400, so any larger value gives the same result, and it must be positive
        ' because Log10 gives -Infinity at 0 and NaN below. For id 1 and qn 100: (84 + 2*2)/100 =
        ' 0.88; for qn 1000 the cap gives (84 + 2*2.602)/100 ≈ 0.892.
        If (qn > 400) Then qn = 400
        Select Case id
            Case 1
                Izkoristek100 = (84 + 2 * System.Math.Log10(qn)) / 100
            Case 2
                Izkoristek100 = (87.5 + 1.5 * System.Math.Log10(qn)) / 100
            Case 3
                Izkoristek100 = (94 + 1 * System.Math.Log10(qn)) / 100
            Case Else
                Izkoristek100 = 0
        End Select
    End Function

    Public Function Izkoristek30(ByVal id As Integer, ByVal qn As Double) As Double
        ' Same cap and Log10 rule as Izkoristek100 with other coefficients. For id 1 and qn 100:
        ' (80 + 3*2)/100 = 0.86. An unknown id returns 0.
        If (qn > 400) Then qn = 400
        Select Case id
            Case 1
                Izkoristek30 = (80 + 3 * System.Math.Log10(qn)) / 100
            Case 2
                Izkoristek30 = (87.5 + 1.5 * System.Math.Log10(qn)) / 100
            Case 3
                Izkoristek30 = (103 + 1 * System.Math.Log10(qn)) / 100
            Case Else
                Izkoristek30 = 0
        End Select
    End Function
    Public Function Temp(ByVal id As Integer) As Double
        Dim row As DataRow

        row = Me.Rows.Find(id)
        ' An Id that Pridobi did not load gives 0 rather than an error; row(1) is the Temp column
        ' by ordinal.
        If row Is Nothing Then Temp = 0 : Exit Function
        Temp = row(1)
    End Function
End Class

Public Class Tabela14
    Inherits DataTable
    Sub New()
        Dim column As DataColumn
        Dim pk(0) As DataColumn

        column = Me.Columns.Add("Id", Type.GetType("System.Int32"))
        column.AllowDBNull = False
        pk(0) = column

        column = Me.Columns.Add("Temp", Type.GetType("System.Double"))
        column = Me.Columns.Add("Fcor", Type.GetType("System.Double"))

        Me.PrimaryKey = pk

        Pridobi()
    End Sub
    Public Sub Pridobi()
        Dim cmd As OleDbCommand
        Dim dataReader As OleDbDataReader = Nothing
        Dim sqlIn As String
        Dim row As DataRow
        Dim i As Short

        sqlIn = "SELECT Id, Temp, Fcor from Tabela14 order by Id"

        cmd = New OleDbCommand(sqlIn, skupni.con)

        Me.Rows.Clear()
        Try
            dataReader = cmd.ExecuteReader()
            If dataReader.HasRows Then
                While dataReader.Read
                    row = Me.NewRow
                    For i = 0 To Me.Columns.Count - 1
                        row(i) = dataReader.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sifrant Tabela14>" & vbLf & ex.Message)
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try
    End Sub
    Public Function Temp(ByVal id As Integer) As Double
        Dim row As DataRow

        row = Me.Rows.Find(id)
        If row Is Nothing Then Temp = 0 : Exit Function
        Temp = row("Temp")
    End Function

    Public Function Fcor(ByVal id As Integer) As Double
        Dim row As DataRow

        row = Me.Rows.Find(id)
        If row Is Nothing Then Fcor = 0 : Exit Function
        Fcor = row("Fcor")
    End Function
End Class
