''' <summary>
''' Reads the ToplotniMost rows of the current project over the shared connection skupni.con and
''' sets Poenostavljen when any row's Prehodnost equals 0.06. Pridobi is the only public entry
''' point; it clears the flag before querying, so each call reflects only the latest query, and the
''' reader is closed even when the query fails.
''' </summary>
Public Class IzkazTM

    Private pProjekt As Projekt
    Private pPoenostavljen As Boolean = False
    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property
    Public ReadOnly Property Poenostavljen() As Boolean
        Get
            Return pPoenostavljen
        End Get
    End Property


    Public Sub New(ByVal projekt As Projekt)
        pProjekt = projekt
    End Sub

    Public Sub Pridobi()
        PridobiTMPoenostavljen()
    End Sub

    Private Sub PridobiTMPoenostavljen()
        Dim selCommand As String = "SELECT a.idToplotniMost, a.Prehodnost, a.Dolzina FROM ToplotniMost a WHERE a.idProjekt=?"
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim command As New OleDb.OleDbCommand(selCommand, skupni.con)
        ' OleDb binds ? placeholders by position, so the parameter name here is only a label.
        Dim param As OleDb.OleDbParameter = command.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param.Value = pProjekt.Id

        Try
            '' pobriši vrednosti
            IzbisiVrednosti()

            'Sestavimo ukaz
            reader = command.ExecuteReader()

            If (reader.HasRows) Then
                While reader.Read
                    ' This is an exact Double comparison, so a stored 0.06 matches but 0.0600001
                    ' does not; once one row sets the flag, later rows cannot clear it.
                    If reader.GetDouble(1) = 0.06 Then
                        pPoenostavljen = True
                    End If
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi Izkaz TM>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Private Sub IzbisiVrednosti()
        pPoenostavljen = False
    End Sub
End Class
