Partial Public Class SistemOgrevanja

#Region "Spremenljivke"

    Private pNov As Boolean = False

    ''' <summary>
    ''' Monthly totals of the analysis, rebuilt for every month: electricity of the type 18
    ''' generators (Eeg) and of the heat pump for heating (pEtc), for hot water (pEtcw) and its
    ''' auxiliary drive (pWtc).
    ''' </summary>
    Private Eeg As Double
    Private pEtc As Double
    Private pEtcw As Double
    Private pWtc As Double

    ' Hot-water twins of sumQhsl, sumQhgl and sumQloadhsol and of Qdsoll.
    Public sumQwsl As Double
    Public sumQwgl As Double
    Public sumQloadwsol As Double
    Public Qoutsolw() As Double

#End Region

#Region "Konstruktorji"

    ''' <summary>
    ''' A new system: the id stays -1 until Shrani inserts it.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)
        pId = -1
        pNov = nov
        pProjekt = projekt
        Pripravi()
        ' The empty zone table with its columns, ready for UskladiTabeloCone.
        PridobiCone()
    End Sub

    ''' <summary>
    ''' A stored system, loaded at once.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        Pripravi()
        Pridobi()
    End Sub

    Private Sub Pripravi()
        pPodatki = New Hashtable
        brisaneCone = New ArrayList
        ReDim pQnh(11), pQw(11), meseciZaIzracun(11), meseciZaIzracunW(11), pX200(11), pX300(11)
        ReDim OVE(11), Toplota(11), ToplotaW(11), ElektricnaEnergija(11), ElektricnaEnergijaW(11)
        ReDim Qdsoll(11), QdsollW(11), Qdrhhsol(11), QdrhhsolW(11), Qoutsolw(11)
        ' One slot per kind of renewable exception that the generators add to (0 to 4).
        ReDim Izjeme(4)
        InitVrednosti()
    End Sub

#End Region

#Region "Lastnosti"

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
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

    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal value As Object)
            pPodatki(ime) = value
        End Set
    End Property

    Public ReadOnly Property ToplaVoda() As Boolean
        Get
            Return CBool(pPodatki("toplaVoda"))
        End Get
    End Property

    ''' <summary>
    ''' 0 for a system entered by hand, otherwise the wizard type (TipTV) it came from.
    ''' </summary>
    Public ReadOnly Property TipVnosa() As Integer
        Get
            Return CInt(pPodatki("TipVnosa"))
        End Get
    End Property

    ''' <summary>
    ''' The zones of the system with their hot-water demand (see PridobiCone).
    ''' </summary>
    Public ReadOnly Property SistemCone() As DataTable
        Get
            If tSistemCone Is Nothing Then PridobiCone()
            Return tSistemCone
        End Get
    End Property

    ''' <summary>
    ''' True when more than one generator other than a solar one is stored.
    ''' </summary>
    Public ReadOnly Property DvaGeneratorja() As Boolean
        Get
            Return GT(False).stGen > 1
        End Get
    End Property

    ''' <summary>
    ''' Set by Qn: True when any zone of the system is heated with interruptions.
    ''' </summary>
    Public ReadOnly Property OgrevanoSPrekinitvami() As Boolean
        Get
            Return pOgrevanoPrekinitve
        End Get
    End Property

    ''' <summary>
    ''' Indoor temperature of month mesec (0 to 11), as Qn found it over the zones: the lowest
    ''' heating temperature in the project's heating months, otherwise the lower summer one.
    ''' </summary>
    Public ReadOnly Property NotranjaTemperatura(ByVal mesec As Integer) As Double
        Get
            If pProjekt.JeMesecZaOgrevanje(mesec + 1, pQnh(mesec)) Then Return pMinTemp
            Return pMinTempP
        End Get
    End Property

    ''' <summary>
    ''' Design mean temperature of the heating water: the highest (flow + return) / 2 among the
    ''' emitter types of the system, e.g. 55/45 radiators give 50.
    ''' </summary>
    Public ReadOnly Property Temperatura() As Double
        Get
            Dim t As Double = 0
            For Each o As Ogrevalo In OgrevalaZaAnalizo()
                t = Math.Max(t, (CDbl(o("TVA")) + CDbl(o("TRA"))) / 2)
            Next
            Return t
        End Get
    End Property

    ''' <summary>
    ''' Emitter exponent for the distribution temperatures: the largest FaktorNZaRazvod of the
    ''' emitters, kept in tmpFaktorNRazvod as Qheml keeps it during the analysis.
    ''' </summary>
    Public ReadOnly Property FaktorNRazvod() As Double
        Get
            If tmpFaktorNRazvod = 0 Then
                For Each o As Ogrevalo In OgrevalaZaAnalizo()
                    tmpFaktorNRazvod = Math.Max(tmpFaktorNRazvod, o.FaktorNZaRazvod)
                Next
            End If
            Return tmpFaktorNRazvod
        End Get
    End Property

    ''' <summary>
    ''' Number of dwellings in the residential zones (PrikazVConi 3) of the system.
    ''' </summary>
    Public ReadOnly Property skupnoSteviloStanovanj() As Integer
        Get
            Dim n As Integer = 0
            For Each r As DataRow In SistemCone.Rows
                If r("PrikazVConi") = 3 AndAlso Not IsDBNull(r("stStanovanj")) Then n += CInt(r("stStanovanj"))
            Next
            Return n
        End Get
    End Property

    ''' <summary>
    ''' Yearly heating demand of the zones, the sum of the monthly values Qn gathered.
    ''' </summary>
    Public ReadOnly Property LetnaVrednostQnh() As Double
        Get
            Dim vsota As Double = 0
            For i As Integer = 0 To 11
                vsota += pQnh(i)
            Next
            Return vsota
        End Get
    End Property

    ''' <summary>
    ''' The emitters prepared for the analysis, or the stored ones before it.
    ''' </summary>
    Private Function OgrevalaZaAnalizo() As ArrayList
        If pObjOg IsNot Nothing Then Return pObjOg
        Return Ogrevala(False).ToObjectCollection()
    End Function

#End Region

#Region "Pridobi, shrani, briši"

    ''' <summary>
    ''' A system not yet stored (id -1) keeps the values it was given, e.g. by the wizard.
    ''' </summary>
    Public Sub Pridobi()
        If pId = -1 Then Exit Sub
        Dim sql As String = "SELECT a.idProjekt, a.idCona, a.Naziv, a.StGen, a.StHra, a.Vezava, a.idVrsta, a.Prioriteta, " & _
            "a.toplaVoda, a.TipVnosa, a.privzeteVrednosti, a.TempTV, a.TempHV FROM SistemOgrevanje a WHERE a.idSistem=?"
        Dim cmd As New OleDb.OleDbCommand(sql, skupni.con)
        Dim rdr As OleDb.OleDbDataReader = Nothing
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Try
            rdr = cmd.ExecuteReader()
            If rdr.HasRows Then
                rdr.Read()
                For i As Integer = 0 To rdr.FieldCount - 1
                    If IsDBNull(rdr.GetValue(i)) Then
                        pPodatki(rdr.GetName(i)) = ""
                    Else
                        pPodatki(rdr.GetName(i)) = rdr.GetValue(i)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sistem ogrevanja>" & vbLf & ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
        pPodatki("NazivCone") = ""
        If pPodatki("idCona") <> "" Then
            Dim c As New cone(pProjekt)
            c.PridobiPoVecId(pPodatki("idCona"))
            pPodatki("NazivCone") = c.VrniNazive()
        End If
        PridobiFiltre()
        PridobiTabelaricneVrednosti()
        ' Refreshes StGenB, the number of stored generators other than solar ones.
        GT(True)
        PridobiCone()
    End Sub

    ''' <summary>
    ''' Values of the code tables for the ids the system holds: the name of its kind (idVrsta).
    ''' </summary>
    Public Sub PridobiTabelaricneVrednosti()
        pPodatki("Vrsta") = ""
        If pPodatki("idVrsta") Is Nothing OrElse pPodatki("idVrsta") <= 0 Then Exit Sub
        Dim cmd As New OleDb.OleDbCommand("SELECT Naziv FROM VrstaOgrevalnegaSistema WHERE Id=?", skupni.con)
        cmd.Parameters.Add("Id", OleDb.OleDbType.Integer).Value = pPodatki("idVrsta")
        Try
            Dim naziv As Object = cmd.ExecuteScalar()
            If naziv IsNot Nothing AndAlso Not IsDBNull(naziv) Then pPodatki("Vrsta") = naziv
        Catch ex As Exception
            Throw New Exception("<Pridobi vrsto sistema ogrevanja>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the system, then its zone rows (new, changed and removed ones).
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            If VstaviSistem() Then
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
        If tSistemCone IsNot Nothing Then TabelaConeToDB()
    End Sub

    ''' <summary>
    ''' Deletes the system with its zone rows, generators, storages, distribution and emitters.
    ''' </summary>
    Public Sub Brisi()
        BrisiSistemCona()
        BrisiGeneratorje()
        BrisiHranilnike()
        BrisiRS()
        BrisiOgrevala()
        Dim cmd As New OleDb.OleDbCommand("Delete FROM SistemOgrevanje WHERE idSistem = ?", skupni.con)
        cmd.Parameters.Add("idSistem", OleDb.OleDbType.Integer).Value = pId
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši sistem ogrevanja>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes an edited cell of the zone grid: row is the zone row, col the column of SistemCone
    ''' (4 toplota, 5 dni). A stored row is marked changed (status 2).
    ''' </summary>
    Public Sub setData(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        Dim r As DataRow = SistemCone.Rows(row)
        r(col) = data
        If r("status") = 1 Then r("status") = 2
    End Sub

#End Region

End Class
