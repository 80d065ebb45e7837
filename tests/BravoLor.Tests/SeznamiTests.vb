' The shipped database under the program's own fixed SQL: every list and picker's read
' path gives rows.
Public Class SeznamiTests

    <Fact>
    Public Sub EachListAndPickerReadsRowsFromTheShippedDatabase()
        ' The lists are read from the freshly created test database.
        TestDb.Create()
        ' Dictionary.Add throws on a repeated key, so every list is registered under a different
        ' name.
        Dim seznami As New Dictionary(Of String, Func(Of DataTable))
        ' Each read is kept as a function and only called inside the Try below, so one failing
        ' list cannot stop the others.
        Dim dodaj = Sub(ime As String, beri As Func(Of DataTable)) seznami.Add(ime, beri)

        ' Most lists are read by Pridobi with no argument. Preberi runs it and returns the same
        ' table.
        dodaj("TipiTM", Function() Preberi(New TipiTM(), Sub(t) t.Pridobi()))
        dodaj("Sencila", Function() Preberi(New Sencila(), Sub(t) t.Pridobi()))
        dodaj("Obcine", Function() Preberi(New Obcine(), Sub(t) t.Pridobi()))
        dodaj("NacinGradnje", Function() Preberi(New NacinGradnje(), Sub(t) t.Pridobi()))
        dodaj("TipiOkno", Function() Preberi(New TipiOkno(), Sub(t) t.Pridobi()))
        dodaj("VrsteMat", Function() Preberi(New VrsteMat(), Sub(t) t.Pridobi()))
        dodaj("SkupineMat", Function() Preberi(New SkupineMat(1), Sub(t) t.Pridobi()))
        dodaj("Materiali", Function() Preberi(New Materiali(11), Sub(t) t.Pridobi()))
        dodaj("KatalogTM", Function() Preberi(New KatalogTM(1), Sub(t) t.Pridobi()))
        dodaj("VrstaCone", Function() Preberi(New VrstaCone(), Sub(t) t.Pridobi()))
        dodaj("Tabela13", Function() Preberi(New Tabela13(), Sub(t) t.Pridobi()))
        dodaj("Tabela14", Function() Preberi(New Tabela14(), Sub(t) t.Pridobi()))
        dodaj("Tabela15", Function() Preberi(New Tabela15(), Sub(t) t.Pridobi()))
        dodaj("Tabela17", Function() Preberi(New Tabela17(), Sub(t) t.Pridobi()))
        dodaj("Tabela18", Function() Preberi(New Tabela18(), Sub(t) t.Pridobi()))
        ' Every value of the enum gets a list of its own.
        For Each v As pickPrevodnost.VrstaPrevodnosti In [Enum].GetValues(GetType(pickPrevodnost.VrstaPrevodnosti))
            ' Each deferred read gets its own copy of the loop value, so it uses its own kind and
            ' not the last one.
            Dim vrsta = v
            dodaj("Prevodnost " & vrsta.ToString, Function() Preberi(New Prevodnost(vrsta), Sub(t) t.Pridobi()))
        Next
        For Each tip In {1, 2}
            Dim i = tip
            ' TipEnergent takes its kind as an argument to Pridobi, not to the constructor.
            dodaj("TipEnergent " & i, Function() Preberi(New TipEnergent(), Sub(t) t.Pridobi(i)))
        Next
        For Each tip In {"Fd", "Fo", "tDan", "tNoc", "pSvetilk"}
            Dim i = tip
            dodaj("VrednostiSistemov " & i, Function() Preberi(New VrednostiSistemov(i), Sub(t) t.Pridobi()))
        Next
        For Each prikaz As NamembnostCone.ePrikaz In [Enum].GetValues(GetType(NamembnostCone.ePrikaz))
            Dim i = prikaz
            dodaj("NamembnostCone " & i.ToString, Function() Preberi(New NamembnostCone(i), Sub(t) t.Pridobi()))
        Next
        For Each vrsta As TipiTV.eVrsta In [Enum].GetValues(GetType(TipiTV.eVrsta))
            Dim i = vrsta
            dodaj("TipiTV " & i.ToString, Function() Preberi(New TipiTV() With {.Vrsta = i}, Sub(t) t.Pridobi()))
        Next
        ' Six kinds of construction are listed here by hand, not every value of the enum.
        For Each vrsta In {cKonstrukcija.eVrstaKonstrukcije.Zunanje, cKonstrukcija.eVrstaKonstrukcije.Strehe, cKonstrukcija.eVrstaKonstrukcije.Tla,
                           cKonstrukcija.eVrstaKonstrukcije.Notranje, cKonstrukcija.eVrstaKonstrukcije.PredeleniZid, cKonstrukcija.eVrstaKonstrukcije.ZunanjiOvojNeogrevanegaProstora}
            Dim i = vrsta
            dodaj("TipKonstrukcije " & i.ToString, Function() Preberi(New TipKonstrukcije(), Sub(t) t.Pridobi(i)))
        Next
        ' the code lists pickTabela shows
        For Each tabela In {"DelovanjeTC", "HlaHladilniSistem", "HlaHladivo", "HlaKond", "HlaPretok", "HlaVirEnergije", "HlaVrstaKompresorja",
                            "HlaVrstaNaprave", "HlaVrstaPrenosnika", "HlaVrstaRegulacije", "IzdelavaTC", "LegaRazvoda", "NacinDelovanja",
                            "NacinOgrevanjaTV", "NacinVgradnje", "NamestitevGT", "OveNacinVgradnje", "OveTipCelic", "RazredTP",
                            "RegulacijaTemperature", "SistemTip", "Tabela12", "VirEnergije", "VrstaGT", "VrstaGTV", "VrstaOgreval",
                            "VrstaOgrevalnegaSistema", "VrstaOgrevanjaSSE", "VrstaRS", "VrstaRegulatorja", "VrstaSSE", "VrstaTC", "VrstaTP",
                            "VrstaVentilatorja"}
            Dim i = tabela
            ' A Sifrant is checked as its constructor returns it, with no separate Pridobi call.
            dodaj("Sifrant " & i, Function() New Sifrant(i))
        Next

        Dim prazni As New List(Of String)
        For Each s In seznami
            Try
                ' A list fails if it has no rows or if reading it throws. A throw is recorded with
                ' its message.
                If s.Value()().Rows.Count = 0 Then prazni.Add(s.Key)
            Catch ex As Exception
                prazni.Add(s.Key & ": " & ex.Message)
            End Try
        Next
        ' All failing names are collected first, so a single failure of this assert shows every
        ' empty or failing list at once.
        Assert.Empty(prazni)
    End Sub

    ''' <summary>
    ''' The constraint lets the lambda call the Pridobi of the concrete type, including overloads
    ''' that take an argument.
    ''' </summary>
    Private Shared Function Preberi(Of T As DataTable)(ByVal tabela As T, ByVal beri As Action(Of T)) As DataTable
        beri(tabela)
        Return tabela
    End Function

End Class
