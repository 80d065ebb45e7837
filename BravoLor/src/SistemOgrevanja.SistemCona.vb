' Computes a heating system's monthly and yearly hot-water heat demand from the rows of
' tSistemCone, and stores those system-zone rows through parameterized OleDb commands on con. Qw
' fills pQw month by month through QwMesec, which sums QwiMesec over every row. QwiMesec also
' raises maxDniTV and adds each amount into the zone's "QW" entry in coneCollection, so these
' totals change as a side effect of every calculation pass. The other members look up image paths
' by kljucZaSlike or by the TipTV type, copy filter values into pPodatki, and read one annual
' value from tAnaliza.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports BravoLor.Form1


Partial Public Class SistemOgrevanja

    ''' <summary>
    ''' Cached yearly total; zero is treated as "not computed", so a real zero total is recomputed
    ''' on every call.
    ''' </summary>
    Private tmpQw As Double
    ''' <summary>
    ''' Largest "dni" value over all rows of the last pass; only Qw resets it to zero before
    ''' recalculating.
    ''' </summary>
    Public maxDniTV As Double

    Public Function Qw(Optional ByVal recalc As Boolean = False) As Double
        ' Either an empty cache or an explicit recalc request reruns all twelve months and
        ' rebuilds pQw, indexed 0 to 11 for months 1 to 12.
        If tmpQw = 0 OrElse recalc = True Then
            tmpQw = 0
            maxDniTV = 0
            For m = 1 To 12
                pQw(m - 1) = QwMesec(m)
                tmpQw += pQw(m - 1)
            Next
        End If
        Return tmpQw
    End Function

    ''' <summary>
    ''' The month must be 1 to 12, because QwiMesec indexes stDniMesec with mesec - 1.
    ''' </summary>
    Public Function QwMesec(ByVal mesec As Integer) As Double
        Dim Qw As Double = 0
        For i = 0 To tSistemCone.Rows.Count - 1
            Qw += QwiMesec(i, mesec)
        Next
        Return Qw
    End Function

    Private Function QwiMesec(ByVal pozicija As Integer, ByVal mesec As Integer) As Double
        Dim Qw As Double = 0
        Dim gToploti As genericData
        Dim qwDni As Double
        Dim qwNaCas As Double
        With tSistemCone.Rows
            ' Type 3 holds an annual figure in kWh; any other value holds a per-unit value that is
            ' scaled by area and divided by 1000.
            If .Item(pozicija).Item("PrikazVConi") = 3 Then
                'Toplota podana letno v kwh
                qwDni = .Item(pozicija).Item("dni") / 365 * stDniMesec(mesec - 1)
                ' Example: dni 365 in a 31-day month gives qwDni 31; toplota 3650 and RefPovrsina
                ' 100 give 3650 / 365 * 31 * 100 = 31000.
                Qw += .Item(pozicija).Item("toplota") / 365 * qwDni * .Item(pozicija)("RefPovrsina")
            Else
                'Toplota podana v kw/m2 v referenčni temperaturi 20°C (določen pri enotah in ne letna vrednost)
                qwNaCas = .Item(pozicija).Item("dni") / 365 * stDniMesec(mesec - 1)
                ' Example: toplota 2, dni 365, a 30-day month and RefPovrsina 100 give 2 * 30 *
                ' 100 / 1000 = 6.
                Qw += .Item(pozicija).Item("toplota") * qwNaCas * .Item(pozicija)("RefPovrsina") / 1000
            End If

            maxDniTV = Math.Max(maxDniTV, CDbl(.Item(pozicija).Item("dni")))

            ' A zone with no entry yet gets one with QNH and QW at zero, so the addition below
            ' always has a target.
            gToploti = coneCollection(CInt(.Item(pozicija).Item("idCona")))
            If gToploti Is Nothing Then
                gToploti = New genericData(CInt(.Item(pozicija).Item("idCona")))
                gToploti("QNH") = 0
                gToploti("QW") = 0
                coneCollection.Add(gToploti.Id, gToploti)
            End If
            ' Every call adds this month's amount to the zone's running QW total, so the total
            ' also depends on how many passes have run.
            gToploti("QW") += Qw
        End With
        Return Qw
    End Function

    Private Function VstaviSistemCona(ByVal pozicija As Short) As Boolean
        ' OleDb binds "?" placeholders by position, so the parameters must be added in exactly
        ' this column order; their names are not used for matching.
        Dim sqlQuery As String = "INSERT INTO SistemCona (idProjekt, idSistem, idCona, toplota, dni) VALUES (?, ?, ?, ?, ?)"
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param1 As OleDb.OleDbParameter
        Dim param2 As OleDb.OleDbParameter
        Dim param3 As OleDb.OleDbParameter
        Dim param4 As OleDb.OleDbParameter
        Dim param5 As OleDb.OleDbParameter

        param1 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param1.Value = pProjekt.Id
        param2 = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param2.Value = pId
        param3 = cmd.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        param3.Value = tSistemCone.Rows(pozicija).Item("idCona")
        param4 = cmd.Parameters.Add("toplota", OleDb.OleDbType.Double)
        param4.Value = tSistemCone.Rows(pozicija).Item("toplota")
        param5 = cmd.Parameters.Add("dni", OleDb.OleDbType.Integer)
        param5.Value = tSistemCone.Rows(pozicija).Item("dni")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi sistem-cona za toplo vodo>" & vbLf & ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same insert as VstaviSistemCona, but it reads from an external row and maps its zone id
    ''' through PridobiImportIdCona before storing it.
    ''' </summary>
    Private Function ImportSistemCona(ByVal row As DataRow) As Boolean
        Dim sqlQuery As String = "INSERT INTO SistemCona (idProjekt, idSistem, idCona, toplota, dni) VALUES (?, ?, ?, ?, ?)"
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param1 As OleDb.OleDbParameter
        Dim param2 As OleDb.OleDbParameter
        Dim param3 As OleDb.OleDbParameter
        Dim param4 As OleDb.OleDbParameter
        Dim param5 As OleDb.OleDbParameter

        param1 = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        param1.Value = pProjekt.Id
        param2 = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param2.Value = pId
        param3 = cmd.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        param3.Value = PridobiImportIdCona(CStr(row("idCona")))
        param4 = cmd.Parameters.Add("toplota", OleDb.OleDbType.Double)
        param4.Value = row("toplota")
        param5 = cmd.Parameters.Add("dni", OleDb.OleDbType.Integer)
        param5.Value = row("dni")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Import sistem-cona za ogrevanje>" & vbLf & ex.Message)
        End Try
        Return True
    End Function

    Private Sub AzurirajSistemCona(ByVal pozicija As Short)
        ' Only toplota and dni change; the row is matched on the system and zone pair, and the
        ' parameters follow the placeholder order.
        Dim sqlQuery As String = "UPDATE SistemCona SET toplota = ?, dni = ? WHERE idSistem = ? and idCona = ?"
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param1 As OleDb.OleDbParameter
        Dim param2 As OleDb.OleDbParameter
        Dim param3 As OleDb.OleDbParameter
        Dim param4 As OleDb.OleDbParameter

        param1 = cmd.Parameters.Add("toplota", OleDb.OleDbType.Double)
        param1.Value = tSistemCone.Rows(pozicija).Item("toplota")
        param2 = cmd.Parameters.Add("dni", OleDb.OleDbType.Integer)
        param2.Value = tSistemCone.Rows(pozicija).Item("dni")
        param3 = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param3.Value = pId
        param4 = cmd.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        param4.Value = tSistemCone.Rows(pozicija).Item("idCona")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj sistem-cona tople vode>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the link between this system (pId) and one zone; a pair that is not present deletes
    ''' nothing and raises no error.
    ''' </summary>
    Public Overloads Sub BrisiSistemCona(ByVal idCona As Short)
        Dim sqlQuery As String = "Delete FROM SistemCona WHERE idSistem = ? and idCona = ?"
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param1 As OleDb.OleDbParameter
        Dim param2 As OleDb.OleDbParameter

        param2 = cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        param2.Value = pId
        param1 = cmd.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        param1.Value = idCona

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši sistem-cona ogrevanja>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" for an unsaved system (pId -1); otherwise it prefixes "." to the stored path so
    ''' that it is relative to the working directory.
    ''' </summary>
    Public Function PridobiPotSlikeAnalizaKljuc() As String
        If pId = -1 Then
            Return ""
        End If

        Dim sqlQuery As String = "SELECT PotSlika FROM SistemSlike WHERE Kljuc=?"
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param1 As OleDb.OleDbParameter
        Dim result As String

        param1 = cmd.Parameters.Add("Kljuc", OleDb.OleDbType.VarChar)
        param1.Value = kljucZaSlike


        Try
            result = CStr(cmd.ExecuteScalar)
            ' When no row exists, ExecuteScalar gives Nothing, and CStr(Nothing) compares equal to
            ' "" in VB, so a missing image also yields "".
            If result = "" Then
                Return ""
            Else
                Return "." & result
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi pot slike analiza>" & vbLf & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The lookup order is: an image stored under this system's key first, then the labelled
    ''' variant of the image for its TipTV type, and "" if neither applies.
    ''' </summary>
    Public Function PridobiPotSlikeAnaliza() As String
        If pId = -1 Then
            Return ""
        End If

        Dim pot As String = PridobiPotSlikeAnalizaKljuc()
        If pot <> "" Then
            Return pot
        End If

        If pPodatki("TipVnosa") <= 0 Then
            Return ""
        End If

        Dim sqlQuery As String = "SELECT PotSlika FROM TipTV WHERE idTipTV=?"
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param1 As OleDb.OleDbParameter
        Dim result As String

        param1 = cmd.Parameters.Add("idTipTV", OleDb.OleDbType.Integer)
        param1.Value = pPodatki("TipVnosa")

        Try
            result = CStr(cmd.ExecuteScalar)
            ' Example: "slike\tv.png" becomes ".\slike\tv_oznake.png" with a Windows separator;
            ' any failure, including a missing row, returns "" instead of throwing.
            Return "." & Path.DirectorySeparatorChar & Path.GetDirectoryName(result) & Path.DirectorySeparatorChar & Path.GetFileNameWithoutExtension(result) & "_oznake" & Path.GetExtension(result)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Copies FilterV1, FilterV2, FilterG1 and FilterG2 of the current TipTV type into pPodatki
    ''' under those column names; with no matching row pPodatki is left unchanged.
    ''' </summary>
    Public Sub PridobiFiltre()
        Dim sqlQuery As String = "SELECT a.FilterV1, a.FilterV2, a.FilterG1, a.FilterG2 FROM TipTV as a WHERE a.idTipTV = ?"
        Dim myReader As OleDb.OleDbDataReader = Nothing
        Dim cmd As New OleDb.OleDbCommand(sqlQuery, con)
        Dim param As OleDb.OleDbParameter
        Dim i As Short

        param = cmd.Parameters.Add("idTipTV", OleDb.OleDbType.Integer)
        param.Value = pPodatki("TipVnosa")

        Try
            myReader = cmd.ExecuteReader()
            If myReader.HasRows Then
                myReader.Read()
                For i = 0 To myReader.FieldCount - 1
                    pPodatki(myReader.GetName(i)) = myReader.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi filtre vrednosti>" & vbLf & ex.Message)
        Finally
            If myReader IsNot Nothing Then
                ' The reader is closed in Finally so that con is freed for later commands even
                ' when reading fails.
                myReader.Close()
            End If
        End Try
    End Sub

    Public Function LetnaVr(ByVal ime As String) As Double
        ' Rows.Find searches by tAnaliza's primary key, so the table needs one; the result is
        ' column 13 of the matching row, or 0 when ime is not found.
        Dim row As DataRow = tAnaliza.Rows.Find(ime)
        If Not row Is Nothing Then
            Return row.Item(13)
        Else
            Return 0
        End If

    End Function
End Class
