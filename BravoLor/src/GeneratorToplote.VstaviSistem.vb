' Writes one heating-system record as a new row in the GeneratorToplote table through an OleDb
' command with positional parameters. VstaviSistem takes the two key columns from pSistem (its Id
' and its project's Id) and every other column from pPodatki, looked up by a string key that
' mostly matches the column name. It relies on the class field con, which ExecuteNonQuery needs to
' be an open connection, and on the parameter order matching the column list exactly. Any database
' error comes back as a new exception tagged with the method's label; a return means the row was
' inserted.
Imports System.Data.OleDb

Partial Public Class GeneratorToplote

#Region "Lastnosti"

#End Region 'Lastnosti

#Region "Metode"

    ''' <summary>
    ''' Vstavi podatke o sistemu ogrevanja v zbirko 
    ''' </summary>
    Private Function VstaviSistem() As Boolean

        ' The command is created but not disposed here, so its resources are released only when it
        ' is garbage-collected.
        Dim b As OleDbCommand
        Dim SQL As String

        ' OleDb binds each ? by its position, not by its name, so the n-th column in this list
        ' receives the n-th parameter added below. To add, drop or move a column, change the
        ' column list, the ? list and the matching Parameters.Add block together in the same
        ' place, or values will land in the wrong columns or the counts will not match.
        SQL = "INSERT INTO GeneratorToplote (idSistem, idProjekt, Naziv, idVirEnergije, idVrstaGT, idNamestitev, toplaVoda, idVrstaRK, privzeteVrednosti, mocGT, mocGT30, izk30, izk100, topIzgube, mocPN100, mocPN30, mocPNObrat, Prioriteta, povrsinaSSE, idVrstaSSE, Smer, Naklon, idVrstaOgrevanjaSSE, izgubeRSSSE, mocCrpalkeSSE, idVrstaTC, idIzdelavaTC, idDelovanjeTC, mocTC, mocTCTV, bivalentnaTocka, SpodnjaTempTC, casMirovanja, mocPrimarni, mocSekundarni, COP7N, COP7, COP2, COP5N, COP0, COP5, COP10, COP15, COP20, moc7N,  moc7, moc2, moc5N, moc0, moc5, moc10, moc15, moc20, COP7NTV, COP7TV, COP2TV, COP5NTV, COP0TV, COP5TV, COP10TV, COP15TV, COP20TV, moc7NTV,  moc7TV, moc2TV, moc5NTV, moc0TV, moc5TV, moc10TV, moc15TV, moc20TV, tempIzstop, tempVir, idVrstaTP, idRazredTP, mocTP, idNacinOgrevanja, idNacinDelovanja, avtomaticnoDelovanje, del01, del02, del03, del04, del05, del06, del07, del08, del09, del10, del11, del12, korekcijaTC, delovanjeGT) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        ' The command uses the shared connection con and sets no transaction, so the insert runs
        ' under whatever transaction state con already has.
        b = New OleDbCommand(SQL, con)

        ' The name given to Add only identifies the parameter inside the Parameters collection;
        ' the order of these calls is what decides which ? it fills.
        Dim par_idSistem As OleDbParameter = b.Parameters.Add("idSistem", OleDbType.Integer)
        par_idSistem.Value = pSistem.Id

        ' The project key comes from the Projekt object linked to pSistem rather than from
        ' pPodatki, so pSistem.Projekt must be set before this method is called.
        Dim par_idProjekt As OleDbParameter = b.Parameters.Add("idProjekt", OleDbType.Integer)
        par_idProjekt.Value = pSistem.Projekt.Id

        ' The lookup key here is "naziv" in lower case while the column is Naziv, so the key used
        ' for pPodatki does not always match the column name exactly.
        Dim par_Naziv As OleDbParameter = b.Parameters.Add("Naziv", OleDbType.VarChar)
        par_Naziv.Value = pPodatki("naziv")

        Dim par_idVirEnergije As OleDbParameter = b.Parameters.Add("idVirEnergije", OleDbType.Integer)
        par_idVirEnergije.Value = pPodatki("idVirEnergije")

        Dim par_idVrstaGT As OleDbParameter = b.Parameters.Add("idVrstaGT", OleDbType.Integer)
        par_idVrstaGT.Value = pPodatki("idVrstaGT")

        Dim par_idNamestitev As OleDbParameter = b.Parameters.Add("idNamestitev", OleDbType.Integer)
        par_idNamestitev.Value = pPodatki("idNamestitev")

        ' Boolean parameters such as toplaVoda, privzeteVrednosti, avtomaticnoDelovanje,
        ' korekcijaTC and delovanjeGT go to yes/no columns, and the value from pPodatki is
        ' converted to a Boolean when the command runs.
        Dim par_toplaVoda As OleDbParameter = b.Parameters.Add("toplaVoda", OleDbType.Boolean)
        par_toplaVoda.Value = pPodatki("toplaVoda")

        Dim par_idVrstaRK As OleDbParameter = b.Parameters.Add("idVrstaRK", OleDbType.Integer)
        par_idVrstaRK.Value = pPodatki("idVrstaRK")

        Dim par_privzeteVrednosti As OleDbParameter = b.Parameters.Add("privzeteVrednosti", OleDbType.Boolean)
        par_privzeteVrednosti.Value = pPodatki("privzeteVrednosti")

        ' From here on most measured quantities are sent as Double; the OleDbType chosen for each
        ' parameter decides how the provider converts the pPodatki value before it reaches the
        ' column.
        Dim par_mocGT As OleDbParameter = b.Parameters.Add("mocGT", OleDbType.Double)
        par_mocGT.Value = pPodatki("mocGT")

        Dim par_mocGT30 As OleDbParameter = b.Parameters.Add("mocGT30", OleDbType.Double)
        par_mocGT30.Value = pPodatki("mocGT30")

        Dim par_izk30 As OleDbParameter = b.Parameters.Add("izk30", OleDbType.Double)
        par_izk30.Value = pPodatki("izk30")

        Dim par_izk100 As OleDbParameter = b.Parameters.Add("izk100", OleDbType.Double)
        par_izk100.Value = pPodatki("izk100")

        Dim par_topIzgube As OleDbParameter = b.Parameters.Add("topIzgube", OleDbType.Double)
        par_topIzgube.Value = pPodatki("topIzgube")

        Dim par_mocPN100 As OleDbParameter = b.Parameters.Add("mocPN100", OleDbType.Double)
        par_mocPN100.Value = pPodatki("mocPN100")

        Dim par_mocPN30 As OleDbParameter = b.Parameters.Add("mocPN30", OleDbType.Double)
        par_mocPN30.Value = pPodatki("mocPN30")

        Dim par_mocPNObrat As OleDbParameter = b.Parameters.Add("mocPNObrat", OleDbType.Double)
        par_mocPNObrat.Value = pPodatki("mocPNObrat")

        ' Prioriteta is sent as text (VarChar) with no size limit, unlike Smer below.
        Dim par_Prioriteta As OleDbParameter = b.Parameters.Add("Prioriteta", OleDbType.VarChar)
        par_Prioriteta.Value = pPodatki("Prioriteta")

        Dim par_povrsinaSSE As OleDbParameter = b.Parameters.Add("povrsinaSSE", OleDbType.Double)
        par_povrsinaSSE.Value = pPodatki("povrsinaSSE")

        Dim par_idVrstaSSE As OleDbParameter = b.Parameters.Add("idVrstaSSE", OleDbType.Integer)
        par_idVrstaSSE.Value = pPodatki("idVrstaSSE")

        ' Smer is the only parameter given an explicit size, 2 characters, matching a short code
        ' column.
        Dim par_Smer As OleDbParameter = b.Parameters.Add("Smer", OleDbType.VarChar, 2)
        par_Smer.Value = pPodatki("Smer")

        ' Naklon is sent as an unsigned one-byte integer, so its value has to fit the range 0 to
        ' 255 for the conversion to succeed.
        Dim par_Naklon As OleDbParameter = b.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        par_Naklon.Value = pPodatki("Naklon")

        Dim par_idVrstaOgrevanjaSSE As OleDbParameter = b.Parameters.Add("idVrstaOgrevanjaSSE", OleDbType.Integer)
        par_idVrstaOgrevanjaSSE.Value = pPodatki("idVrstaOgrevanjaSSE")

        Dim par_izgubeRSSSE As OleDbParameter = b.Parameters.Add("izgubeRSSSE", OleDbType.Double)
        par_izgubeRSSSE.Value = pPodatki("izgubeRSSSE")

        Dim par_mocCrpalkeSSE As OleDbParameter = b.Parameters.Add("mocCrpalkeSSE", OleDbType.Double)
        par_mocCrpalkeSSE.Value = pPodatki("mocCrpalkeSSE")

        Dim par_idVrstaTC As OleDbParameter = b.Parameters.Add("idVrstaTC", OleDbType.Integer)
        par_idVrstaTC.Value = pPodatki("idVrstaTC")

        Dim par_idIzdelavaTC As OleDbParameter = b.Parameters.Add("idIzdelavaTC", OleDbType.Integer)
        par_idIzdelavaTC.Value = pPodatki("idIzdelavaTC")

        Dim par_idDelovanjeTC As OleDbParameter = b.Parameters.Add("idDelovanjeTC", OleDbType.Integer)
        par_idDelovanjeTC.Value = pPodatki("idDelovanjeTC")

        Dim par_mocTC As OleDbParameter = b.Parameters.Add("mocTC", OleDbType.Double)
        par_mocTC.Value = pPodatki("mocTC")

        Dim par_mocTCTV As OleDbParameter = b.Parameters.Add("mocTCTV", OleDbType.Double)
        par_mocTCTV.Value = pPodatki("mocTCTV")

        Dim par_bivalentnaTocka As OleDbParameter = b.Parameters.Add("bivalentnaTocka", OleDbType.Double)
        par_bivalentnaTocka.Value = pPodatki("bivalentnaTocka")

        Dim par_SpodnjaTempTC As OleDbParameter = b.Parameters.Add("SpodnjaTempTC", OleDbType.Double)
        par_SpodnjaTempTC.Value = pPodatki("SpodnjaTempTC")

        Dim par_casMirovanja As OleDbParameter = b.Parameters.Add("casMirovanja", OleDbType.Double)
        par_casMirovanja.Value = pPodatki("casMirovanja")

        Dim par_mocPrimarni As OleDbParameter = b.Parameters.Add("mocPrimarni", OleDbType.Double)
        par_mocPrimarni.Value = pPodatki("mocPrimarni")

        Dim par_mocSekundarni As OleDbParameter = b.Parameters.Add("mocSekundarni", OleDbType.Double)
        par_mocSekundarni.Value = pPodatki("mocSekundarni")

        ' The nine COP parameters follow the same suffix sequence as the column list (7N, 7, 2,
        ' 5N, 0, 5, 10, 15, 20), and the moc, COP…TV and moc…TV groups below repeat that sequence.
        ' A new point in one group has to be added at the same position in the SQL text.
        Dim par_COP7N As OleDbParameter = b.Parameters.Add("COP7N", OleDbType.Double)
        par_COP7N.Value = pPodatki("COP7N")

        Dim par_COP7 As OleDbParameter = b.Parameters.Add("COP7", OleDbType.Double)
        par_COP7.Value = pPodatki("COP7")

        Dim par_COP2 As OleDbParameter = b.Parameters.Add("COP2", OleDbType.Double)
        par_COP2.Value = pPodatki("COP2")

        Dim par_COP5N As OleDbParameter = b.Parameters.Add("COP5N", OleDbType.Double)
        par_COP5N.Value = pPodatki("COP5N")

        Dim par_COP0 As OleDbParameter = b.Parameters.Add("COP0", OleDbType.Double)
        par_COP0.Value = pPodatki("COP0")

        Dim par_COP5 As OleDbParameter = b.Parameters.Add("COP5", OleDbType.Double)
        par_COP5.Value = pPodatki("COP5")

        Dim par_COP10 As OleDbParameter = b.Parameters.Add("COP10", OleDbType.Double)
        par_COP10.Value = pPodatki("COP10")

        Dim par_COP15 As OleDbParameter = b.Parameters.Add("COP15", OleDbType.Double)
        par_COP15.Value = pPodatki("COP15")

        Dim par_COP20 As OleDbParameter = b.Parameters.Add("COP20", OleDbType.Double)
        par_COP20.Value = pPodatki("COP20")

        ' The moc group uses the same nine suffixes in the same order as the COP group above, one
        ' column for each.
        Dim par_moc7N As OleDbParameter = b.Parameters.Add("moc7N", OleDbType.Double)
        par_moc7N.Value = pPodatki("moc7N")

        Dim par_moc7 As OleDbParameter = b.Parameters.Add("moc7", OleDbType.Double)
        par_moc7.Value = pPodatki("moc7")

        Dim par_moc2 As OleDbParameter = b.Parameters.Add("moc2", OleDbType.Double)
        par_moc2.Value = pPodatki("moc2")

        Dim par_moc5N As OleDbParameter = b.Parameters.Add("moc5N", OleDbType.Double)
        par_moc5N.Value = pPodatki("moc5N")

        Dim par_moc0 As OleDbParameter = b.Parameters.Add("moc0", OleDbType.Double)
        par_moc0.Value = pPodatki("moc0")

        Dim par_moc5 As OleDbParameter = b.Parameters.Add("moc5", OleDbType.Double)
        par_moc5.Value = pPodatki("moc5")

        Dim par_moc10 As OleDbParameter = b.Parameters.Add("moc10", OleDbType.Double)
        par_moc10.Value = pPodatki("moc10")

        Dim par_moc15 As OleDbParameter = b.Parameters.Add("moc15", OleDbType.Double)
        par_moc15.Value = pPodatki("moc15")

        Dim par_moc20 As OleDbParameter = b.Parameters.Add("moc20", OleDbType.Double)
        par_moc20.Value = pPodatki("moc20")

        ' The TV-suffixed COP group sits after the nine plain moc columns in the column list, so
        ' it has to be added after them here as well.
        Dim par_COP7NTV As OleDbParameter = b.Parameters.Add("COP7NTV", OleDbType.Double)
        par_COP7NTV.Value = pPodatki("COP7NTV")

        Dim par_COP7TV As OleDbParameter = b.Parameters.Add("COP7TV", OleDbType.Double)
        par_COP7TV.Value = pPodatki("COP7TV")

        Dim par_COP2TV As OleDbParameter = b.Parameters.Add("COP2TV", OleDbType.Double)
        par_COP2TV.Value = pPodatki("COP2TV")

        Dim par_COP5NTV As OleDbParameter = b.Parameters.Add("COP5NTV", OleDbType.Double)
        par_COP5NTV.Value = pPodatki("COP5NTV")

        Dim par_COP0TV As OleDbParameter = b.Parameters.Add("COP0TV", OleDbType.Double)
        par_COP0TV.Value = pPodatki("COP0TV")

        Dim par_COP5TV As OleDbParameter = b.Parameters.Add("COP5TV", OleDbType.Double)
        par_COP5TV.Value = pPodatki("COP5TV")

        Dim par_COP10TV As OleDbParameter = b.Parameters.Add("COP10TV", OleDbType.Double)
        par_COP10TV.Value = pPodatki("COP10TV")

        Dim par_COP15TV As OleDbParameter = b.Parameters.Add("COP15TV", OleDbType.Double)
        par_COP15TV.Value = pPodatki("COP15TV")

        Dim par_COP20TV As OleDbParameter = b.Parameters.Add("COP20TV", OleDbType.Double)
        par_COP20TV.Value = pPodatki("COP20TV")

        ' The last of the four nine-value groups; its order must match moc7NTV through moc20TV in
        ' the SQL text.
        Dim par_moc7NTV As OleDbParameter = b.Parameters.Add("moc7NTV", OleDbType.Double)
        par_moc7NTV.Value = pPodatki("moc7NTV")

        Dim par_moc7TV As OleDbParameter = b.Parameters.Add("moc7TV", OleDbType.Double)
        par_moc7TV.Value = pPodatki("moc7TV")

        Dim par_moc2TV As OleDbParameter = b.Parameters.Add("moc2TV", OleDbType.Double)
        par_moc2TV.Value = pPodatki("moc2TV")

        Dim par_moc5NTV As OleDbParameter = b.Parameters.Add("moc5NTV", OleDbType.Double)
        par_moc5NTV.Value = pPodatki("moc5NTV")

        Dim par_moc0TV As OleDbParameter = b.Parameters.Add("moc0TV", OleDbType.Double)
        par_moc0TV.Value = pPodatki("moc0TV")

        Dim par_moc5TV As OleDbParameter = b.Parameters.Add("moc5TV", OleDbType.Double)
        par_moc5TV.Value = pPodatki("moc5TV")

        Dim par_moc10TV As OleDbParameter = b.Parameters.Add("moc10TV", OleDbType.Double)
        par_moc10TV.Value = pPodatki("moc10TV")

        Dim par_moc15TV As OleDbParameter = b.Parameters.Add("moc15TV", OleDbType.Double)
        par_moc15TV.Value = pPodatki("moc15TV")

        Dim par_moc20TV As OleDbParameter = b.Parameters.Add("moc20TV", OleDbType.Double)
        par_moc20TV.Value = pPodatki("moc20TV")
        ' tempIzstop and tempVir come right after moc20TV in the column list, which is why they
        ' are added directly after the last TV parameter.
        Dim par_tempIzstop As OleDbParameter = b.Parameters.Add("tempIzstop", OleDbType.Double)
        par_tempIzstop.Value = pPodatki("tempIzstop")
        Dim par_tempVir As OleDbParameter = b.Parameters.Add("tempVir", OleDbType.Double)
        par_tempVir.Value = pPodatki("tempVir")

        ' idVrstaTP, idRazredTP and mocTP form a block of three consecutive columns and are added
        ' in that same order.
        Dim par_idVrstaTP As OleDbParameter = b.Parameters.Add("idVrstaTP", OleDbType.Integer)
        par_idVrstaTP.Value = pPodatki("idVrstaTP")
        Dim par_idRazredTP As OleDbParameter = b.Parameters.Add("idRazredTP", OleDbType.Integer)
        par_idRazredTP.Value = pPodatki("idRazredTP")
        Dim par_mocTP As OleDbParameter = b.Parameters.Add("mocTP", OleDbType.Double)
        par_mocTP.Value = pPodatki("mocTP")

        Dim par_idNacinOgrevanja As OleDbParameter = b.Parameters.Add("idNacinOgrevanja", OleDbType.Integer)
        par_idNacinOgrevanja.Value = pPodatki("idNacinOgrevanja")

        Dim par_idNacinDelovanja As OleDbParameter = b.Parameters.Add("idNacinDelovanja", OleDbType.Integer)
        par_idNacinDelovanja.Value = pPodatki("idNacinDelovanja")

        Dim par_avtomaticnoDelovanje As OleDbParameter = b.Parameters.Add("avtomaticnoDelovanje", OleDbType.Boolean)
        par_avtomaticnoDelovanje.Value = pPodatki("avtomaticnoDelovanje")

        ' del01 through del12 are twelve consecutive Double columns, added in ascending order to
        ' match the column list.
        Dim par_del01 As OleDbParameter = b.Parameters.Add("del01", OleDbType.Double)
        par_del01.Value = pPodatki("del01")

        Dim par_del02 As OleDbParameter = b.Parameters.Add("del02", OleDbType.Double)
        par_del02.Value = pPodatki("del02")

        Dim par_del03 As OleDbParameter = b.Parameters.Add("del03", OleDbType.Double)
        par_del03.Value = pPodatki("del03")

        Dim par_del04 As OleDbParameter = b.Parameters.Add("del04", OleDbType.Double)
        par_del04.Value = pPodatki("del04")

        Dim par_del05 As OleDbParameter = b.Parameters.Add("del05", OleDbType.Double)
        par_del05.Value = pPodatki("del05")

        Dim par_del06 As OleDbParameter = b.Parameters.Add("del06", OleDbType.Double)
        par_del06.Value = pPodatki("del06")

        Dim par_del07 As OleDbParameter = b.Parameters.Add("del07", OleDbType.Double)
        par_del07.Value = pPodatki("del07")

        Dim par_del08 As OleDbParameter = b.Parameters.Add("del08", OleDbType.Double)
        par_del08.Value = pPodatki("del08")

        Dim par_del09 As OleDbParameter = b.Parameters.Add("del09", OleDbType.Double)
        par_del09.Value = pPodatki("del09")

        Dim par_del10 As OleDbParameter = b.Parameters.Add("del10", OleDbType.Double)
        par_del10.Value = pPodatki("del10")

        Dim par_del11 As OleDbParameter = b.Parameters.Add("del11", OleDbType.Double)
        par_del11.Value = pPodatki("del11")

        Dim par_del12 As OleDbParameter = b.Parameters.Add("del12", OleDbType.Double)
        par_del12.Value = pPodatki("del12")

        ' korekcijaTC and delovanjeGT are the last two columns in the SQL text, so these must stay
        ' the final two parameters.
        Dim par_korekcijaTC As OleDbParameter = b.Parameters.Add("korekcijaTC", OleDbType.Boolean)
        par_korekcijaTC.Value = pPodatki("korekcijaTC")

        Dim par_delovanjeGT As OleDbParameter = b.Parameters.Add("delovanjeGT", OleDbType.Boolean)
        par_delovanjeGT.Value = pPodatki("delovanjeGT")

        ' Only the execution is inside the Try; an error while building the parameters, for
        ' example a key missing from pPodatki, is raised before this point and is not wrapped.
        Try
            b.ExecuteNonQuery()

        Catch exc As Exception
            ' The new exception copies only the message text of the original error, prefixed with
            ' the tag and a line feed, so callers can see which insert failed; the original
            ' exception object is not attached to it.
            Throw New Exception("<Vstavi generator toplote>" & vbLf & exc.Message)
        End Try

        ' The function has no path that returns False: it either returns True after
        ' ExecuteNonQuery completes or ends by throwing.
        Return True

    End Function

#End Region 'Metode

End Class
