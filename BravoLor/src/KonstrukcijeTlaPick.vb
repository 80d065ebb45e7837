' Fills a DataTable with ground constructions (KonstrukcijaTla) for picking, and copies one such
' construction together with its layers. The constructor fixes four columns. Each fill method
' clears the rows, runs a positional OleDb query on the shared connection con, and copies reader
' fields into rows by index, so each SELECT list must keep the order Projekt, Naziv,
' idKonstrukcijaTla, Opis. KopijaKonstrukcije runs three steps in a fixed order: insert the copied
' row, obtain its id, then copy the layers under that id.
Imports System
Imports System.Data
Imports System.Math
Imports System.Data.SqlTypes
Imports System.Data.OleDb

Public Class KonstrukcijeTlaPick
    Inherits DataTable


    ''' <summary>
    ''' The fill methods write trow.Item(i) by position, so the order of these columns matters more
    ''' than their names, and Opis must stay last because two fills stop one column short of it.
    ''' Only idKonstrukcijaTla rejects DBNull, so a null id from the reader makes Rows.Add throw.
    ''' </summary>
    Public Sub New()
        Dim TmpCol As DataColumn

        TmpCol = Me.Columns.Add("Projekt", System.Type.GetType("System.String"))
        TmpCol = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))
        TmpCol = Me.Columns.Add("idKonstrukcijaTla", System.Type.GetType("System.Int32"))
        TmpCol.AllowDBNull = False
        TmpCol = Me.Columns.Add("Opis", System.Type.GetType("System.String"))

    End Sub
    Public Sub Pridobi()
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim trow As DataRow
        Dim pIdVrste As OleDbParameter
        Dim i As Int16

        ' Lists ground constructions of all projects whose type belongs to the Tla kind, sorted by
        ' building (Stavba aliased as Projekt); Opis is not selected.
        sql = "SELECT b.Stavba as Projekt, a.Naziv, a.idKonstrukcijaTla " & _
            "FROM (KonstrukcijaTla AS a INNER JOIN Projekt AS b ON a.idProjekt = b.idProjekt) " & _
            "INNER JOIN TipKonstrukcije AS c ON a.idTipKonstrukcije = c.idTipKonstrukcije " & _
            "WHERE c.idVrstaKonstrukcije = ? " & _
            "ORDER by b.Stavba"
        dr = Nothing

        cmd = New OleDbCommand(sql, con)

        ' OleDb binds ? markers by position, not by parameter name, so this single parameter fills
        ' the one ? in the WHERE clause.
        pIdVrste = cmd.Parameters.Add("idVrstaKonstrukcije", OleDbType.Integer)
        pIdVrste.Value = cKonstrukcija.eVrstaKonstrukcije.Tla

        ' Clearing first makes each call replace the previous list instead of appending to it; if
        ' the query throws, the table is left empty.
        Rows.Clear()

        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                While (dr.Read())
                    trow = Me.NewRow()
                    ' Columns.Count - 2 stops at index 2: with four columns the loop runs for i =
                    ' 0, 1, 2, filling Projekt, Naziv and idKonstrukcijaTla, and Opis stays
                    ' DBNull.
                    For i = 0 To Me.Columns.Count - 2
                        trow.Item(i) = dr.GetValue(i)
                    Next
                    Me.Rows.Add(trow)

                End While
            End If

        Catch e As Exception
            Throw New Exception("<Pridobi konstrukcijeTla za izbiro>" & vbLf & e.Message)

        Finally
            ' dr starts as Nothing, so a failed ExecuteReader skips the Close here, while a
            ' successful one is closed on both success and error.
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub
    Public Sub PridobiTermo()
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim trow As DataRow
        Dim pIdVrste As OleDbParameter
        Dim pIdProjekt As OleDbParameter
        Dim i As Int16

        ' Same list as Pridobi, but limited to project sTermo, with Opis included and sorted by
        ' Naziv; all four fields are copied, i = 0 to 3.
        sql = "SELECT b.Stavba as Projekt, a.Naziv, a.idKonstrukcijaTla, a.Opis " & _
            "FROM (KonstrukcijaTla AS a INNER JOIN Projekt AS b ON a.idProjekt = b.idProjekt) " & _
            "INNER JOIN TipKonstrukcije AS c ON a.idTipKonstrukcije = c.idTipKonstrukcije " & _
            "WHERE c.idVrstaKonstrukcije = ? and a.idProjekt = ? " & _
            "ORDER by a.Naziv"
        dr = Nothing

        cmd = New OleDbCommand(sql, con)

        pIdVrste = cmd.Parameters.Add("idVrstaKonstrukcije", OleDbType.Integer)
        pIdVrste.Value = cKonstrukcija.eVrstaKonstrukcije.Tla

        ' Added after pIdVrste because the idProjekt ? comes second in the WHERE clause; swapping
        ' the two Add calls would swap the filters.
        pIdProjekt = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        pIdProjekt.Value = sTermo

1:      Rows.Clear()
        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                While (dr.Read())
                    trow = Me.NewRow()
                    For i = 0 To Me.Columns.Count - 1
                        trow.Item(i) = dr.GetValue(i)
                    Next
                    Me.Rows.Add(trow)

                End While
            End If

        Catch e As Exception
            Throw New Exception("<Pridobi konstrukcijeTla za izbiro>" & vbLf & e.Message)

        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the id of the new copy. The layers must be copied last because they are inserted
    ''' under the new id. No transaction is opened here, so rows written by earlier steps remain
    ''' when a later step throws.
    ''' </summary>
    Public Function KopijaKonstrukcije(ByVal idkonstrukcija As Int32, ByVal novNaziv As String) As Int32
        Dim idNoveKonstrukcije As Int32

        Try
            NarediKopijoKonstrukcijeTla(idkonstrukcija, novNaziv)
            ' The value from PridobiIdent is used as the key of the row just inserted and is
            ' passed to NarediKopijeSlojev.
            idNoveKonstrukcije = PridobiIdent()
            NarediKopijeSlojev(idkonstrukcija, idNoveKonstrukcije)
            Return idNoveKonstrukcije
        Catch e As Exception
            Throw New Exception("<Kopija konstrukcijeTla>" & vbLf & e.Message)
        End Try
    End Function

    ''' <summary>
    ''' Copies one row inside the database with INSERT ... SELECT. Every listed field comes from the
    ''' source row except Naziv, idCona and idProjekt, which take novNaziv and the selected zone and
    ''' project. An unknown idkonstrukcija gives an empty SELECT: nothing is inserted and no error
    ''' is raised.
    ''' </summary>
    Private Sub NarediKopijoKonstrukcijeTla(ByVal idkonstrukcija As Int32, ByVal novNaziv As String)
        Dim idkonst As OleDbParameter
        Dim newName As OleDbParameter
        Dim cona As OleDbParameter
        Dim projekt As OleDbParameter
        Dim sql As String
        Dim cmd As OleDbCommand

        sql = "INSERT INTO KonstrukcijaTla " & _
            "( Naziv, Povrsina, idTipKonstrukcije, Obseg, DebelinaZidu, PrevodnostTal, GlobinaIzolacije, " & _
                "DebelinaIzolacije, PrevodnostIzolacije, GlobinaKleti, TempMedij, idCona, idProjekt, Status, " & _
                "Ucalc, AnalizaOK, b ) " & _
            "SELECT ?, a.Povrsina, a.idTipKonstrukcije, a.Obseg, a.DebelinaZidu, a.PrevodnostTal, a.GlobinaIzolacije, " & _
                "a.DebelinaIzolacije, a.PrevodnostIzolacije, a.GlobinaKleti, a.TempMedij, ? , ?, a.Status, " & _
                "a.Ucalc, a.AnalizaOK, a.b " & _
            "FROM KonstrukcijaTla a " & _
            "Where idKonstrukcijaTla  = ?"

        cmd = New OleDbCommand(sql, con)


        ' Parameters follow the ? order: name, zone and project in the SELECT list, then the
        ' source id in WHERE.
        newName = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 50)
        newName.Value = novNaziv

        cona = cmd.Parameters.Add("idCona", OleDbType.Integer, 4)
        cona.Value = izbranaCona.Id

        projekt = cmd.Parameters.Add("idProjekt", OleDbType.Integer, 4)
        projekt.Value = izbraniProjekt.Id

        idkonst = cmd.Parameters.Add("idKonstrukcijaTla", OleDbType.Integer, 4)
        idkonst.Value = idkonstrukcija

        Try

            cmd.ExecuteNonQuery()

        Catch e As Exception
            Throw New Exception("<Kopiraj konstrukcijo>" & vbLf & e.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Finds a construction id by name within the selected zone and project. ExecuteScalar takes
    ''' the first column of the first row, so with duplicate names the first match wins; with no
    ''' match it returns Nothing, which CType turns into 0.
    ''' </summary>
    Private Function PridobiIdNoveKonstrukcijeTla(ByVal novNaziv As String) As Int32
        Dim cmd As OleDbCommand
        Dim sql As String
        Dim idkon As Int32 = 0
        Dim newName As OleDbParameter
        Dim conaid As OleDbParameter
        Dim idprojekt As OleDbParameter


        sql = "SELECT idKonstrukcijaTla from KonstrukcijaTla " & _
                "WHERE Naziv =? AND idCona=? AND idProjekt=? "

        cmd = New OleDbCommand(sql, con)

        newName = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 50)
        newName.Value = novNaziv

        conaid = cmd.Parameters.Add("idCona", OleDbType.Integer)
        conaid.Value = izbranaCona.Id

        idprojekt = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        idprojekt.Value = izbraniProjekt.Id

        Try
            idkon = CType(cmd.ExecuteScalar, Int32)

        Catch e As Exception
            Throw New Exception("<Pridobi ID nove konstrukcijeTla>" & vbLf & e.Message)
        End Try

        Return (idkon)
    End Function

    ''' <summary>
    ''' Copies only the Sloj rows with idMode = 1 from the old construction to the new id, so a
    ''' construction with no such layers gets none. The new id is added first because its ? stands
    ''' in the SELECT list, ahead of the WHERE ?.
    ''' </summary>
    Private Sub NarediKopijeSlojev(ByVal oldIdKonstrukcija As Int32, ByVal novIdKonstrukcijaTla As Int32)
        Dim idkonstrukcija As OleDbParameter
        Dim ID As OleDbParameter
        Dim sql As String
        Dim cmd As OleDbCommand

        sql = "INSERT INTO Sloj ( idKonstrukcija, idMode, idMaterial, idSkupinaMat, Debelina, Pozicija, AnalT, AnalP ) " & _
            "SELECT ? as NovId, a.idMode, a.idMaterial, a.idSkupinaMat, a.Debelina, a.Pozicija, a.AnalT, a.AnalP " & _
            "FROM Sloj a " & _
            "WHERE a.idMode=1 AND a.idKonstrukcija=?"

        cmd = New OleDbCommand(sql, con)

        ID = cmd.Parameters.Add("NovId", OleDbType.Integer, 4)
        ID.Value = novIdKonstrukcijaTla

        idkonstrukcija = cmd.Parameters.Add("idKonstrukcijaTla", OleDbType.Integer, 4)
        idkonstrukcija.Value = oldIdKonstrukcija

        Try
            cmd.ExecuteNonQuery()

        Catch e As Exception
            Throw New Exception("<Kopiraj konstrukcijoTla>" & vbLf & e.Message)
        End Try

    End Sub

    Public Sub PridobiTlaVVkopaniKleti(ByVal idCona As Int32)
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim trow As DataRow
        Dim pIdCona As OleDbParameter
        Dim i As Int16

        ' Selects the constructions of one zone whose type id is 18 or 22, without the
        ' TipKonstrukcije join; as in Pridobi, three fields are copied and Opis stays empty.
        sql = "SELECT b.Stavba as Projekt, a.Naziv, a.idKonstrukcijaTla " & _
            "FROM KonstrukcijaTla AS a INNER JOIN Projekt AS b ON a.idProjekt = b.idProjekt " & _
            "WHERE a.idTipKonstrukcije IN (18,22) and a.idCona = ? " & _
            "ORDER by a.Naziv"
        dr = Nothing

        cmd = New OleDbCommand(sql, con)

        pIdCona = cmd.Parameters.Add("idCona", OleDbType.Integer)
        pIdCona.Value = idCona

        Rows.Clear()

        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                While (dr.Read())
                    trow = Me.NewRow()
                    For i = 0 To Me.Columns.Count - 2
                        trow.Item(i) = dr.GetValue(i)
                    Next
                    Me.Rows.Add(trow)

                End While
            End If

        Catch e As Exception
            Throw New Exception("<Pridobi konstrukcijeTla za izbiro>" & vbLf & e.Message)

        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Sub

End Class
