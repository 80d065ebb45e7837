' Writes one heat generator's settings back to the database and computes monthly storage losses
' and auxiliary energy from its settings, all of which live in the keyed store pPodatki.
' AzurirajSistem copies every field from pPodatki into one parameterized OLE DB UPDATE of the
' GeneratorToplote row whose idGT equals pId. getData and setData let a grid read and write
' pPodatki, using RowColName to turn a cell into a field name that depends on the generator type
' idVrstaGT. Qhg gives the monthly temperature that pQhsl and QhglP0Cor start from. Qhsl, Wwsaux
' and Qrwws store their results back in pPodatki under Qhsl, Wsaux and Qrwws, so a later read of
' those keys returns the value from the last call.
Option Explicit On

Imports System.Data.OleDb
Imports System.Math

Partial Public Class GeneratorToplote

    Private Sub AzurirajSistem()
        ' OLE DB binds the ? placeholders by position, not by parameter name, so the
        ' Parameters.Add calls below must follow exactly the order of the columns in this SET
        ' list, with idGT last for the WHERE clause. To add a column, put it in the SQL, add its
        ' parameter at the same relative position, and give it a value further down.
        Dim com As New OleDbCommand("UPDATE GeneratorToplote SET Naziv=?, idVirEnergije=?, idVrstaGT=?, idNamestitev=?, toplaVoda=?, idVrstaRK=?, privzeteVrednosti=?, mocGT=?, mocGT30=?, izk30=?, izk100=?, topIzgube=?, mocPN100=?, mocPN30=?, mocPNObrat=?, Prioriteta=?, povrsinaSSE=?, idVrstaSSE=?, Smer=?, Naklon=?, idVrstaOgrevanjaSSE=?, izgubeRSSSE=?, mocCrpalkeSSE=?, idVrstaTC=?, idIzdelavaTC=?, idDelovanjeTC=?, mocTC=?, mocTCTV=?, bivalentnaTocka=?, SpodnjaTempTC=?, casMirovanja=?, mocPrimarni=?, mocSekundarni=?, COP7N=?, COP7=?, COP2=?, COP5N=?, COP0=?, COP5=?, COP10=?, COP15=?, COP20=?, moc7N=?, moc7=?, moc2=?, moc5N=?, moc0=?, moc5=?, moc10=?, moc15=?, moc20=?, COP7NTV=?, COP7TV=?, COP2TV=?, COP5NTV=?, COP0TV=?, COP5TV=?, COP10TV=?, COP15TV=?, COP20TV=?, moc7NTV=?, moc7TV=?, moc2TV=?, moc5NTV=?, moc0TV=?, moc5TV=?, moc10TV=?, moc15TV=?, moc20TV=?, tempIzstop=?, tempVir=?, idVrstaTP = ?, idRazredTP = ?, mocTP = ?, idNacinOgrevanja = ?, idNacinDelovanja = ?, avtomaticnoDelovanje = ?, del01=?, del02=?, del03=?, del04=?, del05=?, del06=?, del07=?, del08=?, del09=?, del10=?, del11=?, del12=?, korekcijaTC=?, delovanjeGT=?  WHERE idGT = ?", skupni.con)
        Dim oNaziv As OleDbParameter = com.Parameters.Add("Naziv", OleDbType.VarChar)
        Dim oIDVirEnergije As OleDbParameter = com.Parameters.Add("idVirEnergije", OleDbType.Integer)
        Dim oIDVrstaGT As OleDbParameter = com.Parameters.Add("idVrstaGT", OleDbType.Integer)
        Dim oIDNamestitev As OleDbParameter = com.Parameters.Add("idNamestitev", OleDbType.Integer)
        Dim oToplaVoda As OleDbParameter = com.Parameters.Add("toplaVoda", OleDbType.Boolean)
        Dim oIDVrstaRK As OleDbParameter = com.Parameters.Add("idVrstaRK", OleDbType.Integer)
        Dim oPrivzeteVrednosti As OleDbParameter = com.Parameters.Add("privzeteVrednosti", OleDbType.Boolean)
        Dim oMocGT As OleDbParameter = com.Parameters.Add("mocGT", OleDbType.Double)
        Dim oMocGT30 As OleDbParameter = com.Parameters.Add("mocGT30", OleDbType.Double)
        Dim oIzk30 As OleDbParameter = com.Parameters.Add("izk30", OleDbType.Double)
        Dim oIzk100 As OleDbParameter = com.Parameters.Add("izk100", OleDbType.Double)
        Dim oTopIzgube As OleDbParameter = com.Parameters.Add("topIzgube", OleDbType.Double)
        Dim oMocPN100 As OleDbParameter = com.Parameters.Add("mocPN100", OleDbType.Double)
        Dim oMocPN30 As OleDbParameter = com.Parameters.Add("mocPN30", OleDbType.Double)
        Dim oMocPNObrat As OleDbParameter = com.Parameters.Add("mocPNObrat", OleDbType.Double)
        Dim oPrioriteta As OleDbParameter = com.Parameters.Add("Prioriteta", OleDbType.VarChar)
        Dim oPovrsinaSSE As OleDbParameter = com.Parameters.Add("povrsinaSSE", OleDbType.Double)
        Dim oIDVrstaSSE As OleDbParameter = com.Parameters.Add("idVrstaSSE", OleDbType.Integer)
        Dim oSmer As OleDbParameter = com.Parameters.Add("Smer", OleDbType.VarChar, 2)
        ' Naklon is sent as an unsigned tiny integer, so the stored value has to fit in a byte, 0
        ' to 255, or the conversion fails when the command runs.
        Dim oNaklon As OleDbParameter = com.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        Dim oIDVrstaOgrevanjaSSE As OleDbParameter = com.Parameters.Add("idVrstaOgrevanjaSSE", OleDbType.Integer)
        Dim oIzgubeRSSSE As OleDbParameter = com.Parameters.Add("izgubeRSSSE", OleDbType.Double)
        Dim oMocCrpalkeSSE As OleDbParameter = com.Parameters.Add("mocCrpalkeSSE", OleDbType.Double)
        Dim oIDVrstaTC As OleDbParameter = com.Parameters.Add("idVrstaTC", OleDbType.Integer)
        Dim oIDIzdelavaTC As OleDbParameter = com.Parameters.Add("idIzdelavaTC", OleDbType.Integer)
        Dim oIDDelovanjeTC As OleDbParameter = com.Parameters.Add("idDelovanjeTC", OleDbType.Integer)
        Dim oMocTC As OleDbParameter = com.Parameters.Add("mocTC", OleDbType.Double)
        Dim oMocTCTV As OleDbParameter = com.Parameters.Add("mocTCTV", OleDbType.Double)
        Dim oBivalentnaTocka As OleDbParameter = com.Parameters.Add("bivalentnaTocka", OleDbType.Double)
        Dim oSpodnjaTempTC As OleDbParameter = com.Parameters.Add("SpodnjaTempTC", OleDbType.Double)
        Dim oCasMirovanja As OleDbParameter = com.Parameters.Add("casMirovanja", OleDbType.Double)
        Dim oMocPrimarni As OleDbParameter = com.Parameters.Add("mocPrimarni", OleDbType.Double)
        Dim oMocSekundarni As OleDbParameter = com.Parameters.Add("mocSekundarni", OleDbType.Double)
        Dim oCOP7N As OleDbParameter = com.Parameters.Add("COP7N", OleDbType.Double)
        Dim oCOP7 As OleDbParameter = com.Parameters.Add("COP7", OleDbType.Double)
        Dim oCOP2 As OleDbParameter = com.Parameters.Add("COP2", OleDbType.Double)
        Dim oCOP5N As OleDbParameter = com.Parameters.Add("COP5N", OleDbType.Double)
        Dim oCOP0 As OleDbParameter = com.Parameters.Add("COP0", OleDbType.Double)
        Dim oCOP5 As OleDbParameter = com.Parameters.Add("COP5", OleDbType.Double)
        Dim oCOP10 As OleDbParameter = com.Parameters.Add("COP10", OleDbType.Double)
        Dim oCOP15 As OleDbParameter = com.Parameters.Add("COP15", OleDbType.Double)
        Dim oCOP20 As OleDbParameter = com.Parameters.Add("COP20", OleDbType.Double)
        Dim oMoc7N As OleDbParameter = com.Parameters.Add("moc7N", OleDbType.Double)
        Dim oMoc7 As OleDbParameter = com.Parameters.Add("moc7", OleDbType.Double)
        Dim oMoc2 As OleDbParameter = com.Parameters.Add("moc2", OleDbType.Double)
        Dim oMoc5N As OleDbParameter = com.Parameters.Add("moc5N", OleDbType.Double)
        Dim oMoc0 As OleDbParameter = com.Parameters.Add("moc0", OleDbType.Double)
        Dim oMoc5 As OleDbParameter = com.Parameters.Add("moc5", OleDbType.Double)
        Dim oMoc10 As OleDbParameter = com.Parameters.Add("moc10", OleDbType.Double)
        Dim oMoc15 As OleDbParameter = com.Parameters.Add("moc15", OleDbType.Double)
        Dim oMoc20 As OleDbParameter = com.Parameters.Add("moc20", OleDbType.Double)
        Dim oCOP7NTV As OleDbParameter = com.Parameters.Add("COP7NTV", OleDbType.Double)
        Dim oCOP7TV As OleDbParameter = com.Parameters.Add("COP7TV", OleDbType.Double)
        Dim oCOP2TV As OleDbParameter = com.Parameters.Add("COP2TV", OleDbType.Double)
        Dim oCOP5NTV As OleDbParameter = com.Parameters.Add("COP5NTV", OleDbType.Double)
        Dim oCOP0TV As OleDbParameter = com.Parameters.Add("COP0TV", OleDbType.Double)
        Dim oCOP5TV As OleDbParameter = com.Parameters.Add("COP5TV", OleDbType.Double)
        Dim oCOP10TV As OleDbParameter = com.Parameters.Add("COP10TV", OleDbType.Double)
        Dim oCOP15TV As OleDbParameter = com.Parameters.Add("COP15TV", OleDbType.Double)
        Dim oCOP20TV As OleDbParameter = com.Parameters.Add("COP20TV", OleDbType.Double)
        Dim oMoc7NTV As OleDbParameter = com.Parameters.Add("moc7NTV", OleDbType.Double)
        Dim oMoc7TV As OleDbParameter = com.Parameters.Add("moc7TV", OleDbType.Double)
        Dim oMoc2TV As OleDbParameter = com.Parameters.Add("moc2TV", OleDbType.Double)
        Dim oMoc5NTV As OleDbParameter = com.Parameters.Add("moc5NTV", OleDbType.Double)
        Dim oMoc0TV As OleDbParameter = com.Parameters.Add("moc0TV", OleDbType.Double)
        Dim oMoc5TV As OleDbParameter = com.Parameters.Add("moc5TV", OleDbType.Double)
        Dim oMoc10TV As OleDbParameter = com.Parameters.Add("moc10TV", OleDbType.Double)
        Dim oMoc15TV As OleDbParameter = com.Parameters.Add("moc15TV", OleDbType.Double)
        Dim oMoc20TV As OleDbParameter = com.Parameters.Add("moc20TV", OleDbType.Double)
        Dim oTempIzstop As OleDbParameter = com.Parameters.Add("tempIzstop", OleDbType.Double)
        Dim oTempVir As OleDbParameter = com.Parameters.Add("tempVir", OleDbType.Double)
        Dim oIDVrstaTP As OleDbParameter = com.Parameters.Add("idVrstaTP", OleDbType.Integer)
        Dim oIDRazredTP As OleDbParameter = com.Parameters.Add("idRazredTP", OleDbType.Integer)
        Dim oMocTP As OleDbParameter = com.Parameters.Add("mocTP", OleDbType.Double)
        Dim oIDNacinOgrevanja As OleDbParameter = com.Parameters.Add("idNacinOgrevanja", OleDbType.Integer)
        Dim oIDNacinDelovanja As OleDbParameter = com.Parameters.Add("idNacinDelovanja", OleDbType.Integer)
        Dim oAvtomaticnoDelovanje As OleDbParameter = com.Parameters.Add("avtomaticnoDelovanje", OleDbType.Boolean)
        Dim oDel01 As OleDbParameter = com.Parameters.Add("del01", OleDbType.Double)
        Dim oDel02 As OleDbParameter = com.Parameters.Add("del02", OleDbType.Double)
        Dim oDel03 As OleDbParameter = com.Parameters.Add("del03", OleDbType.Double)
        Dim oDel04 As OleDbParameter = com.Parameters.Add("del04", OleDbType.Double)
        Dim oDel05 As OleDbParameter = com.Parameters.Add("del05", OleDbType.Double)
        Dim oDel06 As OleDbParameter = com.Parameters.Add("del06", OleDbType.Double)
        Dim oDel07 As OleDbParameter = com.Parameters.Add("del07", OleDbType.Double)
        Dim oDel08 As OleDbParameter = com.Parameters.Add("del08", OleDbType.Double)
        Dim oDel09 As OleDbParameter = com.Parameters.Add("del09", OleDbType.Double)
        Dim oDel10 As OleDbParameter = com.Parameters.Add("del10", OleDbType.Double)
        Dim oDel11 As OleDbParameter = com.Parameters.Add("del11", OleDbType.Double)
        Dim oDel12 As OleDbParameter = com.Parameters.Add("del12", OleDbType.Double)
        Dim TCKorekcija As OleDbParameter = com.Parameters.Add("korekcijaTC", OleDbType.Boolean)
        Dim oDelovanjeGT As OleDbParameter = com.Parameters.Add("delovanjeGT", OleDbType.Boolean)

        ' This parameter is added after all the SET parameters because it binds to the last
        ' placeholder, the one in the WHERE clause.
        Dim oIDGT As OleDbParameter = com.Parameters.Add("idGT", OleDbType.Integer)

        ' Each value is read from pPodatki under its column name and passed as stored. These
        ' assignments can come in any order, because binding depends only on the order of the Add
        ' calls above.
        oNaziv.Value = pPodatki("naziv")
        oIDVirEnergije.Value = pPodatki("idVirEnergije")
        oIDVrstaGT.Value = pPodatki("idVrstaGT")
        oIDNamestitev.Value = pPodatki("idNamestitev")
        oToplaVoda.Value = pPodatki("toplaVoda")
        oIDVrstaRK.Value = pPodatki("idVrstaRK")
        oPrivzeteVrednosti.Value = pPodatki("privzeteVrednosti")
        oMocGT.Value = pPodatki("mocGT")
        oMocGT30.Value = pPodatki("mocGT30")
        oIzk30.Value = pPodatki("izk30")
        oIzk100.Value = pPodatki("izk100")
        oTopIzgube.Value = pPodatki("topIzgube")
        oMocPN100.Value = pPodatki("mocPN100")
        oMocPN30.Value = pPodatki("mocPN30")
        oMocPNObrat.Value = pPodatki("mocPNObrat")
        oPrioriteta.Value = pPodatki("Prioriteta")
        oPovrsinaSSE.Value = pPodatki("povrsinaSSE")
        oIDVrstaSSE.Value = pPodatki("idVrstaSSE")
        oSmer.Value = pPodatki("Smer")
        oNaklon.Value = pPodatki("Naklon")
        oIDVrstaOgrevanjaSSE.Value = pPodatki("idVrstaOgrevanjaSSE")
        oIzgubeRSSSE.Value = pPodatki("izgubeRSSSE")
        oMocCrpalkeSSE.Value = pPodatki("mocCrpalkeSSE")
        oIDVrstaTC.Value = pPodatki("idVrstaTC")
        oIDIzdelavaTC.Value = pPodatki("idIzdelavaTC")
        oIDDelovanjeTC.Value = pPodatki("idDelovanjeTC")
        oMocTC.Value = pPodatki("mocTC")
        oMocTCTV.Value = pPodatki("mocTCTV")
        oBivalentnaTocka.Value = pPodatki("bivalentnaTocka")
        oSpodnjaTempTC.Value = pPodatki("SpodnjaTempTC")
        oCasMirovanja.Value = pPodatki("casMirovanja")
        oMocPrimarni.Value = pPodatki("mocPrimarni")
        oMocSekundarni.Value = pPodatki("mocSekundarni")
        oCOP7N.Value = pPodatki("COP7N")
        oCOP7.Value = pPodatki("COP7")
        oCOP2.Value = pPodatki("COP2")
        oCOP5N.Value = pPodatki("COP5N")
        oCOP0.Value = pPodatki("COP0")
        oCOP5.Value = pPodatki("COP5")
        oCOP10.Value = pPodatki("COP10")
        oCOP15.Value = pPodatki("COP15")
        oCOP20.Value = pPodatki("COP20")
        oMoc7N.Value = pPodatki("moc7N")
        oMoc7.Value = pPodatki("moc7")
        oMoc2.Value = pPodatki("moc2")
        oMoc5N.Value = pPodatki("moc5N")
        oMoc0.Value = pPodatki("moc0")
        oMoc5.Value = pPodatki("moc5")
        oMoc10.Value = pPodatki("moc10")
        oMoc15.Value = pPodatki("moc15")
        oMoc20.Value = pPodatki("moc20")
        oCOP7NTV.Value = pPodatki("COP7NTV")
        oCOP7TV.Value = pPodatki("COP7TV")
        oCOP2TV.Value = pPodatki("COP2TV")
        oCOP5NTV.Value = pPodatki("COP5NTV")
        oCOP0TV.Value = pPodatki("COP0TV")
        oCOP5TV.Value = pPodatki("COP5TV")
        oCOP10TV.Value = pPodatki("COP10TV")
        oCOP15TV.Value = pPodatki("COP15TV")
        oCOP20TV.Value = pPodatki("COP20TV")
        oMoc7NTV.Value = pPodatki("moc7NTV")
        oMoc7TV.Value = pPodatki("moc7TV")
        oMoc2TV.Value = pPodatki("moc2TV")
        oMoc5NTV.Value = pPodatki("moc5NTV")
        oMoc0TV.Value = pPodatki("moc0TV")
        oMoc5TV.Value = pPodatki("moc5TV")
        oMoc10TV.Value = pPodatki("moc10TV")
        oMoc15TV.Value = pPodatki("moc15TV")
        oMoc20TV.Value = pPodatki("moc20TV")
        oTempIzstop.Value = pPodatki("tempIzstop")
        oTempVir.Value = pPodatki("tempVir")
        oIDVrstaTP.Value = pPodatki("idVrstaTP")
        oIDRazredTP.Value = pPodatki("idRazredTP")
        oMocTP.Value = pPodatki("mocTP")
        oIDNacinOgrevanja.Value = pPodatki("idNacinOgrevanja")
        oIDNacinDelovanja.Value = pPodatki("idNacinDelovanja")
        oAvtomaticnoDelovanje.Value = pPodatki("avtomaticnoDelovanje")
        oDel01.Value = pPodatki("del01")
        oDel02.Value = pPodatki("del02")
        oDel03.Value = pPodatki("del03")
        oDel04.Value = pPodatki("del04")
        oDel05.Value = pPodatki("del05")
        oDel06.Value = pPodatki("del06")
        oDel07.Value = pPodatki("del07")
        oDel08.Value = pPodatki("del08")
        oDel09.Value = pPodatki("del09")
        oDel10.Value = pPodatki("del10")
        oDel11.Value = pPodatki("del11")
        oDel12.Value = pPodatki("del12")
        TCKorekcija.Value = pPodatki("korekcijaTC")
        oDelovanjeGT.Value = pPodatki("delovanjeGT")

        ' pId picks the row to update. If no row has that idGT, ExecuteNonQuery changes nothing,
        ' and since its row count is not checked, no error is raised.
        oIDGT.Value = pId

        Try
            com.ExecuteNonQuery()
        Catch ex As Exception
            ' Any database error is raised again as a new Exception whose message is the tag, a
            ' line feed, and the original message. Only the original message is carried over, so
            ' callers see it under this tag.
            Throw New Exception("<Azuriraj generator toplote>" & vbLf & ex.Message)
        End Try
    End Sub

#Region "IGrid"
    ''' <summary>
    ''' A cell that maps to no field name gets an empty string. Any other cell returns whatever
    ''' pPodatki holds under the name RowColName gives, so reads and writes through setData go to
    ''' the same key.
    ''' </summary>
    Public Function getData(ByVal row As Short, ByVal col As Short) As Object
        If RowColName(row, col) = "" Then
            Return ""
        End If
        Return pPodatki(RowColName(row, col))
    End Function

    ''' <summary>
    ''' The value goes straight into pPodatki under the mapped name, where the calculation functions
    ''' below and AzurirajSistem will read it.
    ''' </summary>
    Public Sub setData(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        pPodatki(RowColName(row, col)) = data
    End Sub

    ''' <summary>
    ''' Only column 2 maps to a field; every other column gives an empty name. The list used depends
    ''' on the generator type: 13 uses col2StringsTC, 14, 20 and 21 use col2StringsTP, 15 uses
    ''' col2StringsSSE, and all other types use col2StringsSplosno. Grid rows start at 1 and the
    ''' arrays at 0, so row 1 reads element 0, and a row past the end of the chosen array raises an
    ''' index error.
    ''' </summary>
    Private Function RowColName(ByVal row As Short, ByVal col As Short) As String
        If col <> 2 Then Return ""
        Select Case CInt(pPodatki("idVrstaGT"))
            Case 13
                Return col2StringsTC(row - 1)
            Case 14, 20, 21
                Return col2StringsTP(row - 1)
            Case 15
                Return col2StringsSSE(row - 1)
            Case Else
                Return col2StringsSplosno(row - 1)
        End Select
    End Function
#End Region

#Region "Kotlovnica VG"

#Region "Podprogrami"

    ''' <summary>
    ''' Returns the larger of a fixed temperature from Tabela13, chosen by idTabela13, and
    ''' TSredPetDan. TSredPetDan lies between Sistem.Temperatura and the month's indoor temperature,
    ''' with f as the weight: f = 0 gives Tznp and f = 1 gives the indoor value. For example, Tznp =
    ''' 55, indoor = 20 and f = 0.5 give 55 + 0.5 × (20 − 55) = 37.5, and with Temp13 = 40 the
    ''' result is 40.
    ''' </summary>
    Private Function Qhg(ByVal mesec As Integer) As Double
        Dim Tznp As Double
        Dim f As Double
        Dim TSredPetDan As Double
        Dim Temp13 As Double = skupni.Tabela13.Temp(CInt(pPodatki("idTabela13")))
        Tznp = Sistem.Temperatura
        ' The month is passed to MesecnaTemperatura as mesec + 1 but to NotranjaTemperatura as
        ' mesec. Callers must pass the month on the base the second call uses.
        f = skupni.Tabela12.TempFc(CInt(pPodatki("idVrstaRK")), Sistem.Projekt.MesecnaTemperatura(mesec + 1), CDbl(Sistem.Projekt("TProjektna")), Sistem.NotranjaTemperatura(mesec))
        TSredPetDan = Tznp + f * (Sistem.NotranjaTemperatura(mesec) - Tznp)
        Return Max(Temp13, TSredPetDan)
    End Function

    ''' <summary>
    ''' Scales the storage losses by 1.2 and by the temperature difference relative to 45,
    ''' multiplies by X200 for the month and divides by 24. For example, izgubeAku = 2, Qhg = 65,
    ''' notranjaTempHra = 20 and X200 = 720 give 2 × 1.2 × (45 / 45) × 720 / 24 = 72. If Qhg is
    ''' below notranjaTempHra, the result is negative.
    ''' </summary>
    Private Function pQhsl(ByVal mesec As Integer, ByVal izgubeAku As Double, ByVal notranjaTempHra As Double) As Double
        Dim f1 As Double = 1.2
        Dim QhgInt As Double = Qhg(mesec)

        Return izgubeAku * f1 * ((QhgInt - notranjaTempHra) / 45 * Sistem.X200(CShort(mesec), False)) / 24
    End Function

    ''' <summary>
    ''' Qrwws is a quarter of the auxiliary energy. Calling it also runs Wwsaux, so
    ''' pPodatki("Wsaux") and pPodatki("Qrwws") are both refreshed for the given qw.
    ''' </summary>
    Public Function Qrwws(ByVal mesec As Integer, ByVal qw As Double) As Double
        pPodatki("Qrwws") = 0.25 * Wwsaux(mesec, qw)
        Return CDbl(pPodatki("Qrwws"))
    End Function

    ''' <summary>
    ''' Heating modes 0, 2 and 6 have no auxiliary energy and give 0. Any other mode scales the pump
    ''' power mocCrpalkeSSE by qw, by 0.001 and by 1.1, then divides by mocGT. For example,
    ''' mocCrpalkeSSE = 50, qw = 2000 and mocGT = 10 give 0.001 × 50 × 2000 × 1.1 / 10 = 11. The
    ''' result is stored under the key Wsaux. The pPodatki values are used in arithmetic as Object,
    ''' so they must hold numbers.
    ''' </summary>
    Public Function Wwsaux(ByVal mesec As Integer, ByVal qw As Double) As Double
        Select Case CInt(pPodatki("idNacinOgrevanja"))
            Case 0, 2, 6
                pPodatki("Wsaux") = 0
                Return 0
            Case Else
                ' When mocGT is zero this returns 0 to avoid dividing by zero, and it resets
                ' Wsaux to 0 so that a stale value is not reported.
                If pPodatki("mocGT") = 0 Then
                    pPodatki("Wsaux") = 0
                    Return 0
                Else
                    pPodatki("Wsaux") = (0.001 * pPodatki("mocCrpalkeSSE") * qw * 1.1) / pPodatki("mocGT")
                    Return CDbl(pPodatki("Wsaux"))
                End If
        End Select
    End Function

    ''' <summary>
    ''' A storage volume of 0 means there is no tank, so the loss is 0 and pQhsl is not called.
    ''' Otherwise both Select branches call pQhsl with the same arguments, so the generator type
    ''' does not change the result. Either way, the value is stored in pPodatki("Qhsl") before it is
    ''' returned.
    ''' </summary>
    Public Function Qhsl(ByVal mesec As Integer, ByVal volumenAku As Double, ByVal izgubeAku As Double, ByVal notranjaTempHra As Double) As Double
        pPodatki("Qhsl") = 0
        If volumenAku = 0 Then
            pPodatki("Qhsl") = 0
        Else
            Select Case CInt(pPodatki("idVrstaGT"))
                Case 13, 14, 15, 18, 20, 21
                    pPodatki("Qhsl") = pQhsl(mesec, izgubeAku, notranjaTempHra)
                Case Else
                    pPodatki("Qhsl") = pQhsl(mesec, izgubeAku, notranjaTempHra)
            End Select
        End If

        Return CDbl(pPodatki("Qhsl"))
    End Function

    ''' <summary>
    ''' Estimates tank losses from the volume. Generator type 0 gives 0. Types 13 and 15 depend on
    ''' the square root of the volume and on the gap between 60 and Tout: vol = 400 and Tout = 20
    ''' give 0.16 × 20 × 40 × 24 / 1000 = 3.072. Every other type uses a formula chosen by heating
    ''' mode. Tout defaults to 0 and only the types 13 and 15 formula uses it.
    ''' </summary>
    Public Function InformativneIzgubeHranilnika(ByVal vol As Double, Optional ByVal Tout As Double = 0) As Double
        Select Case CInt(pPodatki("idVrstaGT"))
            Case 0
                Return 0
            Case 13, 15 'Akumulator
                Return 0.16 * vol ^ 0.5 * (60 - Tout) * 24 / 1000
            Case Else
                Select Case CInt(pPodatki("idNacinOgrevanja"))
                    Case 0
                        Return 0
                    Case 2
                        Return 0.033 * vol ^ 1.1 + 2
                    Case 6
                        Return 0.019 * vol ^ 0.8 + 0.29
                    Case Else
                        ' The two formulas nearly meet at 1000: 0.02 × 1000^0.77 + 0.8 ≈ 4.88 and
                        ' 0.39 × 1000^0.35 + 0.5 ≈ 4.88. So the estimate does not jump when the
                        ' volume crosses the threshold.
                        If vol <= 1000 Then
                            Return 0.02 * vol ^ 0.77 + 0.8
                        Else
                            Return 0.39 * vol ^ 0.35 + 0.5
                        End If
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Scales topIzgube by the temperature difference between Qhg and NotranjaTempKotel, relative
    ''' to 30, raised to the power 1.25. A difference of exactly 30 returns topIzgube unchanged, and
    ''' a difference of 60 multiplies it by 2^1.25 ≈ 2.38. If Qhg is below NotranjaTempKotel, the
    ''' base is negative and ^ with 1.25 gives NaN.
    ''' </summary>
    Private Function QhglP0Cor(ByVal mesec As Integer) As Double
        Return pPodatki("topIzgube") * ((Qhg(mesec) - pPodatki("NotranjaTempKotel")) / 30) ^ 1.25
    End Function
#End Region

#End Region

#Region "Column2 Values"

#End Region

End Class
