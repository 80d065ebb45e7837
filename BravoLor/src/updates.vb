' Tracks the last update time for one idTip in the Updates table. The constructor reads the stored
' time and, when none is found, inserts a row stamped with the current time. updateLastUpdate
' later overwrites that stamp. LastUpdate reports the value read by Pridobi, or the construction
' time when nothing was read.
Imports System.Data.OleDb

Public Class updates
    ' class to find out if data is available offline or online must be downloaded


    Private pPodatki As New Hashtable
    Private pIdTip As Integer = 0

    Public ReadOnly Property LastUpdate() As Date
        Get
            Return pLastUpdate
        End Get
    End Property

    ''' <summary>
    ''' Initialised before the constructor body runs, so it already holds the creation time when
    ''' Pridobi is called. insertLastUpdate and updateLastUpdate do not change it.
    ''' </summary>
    Private pLastUpdate As Date = Now

    Private exsistsTip As Boolean = False

    'Just to make sure that we create new record
    Sub New(ByVal idTip As Integer)
        pIdTip = idTip
        Pridobi()

        ' A missing row and a row whose LastUpdates is null both leave exsistsTip False, so either
        ' case leads to an insert. With idTip 0, Pridobi skips the query and a row for idTip 0 is
        ' inserted.
        If Not exsistsTip Then
            insertLastUpdate()
            exsistsTip = True
        End If
    End Sub

    Sub Pridobi()

        Const selSt As String = _
                   "SELECT LastUpdates from Updates " & _
                      "where idTip=?"

        'Make sure that tip is selected
        If pIdTip = 0 Then Exit Sub

        Dim cmd As New OleDbCommand(selSt, skupni.con)

        Dim izbTip As OleDbParameter = cmd.Parameters.Add("idTip", OleDbType.Integer)
        izbTip.Value = pIdTip

        Try
            Dim result As Object = cmd.ExecuteScalar()


            If result Is Nothing OrElse IsDBNull(result) Then
                exsistsTip = False
            Else
                'Read
                pLastUpdate = CDate(result)
                exsistsTip = True
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi last update za tip>" & vbLf &
                 ex.Message)
        Finally

        End Try
    End Sub

    Sub insertLastUpdate()

        Const insStSpec As String = _
        "INSERT INTO Updates " & _
        "(idTip, LastUpdates) VALUES  (?, ?)"

        Dim cmd As New OleDbCommand(insStSpec, skupni.con)

        Dim idParam As OleDbParameter = cmd.Parameters.Add("idTip", OleDbType.Integer)
        idParam.Value = pIdTip

        Dim lastUp As OleDbParameter = cmd.Parameters.Add("LastUpdates", OleDbType.Date)
        lastUp.Value = Now


        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<Vstavi last updates za tip>" & vbLf &
                 ex.Message)
        End Try
    End Sub

    Sub updateLastUpdate()

        Const updateStSpec As String = _
        "Update Updates set LastUpdates=? " & _
        "where idTip=?"

        Dim cmd As New OleDbCommand(updateStSpec, skupni.con)

        ' Parameters bind by position, so LastUpdates is added first and idTip second to match the
        ' order of the question marks.
        Dim lastUp As OleDbParameter = cmd.Parameters.Add("LastUpdates", OleDbType.Date)
        lastUp.Value = Now

        Dim idParam As OleDbParameter = cmd.Parameters.Add("idTip", OleDbType.Integer)
        idParam.Value = pIdTip

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("<Ažuriraj last updates za tip>" & vbLf &
                 ex.Message)
        End Try
    End Sub

End Class
