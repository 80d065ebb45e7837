' Keeps the layers of one construction as rows keyed by idSloj and ordered by Pozicija through the
' sorted DefaultView. Pridobi reloads them from the Sloj and Materiali tables for the
' construction's Id and the stored mode. DodajSloj, VstaviSloj, AzurirajSloj, AzurirajSlojPozicija
' and BrisiSloj change only this in-memory table, copying values from Sloj objects. Pozicija hands
' out positions in steps of 100, so a later layer can be slotted between two others by halving the
' gap.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Public Class Sloji
    Inherits DataTable

    ''' <summary>
    ''' Declared as Object, so pKonstrukcija.Id in Pridobi is resolved at run time under Option
    ''' Strict Off. Whatever object the constructor receives must therefore expose an Id.
    ''' </summary>
    Private pKonstrukcija As Object

    Public Property Konstrukcija() As Konstrukcija
        Set(ByVal Value As Konstrukcija)
            pKonstrukcija = Value
        End Set
        Get
            Konstrukcija = pKonstrukcija
        End Get
    End Property

    Private pTempIdSloj As Integer = 0
    ''' <summary>
    ''' Each call returns one less than the previous call, starting at -1 (-1, -2, -3, ...), so keys
    ''' from one table instance never repeat.
    ''' </summary>
    Public Function GetNextId() As Integer
        pTempIdSloj = pTempIdSloj - 1
        GetNextId = pTempIdSloj
    End Function

    Private Property tempIdSloj() As Integer
        Set(ByVal Value As Integer)
            pTempIdSloj = Value
        End Set
        Get
            tempIdSloj = pTempIdSloj
        End Get
    End Property


    Private pIdMode As Integer = 0
    Public Property idMode() As Integer
        Get
            idMode = pIdMode
        End Get
        Set(ByVal Value As Integer)
            pIdMode = 0
        End Set
    End Property


    ''' <summary>
    ''' The idMode given here goes straight into pIdMode and is the mode that Pridobi filters on.
    ''' The columns follow the SELECT in Pridobi and the row.Item indexes in the copy methods,
    ''' because all of them work by ordinal.
    ''' </summary>
    Sub New(ByVal Konstrukcija As Object, Optional ByVal idMode As Integer = 0)
        pIdMode = idMode
        Dim column As DataColumn
        Dim Pk(0) As DataColumn

        column = Columns.Add("idSloj", Type.GetType("System.Int32"))
        column.AllowDBNull = False
        Pk(0) = column
        column = Columns.Add("Pozicija", Type.GetType("System.Int16"))
        column = Columns.Add("Ime", Type.GetType("System.String"))
        column = Columns.Add("Debelina", Type.GetType("System.Double"))
        column = Columns.Add("lamb", Type.GetType("System.Double"))
        column = Columns.Add("mi", Type.GetType("System.Double"))
        column = Columns.Add("ro", Type.GetType("System.Double"))
        column = Columns.Add("cp", Type.GetType("System.Double"))
        column = Columns.Add("Xosn", Type.GetType("System.Double"))
        column = Columns.Add("Xdov", Type.GetType("System.Double"))
        column = Columns.Add("dopkon", Type.GetType("System.Boolean"))
        column = Columns.Add("kontrolavl", Type.GetType("System.Boolean"))
        column = Columns.Add("dr", Type.GetType("System.Double"))
        column = Columns.Add("idSkupinaMat", Type.GetType("System.Int32"))
        column = Columns.Add("r", Type.GetType("System.Double"))
        column = Columns.Add("qb", Type.GetType("System.Int32"))

        Me.PrimaryKey = Pk
        pKonstrukcija = Konstrukcija
        ' DefaultView.Find on Pozicija and the view index returned by DorvinoPanelSloj both depend
        ' on this sort.
        DefaultView.Sort = "Pozicija"
    End Sub

    Public Sub Pridobi()
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader = Nothing
        Dim sqlIn As String
        Dim row As DataRow
        Dim i As Short

        ' Values are matched by position, not by name. So b.mvl and b.mmvl land in Xosn and Xdov,
        ' and the fifteenth expression, Debelina divided by 100 times mi, lands in column r.
        sqlIn = "SELECT a.idSloj, a.Pozicija, b.ime, a.Debelina, b.lamb, b.mi, b.ro, b.cp, b.mvl, " & _
                    "b.mmvl, b.dopkon, b.kontrolavl, b.dr, a.idSkupinaMat, a.Debelina/100*b.mi, a.qb " & _
                    "FROM (Sloj a INNER JOIN Materiali b ON a.idMaterial = b.IDmaterial)  WHERE (a.idKonstrukcija = ? and idMode = ? ) " & _
                    "order by a.Pozicija"
        cmd = New OleDbCommand(sqlIn, skupni.con)
        Dim param As OleDbParameter
        ' OleDb binds ? placeholders by order, so idKonstrukcija must be added before idMode.
        param = cmd.Parameters.Add("idKonstrukcija", OleDbType.Integer)
        param.Value = pKonstrukcija.Id

        Dim param1 As OleDbParameter
        param1 = cmd.Parameters.Add("idMode", OleDbType.Integer)
        param1.Value = pIdMode

        ' Rows are cleared before the Id check, so a construction with an Id below 1 ends with an
        ' empty table and no query is run.
        Me.Rows.Clear()
        If pKonstrukcija.Id < 1 Then
            Exit Sub
        End If
        Try
            dr = cmd.ExecuteReader()
            If dr.HasRows Then
                While dr.Read
                    row = Me.NewRow
                    For i = 0 To Me.Columns.Count - 1
                        row(i) = dr.GetValue(i)
                    Next
                    Me.Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sloje konstrukcije>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

    Public Function Pozicija(ByVal tip As Byte, Optional ByVal curSloj As Sloj = Nothing) As Short
        Dim i As Short
        Dim p As Integer
        '0 - vstavljamo sloj naloma
        '1 - vstavljamo v obstooječ sloj
        If tip = 0 Then
            ' tip 0 appends after the last layer. An empty table starts at 100. Otherwise the
            ' largest Pozicija is rounded down to a hundred and one step is added, so a maximum of
            ' 250 gives (250\100 + 1)*100 = 300.
            If Me.Rows.Count = 0 Then
                Pozicija = 1 * 100
                Exit Function
            End If

            For i = 0 To Me.Rows.Count - 1
                p = Me.Rows(i).Item("Pozicija")
                If Pozicija < p Then
                    Pozicija = p
                End If
            Next i
            Pozicija = (Pozicija \ 100 + 1) * 100
        Else
            Dim row1 As DataRowView
            Dim currIndex As Short

            ' Any other tip places the new position just before curSloj, whose Pozicija must be
            ' present in the view sorted by Pozicija. At view index 0 the result is half of it
            ' (100 gives 50). Otherwise it is the integer midpoint with the previous layer, so 100
            ' and 200 give 100 + 100\2 = 150.
            currIndex = Me.DefaultView.Find(curSloj("Pozicija"))
            If currIndex = 0 Then
                Pozicija = curSloj("Pozicija") \ 2
            Else
                row1 = Me.DefaultView.Item(currIndex - 1)
                p = row1.Item("Pozicija")
                Pozicija = p + (curSloj("Pozicija") - p) \ 2
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies the Sloj's values into a new row by ordinal, with mvl and mmvl going to Xosn and
    ''' Xdov. The row's place in DefaultView follows from its Pozicija, not from the order in which
    ''' rows were added.
    ''' </summary>
    Public Sub DodajSloj(ByVal sloj As Sloj)
        Dim row As DataRow

        row = Me.NewRow

        row.Item(0) = sloj.Id
        row.Item(1) = sloj("Pozicija")
        row.Item(2) = sloj("ime")
        row.Item(3) = sloj("Debelina")
        row.Item(4) = sloj("lamb")
        row.Item(5) = sloj("mi")
        row.Item(6) = sloj("ro")
        row.Item(7) = sloj("cp")
        row.Item(8) = sloj("mvl")
        row.Item(9) = sloj("mmvl")
        row.Item(10) = sloj("dopkon")
        row.Item(11) = sloj("kontrolavl")
        row.Item(12) = sloj("dr")
        row.Item(13) = sloj("idSkupinaMat")
        row.Item(14) = sloj("r")
        row.Item(15) = sloj("qb")

        Me.Rows.Add(row)
    End Sub

    Public Sub VstaviSloj(ByVal slojIn As Sloj, ByVal curSloj1 As Sloj)
        Dim row As DataRow

        row = Me.NewRow

        row.Item(0) = slojIn.Id
        row.Item(1) = slojIn("Pozicija")
        row.Item(2) = slojIn("ime")
        row.Item(3) = slojIn("Debelina")
        row.Item(4) = slojIn("lamb")
        row.Item(5) = slojIn("mi")
        row.Item(6) = slojIn("ro")
        row.Item(7) = slojIn("cp")
        row.Item(8) = slojIn("mvl")
        row.Item(9) = slojIn("mmvl")
        row.Item(10) = slojIn("dopkon")
        row.Item(11) = slojIn("kontrolavl")
        row.Item(12) = slojIn("dr")
        row.Item(13) = slojIn("idSkupinaMat")
        row.Item(14) = slojIn("r")
        row.Item(15) = slojIn("qb")
        Me.Rows.Add(row)

    End Sub

    ''' <summary>
    ''' Updates every value except idSloj and Pozicija in the row with the same Id, applied as one
    ''' edit between BeginEdit and EndEdit. That Id must already be in the table; otherwise Find
    ''' returns Nothing and BeginEdit fails.
    ''' </summary>
    Public Sub AzurirajSloj(ByVal slojIn As Sloj)
        Dim row As DataRow

        row = Me.Rows.Find(slojIn.Id)
        row.BeginEdit()

        row.Item(2) = slojIn("ime")
        row.Item(3) = slojIn("Debelina")
        row.Item(4) = slojIn("lamb")
        row.Item(5) = slojIn("mi")
        row.Item(6) = slojIn("ro")
        row.Item(7) = slojIn("cp")
        row.Item(8) = slojIn("mvl")
        row.Item(9) = slojIn("mmvl")
        row.Item(10) = slojIn("dopkon")
        row.Item(11) = slojIn("kontrolavl")
        row.Item(12) = slojIn("dr")
        row.Item(13) = slojIn("idSkupinaMat")
        row.Item(14) = slojIn("r")
        row.Item(15) = slojIn("qb")
        row.EndEdit()
    End Sub

    Public Sub AzurirajSlojPozicija(ByVal slojIn As Sloj)
        Dim row As DataRow

        row = Me.Rows.Find(slojIn.Id)

        row.BeginEdit()
        row.Item(1) = slojIn("Pozicija")
        row.EndEdit()
    End Sub


    Public Sub BrisiSloj(ByVal slojIn As Sloj)
        Dim row As DataRow

        row = Me.Rows.Find(slojIn.Id)
        Me.Rows.Remove(row)
    End Sub

    ''' <summary>
    ''' Scans in Pozicija order and returns the DefaultView index of the first layer whose qb
    ''' (ordinal 15) is above 1, or -1 when there is none.
    ''' </summary>
    Public Function DorvinoPanelSloj() As Int32
        Dim i As Int32
        Dim dv As DataView
        dv = Me.DefaultView
        For i = 0 To dv.Count - 1
            'lahko je dvojno vakuumski, lahko je da je tudi mineralna vuna 
            If dv(i)(15) > 1 Then
                Return i
            End If
        Next
        dv = Nothing
        Return -1
    End Function
End Class
