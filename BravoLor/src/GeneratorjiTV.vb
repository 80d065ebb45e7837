''' <summary>
''' A DataTable of GeneratorTV rows, keyed by idGTV, that belong to one SistemTV and are read
''' through the shared OleDb connection skupni.con. Pridobi loads every row for the current Sistem's
''' Id, ordered by prioriteta, and counts the rows into stGen and stSol. PridobiPoVecId loads an
''' explicit list of ids instead. VrniNazive and ToObjectCollection read whatever rows the last load
''' left behind.
''' </summary>
Public Class GeneratorjiTV
    Inherits DataTable

    Private pSistem As SistemTV
    ''' <summary>
    ''' Only Pridobi sets these counters. PridobiPoVecId leaves them at their previous values.
    ''' </summary>
    Public stGen As Integer = 0
    Public stSol As Integer = 0
    Public Property Sistem() As SistemTV
        Get
            Return pSistem
        End Get
        Set(ByVal Value As SistemTV)
            pSistem = Value
        End Set
    End Property


    Public Sub New(ByVal sistem As SistemTV)
        Dim c As DataColumn
        Dim PrimaryKeyColumns(0) As DataColumn

        c = Columns.Add("idGTV", Type.GetType("System.Int32"))
        c.AllowDBNull = False
        PrimaryKeyColumns(0) = c


        c = Columns.Add("Naziv", Type.GetType("System.String"))
        c = Columns.Add("prioriteta", Type.GetType("System.String"))
        Me.PrimaryKey = PrimaryKeyColumns
        pSistem = sistem
    End Sub
    Public Sub Pridobi()
        Dim sql As String = "SELECT a.idGTV, a.naziv, a.prioriteta FROM GeneratorTV a " & _
        "WHERE idSistem=? order by a.prioriteta"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmd As OleDb.OleDbCommand
        Dim i As Short
        ' The connection is used as it is, so it must already be open before ExecuteReader runs.
        cmd = New OleDb.OleDbCommand(sql, skupni.con)
        Dim p As OleDb.OleDbParameter = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)

        ' OleDb binds ? placeholders by position, so the parameter name is not used. If Sistem is
        ' Nothing, this line fails outside the Try and the error is not wrapped.
        p.Value = pSistem.Id
        Rows.Clear()
        stGen = 0
        stSol = 0

        Try
            rdr = cmd.ExecuteReader
            If rdr.HasRows Then
                Dim dr As DataRow
                While rdr.Read
                    dr = Me.NewRow()
                    For i = 0 To Columns.Count - 1
                        ' Values are copied by index, so the SELECT must list its columns in the
                        ' same order the constructor added them.
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(dr)
                    ' A prioriteta of exactly "S" counts toward stSol, and every other value
                    ' counts toward stGen.
                    If dr.Item("prioriteta") <> "S" Then
                        stGen = stGen + 1
                    Else
                        stSol = stSol + 1
                    End If

                End While
            End If
        Catch ex As Exception
            ' The original exception is replaced by a plain Exception that carries a tag and the
            ' original message, so callers lose its type and stack trace.
            Throw New Exception("<Pridobi generatorje TV>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then
                rdr.Close()
            End If
        End Try

    End Sub
    Public Sub PridobiPoVecId(ByVal ids As String)
        Dim deli() As String = Split(ids, ",")
        ' One ? is built per id. For example, "3, 7" splits into "3" and " 7", which gives IN (?,
        ' ?) and parameters 3 and 7 after Trim and CInt.
        Dim oznake(deli.Length - 1) As String
        Dim j As Integer
        For j = 0 To deli.Length - 1
            oznake(j) = "?"
        Next
        Dim sql As String = "SELECT idGTV, Naziv FROM GeneratorTV WHERE idGTV in (" & Join(oznake, ", ") & ") " & _
        "order by prioriteta asc"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmd As OleDb.OleDbCommand
        Dim i As Short
        cmd = New OleDb.OleDbCommand(sql, skupni.con)
        For j = 0 To deli.Length - 1
            ' A blank or non-numeric entry throws here, before the Try.
            cmd.Parameters.Add("idGTV" & j, OleDb.OleDbType.Integer).Value = CInt(Trim(deli(j)))
        Next
        Rows.Clear()
        Try
            rdr = cmd.ExecuteReader
            If rdr.HasRows Then
                Dim dr As DataRow
                While rdr.Read
                    dr = Me.NewRow()
                    ' The query selects only two columns and the loop follows the reader's field
                    ' count, so prioriteta stays empty in these rows.
                    For i = 0 To CShort(rdr.FieldCount - 1)
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi generatorje toplote>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then
                rdr.Close()
            End If
        End Try

    End Sub
    Public Function VrniNazive() As String
        If Rows.Count > 0 Then

            ' Item(1) is Naziv. For example, rows A and B give "A, B".
            Dim sid As String = Rows(0).Item(1)
            For i As Short = 1 To Rows.Count - 1
                sid += ", " + Rows(i).Item(1)
            Next

            Return sid
        Else
            Return ""
        End If


    End Function
    Public Function ToObjectCollection() As ArrayList
        Dim l As ArrayList = New ArrayList
        For i As Short = 0 To Rows.Count - 1
            Dim x As GeneratorTV
            ' One GeneratorTV is created per row, in table order, from the current Sistem and that
            ' row's idGTV.
            x = New GeneratorTV(pSistem, CInt(Rows(i).Item("idGTV")))
            l.Add(x)
        Next

        Return l
    End Function
End Class
