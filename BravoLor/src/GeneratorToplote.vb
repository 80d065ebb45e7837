' Models one heat generator of a heating system: it loads the generator's database record into a
' table keyed by column name, then reports annual energy figures by picking keys in the owning
' SistemOgrevanja's LetnaVr results. Loading runs through the id constructor, which calls
' InitVrednosti and then Pridobi, and Pridobi goes on to PridobiSpecifika and
' PridobiTabelaricneVrednosti. Each energy property branches on idVirEnergije, on
' JeToplotnaCrpalka and usually on pSistem.ToplaVoda, and many build the key by appending the
' Prioriteta value. pPodatki and pSistem are the shared state, so pSistem must be assigned before
' any of these properties is read.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb

Partial Public Class GeneratorToplote

    ''' <summary>
    ''' -1 marks a generator with no database id, and Pridobi returns at once while it keeps that
    ''' value.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Holds the loaded record keyed by result column name or alias, for example "VirEnergije" or
    ''' "del01". DBNull columns are stored as an empty string, and a missing key reads back as
    ''' Nothing through Item.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Set True only when Pridobi finds a row, and each Pridobi call first resets it to False.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Records the flag passed to the first constructor; the id constructor leaves it False.
    ''' </summary>
    Private pNov As Boolean = False
    Private pSistem As SistemOgrevanja

    ''' <summary>
    ''' Fixed lists of record key names, grouped into general, SSE, TC and TP sets. "mocCrpalkeSSE"
    ''' appears in the general, SSE and TP lists.
    ''' </summary>
    Private col2StringsSplosno() As String = {"mocGT", _
        "mocGT30", "izk100", "izk30", "topIzgube", "mocPN100", "mocPN30", "mocPNObrat", "mocCrpalkeSSE"}
    Private col2StringsSSE() As String = {"izgubeRSSSE", "mocCrpalkeSSE"}
    Private col2StringsTC() As String = {"mocTC", "mocTCTV", "casMirovanja", "bivalentnaTocka", "SpodnjaTempTC", "mocPrimarni", "mocSekundarni"}
    Private col2StringsTP() As String = {"mocTP", "mocCrpalkeSSE"}
    ''' <summary>
    ''' Nine fixed row labels for the TC characteristic.
    ''' </summary>
    Private row2StringsKarakteristikeTC() As String = {"7N", "5N", "0", "2", "5", "7", "10", "15", "20"}
    Private povezaniH As ArrayList
    ''' <summary>
    ''' The upper bound 11 gives twelve elements, indexes 0 to 11.
    ''' </summary>
    Private SSMesec(11) As Double

    ''' <summary>
    ''' Another generator that this one is linked to; Povezan reports whether it is set.
    ''' </summary>
    Public pGT As GeneratorToplote
    Public zaporedna As Integer = 0
    Public PovezaniHranilnikiSamoZaTV As Boolean = False

    Public AnalizaTC As Boolean = False
    Public AnalizaTP As Boolean = False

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
    ''' Default property, so gt("Prioriteta") reads the same table as pPodatki. Setting a new name
    ''' adds it, and setting an existing name overwrites its value.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki.Item(ime)
        End Get
        Set(ByVal value As Object)
            pPodatki.Item(ime) = value
        End Set
    End Property

    Public Property Sistem() As SistemOgrevanja
        Get
            Return pSistem
        End Get
        Set(ByVal value As SistemOgrevanja)
            pSistem = value
        End Set
    End Property

    Public ReadOnly Property Povezan() As Boolean
        Get
            Return pGT IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Created lazily on first read, so callers get an empty list rather than Nothing before
    ''' anything is added.
    ''' </summary>
    Public ReadOnly Property PovezaniHranilniki() As ArrayList
        Get
            If povezaniH Is Nothing Then povezaniH = New ArrayList
            Return povezaniH
        End Get
    End Property

    ''' <summary>
    ''' True when the idVrstaGT value equals 13. The energy properties use it inside the
    ''' idVirEnergije 4 branch to choose between the heat-pump keys and the generic "Eg" path.
    ''' </summary>
    Public ReadOnly Property JeToplotnaCrpalka() As Boolean
        Get
            Return pPodatki("idVrstaGT") = 13
        End Get
    End Property

    Public ReadOnly Property VrstaGeneratorja() As String
        Get
            Return pPodatki("VrstaGT")
        End Get
    End Property

    Public ReadOnly Property SistemOskrbe() As String
        Get
            Return pPodatki("NacinDelovanja")
        End Get
    End Property

    ''' <summary>
    ''' Annual heat delivered. With pSistem.ToplaVoda set it adds the hot-water share to the heating
    ''' share; otherwise only the heating share is returned. Heat-pump generators and solar systems
    ''' read the result directly from LetnaVr, and every other case derives it as input minus losses
    ''' plus recovered heat.
    ''' </summary>
    Public ReadOnly Property OddajaToplote() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Qsol,h") + pSistem.LetnaVr("Qsol,w")
                    Case 4     'toplotna črpalka
                        If JeToplotnaCrpalka Then
                            ' The key gets the Prioriteta value appended, so for Prioriteta 2 this
                            ' reads "Qh,f,G2" and "Qw,f,G2".
                            Return pSistem.LetnaVr("Qh,f,G" & pPodatki("Prioriteta")) + pSistem.LetnaVr("Qw,f,G" & pPodatki("Prioriteta"))
                        Else
                            ' For example, VnesenaEnergija 1000, ToplotneIzgube 120 and
                            ' VrnjenaToplota 30 give 1000 - 120 + 30 = 910. Each of those three
                            ' properties takes the same ToplaVoda branch as this one.
                            Return VnesenaEnergija - ToplotneIzgube + VrnjenaToplota
                        End If
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return VnesenaEnergija - ToplotneIzgube + VrnjenaToplota
                End Select
            Else
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Qsol,h")
                    Case 4     'toplotna črpalka
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Qh,f,G" & pPodatki("Prioriteta"))
                        Else
                            Return VnesenaEnergija - ToplotneIzgube + VrnjenaToplota
                        End If
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return VnesenaEnergija - ToplotneIzgube + VrnjenaToplota
                End Select
            End If
        End Get
    End Property

    ''' <summary>
    ''' Heating-only counterpart of OddajaToplote. It ignores pSistem.ToplaVoda and feeds the
    ''' heating-only input, loss and recovery properties into the same input minus losses plus
    ''' recovered heat formula.
    ''' </summary>
    Public ReadOnly Property OddajaToploteOgrevanje() As Double
        Get
            Select Case CType(pPodatki("idVirEnergije"), Integer)
                Case 6      'sončni sistem
                    Return pSistem.LetnaVr("Qsol,h")
                Case 4     'toplotna črpalka
                    If JeToplotnaCrpalka Then
                        Return pSistem.LetnaVr("Qh,f,G" & pPodatki("Prioriteta"))
                    Else
                        Return VnesenaEnergijaOgrevanje - ToplotneIzgubeOgrevanje + VrnjenaToplotaOgrevanje
                    End If
                Case Else
                    'idVirEnergije 5 in drugi
                    Return VnesenaEnergijaOgrevanje - ToplotneIzgubeOgrevanje + VrnjenaToplotaOgrevanje
            End Select
        End Get
    End Property

    Public ReadOnly Property OddajaToploteTV() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Qsol,w")
                    Case 4     'toplotna črpalka
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Qw,f,G" & pPodatki("Prioriteta"))
                        Else
                            Return VnesenaEnergijaTV - ToplotneIzgubeTV + VrnjenaToplotaTV
                        End If
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return VnesenaEnergijaTV - ToplotneIzgubeTV + VrnjenaToplotaTV
                End Select
            End If
            ' All Select cases above return, so this line is reached only when the system has no
            ' hot water.
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Auxiliary energy. For heat-pump generators this reads "Wtč", while the heating and TV
    ''' versions read "Wtč,aux", so in that case the total is not built from the two split
    ''' properties.
    ''' </summary>
    Public ReadOnly Property PomoznaEnergija() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 4
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Wtč")
                        Else
                            ' A type 4 source that is not a heat-pump generator reports "Eg" here,
                            ' the same key that VnesenaEnergija uses for its input.
                            Return pSistem.LetnaVr("Eg")
                        End If
                    Case 6      'sončni sistem
                        ' With hot water, the solar auxiliary energy is the heating and hot-water
                        ' keys summed; these keys contain a space after the last comma. Without
                        ' hot water, the single "Wp,sol" key is read.
                        Return pSistem.LetnaVr("Wp,sol, h") + pSistem.LetnaVr("Wp,sol, w")
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return pSistem.LetnaVr("Wh,g,aux,G" & pPodatki("Prioriteta")) + pSistem.LetnaVr("Ww,g,aux,G" & pPodatki("Prioriteta"))
                End Select
            Else
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 4
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Wtč")
                        Else
                            Return pSistem.LetnaVr("Eg")
                        End If
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Wp,sol")
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return pSistem.LetnaVr("Wh,g,aux,G" & pPodatki("Prioriteta"))
                End Select
            End If
        End Get
    End Property

    ''' <summary>
    ''' Heating-only auxiliary energy. It does not check pSistem.ToplaVoda, and for the solar case
    ''' it reads "Wp,sol" whichever way ToplaVoda is set.
    ''' </summary>
    Public ReadOnly Property PomoznaEnergijaOgrevanje() As Double
        Get
            Select Case CType(pPodatki("idVirEnergije"), Integer)
                Case 4
                    If JeToplotnaCrpalka Then
                        ' PomoznaEnergijaTV reads the same "Wtč,aux" key, so for a heat-pump
                        ' generator with hot water both split properties return the same value.
                        Return pSistem.LetnaVr("Wtč,aux")
                    Else
                        Return pSistem.LetnaVr("Eg")
                    End If
                Case 6      'sončni sistem
                    Return pSistem.LetnaVr("Wp,sol")
                Case Else
                    'idVirEnergije 5 in drugi
                    Return pSistem.LetnaVr("Wh,g,aux,G" & pPodatki("Prioriteta"))
            End Select
        End Get
    End Property

    Public ReadOnly Property PomoznaEnergijaTV() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 4
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Wtč,aux")
                        Else
                            Return pSistem.LetnaVr("Eg")
                        End If
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Wp,sol, w")
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return pSistem.LetnaVr("Ww,g,aux,G" & pPodatki("Prioriteta"))
                End Select
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Heat-pump generators report zero losses. Source 5 reads its own loss keys without
    ''' Prioriteta, and every other source reads the generator loss keys with Prioriteta appended.
    ''' </summary>
    Public ReadOnly Property ToplotneIzgube() As Double
        Get
            If pSistem.ToplaVoda Then
                If pPodatki("idVirEnergije") = 5 Then 'daljinsko ogrevanje 
                    Return pSistem.LetnaVr("Qh,DO,l") + pSistem.LetnaVr("Qw,DO,l")
                ElseIf pPodatki("idVirEnergije") = 4 AndAlso JeToplotnaCrpalka Then
                    ' AndAlso means JeToplotnaCrpalka is consulted only for idVirEnergije 4; a
                    ' type 13 generator with another source falls through to the generator-loss
                    ' keys.
                    Return 0
                Else
                    Return pSistem.LetnaVr("Qh,g,l,G" & pPodatki("Prioriteta")) + pSistem.LetnaVr("Qw,g,l,G" & pPodatki("Prioriteta"))
                End If
            Else
                If pPodatki("idVirEnergije") = 5 Then 'daljinsko ogrevanje 
                    Return pSistem.LetnaVr("Qh,DO,l")
                ElseIf pPodatki("idVirEnergije") = 4 AndAlso JeToplotnaCrpalka Then
                    Return 0
                Else
                    Return pSistem.LetnaVr("Qh,g,l,G" & pPodatki("Prioriteta"))
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property ToplotneIzgubeOgrevanje() As Double
        Get
            If pPodatki("idVirEnergije") = 5 Then 'daljinsko ogrevanje 
                Return pSistem.LetnaVr("Qh,DO,l")
            ElseIf pPodatki("idVirEnergije") = 4 AndAlso JeToplotnaCrpalka Then
                Return 0
            Else
                Return pSistem.LetnaVr("Qh,g,l,G" & pPodatki("Prioriteta"))
            End If
        End Get
    End Property
    Public ReadOnly Property ToplotneIzgubeTV() As Double
        Get
            If pSistem.ToplaVoda Then
                If pPodatki("idVirEnergije") = 5 Then 'daljinsko ogrevanje 
                    Return pSistem.LetnaVr("Qw,DO,l")
                ElseIf pPodatki("idVirEnergije") = 4 AndAlso JeToplotnaCrpalka Then
                    Return 0
                Else
                    Return pSistem.LetnaVr("Qw,g,l,G" & pPodatki("Prioriteta"))
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Solar systems return no recovered heat. All other sources, including heat pumps and source
    ''' 5, read the recovered-heat keys for their Prioriteta and add the hot-water key only when
    ''' ToplaVoda is set.
    ''' </summary>
    Public ReadOnly Property VrnjenaToplota() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 6      'sončni sistem
                        Return 0
                    Case Else
                        Return pSistem.LetnaVr("Qrhh,g,G" & pPodatki("Prioriteta")) + pSistem.LetnaVr("Qrww,g,aux,G" & pPodatki("Prioriteta"))
                End Select
            Else
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 6      'sončni sistem
                        Return 0
                    Case Else
                        Return pSistem.LetnaVr("Qrhh,g,G" & pPodatki("Prioriteta"))
                End Select
            End If
        End Get
    End Property

    ''' <summary>
    ''' Energy put into the generator. For heat-pump generators this is the split "Etč, h" and "Etč,
    ''' w" keys with hot water and the single "Etč" key without it. Solar systems read the solar
    ''' output keys. Every other source reads the "Qh,f,G" and "Qw,f,G" keys for its Prioriteta, the
    ''' same keys that OddajaToplote reads directly for heat-pump generators.
    ''' </summary>
    Public ReadOnly Property VnesenaEnergija() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 4      'toplotna črpalka
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Etč, h") + pSistem.LetnaVr("Etč, w")
                        Else
                            Return pSistem.LetnaVr("Eg")
                        End If
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Qout,h,sol") + pSistem.LetnaVr("Qout,w,sol")
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return pSistem.LetnaVr("Qh,f,G" & pPodatki("Prioriteta")) + pSistem.LetnaVr("Qw,f,G" & pPodatki("Prioriteta"))
                End Select
            Else
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 4      'toplotna črpalka
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Etč")
                        Else
                            Return pSistem.LetnaVr("Eg")
                        End If
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Qout,h,sol")
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return pSistem.LetnaVr("Qh,f,G" & pPodatki("Prioriteta"))
                End Select
            End If
        End Get
    End Property

    Public ReadOnly Property VrnjenaToplotaOgrevanje() As Double
        Get
            Select Case CType(pPodatki("idVirEnergije"), Integer)
                Case 6      'sončni sistem
                    Return 0
                Case Else
                    Return pSistem.LetnaVr("Qrhh,g,G" & pPodatki("Prioriteta"))
            End Select

        End Get
    End Property
    Public ReadOnly Property VrnjenaToplotaTV() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 6      'sončni sistem
                        Return 0
                    Case Else
                        Return pSistem.LetnaVr("Qrww,g,aux,G" & pPodatki("Prioriteta"))
                End Select
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Heating-only input. For heat-pump generators it reads the combined "Etč" key rather than
    ''' "Etč, h", so it matches VnesenaEnergija only when ToplaVoda is off.
    ''' </summary>
    Public ReadOnly Property VnesenaEnergijaOgrevanje() As Double
        Get
            Select Case CType(pPodatki("idVirEnergije"), Integer)
                Case 4      'toplotna črpalka
                    If JeToplotnaCrpalka Then
                        Return pSistem.LetnaVr("Etč")
                    Else
                        Return pSistem.LetnaVr("Eg")
                    End If
                Case 6      'sončni sistem
                    Return pSistem.LetnaVr("Qout,h,sol")
                Case Else
                    'idVirEnergije 5 in drugi
                    Return pSistem.LetnaVr("Qh,f,G" & pPodatki("Prioriteta"))
            End Select

        End Get
    End Property
    Public ReadOnly Property VnesenaEnergijaTV() As Double
        Get
            If pSistem.ToplaVoda Then
                Select Case CType(pPodatki("idVirEnergije"), Integer)
                    Case 4      'toplotna črpalka
                        If JeToplotnaCrpalka Then
                            Return pSistem.LetnaVr("Etč, w")
                        Else
                            Return pSistem.LetnaVr("Eg")
                        End If
                    Case 6      'sončni sistem
                        Return pSistem.LetnaVr("Qout,w,sol")
                    Case Else
                        'idVirEnergije 5 in drugi
                        Return pSistem.LetnaVr("Qw,f,G" & pPodatki("Prioriteta"))
                End Select
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 for every generator type.
    ''' </summary>
    Public ReadOnly Property ProizvodnjaElektrike() As Double
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property Energent() As String
        Get
            Return pPodatki("VirEnergije")
        End Get
    End Property

    ''' <summary>
    ''' idNacinDelovanja 3 counts for both heating and hot water, because ZaOgrevanje accepts 1 or 3
    ''' and ZaTV accepts 2 or 3.
    ''' </summary>
    Public ReadOnly Property ZaOgrevanje() As Boolean
        Get
            Return If(pPodatki("idNacinDelovanja") = 1 OrElse pPodatki("idNacinDelovanja") = 3, True, False)
        End Get

    End Property

    Public ReadOnly Property ZaTV() As Boolean
        Get
            Return If(pPodatki("idNacinDelovanja") = 2 OrElse pPodatki("idNacinDelovanja") = 3, True, False)
        End Get
    End Property

    ''' <summary>
    ''' Builds an unloaded generator. pId stays -1, so Pridobi does nothing until Id is set.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemOgrevanja, ByVal nov As Boolean)
        pNov = nov
        pSistem = sistem
        InitVrednosti()
    End Sub

    ''' <summary>
    ''' Loading constructor. InitVrednosti runs before Pridobi, so values read from the database
    ''' overwrite any entries already stored under the same keys.
    ''' </summary>
    Public Sub New(ByVal sistem As SistemOgrevanja, ByVal id As Integer)
        pId = id
        pSistem = sistem
        InitVrednosti()
        Pridobi()
    End Sub

    Public Sub Pridobi()
        ' Without an id there is nothing to query, and pValid and pPodatki are left as they were.
        If pId = -1 Then Exit Sub
        ' The single ? placeholder is positional under OleDb, so only the order of the parameter
        ' added below matters, not its name. Every join is INNER, so a generator with no match in
        ' VirEnergije, VrstaGT, NamestitevGT, Tabela12 or NacinDelovanja returns no row, even
        ' though no column from d or e is selected.
        Dim ukaz As String = "SELECT a.naziv, a.idVirEnergije, b.Naziv as VirEnergije, a.idVrstaGT, c.Naziv as VrstaGT, a.privzeteVrednosti, a.Prioriteta, a.idNacinDelovanja, g.Naziv as NacinDelovanja, a.avtomaticnoDelovanje, a.del01, a.del02, a.del03, a.del04, a.del05, a.del06, a.del07, a.del08, a.del09, a.del10, a.del11, a.del12, a.delovanjeGT FROM ((((((GeneratorToplote AS a INNER JOIN VirEnergije AS b ON a.idVirEnergije = b.Id) INNER JOIN VrstaGT AS c ON a.idVrstaGT = c.Id) INNER JOIN NamestitevGT AS d ON a.idNamestitev = d.Id) INNER JOIN Tabela12 AS e ON a.idVrstaRK = e.Id))  INNER JOIN NacinDelovanja as g ON a.idNacinDelovanja = g.Id) WHERE a.idGT=?"
        Dim rdr As OleDbDataReader = Nothing
        ' Reset before the query, so a failed or empty lookup leaves the generator marked invalid.
        pValid = False

        Dim cmd As New OleDbCommand(ukaz, con)
        Dim p_idGT As OleDbParameter = cmd.Parameters.Add("idGT", OleDbType.Integer)
        p_idGT.Value = pId
        Try
            rdr = cmd.ExecuteReader
            ' Only the first row is read, and any further rows are ignored.
            If rdr.HasRows Then
                rdr.Read()
                For i As Int16 = 0 To rdr.FieldCount - 1
                    If IsDBNull(rdr.GetValue(i)) Then
                        ' DBNull becomes an empty string, so later reads get a String rather than
                        ' DBNull.Value.
                        pPodatki(rdr.GetName(i)) = ""
                    Else
                        pPodatki(rdr.GetName(i)) = rdr.GetValue(i)
                    End If
                Next
                pValid = True
            End If
            ' Runs whether or not a row was found, and inside the Try, so the Catch wraps its
            ' failures as well.
            PridobiSpecifika()
            PridobiTabelaricneVrednosti()
        Catch ex As Exception
            ' Rethrows with a "<Pridobi generator>" prefix and only the inner message text; the
            ' original exception is not attached as InnerException.
            Throw New Exception("<Pridobi generator>" & vbLf & ex.Message)
        Finally
            ' Closes the reader on both success and failure.
            If rdr IsNot Nothing Then rdr.Close()
        End Try

    End Sub
End Class
