''' <summary>
''' Holds one hot-water distribution system record as a name-keyed bag of field values, loads,
''' inserts, updates and deletes it through the shared OleDb connection, and computes its monthly
''' heat losses and auxiliary pump energy. Either constructor fills the bag: one with defaults for a
''' new record, the other from the database by id, which also loads the linked zones. The monthly
''' loss functions store each partial result back into the bag under its own name, and Qrwhd reads
''' those stored values rather than recomputing them. So for a given month, Qwdl and Wdaux must run
''' before Qrwhd, or Qrwhd mixes results from an earlier month or the initial defaults. Export and
''' import move the raw table row through a DataSet keyed by idRSTV.
''' </summary>
Public Class RazvodniSistemTV
    Private pId As Integer = -1
    ''' <summary>
    ''' Field values keyed by column name; Pridobi stores database nulls as "", and the loss
    ''' functions add their results here under keys such as "Qwdl" and "Wdaux".
    ''' </summary>
    Private pPodatki As New Hashtable
    Private pValid As Boolean = False
    ''' <summary>
    ''' Decides in Shrani whether to insert or update; cleared once an insert succeeds.
    ''' </summary>
    Private pNov As Boolean = False
    Private pSistem As SistemTV
    ''' <summary>
    ''' Bag keys for grid column 2, indexed by row minus one, so grid rows run 1 to 8.
    ''' </summary>
    Private col2Strings As String() = {"mocCrpalka", "lv", "ls", "lsl", "topPrehHor", "topPrehDvig", "topPrehPriklj", "delezVNP"}
    ''' <summary>
    ''' Grid column 4 maps only row 1 to a key; the blank entries make getData return "" for the
    ''' other rows.
    ''' </summary>
    Private col4Strings As String() = {"stCrpalka", "", "", "", "", "", "", ""}

    ''' <summary>
    ''' Linked Cona objects keyed by integer zone id, filled by PridobiCone from the comma-separated
    ''' idCona value.
    ''' </summary>
    Private pPovezaneCone As New Hashtable
    ''' <summary>
    ''' Cached result of pSistem.MaxD; zero means not fetched yet, see maxD.
    ''' </summary>
    Private td As Double = 0

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal Value As Integer)
            pId = Value
        End Set
    End Property
    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' Reads or writes any bag value by column name; an unknown name reads as Nothing, and a write
    ''' adds the key.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property
    Public Property Sistem() As SistemTV
        Get
            Return pSistem
        End Get
        Set(ByVal Value As SistemTV)
            pSistem = Value
        End Set
    End Property

    Public ReadOnly Property PovezaneCone() As System.Collections.Hashtable
        Get
            Return pPovezaneCone
        End Get
    End Property

    ''' <summary>
    ''' True only when a loss percentage is given and the horizontal pipe length is zero; Qwdl and
    ''' Qrwhd then use the percentage instead of the pipe-by-pipe terms.
    ''' </summary>
    Public ReadOnly Property IzracunQwdlZIzgubami() As Boolean
        Get
            If pPodatki("izgubeRS") > 0 AndAlso pPodatki("lv") = 0 Then
                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' The nov flag is kept so that Shrani inserts this record instead of updating it.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV, ByVal nov As Boolean)
        pNov = nov
        pSistem = sistem
        InitVrednosti()
    End Sub
    ''' <summary>
    ''' Loads the stored record at once; a missing id leaves Valid false.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemTV, ByVal id As Integer)
        pId = id
        pSistem = sistem
        Pridobi()
    End Sub

    ''' <summary>
    ''' With the default id of -1 nothing is queried and the bag keeps its current contents.
    ''' </summary>
    Public Sub Pridobi()
        If pId = -1 Then Return

        Dim sql As String = "" _
         & "SELECT a.idCona, a.naziv, a.pogoniVProstoru, a.mocCrpalka, a.stCrpalka, a.izgubeRS, a.delezVNP, " _
         & "a.cirkulacija, a.idLegaRazvoda, d.Naziv as LegaRazvoda, " _
         & "a.izoliraniCevovodi, a.lv, a.ls, a.lsl, a.topPrehHor, a.topPrehDvig, a.topPrehPriklj, a.privzeteVrednosti " _
         & "FROM RazvodniSistemTV a INNER JOIN LegaRazvoda d on a.idLegaRazvoda = d.Id " _
         & "WHERE a.idRSTV=?"
        Dim ukaz As OleDb.OleDbCommand
        Dim bralec As OleDb.OleDbDataReader = Nothing
        ' Reset before the query so that Valid reports only whether this call found a row.
        pValid = False
        Dim i As Short
        pPodatki.Clear()
        ukaz = New OleDb.OleDbCommand(sql, skupni.con)
        Dim par As OleDb.OleDbParameter
        par = ukaz.Parameters.Add("idRSTV", OleDb.OleDbType.Integer)
        par.Value = pId
        Try
            bralec = ukaz.ExecuteReader
            If bralec.HasRows = True Then
                bralec.Read()
                For i = 0 To bralec.FieldCount - 1
                    ' Nulls become "" so that later checks such as the idCona test compare against
                    ' an empty string.
                    If IsDBNull(bralec.GetValue(i)) = True Then
                        pPodatki(bralec.GetName(i)) = ""
                    Else
                        pPodatki(bralec.GetName(i)) = bralec.GetValue(i)
                    End If
                Next
                pValid = True
            End If
            ' idCona holds a comma-separated list of zone ids; their names are joined into
            ' NazivCone through the cone list.
            If pPodatki("idCona") <> "" Then
                Dim seznamCon As New cone(pSistem.Projekt)
                seznamCon.PridobiPoVecId(pPodatki("idCona"))
                pPodatki("NazivCone") = seznamCon.VrniNazive
            End If
            PridobiCone()
            PridobiTabelaricneVrednosti()
        Catch ex As Exception
            ' Any failure, including one in zone loading, is rethrown with a tag naming this
            ' operation and the inner message.
            Throw New Exception("<Pridobi razvodni sistem>" & vbNewLine & ex.Message)
        Finally
            If bralec IsNot Nothing Then bralec.Close()
        End Try

    End Sub
    Public Sub PridobiTabelaricneVrednosti()
    End Sub
    ''' <summary>
    ''' Splits idCona on commas and builds one Cona per id; "3,7" gives two entries keyed 3 and 7. A
    ''' repeated id makes Hashtable.Add throw, and a non-numeric part makes CInt throw.
    ''' </summary>
    Public Sub PridobiCone()
        pPovezaneCone.Clear()
        If pPodatki("idCona") <> "" Then
            Dim nazivSplit() As String
            nazivSplit = Split(pPodatki("idCona"), ",")
            Dim povezanaCona As Cona
            For i As Short = 0 To nazivSplit.Count - 1
                povezanaCona = New Cona(Sistem.Projekt, CInt(nazivSplit(i)))
                pPovezaneCone.Add(CInt(nazivSplit(i)), povezanaCona)
            Next
        End If
    End Sub
    ''' <summary>
    ''' A new record is inserted and then takes its id from skupni.PridobiIdent; a stored one is
    ''' updated by pId.
    ''' </summary>
    Public Sub Shrani()
        If pNov Then
            If VstaviSistem() Then
                pId = skupni.PridobiIdent
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
    End Sub
    Public Sub Brisi()
        Dim sql As String = "Delete FROM RazvodniSistemTV WHERE idRSTV = ?"
        Dim ukaz As OleDb.OleDbCommand
        ukaz = New OleDb.OleDbCommand(sql, skupni.con)
        Dim par As OleDb.OleDbParameter
        ' OleDb binds "?" placeholders by position, so the parameter name here does not have to
        ' match the column.
        par = ukaz.Parameters.Add("idRS", OleDb.OleDbType.Integer)
        par.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši razvodni sistem>" & vbNewLine & ex.Message)
        End Try
    End Sub
    Public Function PogoniVProstoru() As Double
        Return pPodatki("pogoniVProstoru")
    End Function
    ''' <summary>
    ''' Returns the system's zone ids that no distribution system of the same system uses yet, plus
    ''' this record's own zones, so an edit form can offer both. Example: system zones "1,2,3",
    ''' stored rows with "1" and "2", this record "2": used becomes "1,2", zone 3 is free, and the
    ''' result is "3,2".
    ''' </summary>
    Public Function NeuporabljeneCone() As String
        NeuporabljeneCone = ""
        Dim conaSistem As String = ""

        conaSistem = Sistem("idCona")
        Dim coneSistema() As String = conaSistem.Split(",")


        Dim sql As String = "SELECT idCona FROM RazvodniSistemTV WHERE idSistem = ?"
        Dim ukaz As OleDb.OleDbCommand
        Dim bralec As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(sql, skupni.con)
        Dim par As OleDb.OleDbParameter
        par = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        par.Value = pSistem.Id
        Dim conaUporabljena As String = ""
        Try
            bralec = ukaz.ExecuteReader
            If bralec.HasRows = True Then
                Do While bralec.Read
                    ' Builds a comma-separated list of every idCona string for this system, this
                    ' record's own row included.
                    conaUporabljena &= bralec.GetValue(0) + ","
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi razvodne sisteme>" & vbNewLine & ex.Message)
        Finally
            If bralec IsNot Nothing Then bralec.Close()
        End Try

        If conaUporabljena.Length > 0 Then
            conaUporabljena = conaUporabljena.Substring(0, conaUporabljena.Length - 1)
        End If
        ' With no rows this yields a single empty string, so no system zone is treated as used.
        Dim straneCone() As String = conaUporabljena.Split(",")

        For Each idCone As String In coneSistema
            ' Exact string match per id, so ids must be written the same way in both lists.
            If Not straneCone.Contains(idCone) Then
                NeuporabljeneCone += idCone + ","
            End If
        Next

        ' When this record has no zones the trailing comma is trimmed; otherwise the comma left by
        ' the loop separates the free ids from this record's own list.
        If Me("idCona") = "" Then
            If NeuporabljeneCone.Length > 0 Then
                NeuporabljeneCone = NeuporabljeneCone.Substring(0, NeuporabljeneCone.Length - 1)
            End If
        Else
            NeuporabljeneCone = NeuporabljeneCone & Me("idCona")
        End If
    End Function
#Region "DinTO"
    ''' <summary>
    ''' From June through September the inside temperature is fixed at 22. In other months it is the
    ''' gross-volume-weighted mean of the linked zones. For example, 100 m3 at 20 and 300 m3 at 24
    ''' give (2000 + 7200) / 400 = 23. With no linked volume there is nothing to weigh, and it is 0.
    ''' </summary>
    Public Function Ti(ByVal mesec As Integer) As Double
        If mesec >= 6 AndAlso mesec <= 9 Then
            Return 22
        End If
        Dim zmnozkiTempVol As Double = 0
        Dim prostorniny As Double = 0
        Dim jaz As DictionaryEntry
        Dim povezanaCona As Cona
        For Each jaz In pPovezaneCone
            povezanaCona = CType(jaz.Value, Cona)
            zmnozkiTempVol += povezanaCona("BrutoVolumen") * povezanaCona("NotranjaTemp")
            prostorniny += povezanaCona("BrutoVolumen")
        Next
        If prostorniny = 0 Then Return 0
        Return zmnozkiTempVol / prostorniny
    End Function

    ''' <summary>
    ''' With circulation the value is a fixed 50; without it, a fixed value given by the constant
    ''' expression below.
    ''' </summary>
    Public Function Tvm() As Double
        If pPodatki("cirkulacija") = True Then
            Return 50
        Else
            Return 23 * Math.Pow(0.255, -0.2)
        End If
    End Function
    ''' <summary>
    ''' With circulation the result is 24 minus the system's Z, e.g. Z = 16 gives 8; if Z is above
    ''' 24 the difference is negative and 24 is used. Without circulation it is always 24.
    ''' </summary>
    Public Function Thd() As Double
        If pPodatki("cirkulacija") = True Then
            Dim de As Double = 24 - Me.pSistem.Z
            If de < 0 Then
                Return 24
            Else
                Return de
            End If
        Else
            Return 24
        End If
    End Function
#End Region

    ''' <summary>
    ''' Fetches pSistem.MaxD once and reuses it; pass recalc to refresh. A genuine MaxD of zero is
    ''' fetched again on every call.
    ''' </summary>
    Private Function maxD(Optional ByVal recalc As Boolean = False) As Double
        If recalc OrElse td = 0 Then
            td = pSistem.MaxD
        End If
        Return td
    End Function

    ''' <summary>
    ''' With the percentage path, qw = 1000 and izgubeRS = 10 give 100. Otherwise the result is the
    ''' sum of the four pipe terms, each of which also stores its own value in the bag.
    ''' </summary>
    Public Function Qwdl(ByVal mesec As Integer, ByVal qw As Double) As Double
        If IzracunQwdlZIzgubami Then
            pPodatki("Qwdl") = (qw * pPodatki("izgubeRS")) / 100
        Else
            pPodatki("Qwdl") = Qwdlw0(mesec) + Qwdlvn(mesec) + Qwdls(mesec) + Qwdlsl(mesec)
        End If
        Return pPodatki("Qwdl")
    End Function
    Public Function Qwdlw0(ByVal mesec As Integer) As Double
        ' Horizontal-pipe loss for the share outside the delezVNP percentage: delezVNP = 25 keeps
        ' 0.75 of the term here and moves 0.25 to Qwdlvn. The temperature difference is clamped at
        ' zero, so months when Ti reaches Tvm add nothing; the month is 1-based and shifted to
        ' index stDniMesec.
        pPodatki("Qwdlw0") = (pPodatki("topPrehHor") * pPodatki("lv") * Math.Max(0, Tvm() - Ti(mesec)) * maxD() * stDniMesec(mesec - 1) * Thd() * (1 - (pPodatki("delezVNP") / 100))) / 1000
        Return pPodatki("Qwdlw0")
    End Function

    Public Function Qwdlvn(ByVal mesec As Integer) As Double
        ' Loss of the same horizontal pipes for the delezVNP share, against a fixed 13 instead of
        ' Ti; this difference is not clamped at zero.
        pPodatki("Qwdlvn") = (pPodatki("topPrehHor") * pPodatki("lv") * (Tvm() - 13) * maxD() * stDniMesec(mesec - 1) * Thd() * (pPodatki("delezVNP") / 100)) / 1000
        Return pPodatki("Qwdlvn")
    End Function

    Public Function Qwdls(ByVal mesec As Integer) As Double
        ' Vertical-pipe loss from topPrehDvig and length ls, with the same clamped temperature
        ' difference, day count, Thd and /1000 scaling as Qwdlw0.
        pPodatki("Qwdls") = pPodatki("topPrehDvig") * pPodatki("ls") * Math.Max(0, Tvm() - Ti(mesec)) * maxD() * stDniMesec(mesec - 1) * Thd() / 1000
        Return pPodatki("Qwdls")
    End Function
    Public Function Qwdlsl(ByVal mesec As Integer) As Double
        ' Connection-pipe loss from topPrehPriklj and length lsl, built the same way as Qwdls.
        pPodatki("Qwdlsl") = pPodatki("topPrehPriklj") * pPodatki("lsl") * Math.Max(0, Tvm() - Ti(mesec)) * maxD() * stDniMesec(mesec - 1) * Thd() / 1000
        Return pPodatki("Qwdlsl")
    End Function
    ''' <summary>
    ''' Reads the values that Qwdl and Wdaux stored for the month, so both must run first. On the
    ''' percentage path only the part outside delezVNP counts, e.g. Qwdl 100 with delezVNP 20 gives
    ''' 80. Otherwise Qwdlvn is left out of the sum.
    ''' </summary>
    Public Function Qrwhd(ByVal mesec As Integer) As Double
        Dim RS As Double
        If IzracunQwdlZIzgubami Then
            RS = pPodatki("Qwdl") * (1 - pPodatki("delezVNP") / 100)
        Else
            RS = pPodatki("Qwdlw0") + pPodatki("Qwdls") + pPodatki("Qwdlsl")
        End If

        Dim moc As Double
        ' A quarter of the pump energy is added only when pogoniVProstoru is set, e.g. Wdaux 8
        ' adds 2.
        If pPodatki("pogoniVProstoru") Then
            moc = 0.25 * pPodatki("Wdaux")
        Else
            moc = 0
        End If
        Return RS + moc
    End Function
    Public Function Wdaux(ByVal mesec As Integer) As Double
        ' Pump power times pump count times days in the month times the system's Z, scaled by
        ' 0.001; 40 × 1 × 30 × 24 × 0.001 = 28.8.
        pPodatki("Wdaux") = (pPodatki("mocCrpalka") * pPodatki("stCrpalka") * stDniMesec(mesec - 1) * Me.pSistem.Z * 0.001)
        Return pPodatki("Wdaux")
    End Function

    ''' <summary>
    ''' Defaults for a new record; the pump count starts at 1, so Wdaux then depends only on
    ''' mocCrpalka.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idSistem") = -1
        pPodatki("idProjekt") = -1
        pPodatki("idCona") = ""
        pPodatki("naziv") = ""
        pPodatki("pogoniVProstoru") = False
        pPodatki("mocCrpalka") = 0
        pPodatki("stCrpalka") = 1
        pPodatki("izgubeRS") = 0
        pPodatki("delezVNP") = 0
        pPodatki("cirkulacija") = False
        pPodatki("idLegaRazvoda") = 0
        pPodatki("LegaRazvoda") = ""
        pPodatki("izoliraniCevovodi") = False
        pPodatki("lv") = 0
        pPodatki("ls") = 0
        pPodatki("lsl") = 0
        pPodatki("topPrehHor") = 0
        pPodatki("topPrehDvig") = 0
        pPodatki("topPrehPriklj") = 0
        pPodatki("privzeteVrednosti") = False
    End Sub

    ''' <summary>
    ''' Returns True after a successful insert and throws otherwise, so Shrani's False branch is
    ''' never reached through a return value.
    ''' </summary>
    Private Function VstaviSistem() As Boolean
        Dim Sql As String
        Sql = "INSERT INTO RazvodniSistemTV " _
            & "(idSistem, idProjekt, idCona, naziv, pogoniVProstoru, mocCrpalka, stCrpalka, izgubeRS, delezVNP, cirkulacija, izoliraniCevovodi, idLegaRazvoda, lv, ls, lsl, topPrehHor, topPrehDvig, topPrehPriklj, privzeteVrednosti) " _
            & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim ukaz As OleDb.OleDbCommand
        ukaz = New OleDb.OleDbCommand(Sql, skupni.con)
        Dim par, parProjekt, parCona, parNaziv, parpogoniVProstoru, parmocCrpalka As OleDb.OleDbParameter, parstCrpalka As OleDb.OleDbParameter, parizgubeRS As OleDb.OleDbParameter, pardelezVNP, pariraniCevovodi, parLegaRazvoda As OleDb.OleDbParameter
        Dim parlv, parls, parlsl, partopPrehHor, partopPrehDvig, partopPrehPriklj As OleDb.OleDbParameter, parprivzeteVrednosti As OleDb.OleDbParameter
        ' The parameters must be added in the same order as the column list, because OleDb fills
        ' the "?" placeholders by position.
        par = ukaz.Parameters.Add("idSistem", OleDb.OleDbType.Integer)
        par.Value = pSistem.Id
        parProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        parProjekt.Value = pSistem.Projekt.Id
        parCona = ukaz.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        parCona.Value = pPodatki("idCona")
        parNaziv = ukaz.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        parNaziv.Value = pPodatki("naziv")
        parpogoniVProstoru = ukaz.Parameters.Add("pogoniVProstoru", OleDb.OleDbType.Boolean)
        parpogoniVProstoru.Value = pPodatki("pogoniVProstoru")
        parmocCrpalka = ukaz.Parameters.Add("mocCrpalka", OleDb.OleDbType.Double)
        parmocCrpalka.Value = pPodatki("mocCrpalka")
        parstCrpalka = ukaz.Parameters.Add("stCrpalka", OleDb.OleDbType.Integer)
        parstCrpalka.Value = pPodatki("stCrpalka")
        parizgubeRS = ukaz.Parameters.Add("izgubeRS", OleDb.OleDbType.Double)
        parizgubeRS.Value = pPodatki("izgubeRS")

        pardelezVNP = ukaz.Parameters.Add("delezVNP", OleDb.OleDbType.Double)
        pardelezVNP.Value = pPodatki("delezVNP")
        par = ukaz.Parameters.Add("cirkulacija", OleDb.OleDbType.Boolean)
        par.Value = pPodatki("cirkulacija")
        pariraniCevovodi = ukaz.Parameters.Add("izoliraniCevovodi", OleDb.OleDbType.Boolean)
        pariraniCevovodi.Value = pPodatki("izoliraniCevovodi")
        parLegaRazvoda = ukaz.Parameters.Add("idLegaRazvoda", OleDb.OleDbType.Integer)
        parLegaRazvoda.Value = pPodatki("idLegaRazvoda")

        parlv = ukaz.Parameters.Add("lv", OleDb.OleDbType.Double)
        parlv.Value = pPodatki("lv")
        parls = ukaz.Parameters.Add("ls", OleDb.OleDbType.Double)
        parls.Value = pPodatki("ls")
        parlsl = ukaz.Parameters.Add("lsl", OleDb.OleDbType.Double)
        parlsl.Value = pPodatki("lsl")
        partopPrehHor = ukaz.Parameters.Add("topPrehHor", OleDb.OleDbType.Double)
        partopPrehHor.Value = pPodatki("topPrehHor")
        partopPrehDvig = ukaz.Parameters.Add("topPrehDvig", OleDb.OleDbType.Double)
        partopPrehDvig.Value = pPodatki("topPrehDvig")
        partopPrehPriklj = ukaz.Parameters.Add("topPrehPriklj", OleDb.OleDbType.Double)
        partopPrehPriklj.Value = pPodatki("topPrehPriklj")

        parprivzeteVrednosti = ukaz.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        parprivzeteVrednosti.Value = pPodatki("privzeteVrednosti")
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi razvodni sistem TV>" & vbNewLine & ex.Message)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Writes every editable field back for pId; idSistem and idProjekt are not changed.
    ''' </summary>
    Private Sub AzurirajSistem()
        Dim Sql As String
        Sql = "UPDATE RazvodniSistemTV " _
            & "SET idCona = ?, naziv=?, pogoniVProstoru=?, " _
            & "mocCrpalka=?, stCrpalka=?, izgubeRS=?, " _
            & "delezVNP=?, cirkulacija=?, izoliraniCevovodi=?, idLegaRazvoda=?, " _
            & "lv=?, ls=?, lsl=?, topPrehHor=?, topPrehDvig=?, topPrehPriklj=?, " _
            & "privzeteVrednosti=?  " _
            & "WHERE idRSTV = ?"


        Dim ukaz As OleDb.OleDbCommand
        ukaz = New OleDb.OleDbCommand(Sql, skupni.con)
        Dim par, parCona, parNaziv, parpogoniVProstoru, parmocCrpalka As OleDb.OleDbParameter, parstCrpalka As OleDb.OleDbParameter, parizgubeRS As OleDb.OleDbParameter, pardelezVNP, pariraniCevovodi, parLegaRazvoda As OleDb.OleDbParameter
        Dim parlv, parls, parlsl, partopPrehHor, partopPrehDvig, partopPrehPriklj As OleDb.OleDbParameter
        Dim parprivzeteVrednosti As OleDb.OleDbParameter
        parCona = ukaz.Parameters.Add("idCona", OleDb.OleDbType.VarChar)
        parCona.Value = pPodatki("idCona")
        parNaziv = ukaz.Parameters.Add("Naziv", OleDb.OleDbType.VarChar)
        parNaziv.Value = pPodatki("naziv")
        parpogoniVProstoru = ukaz.Parameters.Add("pogoniVProstoru", OleDb.OleDbType.Boolean)
        parpogoniVProstoru.Value = pPodatki("pogoniVProstoru")

        parmocCrpalka = ukaz.Parameters.Add("mocCrpalka", OleDb.OleDbType.Double)
        parmocCrpalka.Value = pPodatki("mocCrpalka")
        parstCrpalka = ukaz.Parameters.Add("stCrpalka", OleDb.OleDbType.Integer)
        parstCrpalka.Value = pPodatki("stCrpalka")
        parizgubeRS = ukaz.Parameters.Add("izgubeRS", OleDb.OleDbType.Double)
        parizgubeRS.Value = pPodatki("izgubeRS")

        pardelezVNP = ukaz.Parameters.Add("delezVNP", OleDb.OleDbType.Double)
        pardelezVNP.Value = pPodatki("delezVNP")
        par = ukaz.Parameters.Add("cirkulacija", OleDb.OleDbType.Boolean)
        par.Value = pPodatki("cirkulacija")

        pariraniCevovodi = ukaz.Parameters.Add("izoliraniCevovodi", OleDb.OleDbType.Boolean)
        pariraniCevovodi.Value = pPodatki("izoliraniCevovodi")
        parLegaRazvoda = ukaz.Parameters.Add("idLegaRazvoda", OleDb.OleDbType.Integer)
        parLegaRazvoda.Value = pPodatki("idLegaRazvoda")
        parlv = ukaz.Parameters.Add("lv", OleDb.OleDbType.Double)
        parlv.Value = pPodatki("lv")
        parls = ukaz.Parameters.Add("ls", OleDb.OleDbType.Double)
        parls.Value = pPodatki("ls")
        parlsl = ukaz.Parameters.Add("lsl", OleDb.OleDbType.Double)
        parlsl.Value = pPodatki("lsl")
        partopPrehHor = ukaz.Parameters.Add("topPrehHor", OleDb.OleDbType.Double)
        partopPrehHor.Value = pPodatki("topPrehHor")
        partopPrehDvig = ukaz.Parameters.Add("topPrehDvig", OleDb.OleDbType.Double)
        partopPrehDvig.Value = pPodatki("topPrehDvig")
        partopPrehPriklj = ukaz.Parameters.Add("topPrehPriklj", OleDb.OleDbType.Double)
        partopPrehPriklj.Value = pPodatki("topPrehPriklj")
        parprivzeteVrednosti = ukaz.Parameters.Add("privzeteVrednosti", OleDb.OleDbType.Boolean)
        parprivzeteVrednosti.Value = pPodatki("privzeteVrednosti")

        ' Added last because the WHERE placeholder comes after all the SET placeholders.
        par = ukaz.Parameters.Add("idRSTV", OleDb.OleDbType.Integer)
        par.Value = pId
        Try
            ukaz.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj razvodni sistem TV>" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a grid cell to a bag key; cells with no key read as "". Row must be 1 to 8 for columns
    ''' 2 and 4, or the array lookup throws.
    ''' </summary>
    Public Function getData(ByVal row As Short, ByVal col As Short) As Object
        If RowColName(row, col) = "" Then Return ""
        Return pPodatki.Item(RowColName(row, col))
    End Function
    ''' <summary>
    ''' Writes through the same mapping; unlike getData it does not check for a blank key first.
    ''' </summary>
    Public Sub setData(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        pPodatki.Item(RowColName(row, col)) = data
    End Sub
    Private Function RowColName(ByVal row As Short, ByVal col As Short) As String
        If col = 2 Then
            Return col2Strings(row - 1)
        ElseIf col = 4 Then
            Return col4Strings(row - 1)
        Else
            Return ""
        End If
    End Function

#Region " Import/Export "
    ''' <summary>
    ''' Loads the full stored row into a table keyed by idRSTV, so that merging it into an export
    ''' set updates a row with the same id instead of adding a second copy.
    ''' </summary>
    Private Function PridobiRazvodniSistemTVZaExport() As DataTable
        Dim sql As String

        sql = "SELECT * from RazvodniSistemTV where idRSTV = ?"

        Dim ukaz As OleDb.OleDbCommand
        Dim bralec As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(sql, skupni.con)
        Dim par As OleDb.OleDbParameter
        par = ukaz.Parameters.Add("idRSTV", OleDb.OleDbType.Integer)
        par.Value = pId
        Dim dt As New DataTable("RazvodniSistemTV")
        Try
            bralec = ukaz.ExecuteReader
            dt.Load(bralec, LoadOption.OverwriteChanges)
            dt.PrimaryKey = New DataColumn() {dt.Columns("idRSTV")}
            Return dt
        Catch ex As Exception
            Throw New Exception("<Pridobi RazvodniSistemTV za export>" & vbNewLine & ex.Message)
        Finally
            If bralec IsNot Nothing Then bralec.Close()
        End Try

    End Function
    ''' <summary>
    ''' Appends this record to the export DataSet, creating the RazvodniSistemTV table on first use.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim dt As DataTable = PridobiRazvodniSistemTVZaExport()
        If Not dt Is Nothing Then
            If eds.Tables.Contains("RazvodniSistemTV") Then
                eds.Tables("RazvodniSistemTV").Merge(dt)
            Else
                eds.Tables.Add(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies row rowNum of the imported table into the bag by column caption, starting at index 1
    ''' so the first column is not copied, remaps the zone ids for the target project and inserts
    ''' the result as a new record.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim dt As DataTable = eds.Tables("RazvodniSistemTV")
        For i As Short = 1 To dt.Columns.Count - 1
            pPodatki(dt.Columns(i).Caption) = dt.Rows(rowNum).Item(i)
        Next
        pPodatki("idCona") = PridobiImportIdConaMulti(pPodatki("idCona"))

        dt.AcceptChanges()
        dt = Nothing
        VstaviSistem()
        ' The new record's id is taken after the insert, so later updates address the imported
        ' row.
        pId = PridobiIdent()

    End Sub

#End Region

End Class
