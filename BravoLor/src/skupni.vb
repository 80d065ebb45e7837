' Shared state and lookups used across the program. Setting the selected project or zone raises an
' event, so listeners can refresh by reading the module's properties. Config values are read when
' the module is first used. NaloziNastavitve loads the XML settings and sorts their default views,
' and every settings lookup below depends on it having run first. The database helpers use the
' shared connection con, which must be open. Imported ids are remapped through hashtables, monthly
' arrays are built with January at index 0, and helper table objects are created lazily and cached
' in TabeleSistemi.
Imports System.Reflection
Imports System.Linq

Public Module skupni
    ''' <summary>
    ''' Both selection events carry no data, so handlers must read izbraniProjekt or izbranaCona.
    ''' They are also raised on demand by OsveziProjekt and OsveziCono.
    ''' </summary>
    Public Event IzbraniProjektChanged()
    Public Event IzbranaConaChanged()
    Public Event NaslovnaVrsticaChanged(ByVal projekt As Projekt, ByVal cona As Cona, ByVal naslovTip As eNaslovTip, ByVal parentControl As Control)

    Private pizbraniProjekt As Projekt
    Private pIzbranaCona As Cona
    ''' <summary>
    ''' Stays Nothing until NaloziNastavitve runs, so every settings property and function below
    ''' throws before that call.
    ''' </summary>
    Private Nastavitve As Nastavitve
    ''' <summary>
    ''' Holds the title-bar enum as its numeric text, for example "2" for Cona, and the
    ''' NaslovnaVrstica getter converts it back.
    ''' </summary>
    Dim pNaslovnaVrstica As String
    Dim pUrParametri As UrParametri
    Dim pUrSmerParametri As UrSmerParametri
    ''' <summary>
    ''' Cache behind the lazy table properties near the end of the module, keyed by fixed strings
    ''' such as "T12".
    ''' </summary>
    Dim TabeleSistemi As New Hashtable
    Public DDmesecX(11) As Double
    ''' <summary>
    ''' These settings are read once, when the module is first accessed; GetValues returns Nothing
    ''' for a missing key, so indexing it with (0) makes that first access fail.
    ''' </summary>
    Public sConStr As String = System.Configuration.ConfigurationManager.AppSettings.GetValues("sConStr")(0)
    Public sWyServerProduction As String = System.Configuration.ConfigurationManager.AppSettings.GetValues("UpdateServerUri")(0)
    ''' <summary>
    ''' True only when the setting is exactly "1"; any other text, including "true", gives False.
    ''' </summary>
    Public devMode As Boolean = System.Configuration.ConfigurationManager.AppSettings.GetValues("devMode")(0) = "1"
    ''' <summary>
    ''' The text is parsed with CInt and then narrowed to Short, so it must be a whole number within
    ''' the Short range.
    ''' </summary>
    Public sTermo As Short = CInt(System.Configuration.ConfigurationManager.AppSettings.GetValues("sDorvino")(0))
    Public omogociSisteme As Boolean = System.Configuration.ConfigurationManager.AppSettings.GetValues("eSistemi")(0) = "1"
    ''' <summary>
    ''' Compared with the selected project's Id in isTempleteProjekt.
    ''' </summary>
    Public idProjektTERMO As Integer = 0
    Public con As OleDb.OleDbConnection
    Public idSkupinaMatZracniSloj As Integer = 112
    Public idSkupinaMatEstrih As Integer = 113
    Public idVrstaMatMoji As Integer = 3
    Public idTipTMZnaniToplotniMostovi() As Integer = {11, 12}
    Public idsTlaPodnoOgrevanje() As Integer = {21, 22}
    Public idTipKonstrukcijeMedOgrevanimi As Integer = 5
    ''' <summary>
    ''' Remembers the Id of the last non-Nothing project and zone under the keys "Projekt" and
    ''' "Cona"; clearing a selection leaves the old entry in place.
    ''' </summary>
    Public LastSelected As New Hashtable
    ''' <summary>
    ''' Maps an old id, as a string, to its new id during import; read by PridobiImportIdCona. The
    ''' two generator tables below serve the generator lookups the same way.
    ''' </summary>
    Public coneIdMirror As New Hashtable
    Public generatorjiIdMirror As New Hashtable
    Public generatorjiTVIdMirror As New Hashtable
    Public coneIdMirrorMulti As New Hashtable
    Public Const ManPower As Byte = 115
    Public Const EmptyString As String = ""
    Public Const MojiMaterialiStart As Integer = 10000
    ''' <summary>
    ''' Days per month with February fixed at 28, matching the non-leap year 2001 used in
    ''' TabelaOgrevanjeHlajenje; used as the day count in PridobiDDMesec.
    ''' </summary>
    Public stDniMesec() As Short = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
    ''' <summary>
    ''' The control parameter is only passed on by the setter to NaslovnaVrsticaChanged, and the
    ''' getter ignores it. The setter raises the event even when the value is unchanged.
    ''' </summary>
    Public Property NaslovnaVrstica(ByVal pParControl As Control) As eNaslovTip
        Get
            Return CType(pNaslovnaVrstica, eNaslovTip)
        End Get
        Set(ByVal Value As eNaslovTip)
            pNaslovnaVrstica = CInt(Value)
            RaiseEvent NaslovnaVrsticaChanged(pizbraniProjekt, pIzbranaCona, Value, pParControl)
        End Set
    End Property
    Public Property izbraniProjekt() As Projekt
        Get
            Return pizbraniProjekt
        End Get
        Set(ByVal Value As Projekt)
            ' This is a reference comparison: assigning the already selected object raises
            ' nothing, while assigning a different object with the same Id still raises the event.
            If pizbraniProjekt IsNot Value Then
                pizbraniProjekt = Value
                ' Assigning Nothing still raises the event but leaves LastSelected unchanged.
                If pizbraniProjekt IsNot Nothing Then LastSelected("Projekt") = Value.Id
                RaiseEvent IzbraniProjektChanged()
            End If
        End Set
    End Property
    ''' <summary>
    ''' True only when a project is selected and its Id equals idProjektTERMO.
    ''' </summary>
    Public ReadOnly Property isTempleteProjekt() As Boolean
        Get
            If izbraniProjekt Is Nothing Then Return False
            If pizbraniProjekt.Id <> idProjektTERMO Then Return False
            Return True
        End Get
    End Property
    Public ReadOnly Property UrParametri() As UrParametri
        Get
            ' The instance is created on first read, and the same object is returned on every
            ' later read; UrSmerParametri below works the same way.
            If pUrParametri Is Nothing Then pUrParametri = New UrParametri
            Return pUrParametri
        End Get
    End Property

    Public ReadOnly Property UrSmerParametri() As UrSmerParametri
        Get
            If pUrSmerParametri Is Nothing Then pUrSmerParametri = New UrSmerParametri
            Return pUrSmerParametri
        End Get
    End Property

    Public Property izbranaCona() As Cona
        Get
            Return pIzbranaCona
        End Get
        Set(ByVal Value As Cona)
            ' Unlike izbraniProjekt, this setter has no same-value check, so every assignment
            ' raises IzbranaConaChanged.
            pIzbranaCona = Value
            If Value IsNot Nothing Then LastSelected("Cona") = Value.Id
            RaiseEvent IzbranaConaChanged()
        End Set
    End Property
    Public Enum eNaslovTip
        Prazno = 0
        Projekt = 1
        Cona = 2
        ConaPick = 3
    End Enum

    Public Enum eTipPrezracevanja
        CentralniPrezrSistem = 1
        NapravaZaLokPrezr = 2
    End Enum
    Public Enum eNacinGradnje
        LahkaGradnja = 1
        SrednjaGradnja = 2
        TezkaGradnja = 3
    End Enum
    Public Enum eNaklonIok
        Horizontalno = 1
        Posevno = 2
        Vertikalno = 3
    End Enum
    Public Enum eSencila
        Zunanja = 1
        Notranja = 2
    End Enum
    Public Enum eBarvaFasade
        Temna = 0
        Svetla = 1
    End Enum
    Public Enum ePrezracevanje
        Prezracevana = 1
        Neprezracevana = 2
    End Enum
    Public Enum eSezonaTip As Short
        Zima = 0
        Poletje = 1
    End Enum
    Public Enum PravilnikEnum
        Pravilnik2010 = 1
        Pravilnik2002 = 2
    End Enum
    Public Enum eServisTemperatura
        Ogrevanje = 0
    End Enum
    ' TipVnosa 0: no system type chosen, values are entered by hand.
    Public Enum tipVnosa
        IzPreglednice = 0
    End Enum

    Public Delegate Sub RefreshPodatkiDelegate(ByVal Id As Integer, ByVal naziv As String)
    Public Delegate Sub RefreshPodatkiMultiDelegate(ByVal Ids As String, ByVal nazivi As String)

    Public Sub OsveziProjekt()
        RaiseEvent IzbraniProjektChanged()
    End Sub
    Public Sub OsveziCono()
        RaiseEvent IzbranaConaChanged()
    End Sub

    Public Function PridobiIdent() As Integer
        Dim sSQL As String = "SELECT @@IDENTITY"
        Dim cmdx As New OleDb.OleDbCommand(sSQL, con)
        Try
            PridobiIdent = CInt(cmdx.ExecuteScalar)
        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception whose message carries a label prefix
            ' followed by the original message.
            Throw New Exception("<Pridobi ident>" + vbLf + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Takes the first Koordinate row with X and Y at or below the selected project's LokacijaX and
    ''' LokacijaY. The rows are ordered by X descending, then Y descending. It returns, for each
    ''' month, days in month × (Ti − that month's value). Example: Ti = 20 and a January value of −1
    ''' give 31 × 21 = 651. With no matching row, all twelve entries stay 0.
    ''' </summary>
    Public Function PridobiDDMesec(ByVal Ti As Double) As Double()
        Dim TPrim(11) As Double
        Dim i As Short
        Dim qparamX, qparamY As OleDb.OleDbParameter
        Dim sqlTPrim As String = "SELECT k.Jan, k.Feb, k.Mar, k.Apr, k.Maj, k.Jun, k.Jul, k.Avg, k.Sep, k.Okt, k.Nov, k.Dec " _
                                 & "FROM Koordinate AS k WHERE k.X <= ? AND k.Y <= ? ORDER BY k.X DESC, k.Y DESC"
        Dim rdrTPrim As OleDb.OleDbDataReader = Nothing
        Dim cmdDD As New OleDb.OleDbCommand(sqlTPrim, con)

        ' OleDb binds ? placeholders by position, so X must be added before Y; the parameter names
        ' do not matter. Both values come from pizbraniProjekt, so a project must be selected.
        qparamX = cmdDD.Parameters.Add("X", OleDb.OleDbType.Integer)
        qparamX.Value = pizbraniProjekt("LokacijaX")
        qparamY = cmdDD.Parameters.Add("Y", OleDb.OleDbType.Integer)
        qparamY.Value = pizbraniProjekt("LokacijaY")
        Try
            rdrTPrim = cmdDD.ExecuteReader
            If rdrTPrim.HasRows Then
                rdrTPrim.Read()
                For i = 0 To 11
                    'x1.001 Preverja ali ima vnos od baze 
                    Dim ptemp As Double = IIf(IsDBNull(rdrTPrim.GetValue(i)), 0, rdrTPrim.GetValue(i))
                    ' Columns 0 to 11 are read in the same January-to-December order as
                    ' stDniMesec.
                    TPrim(i) = stDniMesec(i) * (Ti - ptemp)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi mesečne podatke TPrim>" + vbLf + ex.Message)
        Finally
            If rdrTPrim IsNot Nothing Then rdrTPrim.Close()
        End Try
        ' The array is always 12 long, even when no row was found.
        PridobiDDMesec = TPrim
    End Function
    ''' <summary>
    ''' Returns the new zone id mapped from an old one. Nothing, an empty string, or an id missing
    ''' from coneIdMirror all give "". If the stored value cannot be converted to String, the Catch
    ''' also returns "".
    ''' </summary>
    Public Function PridobiImportIdCona(ByVal idConaOld As String) As String
        If idConaOld IsNot Nothing AndAlso idConaOld <> "" AndAlso coneIdMirror(idConaOld) IsNot Nothing Then
            Try
                PridobiImportIdCona = coneIdMirror(idConaOld)
            Catch ex As Exception
                PridobiImportIdCona = EmptyString
            End Try
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Maps each comma-separated old zone id and joins the results with commas. Unmapped entries
    ''' become empty, so with only 5 mapped to 12, "5,9" gives "12,", which is trimmed to "12", but
    ''' "9,5" gives ",12,", which is trimmed to ",12". A Nothing input counts as "" in VB's string
    ''' comparison and returns "".
    ''' </summary>
    Public Function PridobiImportIdConaMulti(ByVal idConaMulti As String) As String
        Dim ConeNew As String = ""
        If idConaMulti <> "" Then
            Dim cone() As String = idConaMulti.Split(","c)
            For i As Short = 0 To cone.Count - 1
                ConeNew += PridobiImportIdCona(cone(i)) + ","
            Next
            Return ConeNew.TrimEnd(","c)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Same rules as PridobiImportIdCona, but looks ids up in generatorjiIdMirror.
    ''' </summary>
    Public Function PridobiImportIdGenerator(ByVal idGeneratorOld As String) As String
        If idGeneratorOld IsNot Nothing AndAlso idGeneratorOld <> "" AndAlso generatorjiIdMirror(idGeneratorOld) IsNot Nothing Then
            Try
                PridobiImportIdGenerator = generatorjiIdMirror(idGeneratorOld)
            Catch ex As Exception
                PridobiImportIdGenerator = EmptyString
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same splitting and trimming as PridobiImportIdConaMulti, so unmapped entries leave empty
    ''' slots between commas.
    ''' </summary>
    Public Function PridobiImportIdGeneratorMulti(ByVal idGeneratorMulti As String) As String
        Dim GeneratorNew As String = ""
        If idGeneratorMulti <> "" Then
            Dim cone() As String = idGeneratorMulti.Split(","c)
            For i As Short = 0 To cone.Count - 1
                GeneratorNew += PridobiImportIdGenerator(cone(i)) + ","
            Next
            Return GeneratorNew.TrimEnd(","c)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same rules as PridobiImportIdCona, but looks ids up in generatorjiTVIdMirror.
    ''' </summary>
    Public Function PridobiImportIdGeneratorTV(ByVal idGeneratorTVOld As String) As String
        If idGeneratorTVOld IsNot Nothing AndAlso idGeneratorTVOld <> "" AndAlso generatorjiTVIdMirror(idGeneratorTVOld) IsNot Nothing Then
            Try
                PridobiImportIdGeneratorTV = generatorjiTVIdMirror(idGeneratorTVOld)
            Catch ex As Exception
                PridobiImportIdGeneratorTV = EmptyString
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same splitting and trimming as PridobiImportIdConaMulti, applied to generatorjiTVIdMirror.
    ''' </summary>
    Public Function PridobiImportIdGeneratorTVMulti(ByVal idGeneratorTVMulti As String) As String
        Dim GeneratorTVNew As String = ""
        If idGeneratorTVMulti <> "" Then
            Dim cone() As String = idGeneratorTVMulti.Split(","c)
            For i As Short = 0 To cone.Count - 1
                GeneratorTVNew += PridobiImportIdGeneratorTV(cone(i)) + ","
            Next
            Return GeneratorTVNew.TrimEnd(","c)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds 12 monthly fractions for a season given as start and end day-of-year numbers. For
    ''' Poletje every month is 0. For Zima, months after the start month or before the end month are
    ''' 1, so the season wraps over the new year. The start and end months get partial fractions,
    ''' and all other months get 0. Finally, each month is raised to indeksiPrenosa if that is
    ''' larger.
    ''' </summary>
    Public Function TabelaOgrevanjeHlajenje(ByVal ZacetekOgr As Short, ByVal KonecOgr As Short, _
                                            ByVal tip As eSezonaTip, Optional ByVal indeksiPrenosa() As Double = Nothing) As Double()
        Dim tabela(11) As Double
        Dim ind, max, min As Short
        Dim zac, konc As Date
        ' 2001 is not a leap year, matching stDniMesec. Day 288 becomes AddDays(287), which is 15
        ' October.
        zac = New DateTime(2001, 1, 1)
        konc = New DateTime(2001, 1, 1)
        zac = zac.AddDays(ZacetekOgr - 1)
        konc = konc.AddDays(KonecOgr - 1)
        max = 0
        min = 0
        If tip = eSezonaTip.Poletje Then
            min = 1
        Else
            max = 1
        End If
        If tip = eSezonaTip.Poletje Then
            For ind = 1 To 12
                tabela(ind - 1) = 0
            Next
        Else
            For ind = 1 To 12
                ' Example: start 288 (15 Oct) and end 110 (20 Apr) give Jan–Mar = 1, Apr = 20/30 ≈
                ' 0.667, May–Sep = 0, Oct = (31−15)/31 ≈ 0.516, and Nov–Dec = 1.
                If ind > zac.Month OrElse ind < konc.Month Then
                    tabela(ind - 1) = max
                ElseIf ind = zac.Month Then
                    tabela(ind - 1) = (stDniMesec(ind - 1) - zac.Day) / stDniMesec(ind - 1)
                ElseIf ind = konc.Month Then
                    tabela(ind - 1) = konc.Day / stDniMesec(ind - 1)
                Else
                    tabela(ind - 1) = min
                End If
            Next
        End If
        ' indeksiPrenosa is indexed 0 to 11, so it must hold at least 12 values.
        If Not IsNothing(indeksiPrenosa) Then
            For ind = 1 To 12
                tabela(ind - 1) = System.Math.Max(tabela(ind - 1), indeksiPrenosa(ind - 1))
            Next
        End If

        Return tabela
    End Function

    ''' <summary>
    ''' Reads Nastavitve.xml from the application folder; a missing or invalid file throws from
    ''' ReadXml. DataView.Find searches by the Sort columns, so these sort orders must be set before
    ''' any Find below. Calling this again replaces all loaded settings.
    ''' </summary>
    Public Sub NaloziNastavitve()
        Nastavitve = New Nastavitve
        Nastavitve.ReadXml(My.Application.Info.DirectoryPath + "\Nastavitve.xml")
        Nastavitve.Tables("Tesnost").DefaultView.Sort = "Vrednost"
        Nastavitve.Tables("Fasada").DefaultView.Sort = "Vrednost"
        Nastavitve.Tables("TipPrezracevanja").DefaultView.Sort = "Vrednost"
        Nastavitve.Tables("Podnebje").DefaultView.Sort = "Vrednost"
        Nastavitve.Tables("Fh").DefaultView.Sort = "Kot, Smer"
        Nastavitve.Tables("Fo").DefaultView.Sort = "Kot, Smer"
        Nastavitve.Tables("Ff").DefaultView.Sort = "Kot, Smer"
        Nastavitve.Tables("FaktorMoci").DefaultView.Sort = "Kot, Smer"
    End Sub
    Public ReadOnly Property NastavitveZaprtZracniSloj() As DataTable
        Get
            Return Nastavitve.ZaprtZracniSloj
        End Get
    End Property
    Public ReadOnly Property Tesnost() As DataTable
        Get
            Return Nastavitve.Tesnost
        End Get
    End Property
    Public Function TesnostString(ByVal vrednost As Double) As String
        ' Find returns −1 when no row has this Vrednost, which gives ""; otherwise column 1 is
        ' returned as text. Fasada, TipPrezracevanja and Podnebje below follow the same pattern.
        Dim ind As Integer = Nastavitve.Tesnost.DefaultView.Find(vrednost)
        If ind < 0 Then Return "" Else Return Nastavitve.Tesnost.DefaultView.Item(ind)(1)
    End Function
    ''' <summary>
    ''' The key array must follow the view's Sort order "Kot, Smer". An unmatched pair returns 1;
    ''' otherwise column 2 is returned. VrednostFo, VrednostFf and VrednostFaktorMoci work the same
    ''' way on their own tables.
    ''' </summary>
    Public Function VrednostFh(ByVal kot As Byte, ByVal smer As String) As Double
        Dim kljuc(1) As Object, ind As Integer
        kljuc(0) = kot
        kljuc(1) = smer
        ind = Nastavitve.Fh.DefaultView.Find(kljuc)
        If ind < 0 Then
            Return 1
        Else
            Return CDbl(Nastavitve.Fh.DefaultView.Item(ind).Item(2))
        End If
    End Function
    Public Function VrednostFo(ByVal kot As Byte, ByVal smer As String) As Double
        Dim kljuc(1) As Object, ind As Integer
        kljuc(0) = kot
        kljuc(1) = smer
        ind = Nastavitve.Fo.DefaultView.Find(kljuc)
        If ind < 0 Then
            Return 1
        Else
            Return CDbl(Nastavitve.Fo.DefaultView.Item(ind).Item(2))
        End If
    End Function
    Public Function VrednostFf(ByVal kot As Byte, ByVal smer As String) As Double
        Dim kljuc(1) As Object, ind As Integer
        kljuc(0) = kot
        kljuc(1) = smer
        ind = Nastavitve.Ff.DefaultView.Find(kljuc)
        If ind < 0 Then
            Return 1
        Else
            Return CDbl(Nastavitve.Ff.DefaultView.Item(ind).Item(2))
        End If
    End Function
    Public ReadOnly Property tFasada() As DataTable
        Get
            Return Nastavitve.Fasada
        End Get
    End Property
    Public ReadOnly Property Fasada(ByVal vrednost As Integer) As String
        Get
            Dim ind As Integer = Nastavitve.Fasada.DefaultView.Find(vrednost)
            If ind < 0 Then Return "" Else Return Nastavitve.Fasada.DefaultView.Item(ind)(1)
        End Get
    End Property
    Public ReadOnly Property tTipPrezracevanja() As DataTable
        Get
            Return Nastavitve.TipPrezracevanja
        End Get
    End Property
    Public ReadOnly Property TipPrezracevanja(ByVal vrednost As Integer, Optional ByVal full As Boolean = False) As String
        Get
            Dim ind As Integer = Nastavitve.TipPrezracevanja.DefaultView.Find(vrednost)
            ' When full is True, column 2 is returned instead of column 1.
            If ind < 0 Then Return "" Else If full Then Return Nastavitve.TipPrezracevanja.DefaultView.Item(ind)(2) Else Return Nastavitve.TipPrezracevanja.DefaultView.Item(ind)(1)
        End Get
    End Property
    Public ReadOnly Property tPodnebje() As DataTable
        Get
            Return Nastavitve.Podnebje
        End Get
    End Property
    Public ReadOnly Property Podnebje(ByVal vrednost As Integer) As String
        Get
            Dim ind As Integer = Nastavitve.Podnebje.DefaultView.Find(vrednost)
            If ind < 0 Then Return "" Else Return Nastavitve.Podnebje.DefaultView.Item(ind)(1)
        End Get
    End Property
    ''' <summary>
    ''' Finds the row for the construction type. Each column after the first must be named with one
    ''' leading character followed by a number, which is read as a thickness limit. The function
    ''' walks the columns in order and returns the first value whose limit is at least debelina.
    ''' Example: with limits 5 and 10, a debelina of 7 returns the value under 10.
    ''' </summary>
    Public Function RZaprtZracniSloj(ByVal idTipKonstrukcije As Integer, ByVal debelina As Double) As Double
        Dim tabela As DataRow = Nastavitve.ZaprtZracniSloj.FindByidTipKonstrukcije(idTipKonstrukcije)
        ' An unknown construction type returns 0. A debelina above every limit also ends with the
        ' function's default value of 0.
        If tabela Is Nothing Then Return 0
        For i As Short = 1 To Nastavitve.ZaprtZracniSloj.Columns.Count - 1
            Dim c As Double = CDbl(Nastavitve.ZaprtZracniSloj.Columns(i).ColumnName.Substring(1))
            If debelina <= c Then Return CDbl(tabela(i))
        Next
    End Function
    Public ReadOnly Property tNacinPrezracevanja() As DataTable
        Get
            Return Nastavitve.NacinPrezracevanja
        End Get
    End Property
    Public ReadOnly Property NacinPrezracevanja(ByVal id As Integer) As String
        Get
            ' Negative ids return an empty string. For other ids, a missing row makes
            ' FindByidPrezracevanje return Nothing, and indexing that throws.
            If id < 0 Then
                Return EmptyString
            Else
                Return Nastavitve.NacinPrezracevanja.FindByidPrezracevanje(id)(1)
            End If
        End Get
    End Property
    Public ReadOnly Property tLegaStavbe() As DataTable
        Get
            Return Nastavitve.LegaStavbe
        End Get
    End Property
    Public ReadOnly Property LegaStavbe(ByVal oznaka As String) As String
        Get
            ' Nothing also matches EmptyString under VB's string comparison. Any other code
            ' without a row throws when column 1 is indexed; Zavetrovanost below behaves the same
            ' way.
            If oznaka = EmptyString Then
                Return EmptyString
            Else
                Return Nastavitve.LegaStavbe.FindByOznaka(oznaka)(1)
            End If
        End Get
    End Property
    Public ReadOnly Property tZavetrovanost() As DataTable
        Get
            Return Nastavitve.Zavetrovanost
        End Get
    End Property
    Public ReadOnly Property Zavetrovanost(ByVal oznaka As String) As String
        Get
            If oznaka = EmptyString Then
                Return EmptyString
            Else
                Return Nastavitve.Zavetrovanost.FindByOznaka(oznaka)(1)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Has no empty-code guard, so an empty or unknown code throws; otherwise column 2 is returned
    ''' as a number.
    ''' </summary>
    Public ReadOnly Property PrezracevanjeF(ByVal oznaka As String) As Double
        Get
            Dim pom As DataRow = Nastavitve.Zavetrovanost.FindByOznaka(oznaka)
            Return CDbl(pom(2))
        End Get
    End Property
    ''' <summary>
    ''' Looks up the E table by the pair of location and shelter codes and returns column 2. A pair
    ''' with no row throws.
    ''' </summary>
    Public ReadOnly Property PrezracevanjeE(ByVal oznakaLega As String, ByVal oznakaZav As String) As Double
        Get
            Return CDbl(Nastavitve.E.FindByOznakaLegaOznakaZav(oznakaLega, oznakaZav)(2))
        End Get
    End Property

    ''' <summary>
    ''' Three decimals and at least one integer digit, with the current culture's separator: 0.2754
    ''' gives "0.275 W/m²K".
    ''' </summary>
    Public Function formatU(ByVal value As Double) As String
        Return String.Format("{0:#0.000} W/m²K", value)
    End Function

    Public Function VrednostFaktorMoci(ByVal kot As Byte, ByVal smer As String) As Double
        Dim kljuc(1) As Object, ind As Integer
        kljuc(0) = kot
        kljuc(1) = smer
        ind = Nastavitve.FaktorMoci.DefaultView.Find(kljuc)
        If ind < 0 Then
            Return 1
        Else
            Return CDbl(Nastavitve.FaktorMoci.DefaultView.Item(ind).Item(2))
        End If
    End Function
    ''' <summary>
    ''' Re-saves every window whose idTipOkno matches. For each row it builds fresh Projekt and Cona
    ''' objects from the stored ids, loads the window with Pridobi, then writes it with Shrani. The
    ''' reader stays open while each window is saved.
    ''' </summary>
    Public Sub AzurirajVsaOkna(ByVal idTipOkno As Integer)
        Dim DDmesec(11) As Double
        Dim qparam As OleDb.OleDbParameter
        Dim sSQL As String = "SELECT idOkno, idProjekt, idCona FROM Okno WHERE idTipOkno = ?"
        Dim rdr As OleDb.OleDbDataReader = Nothing
        Dim cmdDD As New OleDb.OleDbCommand(sSQL, con)

        ' The single positional ? parameter receives the window type id.
        qparam = cmdDD.Parameters.Add("idTipOkno", OleDb.OleDbType.Integer)
        qparam.Value = idTipOkno
        Try
            rdr = cmdDD.ExecuteReader
            If rdr.HasRows Then
                Dim idOkno As Integer
                Dim Cona As Cona
                Dim Projekt As Projekt
                Dim Okno As Okno
                While rdr.Read()
                    idOkno = rdr.GetValue(0)
                    Projekt = New Projekt(CInt(rdr.GetValue(1)))
                    Cona = New Cona(Projekt, CInt(rdr.GetValue(2)))
                    Okno = New Okno(Projekt, Cona, idOkno)
                    Okno.Pridobi()
                    Okno.Shrani()
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi mesečne podatke TPrim>" + vbLf + ex.Message)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each bound is an inclusive upper limit: 25 gives B1 and 25.1 gives B2. Any value at or below
    ''' 10, including negatives, gives A1. NaN fails every comparison and falls through to G.
    ''' </summary>
    Public ReadOnly Property EnergijskiRazred(ByVal Qnh As Double) As String
        Get
            If Qnh <= 10 Then
                Return "A1"
            ElseIf Qnh <= 15 Then
                Return "A2"
            ElseIf Qnh <= 25 Then
                Return "B1"
            ElseIf Qnh <= 35 Then
                Return "B2"
            ElseIf Qnh <= 60 Then
                Return "C"
            ElseIf Qnh <= 105 Then
                Return "D"
            ElseIf Qnh <= 150 Then
                Return "E"
            ElseIf Qnh <= 210 Then
                Return "F"
            Else
                Return "G"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Created on first access, stored in TabeleSistemi under a fixed key, and the same instance is
    ''' returned afterwards. The stored Object is converted back to the declared type on return.
    ''' </summary>
    Public ReadOnly Property videoURL() As videoURL
        Get
            If Not TabeleSistemi.ContainsKey("TvideoURL") Then
                TabeleSistemi.Add("TvideoURL", New videoURL)
            End If
            Return TabeleSistemi.Item("TvideoURL")
        End Get
    End Property
    Public ReadOnly Property InfGenTV() As InfGenTV
        Get
            If Not TabeleSistemi.ContainsKey("TInfGenTV") Then
                TabeleSistemi.Add("TInfGenTV", New InfGenTV)
            End If
            Return TabeleSistemi.Item("TInfGenTV")
        End Get
    End Property
    Public ReadOnly Property InfoTCW() As InfoTCW
        Get
            If Not TabeleSistemi.ContainsKey("TInfoTCW") Then
                TabeleSistemi.Add("TInfoTCW", New InfoTCW)
            End If
            Return TabeleSistemi.Item("TInfoTCW")
        End Get
    End Property
    Public ReadOnly Property InfoTCN() As InfoTCN
        Get
            If Not TabeleSistemi.ContainsKey("TInfoTCN") Then
                TabeleSistemi.Add("TInfoTCN", New InfoTCN)
            End If
            Return TabeleSistemi.Item("TInfoTCN")
        End Get
    End Property
    Public ReadOnly Property nzOGR() As nzOGR
        Get
            If Not TabeleSistemi.ContainsKey("TnzOGR") Then
                TabeleSistemi.Add("TnzOGR", New nzOGR)
            End If
            Return TabeleSistemi.Item("TnzOGR")
        End Get
    End Property
    ''' <summary>
    ''' The tables below use the same lazy cache. Each key string must stay unique, because a shared
    ''' key would return an object of another type and fail the conversion.
    ''' </summary>
    Public ReadOnly Property Tabela12() As Tabela12
        Get
            If Not TabeleSistemi.ContainsKey("T12") Then
                TabeleSistemi.Add("T12", New Tabela12)
            End If
            Return TabeleSistemi.Item("T12")
        End Get
    End Property
    Public ReadOnly Property Tabela13() As Tabela13
        Get
            If Not TabeleSistemi.ContainsKey("T13") Then
                TabeleSistemi.Add("T13", New Tabela13)
            End If
            Return TabeleSistemi.Item("T13")
        End Get
    End Property
    Public ReadOnly Property Tabela16() As Tabela16
        Get
            If Not TabeleSistemi.ContainsKey("T16") Then
                TabeleSistemi.Add("T16", New Tabela16)
            End If
            Return TabeleSistemi.Item("T16")
        End Get
    End Property
    Public ReadOnly Property Tabela17() As Tabela17
        Get
            If Not TabeleSistemi.ContainsKey("T17") Then
                TabeleSistemi.Add("T17", New Tabela17)
            End If
            Return TabeleSistemi.Item("T17")
        End Get
    End Property
    Public ReadOnly Property Tabela18() As Tabela18
        Get
            If Not TabeleSistemi.ContainsKey("T18") Then
                TabeleSistemi.Add("T18", New Tabela18)
            End If
            Return TabeleSistemi.Item("T18")
        End Get
    End Property
    Public ReadOnly Property Tabela14() As Tabela14
        Get
            If Not TabeleSistemi.ContainsKey("T14") Then
                TabeleSistemi.Add("T14", New Tabela14)
            End If
            Return TabeleSistemi.Item("T14")
        End Get
    End Property
    Public ReadOnly Property Tabela15() As Tabela15
        Get
            If Not TabeleSistemi.ContainsKey("T15") Then
                TabeleSistemi.Add("T15", New Tabela15)
            End If
            Return TabeleSistemi.Item("T15")
        End Get
    End Property
    Public ReadOnly Property Tabela24() As Tabela24
        Get
            If Not TabeleSistemi.ContainsKey("T24") Then
                TabeleSistemi.Add("T24", New Tabela24)
            End If
            Return TabeleSistemi.Item("T24")
        End Get
    End Property
    Public ReadOnly Property Tabela23() As Tabela23
        Get
            If Not TabeleSistemi.ContainsKey("T23") Then
                TabeleSistemi.Add("T23", New Tabela23)
            End If
            Return TabeleSistemi.Item("T23")
        End Get
    End Property
    ''' <summary>
    ''' Keeps the thousands part of value and replaces the last three digits with scale: 12345 with
    ''' scale 500 gives 12 × 1000 + 500 = 12500. Integer division truncates toward zero, so −1234
    ''' becomes −1000 + scale.
    ''' </summary>
    Public Function myround(ByVal value As Integer, ByVal scale As Integer) As Integer
        Dim ones As Integer = value Mod 1000
        Dim val As Integer = value \ 1000
        Return val * 1000 + scale
    End Function
    ''' <summary>
    ''' Twelve monthly values, with index 0 for January as in the other monthly arrays.
    ''' </summary>
    Public stUrMesecSSE() As Double = {125.2, 144.1, 166.3, 187.1, 207.9, 218.3, 207.9, 187.1, 166.3, 144.1, 125.2, 119.6}
    ''' <summary>
    ''' These labels match the month column names that PridobiDDMesec reads from Koordinate.
    ''' </summary>
    Public Meseci() As String = {"Jan", "Feb", "Mar", "Apr", "Maj", "Jun", "Jul", "Avg", "Sep", "Okt", "Nov", "Dec"}
    ''' <summary>
    ''' Twelve monthly default values, with index 0 for January.
    ''' </summary>
    Public DefaultVlaznost() As Double = {90, 90, 85, 85, 85, 75, 75, 80, 85, 90, 90, 90}

    Public userUNID As System.String
End Module
