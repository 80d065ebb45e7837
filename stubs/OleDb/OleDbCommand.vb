' Stand-in for System.Data.OleDb with the Jet provider: the command and its parameters. The Jet
' SQL of the callers is rewritten for SQLite, and the ? markers are bound by position.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Private ReadOnly pConnection As OleDbConnection
        Private ReadOnly pTransaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            pConnection = connection
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            pTransaction = transaction
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Ukaz()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The first column of the first row; Nothing when there is no row.</summary>
        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = Ukaz()
                Return OleDbDataReader.JetVrednost(cmd.ExecuteScalar())
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Ukaz().ExecuteReader())
        End Function

        Private Function Ukaz() As SqliteCommand
            Dim cmd As New SqliteCommand(JetSql(CommandText), pConnection.Baza)
            If pTransaction IsNot Nothing Then cmd.Transaction = pTransaction.Transakcija
            ' Unnamed parameters bind to the ? markers in order; extra ones are left over unused.
            For Each p As OleDbParameter In Parameters.Seznam
                cmd.Parameters.Add(New SqliteParameter With {.Value = p.Vezava()})
            Next
            Return cmd
        End Function

        ''' <summary>Rewrites what SQLite reads otherwise than Jet, outside string literals and
        ''' [names]: @@IDENTITY, TOP n (to LIMIT n), isnull(x) (to (x IS NULL)), &amp; and + beside a
        ''' string literal (to ||), and the unbracketed column alias.As.</summary>
        Friend Shared Function JetSql(ByVal sql As String) As String
            ' Tokens: 'string', [name], words, single other characters (spaces included).
            Dim t As New List(Of String)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If c = "'"c Then
                    Do While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    j = Math.Min(j + 1, sql.Length)
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, i) + 1
                    If j = 0 Then j = sql.Length
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c Then
                    Do While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "@"c)
                        j += 1
                    Loop
                End If
                t.Add(sql.Substring(i, j - i))
                i = j
            End While

            Dim limit As String = Nothing
            Dim globina As Integer = 0
            For k As Integer = 0 To t.Count - 1
                Dim w As String = t(k).ToUpperInvariant()
                If w = "(" Then globina += 1
                If w = ")" Then globina -= 1
                If w = "@@IDENTITY" Then
                    t(k) = "last_insert_rowid()"
                ElseIf w = "TOP" AndAlso globina = 0 AndAlso Soseda(t, k, -1).ToUpperInvariant() = "SELECT" AndAlso IsNumeric(Soseda(t, k, 1)) Then
                    Dim n As Integer = Naslednji(t, k, 1)
                    limit = t(n)
                    t(k) = "" : t(n) = ""
                ElseIf w = "ISNULL" AndAlso Soseda(t, k, 1) = "(" Then
                    Dim odpri As Integer = Naslednji(t, k, 1)
                    Dim raven As Integer = 0
                    For m As Integer = odpri To t.Count - 1
                        If t(m) = "(" Then raven += 1
                        If t(m) = ")" Then raven -= 1
                        If raven = 0 Then t(m) = ") IS NULL)" : Exit For
                    Next
                    t(k) = "" : t(odpri) = "(("
                ElseIf w = "&" OrElse (w = "+" AndAlso (Soseda(t, k, -1).StartsWith("'") OrElse Soseda(t, k, 1).StartsWith("'"))) Then
                    t(k) = "||"
                ElseIf w = "AS" AndAlso k > 0 AndAlso t(k - 1) = "." Then
                    t(k) = "[As]"
                End If
            Next
            Dim rezultat As String = String.Concat(t)
            If limit IsNot Nothing Then rezultat = rezultat.TrimEnd() & " LIMIT " & limit
            Return rezultat
        End Function

        ' The index of the nearest token in direction smer (+1/-1) that is not white space.
        Private Shared Function Naslednji(ByVal t As List(Of String), ByVal k As Integer, ByVal smer As Integer) As Integer
            k += smer
            Do While k >= 0 AndAlso k < t.Count AndAlso t(k).Trim() = ""
                k += smer
            Loop
            Return k
        End Function

        Private Shared Function Soseda(ByVal t As List(Of String), ByVal k As Integer, ByVal smer As Integer) As String
            Dim n As Integer = Naslednji(t, k, smer)
            Return If(n >= 0 AndAlso n < t.Count, t(n), "")
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Seznam As New List(Of OleDbParameter)

        Public Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, oleDbType)
            Seznam.Add(p)
            Return p
        End Function

        Public Function Add(ByVal parameterName As String, ByVal oleDbType As OleDbType, ByVal size As Integer) As OleDbParameter
            Return Add(parameterName, oleDbType)
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As OleDbParameter = Add(parameterName, OleDbType.Empty)
            p.Value = value
            Return p
        End Function

        Public Sub Clear()
            Seznam.Clear()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
        Private ReadOnly pIme As String
        Private ReadOnly pTip As OleDbType

        Friend Sub New(ByVal ime As String, ByVal tip As OleDbType)
            pIme = ime
            pTip = tip
        End Sub

        ''' <summary>The value converted to the parameter's type, as Jet took it (a Boolean from -1,
        ''' an Integer from a Double, text from a number); DBNull gives NULL. A value of Nothing is no
        ''' value at all, and Jet refuses the command.</summary>
        Friend Function Vezava() As Object
            If Value Is Nothing Then Throw New InvalidOperationException("Parameter " & pIme & " has no value: Nothing is no value, DBNull.Value is the null value.")
            If IsDBNull(Value) Then Return DBNull.Value
            Select Case pTip
                Case OleDbType.Boolean : Return CBool(Value)
                Case OleDbType.UnsignedTinyInt : Return CByte(Value)
                Case OleDbType.TinyInt : Return CSByte(Value)
                Case OleDbType.SmallInt : Return CShort(Value)
                Case OleDbType.Integer : Return CInt(Value)
                Case OleDbType.Double : Return CDbl(Value)
                Case OleDbType.VarChar, OleDbType.LongVarChar, OleDbType.LongVarWChar : Return CStr(Value)
                Case OleDbType.Date, OleDbType.DBTimeStamp : Return CDate(Value)
                ' As text, the way the shipped script writes GUIDs, so the two compare equal.
                Case OleDbType.Guid : Return If(TypeOf Value Is Guid, DirectCast(Value, Guid), New Guid(CStr(Value))).ToString()
            End Select
            Return Value
        End Function
    End Class

    Public Enum OleDbType
        Empty
        [Boolean]
        [Date]
        DBTimeStamp
        [Double]
        Guid
        [Integer]
        LongVarChar
        LongVarWChar
        SmallInt
        TinyInt
        UnsignedTinyInt
        VarChar
    End Enum

End Namespace
