' Runs one-time startup actions listed in the ZagonMetode table as soon as an instance is created.
' Pending names are read in ZapSt order and each is passed to IzvrsiMetodo. Only recognised names
' are carried out, and only those are then marked done through PosodobiStatus.
Imports System.Data.OleDb
Public Class ZagonMetod

    Sub New()
        ZazeniMetode()
    End Sub

    Private Sub ZazeniMetode()

        Const stPridobiSeznamMetod As String = "SELECT Naziv FROM ZagonMetode WHERE Izvrseno = False ORDER BY ZapSt "
        Dim imeMetode As String

        Dim cmdSS As New OleDbCommand(stPridobiSeznamMetod, skupni.con)

        Dim drSS As OleDbDataReader = Nothing

        Try
            drSS = cmdSS.ExecuteReader()

            If (drSS.HasRows = True) Then

                Do While drSS.Read
                    imeMetode = drSS.GetString(0)
                    IzvrsiMetodo(imeMetode)
                Loop
            End If

        Catch ex As System.Exception
            Throw New System.Exception("<Pridobi ZagonMetode>" & vbLf &
               ex.Message)
        Finally
            If drSS IsNot Nothing Then drSS.Close()
        End Try

    End Sub

    Private Sub IzvrsiMetodo(ByVal naziv As String)

        Try
            ' Any exception here, including a failed status update, is swallowed so the remaining
            ' names still run. An action whose update fails is not marked and runs again next
            ' time.
            Select Case naziv
                Case "test"
                    MsgBox("Test!")
                Case "test2"
                    MsgBox("Test 2!")
                Case Else
                    ' Unknown names return before the status update, so they stay pending and are
                    ' read again on the next run.
                    Return
            End Select

            'Če smo akcijo izvršili, spremenimo status
            PosodobiStatus(naziv)
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub PosodobiStatus(ByVal naziv As String)
        Const updateStSpec As String = _
        "UPDATE ZagonMetode SET Izvrseno = True WHERE Naziv = ?"

        Dim cmd As New OleDbCommand(updateStSpec, skupni.con)

        Dim nazivParam As OleDbParameter = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 255)
        nazivParam.Value = naziv

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<posodobi status metode>" & vbLf &
                 ex.Message)
        End Try
    End Sub

End Class
