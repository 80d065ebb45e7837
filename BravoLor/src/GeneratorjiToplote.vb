' A DataTable of GeneratorToplote rows, keyed by idGT, that belong to one SistemOgrevanja and are
' read through the shared OleDb connection skupni.con. Pridobi loads every row for the Sistem's
' Id. PridobiPoVecId loads an explicit comma-separated list of ids. Both loaders order the rows by
' Prioriteta, clear the table first, reset stGen and stSol, and count each row into one of the
' two. VrniNazive and ToObjectCollection then read whatever the last load left.
Imports System.Data.OleDb


Public Class GeneratorjiToplote
    Inherits DataTable


    Public stGen As Integer = 0 'stevilo generatorjev
    Public stSol As Integer = 0 'stevilo solarnih toplotnih sistemov
    Private pSistem As SistemOgrevanja
    Public Property Sistem() As SistemOgrevanja
        Get
            Return pSistem
        End Get
        Set(ByVal Value As SistemOgrevanja)
            pSistem = Value
        End Set
    End Property
    Public Sub New(ByVal sistem As SistemOgrevanja)
        Dim c As DataColumn
        Dim PrimaryKeyColumns(0) As DataColumn

        c = Columns.Add("idGT", Type.GetType("System.Int32"))
        c.AllowDBNull = False
        PrimaryKeyColumns(0) = c


        c = Columns.Add("Naziv", Type.GetType("System.String"))
        c = Columns.Add("Prioriteta", Type.GetType("System.String"))
        Me.PrimaryKey = PrimaryKeyColumns
        pSistem = sistem
    End Sub
    Public Sub Pridobi()
        Dim sql As String = "SELECT idGT, naziv, Prioriteta FROM GeneratorToplote WHERE idSistem=? order by Prioriteta asc "
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand
        Dim i As Short
        ' ExecuteReader needs skupni.con to be open already, and nothing here opens or closes it.
        cmd = New OleDbCommand(sql, skupni.con)
        Dim p As OleDbParameter = cmd.Parameters.Add("idSistem", OleDbType.Integer)

        ' Because OleDb matches ? by position, the single parameter fills idSistem whatever its
        ' name. If Sistem is Nothing, this line throws outside the Try.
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
                    For i = 0 To CShort(Columns.Count - 1)
                        ' Cells are filled by index, so the SELECT column order must match the
                        ' idGT, Naziv, Prioriteta order set in the constructor.
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(dr)
                    ' Only an exact "S" goes to stSol. For example, priorities 1, 2 and S give
                    ' stGen 2 and stSol 1.
                    If dr.Item("Prioriteta") <> "S" Then
                        stGen = stGen + 1
                    Else
                        stSol = stSol + 1
                    End If

                End While
            End If
        Catch ex As Exception
            ' Only the message survives, behind a tag and a line feed. The original exception type
            ' is dropped.
            Throw New Exception("<Pridobi generatorje toplote>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then
                rdr.Close()
            End If
        End Try

    End Sub
    Public Sub PridobiPoVecId(ByVal ids As String)
        Dim deli() As String = Split(ids, ",")
        ' Each id gets its own ? placeholder, so "4,9" produces IN (?, ?).
        Dim oznake(deli.Length - 1) As String
        Dim j As Integer
        For j = 0 To deli.Length - 1
            oznake(j) = "?"
        Next
        Dim sql As String = "SELECT idGT, Naziv, Prioriteta FROM GeneratorToplote WHERE idGT in (" & Join(oznake, ", ") & ") order by Prioriteta asc"
        Dim rdr As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand
        Dim i As Short
        cmd = New OleDbCommand(sql, skupni.con)
        For j = 0 To deli.Length - 1
            ' Parameters are added in the same order as the placeholders, which positional binding
            ' requires. Because CInt runs before the Try, an empty or non-numeric entry throws
            ' unwrapped.
            cmd.Parameters.Add("idGT" & j, OleDbType.Integer).Value = CInt(Trim(deli(j)))
        Next
        Rows.Clear()
        stGen = 0
        stSol = 0
        Try
            rdr = cmd.ExecuteReader
            If rdr.HasRows Then
                Dim dr As DataRow
                While rdr.Read
                    dr = Me.NewRow()
                    ' Here the SELECT returns all three columns, so the column-count loop lines up
                    ' with the reader.
                    For i = 0 To CShort(Columns.Count - 1)
                        dr.Item(i) = rdr.GetValue(i)
                    Next
                    Rows.Add(dr)
                    If dr.Item("Prioriteta") <> "S" Then
                        stGen = stGen + 1
                    Else
                        stSol = stSol + 1
                    End If

                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi generatorje toplote po ID>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then
                rdr.Close()
            End If
        End Try

    End Sub
    Public Function VrniNazive() As String
        If Rows.Count > 0 Then

            ' The names come from Naziv, column 1, joined with ", " in table order. An empty table
            ' gives "".
            Dim sid As String = Rows(0).Item(1)
            For i As Short = 1 To Rows.Count - 1
                sid += ", " + Rows(i).Item(1)
            Next

            Return sid
        End If
        Return ""

    End Function
    Public Function ToObjectCollection() As ArrayList
        Dim l As ArrayList = New ArrayList
        For i As Short = 0 To Rows.Count - 1
            Dim x As GeneratorToplote
            ' One GeneratorToplote is created per row, from the current Sistem and that row's
            ' idGT, in the table's priority order.
            x = New GeneratorToplote(pSistem, CInt(Rows(i).Item("idGT")))
            l.Add(x)
        Next

        Return l
    End Function
End Class
