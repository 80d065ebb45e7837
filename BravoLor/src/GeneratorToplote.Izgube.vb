' Computes a heat generator's monthly heat losses, auxiliary energy and recoverable shares from
' values held in pPodatki, and copies the generator's database record to and from a DataSet. Most
' calculation methods write their result back into pPodatki under their own name before returning
' it, so later code can read the last computed value. Qhgl also stores its load factor under
' "bhd". Whgrhh then uses that stored value instead of deriving one, so the order in which these
' two run for a month changes Whgrhh's input. Losses and auxiliary power are interpolated linearly
' between zero load, the Bhgtest breakpoint and full load. A priority-one generator can also
' rewrite the operating settings of priority-two generators in the same system.
Imports System.Data.OleDb

Partial Public Class GeneratorToplote


    ''' <summary>
    ''' Generator kinds 13 and 18 and zero demand store and return 0. Otherwise the recoverable loss
    ''' is the zero-load loss times (1 - faktor) times Pgn times X200, plus Qhrhhgaux. Example: qP0
    ''' = 100, faktor 0.1, Pgn 1, X200 = 720 gives 100 * 0.9 * 1 * 720 = 64800 before the auxiliary
    ''' part is added.
    ''' </summary>
    Public Function Qrhhg(ByVal mesec As Integer, ByVal Qnh As Double, Optional ByVal qw As Double = 0) As Double
        Dim faktor As Double = 0
        Dim qAux As Double = 0
        Dim qIzg As Double = 0
        Dim qP0 As Double = 0
        If Qnh = 0 OrElse pPodatki("idVrstaGT") = 13 OrElse pPodatki("idVrstaGT") = 18 Then
            pPodatki("Qrhhg") = 0
            Return CDbl(pPodatki("Qrhhg"))
        End If
        qP0 = QhglP0Cor(mesec)
        ' The installation test comes first, so idNamestitev 1 takes 0.7 even for generator kinds
        ' 2 and 3.
        If pPodatki("idNamestitev") = 1 Then
            faktor = 0.7
        ElseIf pPodatki("idVrstaGT") = 2 OrElse pPodatki("idVrstaGT") = 3 Then
            faktor = 0.2
        Else
            faktor = 0.1
        End If
        qIzg = qP0 * (1 - faktor) * skupni.Tabela18.Pgn(CInt(pPodatki("idTabela18"))) * Sistem.X200(CShort(mesec), False)
        qAux = Qhrhhgaux(mesec, Qnh, qw)
        pPodatki("Qrhhg") = qIzg + qAux
        Return CDbl(pPodatki("Qrhhg"))
    End Function

    ''' <summary>
    ''' Recovers 60% of the auxiliary energy from Whgrhh, and only 70% of that when idNamestitev is
    ''' 1. Example: Whgrhh = 1000 gives 600, or 1000 * 0.7 * 0.6 = 420. Generator kind 12 stores 0
    ''' and never calls Whgrhh.
    ''' </summary>
    Public Function Qhrhhgaux(ByVal mesec As Integer, ByVal Qnh As Double, ByVal qw As Double) As Double
        Dim rezultat As Double = 0
        If pPodatki("idVrstaGT") = 12 Then
            rezultat = 0
        Else
            Dim delez As Double
            Dim faktorRecup As Double = 0.6
            delez = CDbl(IIf(pPodatki("idNamestitev") = 1, 0.3, 0))
            Dim energija As Double = Whgrhh(mesec, Qnh, qw)
            rezultat = energija * (1 - delez) * faktorRecup
        End If
        pPodatki("Qhrhhgaux") = rezultat
        Return CDbl(pPodatki("Qhrhhgaux"))
    End Function

    ''' <summary>
    ''' Auxiliary energy for heating in a month. The load factor comes from "bhd" when Qhgl has
    ''' already stored it. Otherwise it comes from Pinfoh, as pInfo / mocGT capped at 1 for priority
    ''' "1", or from X300 for other priorities. Power is interpolated from mocPNObrat at zero load
    ''' to mocPN30 at bTest, then on to mocPN100 at full load.
    ''' </summary>
    Public Function Whgrhh(ByVal mesec As Integer, ByVal Qnh As Double, ByVal qw As Double) As Double
        Dim obremenitev As Double = 0
        Dim bTest As Double
        Dim moc As Double = 0
        Dim energija As Double = 0
        bTest = Bhgtest()
        If pPodatki("bhd") Is Nothing Then
            Dim pInfo As Double = Pinfoh(mesec, Qnh)
            If pPodatki("Prioriteta") = "1" Then
                If pInfo > pPodatki("mocGT") Then
                    obremenitev = 1
                Else
                    obremenitev = CDbl(pInfo / pPodatki("mocGT"))
                End If
            Else
                obremenitev = Sistem.X300(mesec)
            End If
        Else
            obremenitev = CDbl(pPodatki("bhd"))
        End If
        If obremenitev < bTest Then
            ' Example: bTest 0.3, load 0.15, mocPNObrat 10, mocPN30 50 gives 0.15 / 0.3 * 40 + 10
            ' = 30.
            moc = CDbl(obremenitev / bTest * (pPodatki("mocPN30") - pPodatki("mocPNObrat")))
            moc = CDbl(moc + pPodatki("mocPNObrat"))
        Else
            moc = CDbl((obremenitev - bTest) / (1 - bTest) * (pPodatki("mocPN100") - pPodatki("mocPN30")))
            moc = CDbl(moc + pPodatki("mocPN30"))
        End If
        ' Tw100 divides by DwmTV(mesec), and this multiplies by the same stDniMesec(mesec) *
        ' maxDniTV / 365. The subtracted hours therefore reduce to qw / InformativnaMocKotla when
        ' idNacinDelovanja is 3, and to zero otherwise.
        energija = moc * (Sistem.X200(CShort(mesec), False) - Tw100(mesec, qw) * skupni.stDniMesec(mesec) * Sistem.maxDniTV / 365)
        ' Standby power covers the hours of the month that X200 leaves out, that is 24 * days -
        ' X200.
        energija = CDbl(energija + pPodatki("mocPNObrat") * (24 * skupni.stDniMesec(mesec) - Sistem.X200(CShort(mesec), False)))
        pPodatki("Whgrhh") = energija
        Return CDbl(pPodatki("Whgrhh"))
    End Function

    ''' <summary>
    ''' Returns before writing when qw is 0, so "Qrwwgaux" keeps whatever value it held before.
    ''' Otherwise it stores 60% of Wgaux.
    ''' </summary>
    Public Function Qrwwgaux(ByVal mesec As Integer, ByVal qw As Double) As Double
        If qw = 0 Then
            Return 0
        End If
        Dim faktorRecup As Double = 0.6
        pPodatki("Qrwwgaux") = Wgaux(mesec, qw) * 1 * faktorRecup
        Return CDbl(pPodatki("Qrwwgaux"))
    End Function

    Public Function Wgaux(ByVal mesec As Integer, ByVal qw As Double) As Double
        ' Energy sources 4, 5 and 6 have no auxiliary energy for hot water.
        If pPodatki("idVirEnergije") = 4 OrElse pPodatki("idVirEnergije") = 5 OrElse pPodatki("idVirEnergije") = 6 Then
            pPodatki("Wgaux") = 0
        Else
            pPodatki("Wgaux") = pPodatki("mocPN100") * Tw100(mesec - 1, qw) * Dwm(mesec) + pPodatki("mocPNObrat") * (24 - Tw100(mesec - 1, qw)) * (DwmTV(mesec - 1) - DhrodTV(mesec - 1))
        End If
        Return CDbl(pPodatki("Wgaux"))
    End Function

    Private Function Dhrod(ByVal mesec As Double) As Double
        Return Dwm(CInt(mesec))
    End Function

    Private Function DhrodTV(ByVal mesec As Double) As Double
        Return DwmTV(CInt(mesec))
    End Function

    ''' <summary>
    ''' Load breakpoint shared by Whgrhh and Qhgl: 0.4 for energy source 3, otherwise 0.3.
    ''' </summary>
    Private Function Bhgtest() As Double
        If pPodatki("idVirEnergije") = 3 Then
            Return 0.4
        End If
        Return 0.3
    End Function

    ''' <summary>
    ''' Spreads the month's hot-water energy qw over the hot-water hours of that month. Example: qw
    ''' = 600, maxDniTV = 365, 30 days gives 600 / 720 ≈ 0.83.
    ''' </summary>
    Public Function PovprecnaMocTV(ByVal mesec As Integer, ByVal qw As Double) As Double
        Dim dnevnaPotreba As Double = pSistem.Qw(False) / 365
        Return qw / (pSistem.maxDniTV / 365 * skupni.stDniMesec(mesec) * 24)
    End Function

    ''' <summary>
    ''' Zero demand and generator kinds 0, 13, 15 and 18 give no loss. Any negative result is
    ''' clamped to 0 before returning.
    ''' </summary>
    Public Function Qhgl(ByVal mesec As Integer, ByVal Qnh As Double, Optional ByVal qw As Double = 0) As Double
        If Qnh = 0 Then
            pPodatki("Qhgl") = 0
            Return 0
        End If
        Select Case CInt(pPodatki("idVrstaGT"))
            Case 0
                pPodatki("Qhgl") = 0
            Case 13, 15, 18
                pPodatki("Qhgl") = 0
            ' The coefficient is the cube root of mocTP times the "BDS" value selected by
            ' idVrstaTP. The mean temperature weights TempPrim by DS and 50 by 1 - DS. Dwm(mesec +
            ' 1) reads stDniMesec(mesec). Example: mocTP 8, bds 0.5, DS 0.5, TempPrim 70,
            ' NotranjaTempKotel 20, 31 days gives 1 * 40 * 31 / 365 ≈ 3.40.
            Case 14, 20, 21
                If pPodatki("idVrstaTP") <= 0 Then
                    ' Returns without writing, so "Qhgl" keeps its earlier value.
                    Return 0
                End If
                Dim bds As Double = CDbl(pPodatki("BDS" & CStr(pPodatki("idVrstaTP"))))
                Dim koef As Double = Math.Pow(CDbl(pPodatki("mocTP")), 1 / 3) * bds
                Dim tempPovp As Double = CDbl(pPodatki("DS") * pPodatki("TempPrim") + (1 - pPodatki("DS")) * 50)
                pPodatki("Qhgl") = koef * (tempPovp - pPodatki("NotranjaTempKotel")) * Dwm(mesec + 1) / 365
            Case Else
                Dim obremenitev As Double
                Dim bTest As Double = Bhgtest()
                Dim fhs, pInfo As Double
                Dim izgube30 As Double = 0
                Dim izk30 As Double = 0
                Dim izgube As Double = 0
                pPodatki("Qhgl") = 0
                pInfo = Pinfoh(mesec, Qnh)
                ' In operating mode 3 the average hot-water power is added to the heating power
                ' before the load factor is worked out.
                If pPodatki("idNacinDelovanja") = 3 Then
                    pInfo += PovprecnaMocTV(mesec, qw)
                End If
                obremenitev = 0
                If pPodatki("Prioriteta") = "1" Then
                    If pInfo > pPodatki("mocGT") Then
                        obremenitev = 1
                    Else
                        obremenitev = CDbl(pInfo / pPodatki("mocGT"))
                    End If
                ElseIf CBool(pPodatki("avtomaticnoDelovanje")) Then
                    obremenitev = Sistem.X300(mesec)
                    If obremenitev > 1 Then
                        obremenitev = 1
                    End If
                ElseIf pInfo > pPodatki("mocGT") Then
                    obremenitev = 1
                Else
                    obremenitev = CDbl(pInfo / pPodatki("mocGT"))
                End If
                ' Stored here so that Whgrhh uses this load factor for the same month.
                pPodatki("bhd") = obremenitev
                ' Temperature-corrected value at 30% load: izk30 plus Fcor times (Temp -
                ' Qhg(mesec)). The loss at that load is then (fhs - izk30) / izk30 * mocGT30.
                ' Example: fhs 1.08, corrected 0.9, mocGT30 20 gives 0.2 * 20 = 4.
                izk30 = CDbl(pPodatki("izk30") + skupni.Tabela15.Fcor(CInt(pPodatki("idTabela15"))) * (skupni.Tabela15.Temp(CInt(pPodatki("idTabela15"))) - Qhg(mesec)))
                fhs = skupni.Tabela23.Fhs(CInt(pPodatki("idTabela23")))
                izgube30 = CDbl((fhs - izk30) / izk30 * pPodatki("mocGT30"))
                ' Below bTest the loss runs linearly from QhglP0Cor at zero load to izgube30.
                ' Above it the loss runs from izgube30 to izgube100 at full load, with izgube100
                ' built the same way from izk100 and Tabela14.
                If obremenitev < bTest Then
                    Dim izgubeP0 As Double = QhglP0Cor(mesec)
                    izgube = obremenitev / bTest * (izgube30 - izgubeP0) + izgubeP0
                Else
                    Dim izk100 As Double = 0
                    Dim izgube100 As Double = 0
                    izk100 = CDbl(pPodatki("izk100") + skupni.Tabela14.Fcor(CInt(pPodatki("idTabela14"))) * (skupni.Tabela14.Temp(CInt(pPodatki("idTabela14"))) - Qhg(mesec)))
                    izgube100 = CDbl((fhs - izk100) / izk100 * pPodatki("mocGT"))
                    izgube = (obremenitev - bTest) / (1 - bTest) * (izgube100 - izgube30)
                    izgube += izgube30
                End If
                ' Hours at this loss are X200 minus the full-power hot-water hours, computed as in
                ' Whgrhh.
                pPodatki("Qhgl") = izgube * (Sistem.X200(CShort(mesec), False) - Tw100(mesec, qw) * DwmTV(mesec))
        End Select
        If pPodatki("Qhgl") < 0 Then
            pPodatki("Qhgl") = 0
        End If
        Return CDbl(pPodatki("Qhgl"))
    End Function

    ''' <summary>
    ''' Only operating mode 3 counts hot-water running time: the daily full-power hours needed to
    ''' deliver the given energy over DwmTV(mesec) days. Example: 300 / (10 * 30) gives 1 hour per
    ''' day. Callers pass qw as the second argument.
    ''' </summary>
    Private Function Tw100(ByVal mesec As Integer, ByVal Qnh As Double) As Double
        If pPodatki("idNacinDelovanja") = 3 Then
            Dim mocKotla As Double = InformativnaMocKotla
            Return Qnh / (mocKotla * DwmTV(mesec))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Generator kinds 13 and 15 always use the 1.2 * (50 - T) / 45 factor, whatever the heating
    ''' mode. Other kinds choose by idNacinOgrevanja, with 0 giving no loss. Example: T = 20, izgube
    ''' = 2, 30 days gives 1.2 * 30 / 45 * 2 * 30 = 48.
    ''' </summary>
    Public Function QwslHranilnika(ByVal mesec As Integer, ByVal izgube As Double, ByVal temperatura As Double, ByVal vol As Double) As Double
        Dim vrsta As Integer = CInt(pPodatki("idVrstaGT"))
        If vrsta = 0 Then
            Return 0
        End If
        If vrsta = 13 OrElse vrsta = 15 Then
            Return 1.2 * (50 - temperatura) / 45 * izgube * Dwm(mesec)
        End If
        Select Case CInt(pPodatki("idNacinOgrevanja"))
            Case 0
                Return 0
            Case 2
                Return (50 - temperatura) / 50 * izgube * Dwm(mesec)
            Case 6
                Return (55 - temperatura) / 45 * izgube * Dwm(mesec)
            Case Else
                Return 1.2 * (50 - temperatura) / 45 * izgube * Dwm(mesec)
        End Select
    End Function

    ''' <summary>
    ''' Reads index mesec - 1, so Dwm(m) and DwmTV(m - 1) take the day count from the same
    ''' stDniMesec entry.
    ''' </summary>
    Private Function Dwm(ByVal mesec As Integer) As Double
        Return skupni.stDniMesec(mesec - 1)
    End Function

    ''' <summary>
    ''' Scales the month's days by maxDniTV / 365. Example: 31 days with maxDniTV 300 gives about
    ''' 25.48.
    ''' </summary>
    Private Function DwmTV(ByVal mesec As Integer) As Double
        Return skupni.stDniMesec(mesec) * (Sistem.maxDniTV / 365)
    End Function

    ''' <summary>
    ''' The "?" placeholder is bound by position to pId. Setting idGT as the primary key lets Merge
    ''' in NewExport match an existing row by key. Errors are rethrown with a tag, and the reader is
    ''' closed either way.
    ''' </summary>
    Private Function PridobiGeneratorZaExport() As DataTable
        Dim cmd As OleDbCommand
        Dim parId As OleDbParameter
        Dim sql As String = "SELECT * from GeneratorToplote where idGT = ?"
        Dim tabela As DataTable
        Dim reader As OleDbDataReader = Nothing
        cmd = New OleDbCommand(sql, skupni.con)
        parId = cmd.Parameters.Add("idGT", OleDbType.Integer)
        parId.Value = pId
        tabela = New DataTable("GeneratorToplote")
        Try
            reader = cmd.ExecuteReader()
            tabela.Load(reader, LoadOption.OverwriteChanges)
            With tabela
                .PrimaryKey = New DataColumn() {tabela.Columns("idGT")}
            End With
            Return tabela
        Catch ex As Exception
            Throw New Exception("<Pridobi GeneratorToplote za export>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Function

    Public Sub NewExport(ByVal eds As DataSet)
        Dim tabela As DataTable = PridobiGeneratorZaExport()
        If tabela IsNot Nothing Then
            ' Adds the table the first time; later calls merge into the table already there.
            If eds.Tables.Contains("GeneratorToplote") Then
                eds.Tables("GeneratorToplote").Merge(tabela)
            Else
                eds.Tables.Add(tabela)
            End If
        End If
    End Sub

    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim i As Short
        Dim tabela As DataTable = eds.Tables("GeneratorToplote")
        ' Starts at column 1, so column 0 is never copied into pPodatki; each value goes under its
        ' column caption.
        For i = 1 To CShort(tabela.Columns.Count - 1)
            pPodatki(tabela.Columns(i).Caption) = tabela.Rows(rowNum)(i)
        Next
        tabela.AcceptChanges()
        tabela = Nothing
        VstaviSistem()
        ' The imported record gets a fresh identifier from PridobiIdent, assigned after
        ' VstaviSistem has run.
        pId = skupni.PridobiIdent()
    End Sub

    Public Function Qn(Optional ByVal recalc As Boolean = False) As Double
        Return pSistem.Qn(recalc, False)
    End Function

    Public Sub setKarakteristikeTC(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        pPodatki(KarakteristikeTCRowColName(row, col)) = data
    End Sub

    Public Sub setKarakteristikeTCTV(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        pPodatki(KarakteristikeTCRowColNameTV(row, col)) = data
    End Sub

    Public Function getKarakteristikeTC(ByVal row As Short, ByVal col As Short) As Object
        Return pPodatki(KarakteristikeTCRowColName(row, col))
    End Function

    Public Function getKarakteristikeTCTV(ByVal row As Short, ByVal col As Short) As Object
        Return pPodatki(KarakteristikeTCRowColNameTV(row, col))
    End Function

    ''' <summary>
    ''' Row 1 gives the prefix "COP" and row 2 gives "moc"; any other row gives no prefix. The
    ''' column is one-based, so column 1 reads row2StringsKarakteristikeTC(0).
    ''' </summary>
    Private Function KarakteristikeTCRowColName(ByVal row As Short, ByVal col As Short) As String
        Dim predpona As String = ""
        Select Case row
            Case 1
                predpona = "COP"
            Case 2
                predpona = "moc"
        End Select
        Return predpona & row2StringsKarakteristikeTC(col - 1)
    End Function

    Private Function KarakteristikeTCRowColNameTV(ByVal row As Short, ByVal col As Short) As String
        Dim predpona As String = ""
        Select Case row
            Case 1
                predpona = "COP"
            Case 2
                predpona = "moc"
        End Select
        Return predpona & row2StringsKarakteristikeTC(col - 1) & "TV"
    End Function

    ''' <summary>
    ''' Only a priority "1" generator acts. In automatic mode it sets the automatic flag on the
    ''' system's priority "2" generators. Otherwise it writes complementary monthly shares to them,
    ''' and that path then clears the flag.
    ''' </summary>
    Public Sub AzururajGenerator2Prioriteta()
        If pPodatki("Prioriteta") <> "1" Then
            Return
        End If
        If pPodatki("avtomaticnoDelovanje") = True Then
            AzurirajGenerator2Avtomaticno(True)
        Else
            AzururijGenerator2Delez()
        End If
    End Sub

    Private Sub AzurirajGenerator2Avtomaticno(ByVal avtomaticno As Boolean)
        Dim cmd As OleDbCommand
        Dim parAvtomaticno, parSistem As OleDbParameter
        Dim sql As String = "UPDATE GeneratorToplote SET avtomaticnoDelovanje = ? WHERE Prioriteta = '2' AND idSistem = ?"
        cmd = New OleDbCommand(sql, skupni.con)
        parAvtomaticno = cmd.Parameters.Add("avtomaticnoDelovanje", OleDbType.Boolean)
        parAvtomaticno.Value = avtomaticno
        parSistem = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        parSistem.Value = pSistem.Id
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj avtomaticno delovanje>" & vbLf & ex.Message)
        End Try
    End Sub

    Private Sub AzururijGenerator2Delez()
        Dim cmd As OleDbCommand
        Dim par01, par02, par03, par04, par05, par06, par07, par08, par09, par10, par11, par12, parSistem As OleDbParameter
        ' Each monthly share is written as its complement. Example: del03 = 70 gives 30 for the
        ' second generator. The parameters must be added in placeholder order, since OleDb binds
        ' "?" by position.
        Dim sql As String = "UPDATE GeneratorToplote SET del01=?, del02=?, del03=?, del04=?, del05=?, del06=?, del07=?, del08=?, del09=?, del10=?, del11=?, del12=? WHERE Prioriteta = '2' AND idSistem = ?"
        cmd = New OleDbCommand(sql, skupni.con)
        par01 = cmd.Parameters.Add("del01", OleDbType.Double)
        par01.Value = 100 - pPodatki("del01")
        par02 = cmd.Parameters.Add("del02", OleDbType.Double)
        par02.Value = 100 - pPodatki("del02")
        par03 = cmd.Parameters.Add("del03", OleDbType.Double)
        par03.Value = 100 - pPodatki("del03")
        par04 = cmd.Parameters.Add("del04", OleDbType.Double)
        par04.Value = 100 - pPodatki("del04")
        par05 = cmd.Parameters.Add("del05", OleDbType.Double)
        par05.Value = 100 - pPodatki("del05")
        par06 = cmd.Parameters.Add("del06", OleDbType.Double)
        par06.Value = 100 - pPodatki("del06")
        par07 = cmd.Parameters.Add("del07", OleDbType.Double)
        par07.Value = 100 - pPodatki("del07")
        par08 = cmd.Parameters.Add("del08", OleDbType.Double)
        par08.Value = 100 - pPodatki("del08")
        par09 = cmd.Parameters.Add("del09", OleDbType.Double)
        par09.Value = 100 - pPodatki("del09")
        par10 = cmd.Parameters.Add("del10", OleDbType.Double)
        par10.Value = 100 - pPodatki("del10")
        par11 = cmd.Parameters.Add("del11", OleDbType.Double)
        par11.Value = 100 - pPodatki("del11")
        par12 = cmd.Parameters.Add("del12", OleDbType.Double)
        par12.Value = 100 - pPodatki("del12")
        parSistem = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        parSistem.Value = pSistem.Id
        Try
            cmd.ExecuteNonQuery()
            ' The flag update runs inside the same Try, so its failure is reported with the shares
            ' message.
            AzurirajGenerator2Avtomaticno(False)
        Catch ex As Exception
            Throw New Exception("<Azuriraj deleze delovanja>" & vbLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Zero hot-water demand and generator kinds 0, 13, 15 and 18 give no loss. Kinds 14, 20 and 21
    ''' use the Qhgl formula with DwmTV(mesec - 1) days.
    ''' </summary>
    Public Function Qwgl(ByVal mesec As Integer, ByVal qw As Double) As Double
        If qw = 0 Then
            Return 0
        End If
        Select Case CInt(pPodatki("idVrstaGT"))
            Case 0
                Return 0
            Case 13, 15, 18
                Return 0
            Case 14, 20, 21
                If pPodatki("idVrstaTP") <= 0 Then
                    Return 0
                End If
                Dim bds As Double = CDbl(pPodatki("BDS" & CStr(pPodatki("idVrstaTP"))))
                Dim koef As Double = Math.Pow(CDbl(pPodatki("mocTP")), 1 / 3) * bds
                Dim tempPovp As Double = CDbl(pPodatki("DS") * pPodatki("TempPrim") + (1 - pPodatki("DS")) * 50)
                Return CDbl(koef * (tempPovp - pPodatki("NotranjaTempKotel")) * DwmTV(mesec - 1) / 365)
            Case Else
                Select Case CInt(pPodatki("idNacinOgrevanja"))
                    Case 0
                        Dim dniBrez As Double = Dwm(mesec) - Dhrod(mesec)
                        If dniBrez < 0 Then
                            dniBrez = 0
                        End If
                        If dniBrez = 0 Then
                            Return Qwgl100(mesec, qw) * DwmTV(mesec - 1)
                        End If
                        Return Qwgl100(mesec, qw) * DwmTV(mesec - 1) + dniBrez * QwglP0(mesec, qw)
                    Case 2
                        Dim dniTV As Double = DwmTV(mesec - 1)
                        ' Guards the division by izk100 and by the hot-water days.
                        If dniTV = 0 OrElse pPodatki("izk100") = 0 Then
                            Return 0
                        End If
                        Return CDbl((skupni.Tabela23.Fhs(CInt(pPodatki("idTabela23"))) - pPodatki("izk100")) / pPodatki("izk100") * qw / dniTV * dniTV)
                    Case Else
                        Dim dniOst As Double = Dwm(mesec) - Dhrod(mesec)
                        If dniOst < 0 Then
                            dniOst = 0
                        End If
                        If dniOst = 0 Then
                            Return Qwgl100(mesec, qw) * DwmTV(mesec - 1)
                        End If
                        Return Qwgl100(mesec, qw) * DwmTV(mesec - 1) + dniOst * QwglP0(mesec, qw)
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Daily hot-water loss: the loss ratio (fhs - izk100) / izk100 applied to qw per hot-water
    ''' day. Example: fhs 1.08, izk100 0.9, qw 600, 30 days gives 0.2 * 20 = 4. Zero izk100 or zero
    ''' days return 0 instead of dividing.
    ''' </summary>
    Private Function Qwgl100(ByVal mesec As Integer, ByVal qw As Double) As Double
        If pPodatki("izk100") = 0 Then
            Return 0
        End If
        Dim dniTV As Double = DwmTV(mesec - 1)
        If dniTV = 0 Then
            Return 0
        End If
        Return CDbl((skupni.Tabela23.Fhs(CInt(pPodatki("idTabela23"))) - pPodatki("izk100")) / pPodatki("izk100") * qw / dniTV)
    End Function

    Private Function QwglP0(ByVal mesec As Double, ByVal qw As Double) As Double
        Return CDbl(QwgO(mesec) * pPodatki("mocGT") / pPodatki("izk100") * (Twd() - Tw100(CInt(mesec - 1), qw)) * skupni.Tabela23.Fhs(CInt(pPodatki("idTabela23"))))
    End Function

    ''' <summary>
    ''' With circulation, Z hours are taken off the 24-hour day.
    ''' </summary>
    Private Function Twd() As Double
        If pSistem.JeCirkulacija Then
            Return 24 - pSistem.Z(False)
        End If
        Return 24
    End Function

End Class
