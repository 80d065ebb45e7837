' Two DataTable subclasses load the distribution systems of one parent system from the database
' and turn them into object lists. Each table is keyed on an integer id column and also holds a
' name column, and the parent passed to the constructor supplies the id used to filter the query.
' The load methods clear the table, run a parameterized OleDb query on con, copy each reader row
' into the table by column position, and close the reader. ToObjectCollection works only from the
' rows the last load left, so calling it before any load returns an empty list.
Imports System.Collections
Imports System.Data.OleDb
Imports System.Linq

''' <summary>
''' Rows are keyed on idRS, so a query that returns the same idRS twice makes Rows.Add throw a
''' constraint error, which the loaders rethrow with their own prefix.
''' </summary>
Public Class RazvodniSistemi
    Inherits DataTable

    Private pSistem As SistemOgrevanja
    Public Property Sistem() As SistemOgrevanja
        Get
            Sistem = pSistem
        End Get
        Set(ByVal value As SistemOgrevanja)
            pSistem = value
        End Set
    End Property

    Public Sub New(ByVal sistem As SistemOgrevanja)
        ' Column order matters here: the loaders copy reader field i into column i, so idRS must
        ' stay first and Naziv second to match the SELECT lists.
        Me.Columns.Add("idRS", Type.GetType("System.Int32"))
        Me.Columns("idRS").AllowDBNull = False
        Dim pk(0) As DataColumn
        pk(0) = Me.Columns("idRS")
        Me.Columns.Add("Naziv", Type.GetType("System.String"))
        Me.PrimaryKey = pk
        Me.pSistem = sistem
    End Sub

    Public Sub Pridobi()

        Dim sql As String = "SELECT idRS, naziv " & _
                            "FROM RazvodniSistem " & _
                            "WHERE " & _
                            "idSistem=? " & _
                            "order by idRS asc "
        Dim r As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sql, con)
        ' OleDb binds ? markers by position, not by name, so this one parameter fills idSistem=?.
        Dim par As OleDbParameter = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        ' pSistem.Id is read outside the Try, so a Sistem left as Nothing fails here with a
        ' NullReferenceException that carries no loader prefix.
        par.Value = pSistem.Id

        ' Clearing first makes each load replace the previous rows rather than append to them; if
        ' a row fails midway, the rows added before it stay in the table.
        Me.Rows.Clear()
        Try
            r = cmd.ExecuteReader()
            If (r.HasRows) Then
                While r.Read()
                    Dim row As DataRow = Me.NewRow()
                    For i As Short = 0 To Me.Columns.Count - 1
                        row(i) = r.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If

        Catch ex As Exception
            ' Only the message text is carried over, behind a tag naming the loader, so callers
            ' see a plain Exception whatever the original type was.
            Throw New Exception("<Pridobi razvodne sisteme>" & vbLf & ex.Message)
        Finally
            ' r is still Nothing when ExecuteReader itself throws, and this check skips the Close
            ' in that case.
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as Pridobi, but it also requires idNacinDelovanja = 1; PridobiZaTV uses 2 instead.
    ''' </summary>
    Public Sub PridobiZaOgrevanje()

        Dim sql As String = "SELECT idRS, naziv " & _
                            "FROM RazvodniSistem " & _
                            "WHERE " & _
                            "idSistem=? AND idNacinDelovanja = 1 " & _
                            "order by idRS asc "
        Dim r As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sql, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        par.Value = pSistem.Id

        Me.Rows.Clear()
        Try
            r = cmd.ExecuteReader()
            If (r.HasRows) Then
                While r.Read()
                    Dim row As DataRow = Me.NewRow()
                    For i As Short = 0 To Me.Columns.Count - 1
                        row(i) = r.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi razvodne sisteme Ogr>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    Public Sub PridobiZaTV()

        Dim sql As String = "SELECT idRS, naziv " & _
                            "FROM RazvodniSistem " & _
                            "WHERE " & _
                            "idSistem=? AND idNacinDelovanja = 2 " & _
                            "order by idRS asc "
        Dim r As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sql, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        par.Value = pSistem.Id

        Me.Rows.Clear()
        Try
            r = cmd.ExecuteReader()
            If (r.HasRows) Then
                While r.Read()
                    Dim row As DataRow = Me.NewRow()
                    For i As Short = 0 To Me.Columns.Count - 1
                        row(i) = r.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi razvodne sisteme TV>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Objects come out in table order, which after a load is ascending idRS. Each one gets the
    ''' same parent system and the id from its own row.
    ''' </summary>
    Public Function ToObjectCollection() As ArrayList
        Dim objekti As ArrayList = New ArrayList()
        For i As Short = 0 To Me.Rows.Count - 1
            objekti.Add(New RazvodniSistem(pSistem, CInt(Me.Rows(i)("idRS"))))
        Next
        Return objekti
    End Function

End Class

''' <summary>
''' Follows the same pattern for a SistemTV parent, reading RazvodniSistemTV keyed on idRSTV, and it
''' has no filtered loaders.
''' </summary>
Public Class RazvodniSistemiTV
    Inherits DataTable

    Private pSistem As SistemTV
    Public Property Sistem() As SistemTV
        Get
            Sistem = pSistem
        End Get
        Set(ByVal value As SistemTV)
            pSistem = value
        End Set
    End Property

    Public Sub New(ByVal sistem As SistemTV)
        ' idRSTV must stay the first column to line up with the positional copy in Pridobi.
        Me.Columns.Add("idRSTV", Type.GetType("System.Int32"))
        Me.Columns("idRSTV").AllowDBNull = False
        Dim pk(0) As DataColumn
        pk(0) = Me.Columns("idRSTV")
        Me.Columns.Add("Naziv", Type.GetType("System.String"))
        Me.PrimaryKey = pk
        Me.pSistem = sistem
    End Sub

    Public Sub Pridobi()

        Dim sql As String = "SELECT idRSTV, naziv " & _
                            "FROM RazvodniSistemTV " & _
                            "WHERE " & _
                            "idSistem=? " & _
                            "order by idRSTV asc "
        Dim r As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand = New OleDbCommand(sql, con)
        Dim par As OleDbParameter = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        par.Value = pSistem.Id

        Me.Rows.Clear()
        Try
            r = cmd.ExecuteReader()
            If (r.HasRows) Then
                While r.Read()
                    Dim row As DataRow = Me.NewRow()
                    For i As Short = 0 To Me.Columns.Count - 1
                        row(i) = r.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If

        Catch ex As Exception
            ' This tag is identical to the one in RazvodniSistemi.PridobiZaTV, so the message
            ' alone does not show which class failed.
            Throw New Exception("<Pridobi razvodne sisteme TV>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    Public Function ToObjectCollection() As ArrayList
        Dim objekti As ArrayList = New ArrayList()
        For i As Short = 0 To Me.Rows.Count - 1
            objekti.Add(New RazvodniSistemTV(pSistem, CInt(Me.Rows(i)("idRSTV"))))
        Next
        Return objekti
    End Function

End Class
