' Builds the per-zone analysis table of building constructions, with section heading rows and
' blank separator rows, from queries on the shared OleDb connection. Pridobi fills three sections
' in order: the envelope (walls and roofs of kinds 1 and 2, ground constructions, windows, then
' the constructions and windows of unheated zones linked to this one), the internal constructions
' of kind 6, and the thermal bridges. Only PridobiOvoj clears the rows, so it must run first for a
' fresh table; it also resets the id lists and povecanjeTM and records endRowOvoj. Each row
' carries Ht and, where one is set, a status code of "1" or "2" for the U limit and for the
' diffusion or shading check.
Imports BravoLor.skupni
Imports System.Data.OleDb
''' <summary>
''' The DataTable itself is the result. TabelaIzpis and TabelaIzpisTla hold construction ids
''' alongside it, but heading, window, bridge and internal rows add no ids, so their indexes do not
''' match row indexes.
''' </summary>
Public Class AnalizaKonstOvoj
    Inherits DataTable
    Private pCona As Cona
    Private pProjekt As Projekt
    ''' <summary>
    ''' Ids of the kind 1 and 2 constructions, followed by the kind 7 constructions of linked
    ''' unheated zones, in the order their rows were added.
    ''' </summary>
    Public TabelaIzpis As New ArrayList
    ''' <summary>
    ''' Ids of the ground constructions, in the order of their rows.
    ''' </summary>
    Public TabelaIzpisTla As New ArrayList
    Private pConaSoncnoSevanje As String
    Private pOgrevanoDni As Short
    ''' <summary>
    ''' Index of the blank row that closes the envelope section, set by PridobiOvoj; it stays -1
    ''' until then.
    ''' </summary>
    Public endRowOvoj As Integer = -1
    ''' <summary>
    ''' Row index of the last thermal bridge whose Metoda is 0, set in PridobiTM; it stays -1 if
    ''' there is no such bridge.
    ''' </summary>
    Public povecanjeTM As Integer = -1
#Region " Properties "
    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property
    Public Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal Value As Cona)
            pCona = Value
        End Set
    End Property
#End Region
#Region " Inicializacije"
    ''' <summary>
    ''' Defines the fifteen columns that the Pridobi methods address by name; the constructor runs
    ''' no queries.
    ''' </summary>
    Public Sub New(ByVal Projekt As Projekt, ByVal Cona As Cona)
        Dim t As DataColumn
        ' -----------------------------------
        ' Naziv
        ' Tip
        ' Smer
        ' A
        ' As
        ' U (W/m2/K)
        ' Difuzija
        ' b
        ' Naklon
        ' g
        ' Ht
        ' Fs
        ' Umax (W/m2/K)
        ' Ustatus
        ' ----------------------------------
        t = Me.Columns.Add("Naziv", Type.GetType("System.String"))
        t = Me.Columns.Add("Tip", Type.GetType("System.String"))
        t = Me.Columns.Add("Smer", Type.GetType("System.String"))
        t = Me.Columns.Add("A", Type.GetType("System.Double"))
        t = Me.Columns.Add("As", Type.GetType("System.Double"))
        t = Me.Columns.Add("U", Type.GetType("System.Double"))
        t = Me.Columns.Add("Difuzija", Type.GetType("System.String"))
        t = Me.Columns.Add("b", Type.GetType("System.Double"))
        t = Me.Columns.Add("Naklon", Type.GetType("System.Byte"))
        t = Me.Columns.Add("g", Type.GetType("System.Double"))
        t = Me.Columns.Add("Ht", Type.GetType("System.Double"))
        t = Me.Columns.Add("Fs", Type.GetType("System.Double"))
        t = Me.Columns.Add("Umax", Type.GetType("System.Double"))
        t = Me.Columns.Add("Ustatus", Type.GetType("System.String"))
        t = Me.Columns.Add("Difstatus", Type.GetType("System.String"))
        pCona = Cona
        pProjekt = Projekt
    End Sub
    ''' <summary>
    ''' Order matters here: PridobiOvoj clears the table, and the two calls after it only append
    ''' their sections.
    ''' </summary>
    Public Sub Pridobi()
        PridobiOvoj()
        PridobiNotranje()
        PridobiToplotniMostovi()
    End Sub
    Public Sub PridobiOvoj()
        ' Starts the table afresh. Heading rows fill only column 0 (Naziv) and leave every other
        ' cell null.
        Me.Rows.Clear()
        Dim newRow As DataRow
        newRow = Me.NewRow
        newRow(0) = "Konstrukcije na ovoju stavbe"
        Me.Rows.Add(newRow)
        ' The id lists and povecanjeTM are reset here and not in the methods that fill them, so
        ' calling those methods on their own would append to, or keep, earlier values.
        TabelaIzpis = New ArrayList
        TabelaIzpisTla = New ArrayList
        povecanjeTM = -1

        PridobiKonstrukcije_1_2()
        PridobiKonstrukcijeTla()
        PridobiOkna()
        ' Linked unheated zones are read last, so their rows come after the zone's own windows
        ' inside the envelope section.
        PridobiVsePovezaneNeogrevaneCone()
        newRow = Me.NewRow
        newRow(0) = ""
        Me.Rows.Add(newRow)
        ' The blank row just added is the last envelope row, so endRowOvoj points at it. For
        ' example, a heading, three envelope rows and the blank give 4.
        endRowOvoj = Me.Rows.Count - 1

    End Sub
    ''' <summary>
    ''' Appends a heading, the internal constructions and a blank separator. It does not clear the
    ''' table, so it relies on PridobiOvoj having run first.
    ''' </summary>
    Public Sub PridobiNotranje()
        Dim newRow As DataRow
        newRow = Me.NewRow
        newRow(0) = "Notranje konstrukcije"
        Me.Rows.Add(newRow)


        PridobiNotranjeKontrukcije()

        newRow = Me.NewRow
        newRow(0) = ""
        Me.Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Appends a heading, the thermal bridges and a blank separator, again without clearing the
    ''' table.
    ''' </summary>
    Public Sub PridobiToplotniMostovi()
        Dim newRow As DataRow
        newRow = Me.NewRow
        newRow(0) = "Toplotni mostovi"
        Me.Rows.Add(newRow)


        PridobiTM()

        newRow = Me.NewRow
        newRow(0) = ""
        Me.Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Appends one row per thermal bridge of the zone, in id order, setting only Naziv, Tip and Ht.
    ''' </summary>
    Public Sub PridobiTM()
        Dim ukaz As OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o toplotnih mostovih

        Dim SqlString As String = "SELECT a.idToplotniMost, a.Naziv, a.Dolzina, a.Prehodnost, a.Metoda FROM " & _
                                        "ToplotniMost a WHERE a.idProjekt=? and a.idCona = ? order by idToplotniMost asc"

        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        param.Value = pCona.Id

        Dim newRow As DataRow

        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    ' Bridges with Metoda 0 get an empty Tip and have their row index remembered.
                    ' Rows.Count is read before Rows.Add, so it equals the index the new row will
                    ' take, and a later bridge of this kind overwrites it.
                    If reader.GetValue(4) = 0 Then
                        newRow("Tip") = ""
                        povecanjeTM = Rows.Count
                    Else
                        newRow("Tip") = "Toplotni most"
                    End If
                    ' Ht is Dolzina times Prehodnost; for example, 5 and 0.1 give 0.5.
                    newRow("Ht") = reader.GetValue(2) * reader.GetValue(3)
                    Me.Rows.Add(newRow)
                Loop
            End If
        Catch ex As Exception
            ' The failure is rethrown as a new exception whose message starts with a bracketed tag
            ' for the step and a line feed, then the original message; the Finally block still
            ' closes the reader.
            Throw New Exception("<Pridobi toplotne mostove>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Appends internal constructions (kind 6) with Ht = A times U and no b factor. Ustatus comes
    ''' from the stored Status field (1 gives "1", anything else "2") and not from comparing U with
    ''' Umax, and no ids go to TabelaIzpis.
    ''' </summary>
    Public Sub PridobiNotranjeKontrukcije()

        Dim ukaz As OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o konstrukcijah

        Dim SqlString As String = _
        "SELECT a.idKonstrukcija, " & _
        " a.Naziv, " & _
        " b.Naziv AS NazivTip, a.Povrsina, a.Ucalc, b.Udov, a.Status" & _
        " FROM (Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije" & _
        " = b.idTipKonstrukcije)" & _
        "WHERE (a.idProjekt = ?) AND (a.idCona = ?) AND (b.idVrstaKonstrukcije IN (6))" & _
        "ORDER BY b.idVrstaKonstrukcije, a.idKonstrukcija"
        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = pCona.Id
        Dim newRow As DataRow

        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("A") = reader.GetValue(3)
                    newRow("U") = reader.GetValue(4)
                    newRow("Ht") = newRow("A") * newRow("U")
                    newRow("Umax") = reader.GetValue(5)
                    newRow("Ustatus") = IIf(reader.GetValue(6) = 1, "1", "2")
                    Me.Rows.Add(newRow)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi notranje konstrukcije za analizo>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Appends walls and roofs (kinds 1 and 2) that belong to the zone or name it as their linked
    ''' zone, with b taken from each record.
    ''' </summary>
    Private Sub PridobiKonstrukcije_1_2()
        Dim ukaz As OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o konstrukcijah

        Dim SqlString As String = _
        "SELECT a.idKonstrukcija, " & _
        " a.Naziv, " & _
        " b.Naziv AS NazivTip, a.Povrsina, a.Ucalc, b.Udov, a.Difuzija, a.b, a.AnalizaOK, a.Smer" & _
        " FROM (Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije" & _
        " = b.idTipKonstrukcije)" & _
        "WHERE (a.idProjekt = ?) AND (a.idCona = ? or a.idPovezanaCona = ?) AND (b.idVrstaKonstrukcije IN (1, 2))" & _
        "ORDER BY b.idVrstaKonstrukcije, a.idKonstrukcija"
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim ht As New Hashtable
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = pCona.Id
        ' The zone id is bound twice because the query has two ? placeholders for it, and OleDb
        ' matches them by position: project, zone, then linked zone.
        Dim paramidPovezanaCona As OleDb.OleDbParameter = ukaz.Parameters.Add("idPovezanaCona", OleDb.OleDbType.[Integer])
        paramidPovezanaCona.Value = pCona.Id

        Dim newRow As DataRow
        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("Smer") = reader.GetValue(9)
                    newRow("A") = reader.GetValue(3)
                    newRow("U") = reader.GetValue(4)
                    newRow("b") = reader.GetValue(7)
                    ' Example: A = 20, U = 0.25 and b = 0.8 give Ht = 4.
                    newRow("Ht") = newRow("A") * newRow("U") * newRow("b")
                    newRow("Umax") = reader.GetValue(5)
                    ' When AnalizaOK is set, the stored Difuzija verdict is reused. Otherwise the
                    ' row is parked in ht, keyed by construction id, and its diffusion verdict is
                    ' filled in after the reader closes.
                    If reader.GetValue(8) Then
                        newRow("Difuzija") = reader.GetValue(6)
                        If newRow("Difuzija") = "Ustreza" Then
                            newRow("Difstatus") = "1"
                        Else
                            newRow("Difstatus") = "2"
                        End If
                    Else
                        ht(CInt(reader.GetValue(0))) = newRow
                    End If
                    ' The comparison is strict, so U equal to Umax gets "2"; for example, U = 0.28
                    ' with Umax = 0.28 gives "2".
                    If newRow("U") < newRow("Umax") Then
                        newRow("Ustatus") = "1"
                    Else
                        newRow("Ustatus") = "2"

                    End If
                    Me.Rows.Add(newRow)
                    TabelaIzpis.Add(CInt(reader.GetValue(0)))
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi konstrukcije za analizo (1 ,2)>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        Dim x As DictionaryEntry
        Dim k As Konstrukcija
        ' The rows in ht are already in the table, so writing through x.Value updates the table
        ' directly. Each pending construction is loaded and analysed, and its UstreznostDifuzije
        ' text sets Difstatus: "1" only for "Ustreza", "2" for anything else.
        For Each x In ht
            k = New Konstrukcija(pProjekt, pCona, CInt(x.Key))
            k.AnalizirajKonstrukcije()
            x.Value("Difuzija") = k.UstreznostDifuzije
            If x.Value("Difuzija") = "Ustreza" Then
                x.Value("Difstatus") = "1"
            Else
                x.Value("Difstatus") = "2"
            End If
            k = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Appends the zone's ground constructions with b taken from each record. Their ids go to
    ''' TabelaIzpisTla instead of TabelaIzpis.
    ''' </summary>
    Private Sub PridobiKonstrukcijeTla()
        Dim ukaz As OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o konstrukcijah

        Dim SqlString As String = _
                "SELECT a.idKonstrukcijaTla, " & _
                " a.Naziv, " & _
                " b.Naziv AS NazivTip, a.Povrsina, a.Ucalc, b.Udov, a.b" & _
                " FROM (KonstrukcijaTla a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije" & _
                " = b.idTipKonstrukcije)" & _
                "WHERE (a.idProjekt = ?) AND (a.idCona = ?) ORDER BY b.idVrstaKonstrukcije, a.idKonstrukcijaTla"
        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = pCona.Id
        Dim newRow As DataRow

        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("A") = reader.GetValue(3)
                    newRow("U") = reader.GetValue(4)
                    newRow("b") = reader.GetValue(6)
                    newRow("Umax") = reader.GetValue(5)
                    newRow("Ht") = newRow("A") * newRow("U") * newRow("b")
                    If newRow("U") < newRow("Umax") Then
                        newRow("Ustatus") = "1"
                    Else
                        newRow("Ustatus") = "2"
                    End If
                    Me.Rows.Add(newRow)
                    TabelaIzpisTla.Add(CInt(reader.GetValue(0)))
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi konstrukcije za analizo (tla)>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Appends the zone's windows with b fixed at 1, so Ht is A times U, and with a fixed Umax of
    ''' 1.6. Ustatus is left blank, so these windows get no U verdict.
    ''' </summary>
    Public Sub PridobiOkna()
        Dim ukaz As OleDbCommand


        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o oknih
        Dim SqlString As String = "SELECT a.idOkno, a.Naziv, b.Naziv as " & _
                                "NazivTip, a.Povrsina, a.As, a.TopPrehOkna, a.EnergPrehOkna, a.FaktorSencenja, a.Smer, a.Naklon, a.FcOgrevanje, a.FcHlajenje, a.Zascita FROM Okno AS a " & _
                                "INNER JOIN TipOkno AS b ON a.idTipOkno " & _
                                "= b.idTipOkno WHERE " & _
                                "a.idProjekt=? and a.idCona = ? order by idOkno"

        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = pCona.Id
        Dim newRow As DataRow

        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("A") = reader.GetValue(3)
                    newRow("As") = reader.GetValue(4)
                    newRow("U") = reader.GetValue(5)
                    newRow("b") = 1
                    newRow("Smer") = reader.GetValue(8)
                    newRow("Naklon") = reader.GetValue(9)
                    newRow("g") = reader.GetValue(6)
                    ' Fs is read from the Zascita column (index 12), and it alone sets Difstatus:
                    ' a value above 0.5 gives "2", otherwise "1", so 0.5 itself gives "1".
                    newRow("Fs") = reader.GetValue(12)
                    newRow("Ht") = newRow("A") * newRow("U") * newRow("b")
                    newRow("Umax") = 1.6
                    newRow("Ustatus") = ""
                    If newRow("Fs") > 0.5 Then
                        newRow("Difstatus") = "2"
                    Else
                        newRow("Difstatus") = "1"
                    End If
                    Me.Rows.Add(newRow)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi okna za Analizo>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Collects the ids of the zones whose idPovezanaCona is this zone and closes the reader. Only
    ''' then does it query each of those zones, so no reader of its own is open on the shared
    ''' connection while the per-zone queries run.
    ''' </summary>
    Private Sub PridobiVsePovezaneNeogrevaneCone()

        Dim ukaz As OleDbCommand
        'Preberi vse povezane cone
        Dim SqlStringVsi As String = "SELECT a.idCona FROM Cona AS a " & _
                "WHERE a.idProjekt=? AND a.idPovezanaCona=?"

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter


        Dim tempArray As New ArrayList
        Dim tempIdCona As Integer
        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlStringVsi, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idPovezanaCona", OleDb.OleDbType.[Integer])
        param.Value = pCona.Id
        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    tempIdCona = reader.GetValue(0)
                    tempArray.Add(tempIdCona)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi povezane cone>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

        ' parametri za vse neogrevane oz. povezane cone
        Dim i As Short

        For i = 0 To tempArray.Count - 1
            PridobiPodatkeZaNeogrevanoCono(tempArray(i))
        Next
    End Sub

    ''' <summary>
    ''' The b factor is computed once per linked zone from that zone's own Cona object, then applied
    ''' to all of its kind 7 constructions and all of its windows.
    ''' </summary>
    Private Sub PridobiPodatkeZaNeogrevanoCono(ByVal idNeogrevanaCona As Integer)
        Dim b As Double
        'faktor pregrevanja neogrevan prostor
        Dim temp As New Cona(pProjekt, idNeogrevanaCona)
        b = temp.Izracunajb()

        temp = Nothing

        PridobiKonstrukcijeZaNeogrevanoCono(idNeogrevanaCona, b)
        PridobiOknaZaNeogrevanoCono(idNeogrevanaCona, b)

    End Sub



    ''' <summary>
    ''' Appends the linked zone's kind 7 constructions with Ht = A times U times the zone's b; for
    ''' example, 15, 0.4 and 0.5 give 3. Their ids go to TabelaIzpis.
    ''' </summary>
    Private Sub PridobiKonstrukcijeZaNeogrevanoCono(ByVal idNeogrevanaCona As Integer, ByVal b As Double)
        Dim ukaz As OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        Dim SqlString As String = _
        "SELECT a.idKonstrukcija, " & _
        " a.Naziv, " & _
        " b.Naziv AS NazivTip, a.Povrsina, a.Ucalc, b.Udov" & _
        " FROM (Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije" & _
        " = b.idTipKonstrukcije)" & _
        "WHERE (a.idProjekt = ?) AND (a.idCona = ?) AND (b.idVrstaKonstrukcije IN (7))" & _
        "ORDER BY b.idVrstaKonstrukcije, a.idKonstrukcija"
        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = idNeogrevanaCona
        Dim newRow As DataRow
        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("A") = reader.GetValue(3)
                    newRow("U") = reader.GetValue(4)
                    newRow("b") = b
                    newRow("Ht") = newRow("A") * newRow("U") * newRow("b")
                    newRow("Umax") = reader.GetValue(5)
                    If newRow("U") < newRow("Umax") Then
                        newRow("Ustatus") = "1"
                    Else
                        newRow("Ustatus") = "2"
                    End If
                    Me.Rows.Add(newRow)
                    TabelaIzpis.Add(CInt(reader.GetValue(0)))
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi konstrukcije na povezano cono za analizo>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Appends the linked zone's windows with the zone's b and the fixed Umax of 1.6. Unlike the
    ''' zone's own windows, Ustatus comes from comparing U with 1.6 (for example, U = 1.1 gives
    ''' "1"), and As, g, Fs and Difstatus are left unset.
    ''' </summary>
    Public Sub PridobiOknaZaNeogrevanoCono(ByVal idNeogrevanaCona As Integer, ByVal b As Double)
        Dim ukaz As OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o oknih

        Dim SqlString As String = "SELECT a.idOkno, a.Naziv, b.Naziv as " & _
                                "NazivTip, a.Povrsina, a.As, a.TopPrehOkna, a.EnergPrehOkna, a.FaktorSencenja, a.Smer, a.Naklon FROM Okno AS a " & _
                                "INNER JOIN TipOkno AS b ON a.idTipOkno " & _
                                "= b.idTipOkno WHERE " & _
                                "a.idProjekt=? and a.idCona = ? order by idOkno"


        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = idNeogrevanaCona
        Dim newRow As DataRow

        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("A") = reader.GetValue(3)
                    newRow("U") = reader.GetValue(5)
                    newRow("b") = b
                    newRow("Ht") = newRow("A") * newRow("U") * newRow("b")
                    newRow("Umax") = 1.6
                    If newRow("U") < newRow("Umax") Then
                        newRow("Ustatus") = "1"
                    Else
                        newRow("Ustatus") = "2"
                    End If

                    Me.Rows.Add(newRow)
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi okna za povezano cono za Analizo>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
#End Region
End Class
