' Stand-in for System.Data.OleDb with the Jet provider: the data reader over an SQLite reader. It
' gives the .NET types Jet gave: Int32 where SQLite gives Int64 (INTEGER columns, count()).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader
        Private ReadOnly r As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            r = reader
        End Sub

        ''' <summary>
        ''' Any Int64 inside the Int32 range becomes Int32, whatever its column. One outside that
        ''' range, such as 3000000000, stays Int64, so GetValue can still return a Long.
        ''' </summary>
        Friend Shared Function JetVrednost(ByVal v As Object) As Object
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return JetVrednost(r.GetValue(ordinal))
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Dim t As Type = r.GetFieldType(ordinal)
            Return If(t Is GetType(Long), GetType(Integer), t)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim dt As DataTable = r.GetSchemaTable()
            For Each vrstica As DataRow In dt.Rows
                If vrstica("DataType") Is GetType(Long) Then vrstica("DataType") = GetType(Integer)
            Next
            Return dt
        End Function

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Default Public Overloads Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(r.GetOrdinal(name))
            End Get
        End Property

        ''' <summary>
        ''' This converts the value with CInt: a Double is rounded, a numeric string is parsed, and
        ''' DBNull or a Long beyond the Int32 range throws. The real OleDbDataReader.GetInt32
        ''' performs no conversion and throws InvalidCastException for any value that is not already
        ''' a 32-bit integer.
        ''' </summary>
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ' The rest as the SQLite reader gives it.
        Public Overrides Function Read() As Boolean
            Return r.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return r.NextResult()
        End Function
        Public Overrides Sub Close()
            r.Close()
        End Sub
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return r.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return r.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return r.IsDBNull(ordinal)
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return r.GetBoolean(ordinal)
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return r.GetByte(ordinal)
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return r.GetChar(ordinal)
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return r.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return r.GetDecimal(ordinal)
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return r.GetDouble(ordinal)
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return r.GetFloat(ordinal)
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return r.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return r.GetInt16(ordinal)
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return r.GetInt64(ordinal)
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return r.GetString(ordinal)
        End Function
    End Class

End Namespace
