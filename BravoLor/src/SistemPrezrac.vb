''' <summary>
''' A mechanical ventilation system of the project (table SistemPrezrac). It serves the zones in
''' idCona (ids separated by commas); the analysis gives the monthly energy of its fans and devices.
''' </summary>
Public Class SistemPrezrac
    Inherits SistemZapis

    Private Shared ReadOnly pStolpci() As String = {"Naziv", "idCona", "idTip", "EnakihNaprav", "CeloLeto", "Volumen", "MocVentilator", "MocVentilator2", "MocNaprava"}
    ''' <summary>
    ''' The input grid's rows 1 to 4: air flow [m³/h], exhaust fan, supply fan, additional devices [W].
    ''' </summary>
    Private Shared ReadOnly pMreza() As String = {"Volumen", "MocVentilator", "MocVentilator2", "MocNaprava"}

    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)
        MyBase.New(projekt, "SistemPrezrac", pStolpci, pMreza)
        pNov = nov
        InitVrednosti()
    End Sub

    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)
        MyBase.New(projekt, "SistemPrezrac", pStolpci, pMreza)
        pId = id
        InitVrednosti()
        Pridobi()
    End Sub

    Private Sub InitVrednosti()
        pPodatki("Naziv") = ""
        pPodatki("idCona") = ""
        pPodatki("NazivCone") = ""
        ' 0 is exhaust only, 1 supply and exhaust (Nastavitve.TipPrezracevanja).
        pPodatki("idTip") = 0
        pPodatki("tip") = ""
        pPodatki("EnakihNaprav") = 1
        pPodatki("CeloLeto") = False
        For Each ime As String In pMreza
            pPodatki(ime) = 0
        Next
    End Sub

    Protected Overrides Function TipStolpca(ByVal ime As String) As OleDb.OleDbType
        Select Case ime
            Case "Naziv", "idCona" : Return OleDb.OleDbType.VarChar
            Case "idTip", "EnakihNaprav" : Return OleDb.OleDbType.Integer
            Case "CeloLeto" : Return OleDb.OleDbType.Boolean
        End Select
        Return OleDb.OleDbType.Double
    End Function

    ''' <summary>
    ''' Loads the stored record (a new system keeps its values) and refreshes the zone names and
    ''' the type's text.
    ''' </summary>
    Public Sub Pridobi()
        PridobiZapis()
        pPodatki("NazivCone") = NaziviCon()
        pPodatki("tip") = TipPrezracevanja(CInt(pPodatki("idTip")), True)
    End Sub

    ''' <summary>
    ''' Monthly outdoor and indoor temperature and the energy of the devices and fans. The units run
    ''' the zones' ventilation hours a day (the largest of the served zones): the winter hours in the
    ''' heating season and, only when the system runs the whole year, the summer hours outside it.
    ''' The supply fan counts only for supply-and-exhaust systems (idTip 1).
    ''' </summary>
    Public Sub AnalizirajSistem()
        ' cAnalizaSistemPrezrac leaves the yearly total empty on the rows ending in "temp.".
        PripraviTabeloAnalizaSistema({"Zunanja temp.", "Notranja temp.", "Energija naprav", "Energija ventilatorjev"})

        Dim tiZima, tiPoletje, urZima, urPoletje As Double
        Dim stCon As Integer = 0
        If pPodatki("idCona") <> "" Then
            For Each idCona As String In CStr(pPodatki("idCona")).Split(","c)
                Dim cona As New Cona(pProjekt, CInt(idCona))
                tiZima += cona.TempZaAnalizo()
                tiPoletje += cona.TempZaAnalizoPoleti()
                urZima = Math.Max(urZima, CDbl(cona("UrDanPrezrac")))
                urPoletje = Math.Max(urPoletje, CDbl(cona("UrDanPrezracP")))
                stCon += 1
            Next
        End If
        If stCon > 0 Then
            tiZima /= stCon
            tiPoletje /= stCon
        End If
        If Not CBool(pPodatki("CeloLeto")) Then urPoletje = 0

        Dim delez() As Double = TabelaOgrevanjeHlajenje(pProjekt.ZacetekOgrevanja, pProjekt.KonecOgrevanja, eSezonaTip.Zima)
        Dim naprav As Double = CDbl(pPodatki("EnakihNaprav"))
        Dim mocVentilatorjev As Double = CDbl(pPodatki("MocVentilator"))
        If CInt(pPodatki("idTip")) = 1 Then mocVentilatorjev += CDbl(pPodatki("MocVentilator2"))

        For m As Integer = 0 To 11
            ' Example: 31 days of heating season at 16 h/d give 496 h; 2 units of 50 W use 49.6 kWh.
            Dim ure As Double = stDniMesec(m) * (delez(m) * urZima + (1 - delez(m)) * urPoletje)
            tAnaliza.Rows(0)(m + 1) = pProjekt.MesecnaTemperatura(m + 1)
            tAnaliza.Rows(1)(m + 1) = delez(m) * tiZima + (1 - delez(m)) * tiPoletje
            tAnaliza.Rows(2)(m + 1) = naprav * CDbl(pPodatki("MocNaprava")) * ure / 1000
            tAnaliza.Rows(3)(m + 1) = naprav * mocVentilatorjev * ure / 1000
        Next
        SestejLeto(2)
        SestejLeto(3)
    End Sub

End Class
