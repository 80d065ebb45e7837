' Loads the rows of VrednostiSistemov for one Tip into a table keyed by idVrednost. It also looks
' up a single value by Tip and Oznaka directly from the database. The constructor stores the type
' and loads at once through skupni.con.
Imports System.Data.OleDb

Public Class VrednostiSistemov
    Inherits System.Data.DataTable

#Region "VrednostiSistemov table"

    Private pTip As String

    ''' <summary>
    ''' Setting Tip does not reload the rows, so call Pridobi afterwards to refresh the table for
    ''' the new type.
    ''' </summary>
    Public Property Tip() As String
        Get
            Return pTip
        End Get
        Set(ByVal Value As String)
            pTip = Value
        End Set
    End Property

    Sub New(ByVal p_tip As String)

        'NASTAVITEV TABELE
        pTip = p_tip

        Dim col As System.Data.DataColumn
        Dim pk(0) As System.Data.DataColumn


        col = Me.Columns.Add("idVrednost", System.Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col

        col = Me.Columns.Add("Tip", System.Type.GetType("System.String"))
        col = Me.Columns.Add("Oznaka", System.Type.GetType("System.String"))
        col = Me.Columns.Add("Vrednost", System.Type.GetType("System.Double"))

        Me.PrimaryKey = pk

        Pridobi()

    End Sub


    Sub Pridobi()
        Const selStSpec As String = _
           "SELECT idVrednost, Tip, Oznaka, Vrednost " & _
           "FROM VrednostiSistemov " & _
           "WHERE Tip = ?"

        Dim cmd As New OleDbCommand(selStSpec, skupni.con)

        'parametri
        Dim izbTip As OleDbParameter

        ' OleDb binds parameters to the question marks by position, so only the order of Add calls
        ' matters, not the name given.
        izbTip = cmd.Parameters.Add("Tip", OleDbType.VarChar, 255)
        izbTip.Value = pTip


        Dim dr As OleDbDataReader = Nothing
        Dim r As System.Data.DataRow

        Me.Rows.Clear()

        Try
            dr = cmd.ExecuteReader()

            If (dr.HasRows = True) Then

                Do While dr.Read
                    r = Me.NewRow

                    Dim i As Int16
                    ' Fields are copied by position into idVrednost, Tip, Oznaka and Vrednost, so
                    ' the SELECT list must keep that order.
                    For i = 0 To Me.Columns.Count - 1
                        r.Item(i) = dr.GetValue(i)
                    Next

                    Me.Rows.Add(r)
                Loop
            End If

        Catch ex As System.Exception
            Throw New System.Exception("<Pridobi vrednosti sistemov>" & vbLf &
               ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Queries the database rather than the loaded rows, and uses the tip argument rather than the
    ''' stored Tip. Returns the first matching Vrednost as text, or an empty string when nothing
    ''' matches.
    ''' </summary>
    Public Function PridobiSistem(ByVal tip As String, ByVal oznaka As String) As String

        Dim ret As String

        Const selStSpec As String = _
           "SELECT Vrednost " & _
           "FROM VrednostiSistemov " & _
           "WHERE Tip = ? AND Oznaka = ?"

        Dim cmd As New OleDbCommand(selStSpec, skupni.con)

        Dim izbSistem As OleDbParameter
        Dim izbOznaka As OleDbParameter

        ' The first parameter added fills the first question mark (Tip) and the second fills
        ' Oznaka. Reordering these Add calls would swap the comparisons.
        izbOznaka = cmd.Parameters.Add("Tip", OleDbType.VarChar, 255)
        izbOznaka.Value = tip
        izbSistem = cmd.Parameters.Add("Oznaka", OleDbType.VarChar, 255)
        izbSistem.Value = oznaka

        Dim dr As OleDbDataReader = Nothing
        ret = ""

        Try
            dr = cmd.ExecuteReader()

            If (dr.HasRows = True AndAlso dr.Read) Then
                ret = CStr(dr.GetValue(0))
            End If

        Catch ex As System.Exception
            Throw New System.Exception("<Pridobi vrednosti sistemov>" & vbLf &
               ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

        Return ret

    End Function
End Class
