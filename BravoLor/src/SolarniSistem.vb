' Keeps one project's solar system record as a name-to-value Hashtable and stores it in the
' SolarniSistem table through skupni.con. Pridobi loads the project's row into that Hashtable
' under the returned column names and remembers idSistem in pId, or marks the record as new when
' no row exists. Shrani then inserts a new record or updates by pId, and Brisi deletes by pId.
' ToplotniDobitki computes its value from the stored fields and writes it back into the Hashtable,
' which is what the insert and update save.
Imports System.data
Imports System.Data.OleDb

Public Class SolarniSistem
    Private pPodatki As New Hashtable
    Private pValid As Boolean = False
    Private pNov As Boolean = False

    ''' <summary>
    ''' True only after Pridobi has found a row; saving and deleting do not change it.
    ''' </summary>
    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki.Item(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki.Item(ime) = Value
        End Set
    End Property

    Private pProjekt As Projekt
    Public Property Projekt() As Projekt
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
        Get
            Projekt = pProjekt
        End Get
    End Property
    Private pId As Integer
    Sub New(ByVal projekt As Projekt)
        pProjekt = projekt
        InitVrednosti()
    End Sub

    ''' <summary>
    ''' Defaults for a fresh object. Pridobi clears the Hashtable before reading, so once it runs
    ''' these defaults are gone, even when no row is found.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idProjekt") = -1
        pPodatki("StStanovanj") = 0
        pPodatki("idSSE") = 1
        pPodatki("PovrsinaSSE") = 0
        pPodatki("ToplotniDobitki") = 0

    End Sub
    Public Sub Pridobi()
        Dim cmd As OleDbCommand
        Dim dataReader As OleDbDataReader = Nothing
        Dim sqlIn As String
        Dim i As Int16

        sqlIn = "SELECT idSistem, StStanovanj, idSSE, PovrsinaSSE, ToplotniDobitki " & _
                "FROM SolarniSistem " & _
                "WHERE idProjekt=?"

        pValid = False
        pPodatki.Clear()
        ' With no project the Hashtable stays empty and Valid stays False.
        If pProjekt Is Nothing Then Exit Sub

        cmd = New OleDbCommand(sqlIn, skupni.con)
        Dim param1 As OleDbParameter = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        param1.Value = pProjekt.Id

        Try
            dataReader = cmd.ExecuteReader()
            If dataReader.HasRows Then
                dataReader.Read()
                ' Only the first row is read. Its values are stored under the column names from
                ' the SELECT, so keys such as idSistem and PovrsinaSSE match the ones used
                ' elsewhere in the class.
                For i = 0 To dataReader.FieldCount - 1
                    pPodatki(dataReader.GetName(i)) = dataReader.GetValue(i)
                Next i
                pId = pPodatki("idSistem")
                pValid = True
            Else
                pNov = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi solarni sistem>" & vbLf & ex.Message)
        Finally
            If dataReader IsNot Nothing Then dataReader.Close()
        End Try

    End Sub
    Public Sub Shrani()
        ' pNov decides between insert and update. VstaviSistem either returns True or throws, so
        ' the flag clears whenever the insert completes.
        If pNov Then
            If VstaviSistem() Then
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
    End Sub


    Public ReadOnly Property ToplotniDobitki() As Double
        Get
            ' A missing idSSE gives 0. Otherwise StStanovanj and PovrsinaSSE must both be present
            ' and non-empty (a database null's ToString is empty), and the factor is 250 for idSSE
            ' 1 and 600 for idSSE 2. For example, 4 and 6 with idSSE 1 give 250*4*6 = 6000. The
            ' result is stored back, so it must be read before Shrani for the saved value to
            ' match.
            If pPodatki("idSSE") = Nothing Then
               pPodatki("ToplotniDobitki") = 0
            ElseIf pPodatki("StStanovanj") IsNot Nothing AndAlso pPodatki("StStanovanj").ToString <> "" AndAlso pPodatki("PovrsinaSSE") IsNot Nothing AndAlso pPodatki("PovrsinaSSE").ToString <> "" Then
                If pPodatki("idSSE") = 1 Then
                    pPodatki("ToplotniDobitki") = 250 * pPodatki("StStanovanj") * pPodatki("PovrsinaSSE")
                ElseIf pPodatki("idSSE") = 2 Then
                    pPodatki("ToplotniDobitki") = 600 * pPodatki("StStanovanj") * pPodatki("PovrsinaSSE")
                Else
                    pPodatki("ToplotniDobitki") = 0
                End If
            Else
                pPodatki("ToplotniDobitki") = 0
            End If
            Return pPodatki("ToplotniDobitki")

        End Get
    End Property

    Private Function VstaviSistem() As Boolean
        Dim cmd As OleDbCommand
        Dim param1, param2, param3, param4, param5 As OleDbParameter

        Dim sqlIn As String = "INSERT INTO SolarniSistem " & _
                    "(idProjekt, StStanovanj, idSSE, PovrsinaSSE, ToplotniDobitki) " & _
                    "VALUES (?, ?, ?, ?, ?)"

        cmd = New OleDbCommand(sqlIn, skupni.con)

        ' Parameters are added in the order of the ? marks, because that is how OleDb binds them;
        ' idSSE is sent as TinyInt.
        param1 = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        param1.Value = pProjekt.Id

        param2 = cmd.Parameters.Add("StStanovanj", OleDbType.Integer)
        param2.Value = pPodatki("StStanovanj")

        param3 = cmd.Parameters.Add("idSSE", OleDbType.TinyInt)
        param3.Value = pPodatki("idSSE")

        param4 = cmd.Parameters.Add("PovrsinaSSE", OleDbType.Double)
        param4.Value = pPodatki("PovrsinaSSE")

        param5 = cmd.Parameters.Add("ToplotniDobitki", OleDbType.Double)
        param5.Value = pPodatki("ToplotniDobitki")

        Try
            cmd.ExecuteNonQuery()
            ' pId takes the value returned by skupni.PridobiIdent(), and later updates and deletes
            ' use it as idSistem.
            pId = skupni.PridobiIdent()
        Catch ex As Exception
            Throw New Exception("<Vstavi solarni sistem>" & vbLf & ex.Message)
        End Try
        Return True

    End Function

    Private Sub AzurirajSistem()
        Dim cmd As OleDbCommand
        Dim param1, param2, param3, param4, param5, param6 As OleDbParameter

        ' Rewrites every field, including idProjekt, in the row whose idSistem equals pId;
        ' idSistem is bound last to match the final ?.
        Dim sqlIn As String = "UPDATE SolarniSistem SET " & _
                              "idProjekt = ?, " & _
                              "StStanovanj =?, " & _
                              "idSSE= ?, " & _
                              "PovrsinaSSE = ?, " & _
                              "ToplotniDobitki = ? " & _
                              "WHERE idSistem = ?"
        cmd = New OleDbCommand(sqlIn, skupni.con)

        param1 = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        param1.Value = pProjekt.Id

       
        param2 = cmd.Parameters.Add("StStanovanj", OleDbType.Integer)
        param2.Value = pPodatki("StStanovanj")

        param3 = cmd.Parameters.Add("idSSE", OleDbType.TinyInt)
        param3.Value = pPodatki("idSSE")

        param4 = cmd.Parameters.Add("PovrsinaSSE", OleDbType.Double)
        param4.Value = pPodatki("PovrsinaSSE")

        param5 = cmd.Parameters.Add("ToplotniDobitki", OleDbType.Double)
        param5.Value = pPodatki("ToplotniDobitki")


        param6 = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param6.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj solarni sistem>" & vbLf & ex.Message)
        End Try
    End Sub
    Public Sub Brisi()
        ' Nothing is deleted for a record still marked new.
        If pNov Then Exit Sub
        Dim cmd As OleDbCommand
        Dim param1 As OleDbParameter

        Dim sqlIn As String = "Delete From SolarniSistem WHERE idSistem= ?"

        cmd = New OleDbCommand(sqlIn, skupni.con)

        param1 = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param1.Value = pId
        Try
            cmd.ExecuteNonQuery()
            ' No row is left, so adding again in the same view inserts.
            pNov = True
        Catch ex As Exception
            Throw New Exception("<Briši Solarni sistem>" & vbLf & ex.Message)
        End Try
    End Sub
End Class
