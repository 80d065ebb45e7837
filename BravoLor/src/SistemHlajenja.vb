''' <summary>
''' A cooling system of the project (table SistemHlajenja) for the zones in idCona (ids separated
''' by commas). The choices are ids into the Hla* tables; the reference values (EerInf, Fcemaux,
''' tpPrimInfo, tpSekInfo) come from those tables, the design values from the input grid.
''' </summary>
Public Class SistemHlajenja
    Inherits SistemZapis

    ''' <summary>
    ''' Monthly cooling need of the zones [kWh] and the zone list it was computed for.
    ''' </summary>
    Private pQnc(11) As Double
    Private pQnCone As String = Nothing

    ''' <summary>
    ''' The stored columns after idSistem and idProjekt.
    ''' </summary>
    Private Shared ReadOnly pStolpci() As String = {"Naziv", "idCona", "TipVnosa", "privzeteVrednosti", "idVirEnergije", "idHladilniSistem", "idVrstaNaprave", "idVrstaRegulacije", "idVrstaPrenosnika", "idVrstaKomp", "idHladivo", "idHlaKond", "idPretok", "idtpPrim", "idtpSek", "CasDelovanja", "dodGlusnik", "HladilnaMoc", "EER", "Fcem", "tpPrim", "tpSek", "mocPrim", "mocSek"}
    ''' <summary>
    ''' The input grid's rows 1 to 7 (design values): rated cooling power [kW], EER, terminal unit's
    ''' electricity [kWh/kWh], pressure drop of the primary and secondary circuit [kPa], hydraulic
    ''' power of the primary and secondary circuit [W].
    ''' </summary>
    Private Shared ReadOnly pMreza() As String = {"HladilnaMoc", "EER", "Fcem", "tpPrim", "tpSek", "mocPrim", "mocSek"}

    ''' <summary>
    ''' Name key and lookup table of each chosen id; the id key is "id" and the name key.
    ''' </summary>
    Private Shared ReadOnly pSifranti(,) As String = {{"VirEnergije", "HlaVirEnergije"}, {"HladilniSistem", "HlaHladilniSistem"}, {"VrstaNaprave", "HlaVrstaNaprave"}, {"VrstaRegulacije", "HlaVrstaRegulacije"}, {"VrstaPrenosnika", "HlaVrstaPrenosnika"}, {"VrstaKomp", "HlaVrstaKompresorja"}, {"Hladivo", "HlaHladivo"}, {"HlaKond", "HlaKond"}, {"Pretok", "HlaPretok"}}

    ''' <summary>
    ''' Id of the variable flow in HlaPretok: its pumps run only for the load's share of the hours.
    ''' </summary>
    Private Const idSpremenljivPretok As Integer = 2
    ''' <summary>
    ''' The extra silencer's pressure drop adds this share to the terminal units' fan energy.
    ''' </summary>
    Private Const dodatekGlusnik As Double = 0.1

    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)
        MyBase.New(projekt, "SistemHlajenja", pStolpci, pMreza)
        pNov = nov
        InitVrednosti()
    End Sub

    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        MyBase.New(projekt, "SistemHlajenja", pStolpci, pMreza)
        pId = id
        InitVrednosti()
        Pridobi()
    End Sub

#Region "PUBLIC METHODS"
    Private Sub InitVrednosti()
        For Each ime As String In pStolpci
            pPodatki(ime) = 0
        Next
        For i As Integer = 0 To pSifranti.GetUpperBound(0)
            pPodatki(pSifranti(i, 0)) = ""
        Next
        pPodatki("Naziv") = ""
        pPodatki("idCona") = ""
        pPodatki("NazivCone") = ""
        pPodatki("privzeteVrednosti") = False
        pPodatki("dodGlusnik") = False
        pPodatki("CasDelovanja") = 10
        pPodatki("FilterV1") = ""
        pPodatki("EerInf") = 0
        pPodatki("Fcemaux") = 0
        pPodatki("tpPrimNaziv") = ""
        pPodatki("tpSekNaziv") = ""
        pPodatki("tpPrimInfo") = 0
        pPodatki("tpSekInfo") = 0
    End Sub

    ''' <summary>
    ''' Loads the stored record over the current values (a new system, e.g. from the wizard, keeps
    ''' its own), then fills what follows from the ids: names, zone names, the wizard type's filter
    ''' and the reference values.
    ''' </summary>
    Public Sub Pridobi()
        PridobiZapis()
        For i As Integer = 0 To pSifranti.GetUpperBound(0)
            pPodatki(pSifranti(i, 0)) = Sifrant.PridobiVrednost("id" & pSifranti(i, 0), CInt(pPodatki("id" & pSifranti(i, 0))), pSifranti(i, 1))
        Next
        pPodatki("NazivCone") = NaziviCon()
        If CInt(pPodatki("TipVnosa")) > 0 Then PridobiFiltre()
        PridobiParametre()
    End Sub

    Protected Overrides Function TipStolpca(ByVal ime As String) As OleDb.OleDbType
        If ime = "Naziv" OrElse ime = "idCona" Then Return OleDb.OleDbType.VarChar
        If ime.StartsWith("id") OrElse ime = "TipVnosa" Then Return OleDb.OleDbType.Integer
        If ime = "privzeteVrednosti" OrElse ime = "dodGlusnik" Then Return OleDb.OleDbType.Boolean
        Return OleDb.OleDbType.Double
    End Function

    ''' <summary>
    ''' FilterV1 of the wizard type (TipVnosa) lists the cooling systems it allows.
    ''' </summary>
    Public Sub PridobiFiltre()
        Dim cmd As New OleDb.OleDbCommand("SELECT FilterV1 FROM TipTV WHERE idTipTV = ?", con)
        cmd.Parameters.Add("idTipTV", OleDb.OleDbType.Integer).Value = pPodatki("TipVnosa")
        Try
            Dim filter As Object = cmd.ExecuteScalar()
            If filter IsNot Nothing AndAlso Not IsDBNull(filter) Then pPodatki("FilterV1") = filter
        Catch ex As Exception
            Throw New Exception("<Pridobi filtre vrednosti>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The wizard type's picture with "_oznake" before the extension; "" for a system entered by
    ''' hand.
    ''' </summary>
    Public Function PridobiPotSlikeAnaliza() As String
        If CInt(pPodatki("TipVnosa")) <= 0 Then Return ""
        Dim cmd As New OleDb.OleDbCommand("SELECT PotSlika FROM TipTV WHERE idTipTV = ?", con)
        cmd.Parameters.Add("idTipTV", OleDb.OleDbType.Integer).Value = pPodatki("TipVnosa")
        Try
            Dim pot As String = "." & CStr(cmd.ExecuteScalar())
            Return IO.Path.Combine(IO.Path.GetDirectoryName(pot), IO.Path.GetFileNameWithoutExtension(pot) & "_oznake" & IO.Path.GetExtension(pot))
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region

#Region "PARAMETRI IZ ŠIFRANTOV"
    Public Sub PridobiParametre()
        PridobiPodatkeRegulacije()
        PridobiPodatkePrenosnika()
        PridobiParametreTlacniPadec()
    End Sub

    ''' <summary>
    ''' Reference EER: the device's EER times the factors of its control, compressor, refrigerant
    ''' and condenser cooling (a choice not made counts 1). Example: 3.0 × 1.15 = 3.45.
    ''' </summary>
    Public Sub PridobiPodatkeRegulacije()
        Dim eer As Double = VrednostSifranta("HlaVrstaNaprave", "EER", pPodatki("idVrstaNaprave"), 0)
        eer *= VrednostSifranta("HlaVrstaRegulacije", "fEER", pPodatki("idVrstaRegulacije"), 1)
        eer *= VrednostSifranta("HlaVrstaKompresorja", "fEER", pPodatki("idVrstaKomp"), 1)
        eer *= VrednostSifranta("HlaHladivo", "fEER", pPodatki("idHladivo"), 1)
        eer *= VrednostSifranta("HlaKond", "fEER", pPodatki("idHlaKond"), 1)
        pPodatki("EerInf") = Math.Round(eer, 2)
    End Sub

    ''' <summary>
    ''' Specific electricity use of the terminal unit [kWh per kWh of cooling].
    ''' </summary>
    Public Sub PridobiPodatkePrenosnika()
        pPodatki("Fcemaux") = VrednostSifranta("HlaVrstaPrenosnika", "Fcemaux", pPodatki("idVrstaPrenosnika"), 0)
    End Sub

    ''' <summary>
    ''' Name and reference pressure drop [kPa] of the classes chosen for the primary and secondary
    ''' circuit (HlaTlacniPadec: 1 large, 2 moderate, 3 small).
    ''' </summary>
    Public Sub PridobiParametreTlacniPadec()
        pPodatki("tpPrimNaziv") = Sifrant.PridobiVrednost("idtpPrim", CInt(pPodatki("idtpPrim")), "HlaTlacniPadec")
        pPodatki("tpPrimInfo") = VrednostSifranta("HlaTlacniPadec", "tpPrim", pPodatki("idtpPrim"), 0)
        pPodatki("tpSekNaziv") = Sifrant.PridobiVrednost("idtpSek", CInt(pPodatki("idtpSek")), "HlaTlacniPadec")
        pPodatki("tpSekInfo") = VrednostSifranta("HlaTlacniPadec", "tpSek", pPodatki("idtpSek"), 0)
    End Sub

    ''' <summary>
    ''' One value of a lookup row; privzeto when there is no row for the id (e.g. 0, not chosen).
    ''' </summary>
    Private Function VrednostSifranta(ByVal tabela As String, ByVal stolpec As String, ByVal id As Object, ByVal privzeto As Double) As Double
        Dim cmd As New OleDb.OleDbCommand("SELECT " & stolpec & " FROM " & tabela & " WHERE Id = ?", con)
        cmd.Parameters.Add("Id", OleDb.OleDbType.Integer).Value = id
        Try
            Dim v As Object = cmd.ExecuteScalar()
            If v Is Nothing OrElse IsDBNull(v) Then Return privzeto
            Return CDbl(v)
        Catch ex As Exception
            Throw New Exception("<Pridobi " & tabela & ">" & vbLf & ex.Message)
        End Try
    End Function
#End Region

#Region "IZRAČUN IN ANALIZA SISTEMA"
    ''' <summary>
    ''' Monthly cooling need of the zones: the summer analysis of each zone, corrected with its
    ''' winter one as the heating system does. It is computed again when the zones changed since
    ''' the last time, or on reload. bQnh is part of the form the system classes share; the
    ''' monthly values are always gathered.
    ''' </summary>
    Public Sub PridobiQn(Optional ByVal reload As Boolean = False, Optional ByVal bQnh As Boolean = False)
        If Not reload AndAlso pQnCone = CStr(pPodatki("idCona")) Then Return
        pQnCone = CStr(pPodatki("idCona"))
        Array.Clear(pQnc, 0, 12)
        If pQnCone = "" Then Return
        For Each idCona As String In pQnCone.Split(","c)
            Dim cona As New Cona(pProjekt, CInt(idCona))
            Dim zima As New AnalizaCona(pProjekt, cona, eSezonaTip.Zima, PravilnikEnum.Pravilnik2010)
            zima.Pridobi()
            Dim poletje As New AnalizaCona(pProjekt, cona, eSezonaTip.Poletje, PravilnikEnum.Pravilnik2010)
            poletje.IndeksiPrenosaZaHlajenje = zima.IndeksiPrenosaZaHlajenje
            poletje.Pridobi()
            For m As Integer = 0 To 11
                Dim pomQn As Double = zima.Qn(m)
                zima.PopraviQn(m, poletje.Qn(m))
                poletje.PopraviQn(m, pomQn)
                pQnc(m) += poletje.Qn(m)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rated cooling power [kW] the zones need: the largest daily cooling need of a month delivered
    ''' in the daily operating hours. Example: 1240 kWh in July (31 days) at 10 h/d gives 4 kW.
    ''' </summary>
    Public Function MocHlajenja() As Double
        PridobiQn()
        Dim ure As Double = CDbl(pPodatki("CasDelovanja"))
        If ure <= 0 Then Return 0
        Dim moc As Double = 0
        For m As Integer = 0 To 11
            moc = Math.Max(moc, pQnc(m) / (stDniMesec(m) * ure))
        Next
        Return Math.Round(moc, 1)
    End Function

    ''' <summary>
    ''' The monthly energy table (its rows are named below). The device runs its daily
    ''' hours in every month with a cooling need: it delivers the need with the design EER (Qf,c),
    ''' the condenser's auxiliary energy is a share of the rejected heat (HlaKond.fAux), the terminal
    ''' units use Fcem per kWh of cooling, and the pumps of a water system (idHladilniSistem above 1)
    ''' draw their hydraulic power for the hours run, only the load's share of them at variable
    ''' flow.
    ''' </summary>
    Public Sub AnalizirajSistem()
        PridobiQn(True, True)
        ' Qc,nd cooling need, Qc,n what the rated power gives in the hours run, Qc,kond heat
        ' rejected at the condenser, Qf,c energy for cooling, W... auxiliary electricity of the
        ' condenser, terminal units, primary and secondary pumps, and their sum. Rows 0 and 7 are
        ' section titles; cAnalizaSistemHlajenja shows rows 10 and 11 (the pumps) only for water
        ' systems.
        PripraviTabeloAnalizaSistema({"Toplota", "Qc,nd", "Qc,n", "Delež delovanja", "Delež obremenitve", "Qc,kond", "Qf,c", "Električna energija", "Wc,gen,aux", "Wc,em,aux", "Wc,d,aux,prim", "Wc,d,aux,sek", "Wc,aux"})

        Dim moc As Double = CDbl(pPodatki("HladilnaMoc"))
        Dim eer As Double = CDbl(pPodatki("EER"))
        Dim fcem As Double = CDbl(pPodatki("Fcem")) * If(CBool(pPodatki("dodGlusnik")), 1 + dodatekGlusnik, 1)
        Dim ureDan As Double = CDbl(pPodatki("CasDelovanja"))
        Dim fAux As Double = VrednostSifranta("HlaKond", "fAux", pPodatki("idHlaKond"), 0)
        Dim vodni As Boolean = CInt(pPodatki("idHladilniSistem")) > 1
        Dim spremenljiv As Boolean = CInt(pPodatki("idPretok")) = idSpremenljivPretok

        For m As Integer = 0 To 11
            Dim qc As Double = pQnc(m)
            Dim ure As Double = If(qc > 0, ureDan * stDniMesec(m), 0)
            Dim qn As Double = moc * ure
            Dim obremenitev As Double = If(qn > 0, qc / qn, 0)
            Dim qf As Double = If(eer > 0, qc / eer, 0)
            Dim ureCrpalk As Double = If(spremenljiv, ure * Math.Min(obremenitev, 1), ure)
            Dim wPrim As Double = If(vodni, CDbl(pPodatki("mocPrim")) * ureCrpalk / 1000, 0)
            Dim wSek As Double = If(vodni, CDbl(pPodatki("mocSek")) * ureCrpalk / 1000, 0)
            Dim wGen As Double = fAux * (qc + qf)
            Dim wEm As Double = fcem * qc

            Dim vrednosti() As Double = {qc, qn, ure / (24 * stDniMesec(m)), obremenitev, qc + qf, qf, wGen, wEm, wPrim, wSek, wGen + wEm + wPrim + wSek}
            For i As Integer = 0 To vrednosti.Length - 1
                tAnaliza.Rows(VrsticeVrednosti(i))(m + 1) = vrednosti(i)
            Next
        Next
        ' Shares have no yearly total.
        For Each i As Integer In VrsticeVrednosti
            If Not CStr(tAnaliza.Rows(i)(0)).StartsWith("Delež") Then SestejLeto(i)
        Next
    End Sub

    ''' <summary>
    ''' Rows that hold values, in the order AnalizirajSistem fills them.
    ''' </summary>
    Private Shared ReadOnly VrsticeVrednosti() As Integer = {1, 2, 3, 4, 5, 6, 8, 9, 10, 11, 12}
#End Region

End Class
