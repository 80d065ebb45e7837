''' <summary>
''' One opaque construction of a zone (wall, roof, internal wall, partition): its row held as column
''' name to value, its layers (Sloj with idMode 0), the indoor temperature and humidity per month,
''' and pending layer edits saved with Shrani. The U-value and the condensation analysis are in
''' Konstrukcija.Analiza.vb.
''' </summary>
Public Class Konstrukcija
    Private pId As Integer = -1
    Private pKonstrukcija As New Hashtable
    Private pValid As Boolean = False
    Private pNov As Boolean = False

    Private pProjekt As Projekt
    Private pCona As Cona

    Private pSloji As New Sloji(Me)
    ''' <summary>
    ''' Pending layer edits keyed by layer Id, applied by ShraniSloje according to each layer's
    ''' Status.
    ''' </summary>
    Private pTempSloji As New Hashtable
    ''' <summary>
    ''' Twelve rows (Mesec, Temp, Vlaznost) stored in the columns Temp01..12 and Vlaznost01..12.
    ''' A Temp or Vlaznost of 0 means "not entered": the analysis then takes the zone's values.
    ''' </summary>
    Private pMesecniPodatki As DataTable

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' Any key can be read or written. An unknown key reads as Nothing.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pKonstrukcija.Item(ime)
        End Get
        Set(ByVal Value As Object)
            pKonstrukcija.Item(ime) = Value
        End Set
    End Property

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Public Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal value As Cona)
            pCona = value
        End Set
    End Property

    Public ReadOnly Property Sloji() As Sloji
        Get
            Return pSloji
        End Get
    End Property

    Public ReadOnly Property PridobiSloj(ByVal key As Integer) As Sloj
        Get
            Return pTempSloji.Item(key)
        End Get
    End Property

    Public ReadOnly Property Nova() As Boolean
        Get
            Return pNov
        End Get
    End Property

    Public ReadOnly Property MesecniPodatki() As DataTable
        Get
            Return pMesecniPodatki
        End Get
    End Property

    ''' <summary>
    ''' Builds a construction in memory with default values and loads nothing. Id stays -1 until
    ''' it is saved.
    ''' </summary>
    Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal nov As Boolean)
        pNov = nov
        pProjekt = projekt
        pCona = cona
        Me.PripraviTabeloMesecniPodatki()
        Me.InicializirajVrednosti()
    End Sub

    ''' <summary>
    ''' Loads an existing construction and its layers immediately, and throws if loading fails.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        pCona = cona
        Me.PripraviTabeloMesecniPodatki()
        Me.Pridobi()
    End Sub

    Public Sub Pridobi()
        Try
            Me.PridobiKonstrukcijo()
            Me.PridobiSlojeKonstrukcije()
            pAnalizirano = False
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' U, its status and the diffusion verdict are computed from the current layers before the
    ''' row is written, so the list and the envelope analysis read them from the database.
    ''' </summary>
    Public Sub Shrani()
        Me.IzracunajU()
        Me.PripraviDifuzijo()

        If pNov Then
            If Me.VstaviKonstrukcijo Then
                pId = skupni.PridobiIdent
                ' Pending layers get the new parent id before ShraniSloje writes them.
                Me.NastaviIdKonstrukcijaSlojem()
                pNov = False
            End If
        Else
            Me.AzurirajKonstrukcijo()
        End If
        Me.ShraniSloje()
    End Sub

    Public Sub Brisi()
        ' Layers go first. If deleting the construction row then fails, its layers are already gone.
        Me.BrisiSloje()

        Dim sql As String = "Delete FROM Konstrukcija Where idKonstrukcija = ?"
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer).Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši konstrukcijo>" + vbLf + ex.Message)
        End Try
    End Sub

    Private Sub BrisiSloje()
        Dim sql As String = "Delete FROM Sloj Where idKonstrukcija = ? and idMode = 0"
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer).Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši sloje konstrukcije>" + vbLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Layers are keyed by Id. A second layer with an Id already present is ignored, and the first
    ''' instance is kept.
    ''' </summary>
    Public Sub DodajSloj(ByVal inSloj As Sloj)
        If Not pTempSloji.ContainsKey(inSloj.Id) Then
            pTempSloji.Add(inSloj.Id, inSloj)
        End If
        pAnalizirano = False
    End Sub

    Public Sub OdstraniSloj(ByVal insloj As Sloj)
        If pTempSloji.ContainsKey(insloj.Id) Then
            pTempSloji.Remove(insloj.Id)
        End If
        pAnalizirano = False
    End Sub

    ''' <summary>
    ''' Swaps the positions of the layer izbran and the layer idSosed (a neighbour in the list), in
    ''' the layer table and among the pending edits. A layer not yet saved keeps its status
    ''' Shranjen, so it is still inserted and the list reloaded on Shrani.
    ''' </summary>
    Public Sub ZamenjajSloja(ByVal izbran As Sloj, ByVal idSosed As Integer)
        Dim sosed As Sloj = Me.PridobiSloj(idSosed)
        If sosed Is Nothing Then
            sosed = New Sloj(pId, idSosed)
        End If

        Dim poz As Object = izbran("Pozicija")
        izbran("Pozicija") = sosed("Pozicija")
        sosed("Pozicija") = poz

        For Each s As Sloj In New Sloj() {izbran, sosed}
            If s.Status <> Sloj.eStatus.Shranjen Then
                s.Status = Sloj.eStatus.Popravljen
            End If
            Me.DodajSloj(s)
            pSloji.AzurirajSlojPozicija(s)
        Next
    End Sub

    ''' <summary>
    ''' Reloading discards unsaved edits and picks up the Udov of the current regulation. Stored
    ''' Ucalc is compared again without recomputing U, and the database is written only when Status
    ''' changes.
    ''' </summary>
    Public Sub AzurirajPoPravilniku()
        Me.PridobiKonstrukcijo()

        Dim status As Object = Me.pKonstrukcija.Item("Status")

        Me.pKonstrukcija.Item("Status") = IIf(Me.UstrezaU, 1, 2)

        If IsDBNull(status) OrElse Me.pKonstrukcija.Item("Status") <> status Then
            Dim sql As String = "UPDATE Konstrukcija SET Status = ? WHERE (idKonstrukcija = ?)"
            Dim cmd As New OleDb.OleDbCommand(sql, con)
            cmd.Parameters.Add("Status", OleDb.OleDbType.UnsignedTinyInt).Value = Me.pKonstrukcija.Item("Status")
            cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer).Value = pId
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Throw New Exception("<Azuriraj status konstrukcije>" + vbLf + ex.Message)
            End Try
        End If
    End Sub

    Public Sub NewExport(ByVal eds As DataSet)
        Dim sql As String = "SELECT * from Konstrukcija where idKonstrukcija = ?"
        Dim cmd As New OleDb.OleDbCommand(sql, con)
        Dim objDR As OleDb.OleDbDataReader = Nothing
        Dim tabela As New DataTable("Konstrukcija")

        cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer).Value = pId

        Try
            objDR = cmd.ExecuteReader
            tabela.Load(objDR, LoadOption.OverwriteChanges)
            tabela.PrimaryKey = New DataColumn() {tabela.Columns("idKonstrukcija")}
        Catch ex As Exception
            Throw New Exception("<Pridobi konstrukcijo za export>" + vbLf + ex.Message)
        Finally
            If objDR IsNot Nothing Then objDR.Close()
        End Try

        ' Exporting several constructions merges them into one Konstrukcija table.
        If eds.Tables.Contains("Konstrukcija") Then
            eds.Tables.Item("Konstrukcija").Merge(tabela)
        Else
            eds.Tables.Add(tabela)
        End If

        ' Layer ids come from a freshly loaded list, not from pending edits.
        Dim tmpSloji As New Sloji(Me)
        tmpSloji.Pridobi()
        For i As Integer = 0 To tmpSloji.Rows.Count - 1
            Dim tmpSloj As New Sloj(Me.pId, CInt(tmpSloji.Rows(i).Item(0)))
            tmpSloj.NewExport(eds)
        Next
    End Sub

    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim dt As DataTable = eds.Tables.Item("Konstrukcija")

        ' Column 0 is skipped. The remaining columns are copied by caption into this row.
        For i As Int16 = 1 To dt.Columns.Count - 1
            pKonstrukcija.Item(dt.Columns.Item(i).Caption) = dt.Rows(rowNum).Item(i)
        Next
        Dim idK As Integer = dt.Rows(rowNum).Item("idKonstrukcija")
        dt.AcceptChanges()
        dt = Nothing

        ' The insert reads the monthly values from the monthly table.
        For m As Integer = 1 To 12
            pMesecniPodatki.Rows(m - 1)("Temp") = pKonstrukcija(String.Format("Temp{0:00}", m))
            pMesecniPodatki.Rows(m - 1)("Vlaznost") = pKonstrukcija(String.Format("Vlaznost{0:00}", m))
        Next

        ' The linked zone gets its new id when that zone was imported already.
        If Not IsDBNull(pKonstrukcija("idPovezanaCona")) Then
            Dim novId As String = skupni.PridobiImportIdCona(CStr(pKonstrukcija("idPovezanaCona")))
            If novId <> "" Then pKonstrukcija("idPovezanaCona") = CInt(novId)
        End If

        ' The insert always uses this instance's zone and project ids.
        Me.VstaviKonstrukcijo()
        pId = skupni.PridobiIdent
        pNov = False
        Me.PridobiKonstrukcijo()

        Dim sloji As DataRow() = eds.Tables.Item("Sloj").Select("idKonstrukcija = " & idK & " and idMode = 0")
        For i As Integer = 0 To sloji.Length - 1
            Dim sloj As New Sloj(Me.pId, True)
            sloj.NewImport(eds, sloji(i))
        Next
    End Sub

    ''' <summary>
    ''' Defaults for a new construction. idTipKonstrukcije, Rai, Rae, Udov and Opcije come from the
    ''' chosen type (pickTipKonstrukcije or the first type of the kind).
    ''' </summary>
    Private Sub InicializirajVrednosti()
        pKonstrukcija.Item("Naziv") = ""
        pKonstrukcija.Item("Opis") = ""
        pKonstrukcija.Item("Povrsina") = 0
        pKonstrukcija.Item("Smer") = ""
        pKonstrukcija.Item("Prezracevana") = skupni.ePrezracevanje.Neprezracevana
        pKonstrukcija.Item("idPovezanaCona") = -1
        pKonstrukcija.Item("PovezanaCona") = ""
        pKonstrukcija.Item("Status") = 0
        pKonstrukcija.Item("Ucalc") = 0
        pKonstrukcija.Item("b") = 1
        pKonstrukcija.Item("AnalizaOK") = False
        pKonstrukcija.Item("Difuzija") = ""
        pKonstrukcija.Item("idTP") = 0
        pKonstrukcija.Item("Opcije") = 0
    End Sub

    Private Sub PripraviTabeloMesecniPodatki()
        pMesecniPodatki = New DataTable("MesecniPodatki")
        pMesecniPodatki.Columns.Add("Mesec", Type.GetType("System.String"))
        pMesecniPodatki.Columns.Add("Temp", Type.GetType("System.Double"))
        pMesecniPodatki.Columns.Add("Vlaznost", Type.GetType("System.Double"))
        For m As Integer = 0 To 11
            Dim r As DataRow = pMesecniPodatki.NewRow
            r("Mesec") = skupni.Meseci(m)
            r("Temp") = 0
            r("Vlaznost") = 0
            pMesecniPodatki.Rows.Add(r)
        Next
    End Sub

    Private Sub PridobiKonstrukcijo()
        Dim udov As String
        If pProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then
            udov = "Udov1"
        Else
            udov = "Udov"
        End If

        Dim mesecno As String = ""
        For m As Integer = 1 To 12
            mesecno &= String.Format("a.Temp{0:00}, a.Vlaznost{0:00}, ", m)
        Next

        ' Udov or Udov1 is aliased to Udov, so the rest of the class reads "Udov" whatever the
        ' regulation. A missing linked zone reads as -1.
        Dim sql As String = "SELECT a.Naziv, a.Opis, a.Povrsina, a.Smer, a.Prezracevana, iif(a.idPovezanaCona is null, -1, a.idPovezanaCona) as idPovezanaCona, " & _
            "a.idTipKonstrukcije, a.Status, a.Ucalc, a.b, a.AnalizaOK, a.Difuzija, a.idTP, " & mesecno & _
            "b.Naziv AS TipKonstrukcije, b.idVrstaKonstrukcije, b.Opcije, b.Rai, b.Rae, b." & udov & " AS Udov, b.PotSlika, c.Naziv AS PovezanaCona " & _
            "FROM ((Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije = b.idTipKonstrukcije) LEFT JOIN Cona c ON a.idPovezanaCona = c.idCona) " & _
            "WHERE (a.idKonstrukcija = ?)"

        Dim objDR As OleDb.OleDbDataReader = Nothing

        pValid = False
        pKonstrukcija.Clear()
        If pId = -1 Then
            Return
        End If

        Dim cmd As New OleDb.OleDbCommand(sql, con)
        cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer).Value = pId

        Try
            objDR = cmd.ExecuteReader
            If objDR.HasRows Then
                objDR.Read()
                For i As Integer = 0 To objDR.FieldCount - 1
                    Dim ime As String = objDR.GetName(i)
                    Dim vrednost As Object = objDR.GetValue(i)
                    If ime Like "Temp##" Then
                        pMesecniPodatki.Rows(CInt(ime.Substring(4)) - 1)("Temp") = IIf(IsDBNull(vrednost), 0, vrednost)
                    ElseIf ime Like "Vlaznost##" Then
                        pMesecniPodatki.Rows(CInt(ime.Substring(8)) - 1)("Vlaznost") = IIf(IsDBNull(vrednost), 0, vrednost)
                    Else
                        pKonstrukcija.Item(ime) = vrednost
                    End If
                Next
                If IsDBNull(pKonstrukcija("PovezanaCona")) Then pKonstrukcija("PovezanaCona") = ""
                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi konstrukcijo>" + vbLf + ex.Message)
        Finally
            If objDR IsNot Nothing Then objDR.Close()
        End Try
    End Sub

    Private Sub PridobiSlojeKonstrukcije()
        Me.pSloji.Pridobi()
        ' Reloading layers drops all pending edits.
        Me.pTempSloji.Clear()
    End Sub

    ''' <summary>
    ''' Status 1 (Shranjen) inserts a new layer and reloads the list afterwards, so the grid gets
    ''' the real ids; 2 (Popravljen) updates and 3 (Izbrisan) deletes.
    ''' </summary>
    Private Sub ShraniSloje()
        Dim ponovnoPridobi As Boolean = False

        For Each item As DictionaryEntry In Me.pTempSloji
            Dim s As Sloj = DirectCast(item.Value, Sloj)
            Select Case s.Status
                Case Sloj.eStatus.Shranjen
                    s.Shrani()
                    ponovnoPridobi = True
                Case Sloj.eStatus.Popravljen
                    s.Shrani()
                Case Sloj.eStatus.Izbrisan
                    s.Brisi()
            End Select
        Next

        If ponovnoPridobi Then
            Me.PridobiSlojeKonstrukcije()
        Else
            Me.pTempSloji.Clear()
        End If
    End Sub

    Private Sub NastaviIdKonstrukcijaSlojem()
        For Each item As DictionaryEntry In Me.pTempSloji
            DirectCast(item.Value, Sloj).KonstrukcijaId = pId
        Next
    End Sub

    ''' <summary>
    ''' The parameters of VstaviKonstrukcijo and AzurirajKonstrukcijo, in the order of their column
    ''' lists: the row's own fields, then Temp01, Vlaznost01 … Temp12, Vlaznost12.
    ''' </summary>
    Private Sub DodajParametre(ByVal cmd As OleDb.OleDbCommand)
        With cmd.Parameters
            .Add("Naziv", OleDb.OleDbType.VarChar, 50).Value = pKonstrukcija("Naziv")
            .Add("Opis", OleDb.OleDbType.LongVarChar).Value = pKonstrukcija("Opis")
            .Add("Povrsina", OleDb.OleDbType.Double).Value = pKonstrukcija("Povrsina")
            .Add("Smer", OleDb.OleDbType.VarChar, 2).Value = pKonstrukcija("Smer")
            .Add("Prezracevana", OleDb.OleDbType.UnsignedTinyInt).Value = pKonstrukcija("Prezracevana")
            .Add("idPovezanaCona", OleDb.OleDbType.Integer).Value = pKonstrukcija("idPovezanaCona")
            .Add("idTipKonstrukcije", OleDb.OleDbType.Integer).Value = pKonstrukcija("idTipKonstrukcije")
            .Add("Status", OleDb.OleDbType.UnsignedTinyInt).Value = pKonstrukcija("Status")
            .Add("Ucalc", OleDb.OleDbType.Double).Value = pKonstrukcija("Ucalc")
            .Add("b", OleDb.OleDbType.Double).Value = pKonstrukcija("b")
            .Add("AnalizaOK", OleDb.OleDbType.Boolean).Value = pKonstrukcija("AnalizaOK")
            .Add("Difuzija", OleDb.OleDbType.VarChar, 255).Value = pKonstrukcija("Difuzija")
            .Add("idTP", OleDb.OleDbType.Integer).Value = pKonstrukcija("idTP")
            For m As Integer = 1 To 12
                .Add(String.Format("Temp{0:00}", m), OleDb.OleDbType.Double).Value = pMesecniPodatki.Rows(m - 1)("Temp")
                .Add(String.Format("Vlaznost{0:00}", m), OleDb.OleDbType.Double).Value = pMesecniPodatki.Rows(m - 1)("Vlaznost")
            Next
        End With
    End Sub

    Private Shared Function MesecniStolpci(ByVal oblika As String) As String
        Dim s As String = ""
        For m As Integer = 1 To 12
            s &= String.Format(oblika, String.Format("Temp{0:00}", m)) & String.Format(oblika, String.Format("Vlaznost{0:00}", m))
        Next
        Return s
    End Function

    Private Function VstaviKonstrukcijo() As Boolean
        Dim sql As String = "INSERT INTO Konstrukcija (Naziv, Opis, Povrsina, Smer, Prezracevana, idPovezanaCona, idTipKonstrukcije, Status, Ucalc, b, AnalizaOK, Difuzija, idTP, " & _
            MesecniStolpci("{0}, ") & "idCona, idProjekt) VALUES (" & String.Join(", ", Enumerable.Repeat("?", 39)) & ")"
        Dim cmd As New OleDb.OleDbCommand(sql, con)

        Me.DodajParametre(cmd)
        cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer).Value = pCona.Id
        cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer).Value = pProjekt.Id

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi konstrukcijo>" + vbLf + ex.Message)
        End Try

        Return True
    End Function

    Private Sub AzurirajKonstrukcijo()
        Dim sql As String = "UPDATE Konstrukcija SET Naziv = ?, Opis = ?, Povrsina = ?, Smer = ?, Prezracevana = ?, idPovezanaCona = ?, idTipKonstrukcije = ?, Status = ?, Ucalc = ?, b = ?, AnalizaOK = ?, Difuzija = ?, idTP = ?, " & _
            MesecniStolpci("{0} = ?, ").TrimEnd(" "c, ","c) & " WHERE (idKonstrukcija = ?)"
        Dim cmd As New OleDb.OleDbCommand(sql, con)

        Me.DodajParametre(cmd)
        cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer).Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj konstrukcijo>" + vbLf + ex.Message)
        End Try
    End Sub

End Class
