' Loads, saves and deletes one heat-generator record, keeping all its values in the shared
' pPodatki dictionary and querying through the OleDb connection con. PridobiSpecifika picks a
' SELECT by idVrstaGT and copies the first row into pPodatki by column name. The PridobiVrednosti
' methods then use id keys already in pPodatki to fetch lookup-table values, writing defaults and
' skipping the query when an id is not positive. So the id fields must be filled, either by
' InitVrednosti/InitVrednostiPosebno or by a load, before the lookups run. Shrani inserts or
' updates depending on pNov, and Brisi deletes the row and can promote the system's second
' generator.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb

Partial Public Class GeneratorToplote

    ''' <summary>
    ''' Reads the type-specific columns of the generator pId into pPodatki. Column names and aliases
    ''' become dictionary keys, so an alias such as "b.Naziv as Namestitev" fills the key
    ''' Namestitev. The INNER JOINs return a row only when every referenced lookup id exists in its
    ''' table. If no row comes back, pPodatki is left as it was and pValid is not set.
    ''' </summary>
    Public Sub PridobiSpecifika()
        Dim datPridobi As String = ""
        ' The generator type decides which column set is read. A value of 0 means no type is
        ' chosen, so nothing is loaded.
        Select Case CInt(pPodatki("idVrstaGT"))
            Case 0
                Return
            ' Type 13 reads the COP and moc columns at each temperature point twice: the plain
            ' columns and the TV-suffixed ones. Both sets are joined with the four lookup tables
            ' NamestitevGT, VrstaTC, IzdelavaTC and DelovanjeTC so their names load too.
            Case 13
                datPridobi = "SELECT " _
               & "a.idNamestitev, " _
               & "b.Naziv as Namestitev, " _
               & "a.idVrstaTC, " _
                & "c.Naziv as VrstaTC, " _
               & "a.idIzdelavaTC, " _
                & "d.Naziv as IzdelavaTC, " _
                    & "a.idDelovanjeTC, " _
                & "e.Naziv as DelovanjeTC, " _
                            & "a.tempIzstop, " _
              & "a.tempVir, " _
              & "a.mocTC, " _
              & "a.mocTCTV, " _
              & "a.bivalentnaTocka, " _
              & "a.SpodnjaTempTC, " _
              & "a.casMirovanja, " _
              & "a.mocPrimarni, " _
              & "a.mocSekundarni, " _
              & "a.COP7N, " _
              & "a.COP2, " _
              & "a.COP7, " _
              & "a.COP5N, " _
              & "a.COP0, " _
              & "a.COP5, " _
              & "a.COP10, " _
              & "a.COP15, " _
              & "A.COP20, " _
              & "a.moc7N, " _
              & "a.moc2, " _
              & "a.moc7, " _
              & "a.moc5N, " _
              & "a.moc0, " _
              & "a.moc5, " _
              & "a.moc10, " _
              & "a.moc15, " _
              & "a.moc20, " _
              & "a.COP7NTV, " _
              & "a.COP2TV, " _
              & "a.COP7TV, " _
              & "a.COP5NTV, " _
              & "a.COP0TV, " _
              & "a.COP5TV, " _
              & "a.COP10TV, " _
              & "a.COP15TV, " _
              & "A.COP20TV, " _
              & "a.moc7NTV, " _
              & "a.moc2TV, " _
              & "a.moc7TV, " _
              & "a.moc5NTV, " _
              & "a.moc0TV, " _
              & "a.moc5TV, " _
              & "a.moc10TV, " _
              & "a.moc15TV, " _
              & "a.moc20TV, " _
              & "a.korekcijaTC " _
              & "FROM ((((GeneratorToplote a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id)" _
              & "INNER JOIN VrstaTC AS c ON a.idVrstaTC = c.Id) " _
              & "INNER JOIN IzdelavaTC d on a.idIzdelavaTC = d.Id ) " _
              & "INNER JOIN DelovanjeTC e on a.idDelovanjeTC = e.Id ) " _
              & "WHERE a.idGT=? "
            ' Types 14, 20 and 21 share one query that fills the VrstaTP, RazredTP and
            ' NacinOgrevanja ids and names. Afterwards PridobiTabelaricneVrednosti reads further
            ' values for these same three types.
            Case 14, 20, 21
                datPridobi = "SELECT " _
               & "a.idNamestitev, " _
               & "b.Naziv as Namestitev, " _
               & "a.idVrstaTP, " _
                & "c.Naziv as VrstaTP, " _
               & "a.idRazredTP, " _
                & "d.Naziv as RazredTP, " _
                & "mocTP, " _
                    & "a.idNacinOgrevanja, " _
                    & "e.Naziv as NacinOgrevanja, " _
                  & "a.mocCrpalkeSSE " _
               & "FROM ((((GeneratorToplote a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id)" _
               & "INNER JOIN VrstaTP AS c ON a.idVrstaTP = c.Id) " _
               & "INNER JOIN RazredTP d on a.idRazredTP = d.Id )" _
               & "INNER JOIN NacinOgrevanjaTV e on a.idNacinOgrevanja = e.Id  ) " _
               & "WHERE a.idGT=? "



            ' Type 15 takes a1, a2 and IAM straight from VrstaSSE in the join, so this load
            ' already holds the same keys that PridobiVrednostiVrstaSSE fills.
            Case 15

                datPridobi = "SELECT " _
                           & "a.povrsinaSSE, " _
                           & "a.idVrstaSSE, " _
                           & "b.Naziv as VrstaSSE, " _
                           & "b.a1, " _
                           & "b.a2, " _
                           & "b.IAM, " _
                & "a.Smer, " _
                & "a.Naklon, " _
                & "a.idVrstaOgrevanjaSSE, " _
                & "c.Naziv as VrstaOgrevanjaSSE, " _
                & "a.izgubeRSSSE, " _
                & "mocCrpalkeSSE " _
                 & "FROM ((GeneratorToplote a INNER JOIN VrstaSSE AS b ON a.idVrstaSSE = b.Id)" _
                 & "INNER JOIN VrstaOgrevanjaSSE AS c ON a.idVrstaOgrevanjaSSE = c.Id) " _
            & "WHERE a.idGT=? "
            ' Every other non-zero type reads the power, efficiency and loss columns. VrstaRK
            ' takes its name from Tabela12.
            Case Else
                datPridobi = "SELECT " _
                           & "a.idNamestitev, " _
           & "b.Naziv as Namestitev, " _
           & "a.idVrstaRK, " _
            & "c.Naziv as VrstaRK, " _
           & "a.idNacinOgrevanja, " _
            & "d.Naziv as NacinOgrevanja, " _
                & "a.mocGT, " _
                    & "a.mocGT30, " _
                  & "a.izk30, " _
                & "a.izk100, " _
                & "a.topIzgube, " _
                & "a.mocPN100, " _
                & "a.mocPN30, " _
                & "a.mocPNObrat, " _
                & "a.mocCrpalkeSSE " _
                 & "FROM ((((GeneratorToplote a INNER JOIN NamestitevGT AS b ON a.idNamestitev = b.Id) " _
                 & "INNER JOIN Tabela12 AS c ON a.idVrstaRK = c.Id) ) " _
                 & "INNER JOIN NacinOgrevanjaTV d on a.idNacinOgrevanja = d.Id ) " _
            & "WHERE a.idGT=? "
        End Select
        If datPridobi = "" Then
            Return
        End If
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        ' OleDb binds "?" placeholders by position. The parameter name "idGT" is only a label, and
        ' the single parameter maps to the single placeholder.
        cmd = New OleDbCommand(datPridobi, con)
        prm = cmd.Parameters.Add("idGT", OleDbType.Integer)
        prm.Value = pId
        Try
            rd = cmd.ExecuteReader()
            ' Only the first row is read, since idGT selects one generator.
            If rd.HasRows Then
                rd.Read()
                For z = 0 To rd.FieldCount - 1
                    ' A NULL column is stored as an empty string, not DBNull. For example, a NULL
                    ' mocGT30 becomes "" in pPodatki, and later code that reads it must allow for
                    ' that.
                    If IsDBNull(rd.GetValue(z)) Then
                        pPodatki(rd.GetName(z)) = ""
                    Else
                        pPodatki(rd.GetName(z)) = rd.GetValue(z)
                    End If
                Next
                ' pValid is set only when a row was found, so a missing generator or an unmatched
                ' join leaves it unchanged.
                pValid = True
            End If
        Catch ex As Exception
            ' The new exception carries a tag naming this load plus the original message. Only
            ' that text is kept.
            Throw New System.Exception("<Pridobi spcifika generator toplote>" & vbLf & ex.Message)
        Finally
            ' rd is still Nothing when ExecuteReader throws, hence the check before Close.
            If rd IsNot Nothing Then rd.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the three lookups that apply to every type, then the VrstaTP and RazredTP lookups only
    ''' for types 14, 20 and 21. It relies on idVirEnergije, idVrstaGT, idNamestitev, idVrstaTP and
    ''' idRazredTP already being in pPodatki. The TC and SSE lookups are not run here; they are
    ''' separate public calls.
    ''' </summary>
    Public Sub PridobiTabelaricneVrednosti()
        PridobiVrednostiVirGT()
        PridobiVrednostiVrstaGT()
        PridobiVrednostiNamestitevGT()

        Select Case CInt(pPodatki("idVrstaGT"))
            Case 0
                Return
            Case 14, 20, 21
                PridobiVrednostiVrstaTP()
                PridobiVrednostiRazredTP()
        End Select
    End Sub

    ''' <summary>
    ''' Uses the selected energy source to fetch its idTabela23 into pPodatki.
    ''' </summary>
    Public Sub PridobiVrednostiVirGT()
        Dim datPridobiVrednosti As String = "SELECT a.idTabela23 FROM VirEnergije a WHERE a.Id=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiVirGT As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        ' The comparison is made on the dictionary value as it stands. Any id of zero or below
        ' means no source is chosen, so idTabela23 is reset to 0 and no query runs.
        If pPodatki("idVirEnergije") <= 0 Then
            pPodatki("idTabela23") = 0
            Return
        End If
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idVirEnergije")
        Try
            rdVrednostiVirGT = cmd.ExecuteReader()
            If rdVrednostiVirGT.HasRows Then
                rdVrednostiVirGT.Read()
                For z = 0 To rdVrednostiVirGT.FieldCount - 1
                    ' Unlike PridobiSpecifika, this copy stores DBNull values as they come.
                    pPodatki(rdVrednostiVirGT.GetName(z)) = rdVrednostiVirGT.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Vir energije GT>" & vbLf & ex.Message)
        Finally
            If rdVrednostiVirGT IsNot Nothing Then rdVrednostiVirGT.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Fills TempPrim and DS from the chosen VrstaTP row. Both are zeroed when no type is chosen,
    ''' so later calculations see 0 rather than values from an earlier type.
    ''' </summary>
    Public Sub PridobiVrednostiVrstaTP()
        If pPodatki("idVrstaTP") <= 0 Then
            pPodatki("TempPrim") = 0
            pPodatki("DS") = 0
            Return
        End If
        Dim datPridobiVrednosti As String = "SELECT TempPrim, DS FROM VrstaTP WHERE Id=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiVrstaTP As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idVrstaTP")
        Try
            rdVrednostiVrstaTP = cmd.ExecuteReader()
            If rdVrednostiVrstaTP.HasRows Then
                rdVrednostiVrstaTP.Read()
                For z = 0 To rdVrednostiVrstaTP.FieldCount - 1
                    pPodatki(rdVrednostiVrstaTP.GetName(z)) = rdVrednostiVrstaTP.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Vrsta TP>" & vbLf & ex.Message)
        Finally
            If rdVrednostiVrstaTP IsNot Nothing Then rdVrednostiVrstaTP.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills BDS1 to BDS4 from the chosen RazredTP row. All four are zeroed when no class is
    ''' chosen.
    ''' </summary>
    Public Sub PridobiVrednostiRazredTP()
        If pPodatki("idRazredTP") <= 0 Then
            pPodatki("BDS1") = 0
            pPodatki("BDS2") = 0
            pPodatki("BDS3") = 0
            pPodatki("BDS4") = 0

            Return
        End If
        Dim datPridobiVrednosti As String = "SELECT BDS1, BDS2 , BDS3, BDS4 FROM RazredTP WHERE Id=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiRazredTP As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idRazredTP")
        Try
            rdVrednostiRazredTP = cmd.ExecuteReader()
            If rdVrednostiRazredTP.HasRows Then
                rdVrednostiRazredTP.Read()
                For z = 0 To rdVrednostiRazredTP.FieldCount - 1
                    pPodatki(rdVrednostiRazredTP.GetName(z)) = rdVrednostiRazredTP.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Razred TP>" & vbLf & ex.Message)
        Finally
            If rdVrednostiRazredTP IsNot Nothing Then rdVrednostiRazredTP.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies the six idTabela13 to idTabela18 references of the generator type into pPodatki. With
    ''' no type chosen, all six become 0 and no query runs.
    ''' </summary>
    Public Sub PridobiVrednostiVrstaGT()
        Dim datPridobiVrednosti As String = "SELECT " _
                                        & "a.idTabela13, " _
                                        & "a.idTabela14, " _
                                        & "a.idTabela15, " _
                                        & "a.idTabela16, " _
                                        & "a.idTabela17, " _
                                        & "a.idTabela18 " _
                                     & "FROM VrstaGT a " _
                                     & "WHERE a.Id=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiVrstaGT As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        If pPodatki("idVrstaGT") <= 0 Then
            pPodatki("idTabela13") = 0
            pPodatki("idTabela14") = 0
            pPodatki("idTabela15") = 0
            pPodatki("idTabela16") = 0
            pPodatki("idTabela17") = 0
            pPodatki("idTabela18") = 0
            Return
        End If
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idVrstaGT")
        Try
            rdVrednostiVrstaGT = cmd.ExecuteReader()
            If rdVrednostiVrstaGT.HasRows Then
                rdVrednostiVrstaGT.Read()
                For z = 0 To rdVrednostiVrstaGT.FieldCount - 1
                    pPodatki(rdVrednostiVrstaGT.GetName(z)) = rdVrednostiVrstaGT.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Vrsta GT>" & vbLf & ex.Message)
        Finally
            If rdVrednostiVrstaGT IsNot Nothing Then rdVrednostiVrstaGT.Close()
        End Try
    End Sub
    Public Sub PridobiVrednostiNamestitevGT()
        ' The alias stores the installation's Temp under the key NotranjaTempKotel, which
        ' InitVrednosti also seeds with 0.
        Dim datPridobiVrednosti As String = "SELECT " _
                                        & "a.Temp as NotranjaTempKotel " _
                                     & "FROM NamestitevGT a " _
                                     & "WHERE a.Id=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiNamestitevGT As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        If pPodatki("idNamestitev") <= 0 Then
            pPodatki("NotranjaTempKotel") = 0
            Return
        End If
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idNamestitev")
        Try
            rdVrednostiNamestitevGT = cmd.ExecuteReader()
            If rdVrednostiNamestitevGT.HasRows Then
                rdVrednostiNamestitevGT.Read()
                For z = 0 To rdVrednostiNamestitevGT.FieldCount - 1
                    pPodatki(rdVrednostiNamestitevGT.GetName(z)) = rdVrednostiNamestitevGT.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Namestitev GT>" & vbLf & ex.Message)
        Finally
            If rdVrednostiNamestitevGT IsNot Nothing Then rdVrednostiNamestitevGT.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes a1, a2 and IAM for the current idVrstaSSE. Call it after the SSE type changes,
    ''' since PridobiSpecifika reads these only for a stored generator.
    ''' </summary>
    Public Sub PridobiVrednostiVrstaSSE()
        If pPodatki("idVrstaSSE") <= 0 Then
            pPodatki("a1") = 0
            pPodatki("a2") = 0
            pPodatki("IAM") = 0
            Return
        End If
        Dim datPridobiVrednosti As String = "SELECT " _
                                        & "a.a1, " _
                                        & "a.a2, " _
                                        & "a.IAM " _
                                     & "FROM VrstaSSE a " _
                                     & "WHERE a.Id=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiVrstaSSE As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idVrstaSSE")
        Try
            rdVrednostiVrstaSSE = cmd.ExecuteReader()
            If rdVrednostiVrstaSSE.HasRows Then
                rdVrednostiVrstaSSE.Read()
                For z = 0 To rdVrednostiVrstaSSE.FieldCount - 1
                    pPodatki(rdVrednostiVrstaSSE.GetName(z)) = rdVrednostiVrstaSSE.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Vrsta SSE>" & vbLf & ex.Message)
        Finally
            If rdVrednostiVrstaSSE IsNot Nothing Then rdVrednostiVrstaSSE.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the COP and moc values from TabelaTC for the chosen TC type, outlet temperature and
    ''' build. If any of the three keys is not positive, it returns and leaves the current values in
    ''' place rather than zeroing them.
    ''' </summary>
    Public Sub PridobiVrednostiTabelaTC()
        If pPodatki("idVrstaTC") <= 0 Then Return
        If pPodatki("tempIzstop") <= 0 Then Return
        If pPodatki("idIzdelavaTC") <= 0 Then Return

        ' Each table column is selected twice, once under its own name and once with a TV suffix,
        ' so both keys get the table value. For example, a row with COP7 = 3.1 sets both COP7 and
        ' COP7TV to 3.1, overwriting any TV value already held.
        Dim datPridobiVrednosti As String = "SELECT " _
            & "a.COP7N, " _
            & "a.COP7N as COP7NTV, " _
            & "a.COP2, " _
            & "a.COP2 as COP2TV, " _
            & "a.COP7,a.COP7 as COP7TV, " _
            & "a.COP5N,a.COP5N as COP5NTV, " _
            & "a.COP0,a.COP0 as COP0TV, " _
            & "a.COP5,a.COP5 as COP5TV, " _
            & "a.COP10,a.COP10 as COP10TV, " _
            & "a.COP15,a.COP15 as COP15TV, " _
            & "a.COP20,a.COP20 as COP20TV, " _
            & "a.moc7N,a.moc7N as moc7NTV, " _
            & "a.moc2,a.moc2 as moc2TV, " _
            & "a.moc7,a.moc7 as moc7TV, " _
            & "a.moc5N,a.moc5N as moc5NTV, " _
            & "a.moc0,a.moc0 as moc0TV, " _
            & "a.moc5,a.moc5 as moc5TV, " _
            & "a.moc10,a.moc10 as moc10TV, " _
            & "a.moc15,a.moc15 as moc15TV, " _
            & "a.moc20,a.moc20 as moc20TV " _
            & "FROM TabelaTC a " _
            & "WHERE idVrstaTC=? and tempIzstop=? and idIzdelavaTC=?"
        Dim cmd As OleDbCommand
        Dim rdVrednostiVrstaTC As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim prm2 As OleDbParameter
        Dim prm3 As OleDbParameter
        Dim z As Short
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        ' The parameters must be added in the order of the placeholders (idVrstaTC, tempIzstop,
        ' idIzdelavaTC), because OleDb binds by position and not by these variable names.
        prm2 = cmd.Parameters.Add("idVrstaTC", OleDbType.Integer)
        prm2.Value = pPodatki("idVrstaTC")
        ' tempIzstop is matched as a Double by equality. The default of 35 from
        ' InitVrednostiPosebno finds rows stored with exactly 35.
        prm3 = cmd.Parameters.Add("tempIzstop", OleDbType.Double)
        prm3.Value = pPodatki("tempIzstop")
        prm = cmd.Parameters.Add("idIzdelavaTC", OleDbType.Integer)
        prm.Value = pPodatki("idIzdelavaTC")
        Try
            rdVrednostiVrstaTC = cmd.ExecuteReader()
            ' When no row matches the combination, the COP and moc keys keep their earlier values.
            If rdVrednostiVrstaTC.HasRows Then
                rdVrednostiVrstaTC.Read()
                For z = 0 To rdVrednostiVrstaTC.FieldCount - 1
                    pPodatki(rdVrednostiVrstaTC.GetName(z)) = rdVrednostiVrstaTC.GetValue(z)
                Next
            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi tabelarične vrednosti Tabela TC>" & vbLf & ex.Message)
        Finally
            If rdVrednostiVrstaTC IsNot Nothing Then rdVrednostiVrstaTC.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the DelovanjeTC name for the current idDelovanjeTC. There is no guard on the id, so
    ''' an id with no row leaves the previous name in place.
    ''' </summary>
    Public Sub PridobiDelovanjeTC()
        Dim datPridobiVrednosti As String = "SELECT Naziv as DelovanjeTC From DelovanjeTC Where Id = ?"
        Dim cmd As OleDbCommand
        Dim rdDelovanjeTC As OleDbDataReader = Nothing
        Dim prm As OleDbParameter
        Dim z As Short
        cmd = New OleDbCommand(datPridobiVrednosti, con)
        prm = cmd.Parameters.Add("Id", OleDbType.Integer)
        prm.Value = pPodatki("idDelovanjeTC")
        Try
            rdDelovanjeTC = cmd.ExecuteReader()
            If rdDelovanjeTC.HasRows Then
                rdDelovanjeTC.Read()
                For z = 0 To rdDelovanjeTC.FieldCount - 1
                    pPodatki(rdDelovanjeTC.GetName(z)) = rdDelovanjeTC.GetValue(z)
                Next

            End If
        Catch ex As Exception
            Throw New System.Exception("<Pridobi DelovanjeTC>" & vbLf & ex.Message)
        Finally
            If rdDelovanjeTC IsNot Nothing Then rdDelovanjeTC.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A new record is inserted first. The id is read back and pNov cleared only when VstaviSistem
    ''' reports success, so a failed insert keeps the record new and the next Shrani tries the
    ''' insert again. An existing record is updated, and AzururajGenerator2Prioriteta is then
    ''' called.
    ''' </summary>
    Public Sub Shrani()
        If pNov = True Then
            If VstaviSistem() Then
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
            AzururajGenerator2Prioriteta()
        End If
    End Sub
    ''' <summary>
    ''' Prioriteta is held as a string, so it is compared with "1". When a priority-1 generator is
    ''' deleted from a system with two generators, the priority-2 generator is promoted after the
    ''' row is removed.
    ''' </summary>
    Public Sub Brisi()
        ' Whether to promote is decided before the delete, from the in-memory Prioriteta and the
        ' system's DvaGeneratorja flag.
        Dim povisiGen2 As Boolean = False
        If pPodatki("Prioriteta") = "1" Then
            If Sistem.DvaGeneratorja = True Then
                povisiGen2 = True
            End If
        End If
        Dim datIzbrisi As String = "Delete FROM GeneratorToplote WHERE idGT = ?"
        Dim cmd As OleDbCommand
        Dim prm As OleDbParameter
        cmd = New OleDbCommand(datIzbrisi, con)
        prm = cmd.Parameters.Add("idGT", OleDbType.Integer)
        prm.Value = pId
        Try
            ' A failed delete throws here, so PopraviPrioritetoGen2 runs only after the row is
            ' actually gone.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New System.Exception("<Briši generator toplote>" & vbLf & ex.Message)
        End Try
        If povisiGen2 Then
            PopraviPrioritetoGen2()
        End If
    End Sub

    Private Sub PopraviPrioritetoGen2()
        ' Only rows with priority '2' in this generator's system are changed. If there is none,
        ' the update affects no rows.
        Dim datPopravi As String = "Update GeneratorToplote SET Prioriteta = 1 WHERE Prioriteta='2' AND idSistem=?"
        Dim cmd As OleDbCommand
        Dim prm As OleDbParameter
        cmd = New OleDbCommand(datPopravi, con)
        prm = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        prm.Value = Sistem.Id
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New System.Exception("<Nastavi Prioriteto generator toplote>" & vbLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Seeds pPodatki with the defaults of an unsaved generator. An id of -1 marks the system,
    ''' project and generator as not yet stored, and type ids of 0 make the lookup methods skip
    ''' their queries.
    ''' </summary>
    Private Sub InitVrednosti()
        pPodatki("idSistem") = -1
        pPodatki("idProjekt") = -1
        pPodatki("idGT") = -1

        pPodatki("naziv") = ""
        pPodatki("idVirEnergije") = 0
        pPodatki("VirEnergije") = ""
        pPodatki("idVrstaGT") = 0
        pPodatki("VrstaGT") = ""
        pPodatki("toplaVoda") = False
        pPodatki("privzeteVrednosti") = False
        pPodatki("Prioriteta") = "1"
        pPodatki("delovanjeGT") = False
        pPodatki("toplaVoda") = False
        pPodatki("idNacinDelovanja") = 1 'vrednosti se zapisajo že ob zapisu sistema
        pPodatki("avtomaticnoDelovanje") = True 'vrednosti se zapisajo že ob zapisu sistema
        'Tabela 14 
        pPodatki("del01") = 0
        pPodatki("del02") = 0
        pPodatki("del03") = 0
        pPodatki("del04") = 0
        pPodatki("del05") = 0
        pPodatki("del06") = 0
        pPodatki("del07") = 0
        pPodatki("del08") = 0
        pPodatki("del09") = 0
        pPodatki("del10") = 0
        pPodatki("del11") = 0
        pPodatki("del12") = 0

        ' The type-specific fields come from InitVrednostiPosebno, which is public, so it can also
        ' be called alone to clear them when the type changes while the common fields above stay
        ' as they are.
        InitVrednostiPosebno()
        'Tabela 13 
        pPodatki("idTabela13") = 0
        'Tabela 14
        pPodatki("idTabela14") = 0
        'Tabela 15
        pPodatki("idTabela15") = 0
        'Tabela 16
        pPodatki("idTabela16") = 0
        'Tabela 17
        pPodatki("idTabela17") = 0
        'Tabela 18
        pPodatki("idTabela18") = 0
        'idNamestitev
        'Tabela 04
        pPodatki("NotranjaTempKotel") = 0
        'RESEVANJE
        'TOPLA VODA
        pPodatki("Qrhhs") = 0
        pPodatki("Qrwws") = 0
        ' vrednosti iz Generatorji
        pPodatki("Qrhhg") = 0
        pPodatki("Qrwwgaux") = 0

        'OGREVANJE
        pPodatki("Qhsl") = 0
        pPodatki("Qwsl") = 0

    End Sub
    ''' <summary>
    ''' Resets the fields that the separate PridobiSpecifika branches load, so values from a
    ''' previously chosen generator type do not linger after a switch. Names get "" and numbers get
    ''' 0, except tempIzstop, tempVir and korekcijaTC.
    ''' </summary>
    Public Sub InitVrednostiPosebno()

        pPodatki("idNamestitev") = 0
        pPodatki("Namestitev") = ""
        pPodatki("mocGT") = 0
        pPodatki("mocGT30") = 0
        pPodatki("izk30") = 0
        pPodatki("izk100") = 0
        pPodatki("topIzgube") = 0
        pPodatki("mocPN100") = 0
        pPodatki("mocPN30") = 0
        pPodatki("mocPNObrat") = 0
        pPodatki("idVrstaRK") = 0
        pPodatki("VrstaRK") = ""
        pPodatki("mocCrpalke") = 0

        pPodatki("povrsinaSSE") = 0 'Površina v m2
        pPodatki("idVrstaSSE") = 0 'Vrsta SSE
        pPodatki("VrstaSSE") = "" 'Vrsta SSE
        pPodatki("Smer") = ""
        pPodatki("Naklon") = 0
        pPodatki("idVrstaOgrevanjaSSE") = 0 'Vrsta ogrevanja
        pPodatki("VrstaOgrevanjaSSE") = "" 'Vrsta ogrevanja
        pPodatki("izgubeRSSSE") = 0 'Izgube R
        pPodatki("mocCrpalkeSSE") = 0
        'vrstaSSE
        pPodatki("a1") = 0
        pPodatki("a2") = 0
        pPodatki("IAM") = 0

        'tip - proizvajalecTC
        pPodatki("idVrstaTC") = 0
        pPodatki("VrstaTC") = ""
        pPodatki("idIzdelavaTC") = 0 'proizvajalcev

        pPodatki("IzdelavaTC") = ""

        pPodatki("idDelovanjeTC") = 0
        pPodatki("DelovanjeTC") = ""
        pPodatki("mocTC") = 0
        pPodatki("bivalentnaTocka") = 0 'bivat
        pPodatki("SpodnjaTempTC") = 0 'smintc
        pPodatki("casMirovanja") = 0 'tmir
        pPodatki("mocPrimarni") = 0 'pprtc
        pPodatki("mocSekundarni") = 0 'psektc
        'STANDARD
        pPodatki("COP7N") = 0
        pPodatki("COP7") = 0
        pPodatki("COP2") = 0
        pPodatki("COP5N") = 0
        pPodatki("COP5") = 0
        pPodatki("COP0") = 0
        pPodatki("COP10") = 0
        pPodatki("COP15") = 0
        pPodatki("COP20") = 0

        pPodatki("moc7N") = 0
        pPodatki("moc7") = 0
        pPodatki("moc2") = 0
        pPodatki("moc5N") = 0
        pPodatki("moc5") = 0
        pPodatki("moc0") = 0
        pPodatki("moc10") = 0
        pPodatki("moc15") = 0
        pPodatki("moc20") = 0

        'Parametri ki so variabilni od uporabnika 

        pPodatki("tempIzstop") = 35 '35nc, 45, nc, 65 nc 
        pPodatki("tempVir") = 10 '10FV, 15sola change 10 25/75 when no solar 1.145sc 
        pPodatki("mocTCTV") = 0 'pppc

        'TABELARICNE SPREMENLJIVE VREDNOSTI 
        pPodatki("COP7NTV") = 0
        pPodatki("COP7TV") = 0
        pPodatki("COP2TV") = 0
        pPodatki("COP5NTV") = 0
        pPodatki("COP5TV") = 0
        pPodatki("COP0TV") = 0
        pPodatki("COP10TV") = 0
        pPodatki("COP15TV") = 0
        pPodatki("COP20TV") = 0

        pPodatki("moc7NTV") = 0
        pPodatki("moc7TV") = 0
        pPodatki("moc2TV") = 0
        pPodatki("moc5NTV") = 0
        pPodatki("moc5TV") = 0
        pPodatki("moc0TV") = 0
        pPodatki("moc10TV") = 0
        pPodatki("moc15TV") = 0
        pPodatki("moc20TV") = 0

        ' The TC correction flag starts switched on, unlike the other Boolean defaults in
        ' InitVrednosti, which start False.
        pPodatki("korekcijaTC") = True

        'vrstaTP
        pPodatki("mocTP") = 0
        pPodatki("idRazredTP") = 0
        pPodatki("RazredTP") = ""
        pPodatki("idVrstaTP") = 0
        pPodatki("VrstaTP") = ""
        pPodatki("idNacinOgrevanja") = 0
        pPodatki("NacinOgrevanja") = ""


        ' Qhgl starts at zero here alongside the type-specific fields, while the other Q values
        ' are set in InitVrednosti.
        pPodatki("Qhgl") = 0
    End Sub


End Class
