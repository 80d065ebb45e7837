''' <summary>
''' One ground-contact element: its row held as column name to value, its stored layers, and pending
''' layer edits saved with Shrani.
''' </summary>
Public Class KonstrukcijaTla
    Private pId As Integer = -1
    Private pKonstrukcija As New Hashtable
    Private pValid As Boolean = False
    Private pNov As Boolean = False

    Private pProjekt As Projekt
    Private pCona As Cona

    Private pSloji As New Sloji(Me, 1)
    ''' <summary>
    ''' Pending layer edits keyed by layer Id, applied by ShraniSloje according to each layer's
    ''' Status.
    ''' </summary>
    Private pTempSloji As New Hashtable

    Private pPovecanje As Boolean = False
    Private pPovezanaK As KonstrukcijaTla = Nothing

    Private dtOut As Double = 0

    Public Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    Public ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' Any key can be read or written. An unknown key reads as Nothing.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pKonstrukcija.Item(ime)
        End Get
        Set(ByVal Value As Object)
            pKonstrukcija.Item(ime) = Value
        End Set
    End Property

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Public Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal value As Cona)
            pCona = value
        End Set
    End Property


    Public ReadOnly Property Sloji() As Sloji
        Get
            Return pSloji
        End Get
    End Property


    Public ReadOnly Property PridobiSloj(ByVal key As Integer) As Sloj
        Get
            Return pTempSloji.Item(key)
        End Get
    End Property

    Public ReadOnly Property Nova() As Boolean
        Get
            Return pNov
        End Get
    End Property

    ''' <summary>
    ''' Builds an element in memory with default values and does not load anything. Id stays -1
    ''' until it is saved.
    ''' </summary>
    Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal nov As Boolean)
        pNov = nov
        pProjekt = projekt
        pCona = cona
        Me.InicializirajVrednosti()
    End Sub

    ''' <summary>
    ''' Loads an existing element and its layers immediately, and throws if loading fails.
    ''' </summary>
    Public Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        pCona = cona
        Me.Pridobi()
    End Sub

    ''' <summary>
    ''' Order matters: the link step reads idTipKonstrukcije and idLinkKonstrukcija from the row
    ''' loaded first.
    ''' </summary>
    Public Sub Pridobi()
        Try
            Me.PridobiKonstrukcijo()
            Me.PridobiSlojeKonstrukcije()
            Me.PridobiPovezanoKonstrukcijo()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates existing rows only. An unsaved element (Id -1) is not inserted and its layers are
    ''' not written.
    ''' </summary>
    Public Sub ShraniBrezSlojev()
        If Me.Id > 0 Then
            Me.AzurirajKonstrukcijo()
        End If
    End Sub

    Public Sub Shrani()

        If pNov Then
            ' VstaviKonstrukcijo either returns True or throws, so pNov is cleared only after a
            ' successful insert.
            If Me.VstaviKonstrukcijo Then
                ' The new id is found by Naziv, type, zone and project. If two rows share these
                ' values, ExecuteScalar returns the first one found.
                Me.PridobiIdKonstrukcije()
                ' Pending layers get the new parent id before ShraniSloje writes them, so this
                ' must run first.
                Me.NastaviIdKonstrukcijaSlojem()
                pNov = False
            End If
        Else
            Me.AzurirajKonstrukcijo()
        End If
        Me.ShraniSloje()

    End Sub

    Public Sub Brisi()
        ' Layers go first. If deleting the element row then fails, its layers are already gone.
        Me.BrisiSloje()

        Dim sql As String = "Delete FROM KonstrukcijaTla Where idKonstrukcijaTla = ?"

        Dim cmd As OleDb.OleDbCommand
        Dim par_idKonstrukcijaTla As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)
        par_idKonstrukcijaTla = cmd.Parameters.Add("idKonstrukcijaTla", OleDb.OleDbType.Integer)
        par_idKonstrukcijaTla.Value = pId

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Throw New Exception("<Briši konstrukcijo tal>" + vbLf + ex.Message)

        End Try

    End Sub

    Private Sub BrisiSloje()

        Dim sql As String = "Delete FROM Sloj Where idKonstrukcija = ? and idMode = 1"

        Dim cmd As OleDb.OleDbCommand
        Dim par_idKonstrukcija As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)
        par_idKonstrukcija = cmd.Parameters.Add("idKonstrukcija", OleDb.OleDbType.Integer)
        par_idKonstrukcija.Value = Me.pId

        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Throw New Exception("<Briši sloje konstrukcije>" + vbLf + ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Layers are keyed by Id. A second layer with an Id already present is ignored, and the first
    ''' instance is kept.
    ''' </summary>
    Public Sub DodajSloj(ByVal inSloj As Sloj)
        If Not pTempSloji.ContainsKey(inSloj.Id) Then
            pTempSloji.Add(inSloj.Id, inSloj)
        End If
    End Sub

    Public Sub OdstraniSloj(ByVal insloj As Sloj)
        If pTempSloji.ContainsKey(insloj.Id) Then
            pTempSloji.Remove(insloj.Id)
        End If
    End Sub


    Public Function izracunajDt() As Double

        ' Cached after the first positive result, so later edits to fields or layers are not seen
        ' by this instance. A result of 0 is recomputed on every call.
        If Me.dtOut > 0 Then
            Return Me.dtOut
        End If
        Dim povrsina, obseg, prevodnostTal, debelinaZidu, globinaIzolacije, debelinaIzolacije, prevodnostIzolacije, globinaKleti, Rsl As Double
        Dim RazdaljaDoIzolacije, smerX, smerY, Rai, Rae As Double

        ' Only types 18 and 22 produce a dt. Every other type returns 0, which
        ' dtPovezaneKonstrukcije callers read as "no linked dt".
        If Me.pKonstrukcija.Item("idTipKonstrukcije") = 18 OrElse Me.pKonstrukcija.Item("idTipKonstrukcije") = 22 Then

            povrsina = Me.pKonstrukcija.Item("Povrsina")
            obseg = Me.pKonstrukcija.Item("Obseg")

            prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
            debelinaZidu = Me.pKonstrukcija.Item("DebelinaZidu") / 100
            globinaKleti = Me.pKonstrukcija.Item("GlobinaKleti") / 100

            Rai = Me.pKonstrukcija.Item("Rai")
            Rae = Me.pKonstrukcija.Item("Rae")

            smerY += Rai

            For m = 0 To Me.pSloji.DefaultView.Count - 1
                ' Debelina is in centimetres, so /100 gives metres before dividing by lamb.
                ' Example: 12 cm at lamb 0.04 gives 3.0. A lamb of 0 makes the sum infinite.
                Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                smerY += Rsl
            Next

            smerY += Rae

            ' Example: DebelinaZidu 30 cm gives 0.30 m. Rai 0.17, one 20 cm layer with lamb 2.0
            ' (0.10) and Rae 0.04 sum to 0.31. With PrevodnostTal 2.0, dt = 0.30 + 2.0 * 0.31 =
            ' 0.92 m.
            Me.dtOut = debelinaZidu + prevodnostTal * smerY

        Else

            Me.dtOut = 0

        End If


        Return Me.dtOut

    End Function


    Public Function IzracunajU() As Double
        Dim povrsina, obseg, prevodnostTal, debelinaZidu, globinaIzolacije, debelinaIzolacije, prevodnostIzolacije, globinaKleti, Rsl As Double
        Dim RazdaljaDoIzolacije, smerX, smerY, dt, Rai, Rae As Double
        Dim b As Double
        ' b is reset to 1 on every call. Only types 21 and 22 set it to anything else.
        Me.pKonstrukcija.Item("b") = 1
        Dim Unov As Double
        'izracun Rai, Rae
        Select Case CInt(Me.pKonstrukcija.Item("idTipKonstrukcije"))
            Case 8, 9
                'Stene pod terenom
                povrsina = Me.pKonstrukcija.Item("Povrsina")
                obseg = Me.pKonstrukcija.Item("Obseg")
                prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
                debelinaZidu = Me.pKonstrukcija.Item("DebelinaZidu") / 100

                ' Area over half the perimeter. Example: Povrsina 100 and Obseg 40 give 100 / 20 =
                ' 5 m. Obseg 0, the default for a new element, gives Infinity, or NaN when
                ' Povrsina is also 0, instead of an exception.
                Dim yTeoDebelina As Double = povrsina / (0.5 * obseg)

                Rai = Me.pKonstrukcija.Item("Rai")
                Rae = Me.pKonstrukcija.Item("Rae")

                smerY += Rai

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                    smerY += Rsl
                Next

                smerY += Rae

                Dim RsoAbs As Double = debelinaZidu + prevodnostTal * smerY


                ' Equivalent thickness below the characteristic dimension uses the logarithmic
                ' formula. Otherwise the simpler linear form applies.
                If (RsoAbs < yTeoDebelina) Then

                    Unov = 2 * prevodnostTal / (Math.PI * yTeoDebelina + RsoAbs) * Math.Log(Math.PI * yTeoDebelina / RsoAbs + 1)

                Else

                    Unov = prevodnostTal / (0.457 * yTeoDebelina + RsoAbs)

                End If
            Case 10
                'Cokla okrog stavbe
                povrsina = Me.pKonstrukcija.Item("Povrsina")
                obseg = Me.pKonstrukcija.Item("Obseg")
                prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
                debelinaZidu = Me.pKonstrukcija.Item("DebelinaZidu") / 100
                debelinaIzolacije = Me.pKonstrukcija.Item("DebelinaIzolacije") / 100
                prevodnostIzolacije = Me.pKonstrukcija.Item("PrevodnostIzolacije")
                globinaIzolacije = Me.pKonstrukcija.Item("GlobinaIzolacije") / 100

                Dim yTeoDebelina As Double = povrsina / (0.5 * obseg)

                Dim D2 As Double = debelinaIzolacije / prevodnostIzolacije
                ' Extra resistance of the edge insulation compared with the same thickness of
                ' soil. PrevodnostIzolacije of 0 makes D2 infinite.
                Dim RazdaljaDoIzolacijaY As Double = D2 - debelinaIzolacije / prevodnostTal

                Rai = Me.pKonstrukcija.Item("Rai")
                Rae = Me.pKonstrukcija.Item("Rae")
                smerY += Rai

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                    smerY += Rsl
                Next

                smerY += Rae

                Dim RsoAbs As Double = debelinaZidu + prevodnostTal * smerY
                Dim PsiY As Double = RazdaljaDoIzolacijaY * prevodnostTal
                ' DsiY is negative whenever PsiY is positive, so edge insulation lowers U through
                ' the 2 * DsiY / yTeoDebelina term below.
                Dim DsiY As Double = -1 * (prevodnostTal / Math.PI) * (Math.Log(globinaIzolacije / RsoAbs + 1) - Math.Log(globinaIzolacije / (RsoAbs + PsiY) + 1))

                Dim Utemp As Double

                If (RsoAbs < yTeoDebelina) Then

                    Utemp = 2 * prevodnostTal / (Math.PI * yTeoDebelina + RsoAbs) * Math.Log(Math.PI * yTeoDebelina / RsoAbs + 1)

                Else

                    Utemp = prevodnostTal / (0.457 * yTeoDebelina + RsoAbs)

                End If

                Unov = Utemp + 2 * DsiY / yTeoDebelina
            Case 17
                'Suteren
                povrsina = Me.pKonstrukcija.Item("Povrsina")
                obseg = Me.pKonstrukcija.Item("Obseg")
                prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
                debelinaZidu = Me.pKonstrukcija.Item("DebelinaZidu") / 100
                debelinaIzolacije = Me.pKonstrukcija.Item("DebelinaIzolacije") / 100
                prevodnostIzolacije = Me.pKonstrukcija.Item("PrevodnostIzolacije")
                globinaIzolacije = Me.pKonstrukcija.Item("GlobinaIzolacije") / 100

                Dim yTeoDebelina As Double = povrsina / (0.5 * obseg)

                Dim D2 As Double = debelinaIzolacije / prevodnostIzolacije
                Dim RazdaljaDoIzolacijaY As Double = D2 - debelinaIzolacije / prevodnostTal

                Rai = Me.pKonstrukcija.Item("Rai")
                Rae = Me.pKonstrukcija.Item("Rae")
                smerY += Rai

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                    smerY += Rsl
                Next

                smerY += Rae

                Dim RsoAbs As Double = debelinaZidu + prevodnostTal * smerY
                Dim PsiY As Double = RazdaljaDoIzolacijaY * prevodnostTal
                ' Same edge correction as type 10, except the insulation depth enters doubled.
                Dim DsiY As Double = -1 * (prevodnostTal / Math.PI) * (Math.Log(2 * globinaIzolacije / RsoAbs + 1) - Math.Log(2 * globinaIzolacije / (RsoAbs + PsiY) + 1))

                Dim Utemp As Double

                If (RsoAbs < yTeoDebelina) Then

                    Utemp = 2 * prevodnostTal / (Math.PI * yTeoDebelina + RsoAbs) * Math.Log(Math.PI * yTeoDebelina / RsoAbs + 1)

                Else

                    Utemp = prevodnostTal / (0.457 * yTeoDebelina + RsoAbs)

                End If

                Unov = Utemp + 2 * DsiY / yTeoDebelina
            Case 18
                'Kletna etaza
                povrsina = Me.pKonstrukcija.Item("Povrsina")
                obseg = Me.pKonstrukcija.Item("Obseg")
                prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
                debelinaZidu = Me.pKonstrukcija.Item("DebelinaZidu") / 100
                globinaKleti = Me.pKonstrukcija.Item("GlobinaKleti") / 100

                Dim yTeoDebelina As Double = povrsina / (0.5 * obseg)

                Rai = Me.pKonstrukcija.Item("Rai")
                Rae = Me.pKonstrukcija.Item("Rae")

                smerY += Rai

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                    smerY += Rsl
                Next

                smerY += Rae

                Dim RsoAbs As Double = debelinaZidu + prevodnostTal * smerY

                Dim Utemp As Double

                ' Half the basement depth is added to the equivalent thickness both in the branch
                ' test and in both formulas.
                If (RsoAbs + 0.5 * globinaKleti < yTeoDebelina) Then


                    Utemp = 2 * prevodnostTal / (Math.PI * yTeoDebelina + RsoAbs + 0.5 * globinaKleti) * Math.Log(Math.PI * yTeoDebelina / (RsoAbs + 0.5 * globinaKleti) + 1)

                Else

                    Utemp = prevodnostTal / (0.457 * yTeoDebelina + RsoAbs + 0.5 * globinaKleti)

                End If

                Unov = Utemp
            ' Plain layered element with no soil term: U is the reciprocal of the total
            ' resistance. An empty layer list with Rai and Rae both 0 gives Infinity.
            Case 19, 23, 27, 30
                Rai = Me.pKonstrukcija.Item("Rai")
                Rae = Me.pKonstrukcija.Item("Rae")

                smerY += Rai

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                    smerY += Rsl
                Next

                smerY += Rae

                Unov = 1 / smerY
            Case 20
                'tla pod stavbo
                prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
                globinaKleti = Me.pKonstrukcija.Item("GlobinaKleti") / 100

                Rai = Me.pKonstrukcija.Item("Rai")
                Rae = Me.pKonstrukcija.Item("Rae")

                smerY += Rai

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                    smerY += Rsl
                Next

                smerY += Rae

                ' Unlike the other soil cases, DebelinaZidu is not added here. RsoAbs is only soil
                ' conductivity times the floor's total resistance.
                Dim RsoAbs As Double = prevodnostTal * smerY

                Dim dtPovezaneKonstr As Double = Me.dtPovezaneKonstrukcije()

                ' The linked element's dt is used only when this element's own soil-equivalent
                ' thickness is at least as large and a link exists. A dt of 0 means no link, or a
                ' linked type other than 18 or 22, and falls back to RsoAbs.
                If (RsoAbs < dtPovezaneKonstr OrElse dtPovezaneKonstr = 0) Then

                    ' GlobinaKleti of 0 makes the leading factor infinite, because Double division
                    ' does not throw.
                    Unov = 2 * prevodnostTal / (Math.PI * globinaKleti) * (1 + 0.5 * RsoAbs / (RsoAbs + globinaKleti)) * Math.Log(globinaKleti / RsoAbs + 1)

                Else

                    ' Only the middle factor takes the linked element's dt. The logarithm still
                    ' uses this element's own RsoAbs.
                    Unov = 2 * prevodnostTal / (Math.PI * globinaKleti) * (1 + 0.5 * dtPovezaneKonstr / (dtPovezaneKonstr + globinaKleti)) * Math.Log(globinaKleti / RsoAbs + 1)

                End If

            Case 21, 22
                povrsina = Me.pKonstrukcija.Item("Povrsina")
                obseg = Me.pKonstrukcija.Item("Obseg")
                prevodnostTal = Me.pKonstrukcija.Item("PrevodnostTal")
                debelinaZidu = Me.pKonstrukcija.Item("DebelinaZidu") / 100

                ' Only a missing key is treated as depth 0 here.
                If Me.pKonstrukcija.Item("GlobinaKleti") Is Nothing Then
                    globinaKleti = 0
                Else
                    globinaKleti = Me.pKonstrukcija.Item("GlobinaKleti") / 100
                End If

                Dim yTeoDebelina As Double = povrsina / (0.5 * obseg)
                Dim bTemp As Double = Me.pKonstrukcija.Item("TempMedij")

                Dim jeEstrih As Boolean = False

                ' This case starts from Rae only and never adds Rai.
                Rae = Me.pKonstrukcija.Item("Rae")
                smerY += Rae

                For m = 0 To Me.pSloji.DefaultView.Count - 1
                    If Not jeEstrih Then
                        ' Layers are summed from the first layer in the idSkupinaMatEstrih group
                        ' onward. Layers listed before it do not count.
                        If Me.pSloji.DefaultView.Item(m).Item("idSkupinaMat") = idSkupinaMatEstrih Then
                            jeEstrih = True
                        End If
                    End If
                    If jeEstrih Then
                        Rsl = Me.pSloji.DefaultView.Item(m).Item("Debelina") / 100 / Me.pSloji.DefaultView.Item(m).Item("lamb")
                        smerY += Rsl
                    End If
                Next

                ' Without such a layer U is stored as 0. Status then follows the Udov comparison
                ' below.
                If Not jeEstrih Then
                    Unov = 0
                Else
                    Dim RsoAbs As Double = debelinaZidu + prevodnostTal * smerY
                    If (RsoAbs + 0.5 * globinaKleti < yTeoDebelina) Then


                        Unov = 2 * prevodnostTal / (Math.PI * yTeoDebelina + RsoAbs + 0.5 * globinaKleti) * Math.Log(Math.PI * yTeoDebelina / (RsoAbs + 0.5 * globinaKleti) + 1)

                    Else

                        Unov = prevodnostTal / (0.457 * yTeoDebelina + RsoAbs + 0.5 * globinaKleti)

                    End If
                End If

                ' b is the temperature ratio of the adjacent medium, computed even when Unov is 0.
                ' Example: TempMedij 5, TProjektna -13 and NotranjaTemp 20 give 18 / 33 ≈ 0.545.
                Me.pKonstrukcija.Item("b") = (bTemp - Me.pProjekt.Item("TProjektna")) / (Me.pCona.Item("NotranjaTemp") - Me.pProjekt.Item("TProjektna"))

        End Select

        ' Ucalc and Status change only in memory. They reach the database on the next Shrani or
        ' ShraniBrezSlojev.
        Me.pKonstrukcija.Item("Ucalc") = Unov

        ' For a type not listed above, Unov stays 0 and is compared like any other result.
        If Unov <= Me.pKonstrukcija.Item("Udov") Then
            Me.pKonstrukcija.Item("Status") = 1
        Else
            Me.pKonstrukcija.Item("Status") = 2
        End If

        Return Unov

    End Function

    ''' <summary>
    ''' Reloading discards unsaved edits and picks up the Udov of the current regulation. Stored
    ''' Ucalc is compared again without recomputing U, and the database is written only when Status
    ''' changes.
    ''' </summary>
    Public Sub AzurirajPoPravilniku()

        Me.PridobiKonstrukcijo()

        Dim Status As String = Me.pKonstrukcija.Item("Status")

        If Me.pKonstrukcija.Item("Ucalc") <= Me.pKonstrukcija.Item("Udov") Then
            Me.pKonstrukcija.Item("Status") = 1
        Else
            Me.pKonstrukcija.Item("Status") = 2
        End If

        If Me.pKonstrukcija.Item("Status") <> Status Then
            Me.AzurirajStatusKonstrukcije()
        End If

    End Sub

    Private Function PridobiKonstrukcijaTlaZaExport() As DataTable

        Dim sql As String = "SELECT * from KonstrukcijaTla where idKonstrukcijaTla = ?"

        Dim cmd As OleDb.OleDbCommand
        Dim objDR As OleDb.OleDbDataReader = Nothing
        Dim par_idKonstrukcijaTla As OleDb.OleDbParameter
        Dim Tabela As DataTable

        cmd = New OleDb.OleDbCommand(sql, con)
        par_idKonstrukcijaTla = cmd.Parameters.Add("idKonstrukcijaTla", OleDb.OleDbType.Integer)
        par_idKonstrukcijaTla.Value = pId

        Tabela = New DataTable("KonstrukcijaTla")

        Try
            objDR = cmd.ExecuteReader
            Tabela.Load(objDR, LoadOption.OverwriteChanges)

            Tabela.PrimaryKey = New DataColumn() {Tabela.Columns("idKonstrukcijaTla")}

            Return Tabela

        Catch ex As Exception

            Throw New Exception("<Pridobi KonstrukcijaTla za export>" + vbLf + ex.Message)

        Finally

            objDR.Close()

        End Try

    End Function

    Public Sub NewExport(ByVal eds As DataSet)

        'pridobi in vstavi tabelo KonstrukcijaTla
        Dim TabelaKonstrukcijaTla As DataTable = Me.PridobiKonstrukcijaTlaZaExport

        If TabelaKonstrukcijaTla IsNot Nothing Then

            If eds.Tables.Contains("KonstrukcijaTla") Then
                ' Exporting several elements merges them into one KonstrukcijaTla table in the
                ' export set.
                eds.Tables.Item("KonstrukcijaTla").Merge(TabelaKonstrukcijaTla)
            Else
                eds.Tables.Add(TabelaKonstrukcijaTla)
            End If

        End If

        'Potegni slojevno masko
        Dim tmpSloji As New Sloji(Me, 1)
        tmpSloji.Pridobi()

        ' Layer ids are read from column 0 of a freshly loaded layer list, not from pSloji.
        For i As Integer = 0 To Me.Sloji.Rows.Count - 1
            Dim tmpSloj As New Sloj(Me.pId, CInt(tmpSloji.Rows(i).Item(0)), 0)
            tmpSloj.NewExport(eds)

        Next


    End Sub

    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)

        Dim dt As DataTable = eds.Tables.Item("KonstrukcijaTla")

        ' Column 0 is skipped. The remaining columns are copied by caption into this element's
        ' row.
        For i As Int16 = 1 To dt.Columns.Count - 1
            pKonstrukcija.Item(dt.Columns.Item(i).Caption) = dt.Rows(rowNum).Item(i)
        Next

        'dodatno shrani id konstrukcije uvozne baze
        Dim idK As Integer = dt.Rows(rowNum).Item("idKonstrukcijaTla")

        'obvezno razhroji tabelo Konstrukcija (Accept Changes)
        dt.AcceptChanges()
        dt = Nothing

        ' The insert always uses this instance's zone and project ids, not any zone or project
        ' values copied from the import row.
        Me.VstaviKonstrukcijo()
        pId = skupni.PridobiIdent
        pNov = False
        ' Reloading brings in the joined fields Rai, Rae, Udov and TipKonstrukcije, which the
        ' import table does not supply.
        Me.PridobiKonstrukcijo()

        ' The old id from the import file selects this element's mode 1 layers in the imported
        ' Sloj table.
        Dim sql As String = "idKonstrukcija =" & idK & "and idMode = " & 1
        Dim sloji As DataRow() = eds.Tables.Item("Sloj").Select(sql)


        For i As Integer = 0 To sloji.Length - 1
            'Profil konstrukcije
            Dim sloj As New Sloj(Me.pId, True, 1)
            sloj.NewImport(eds, sloji(i))
        Next


    End Sub

    Public Sub PridobiPovezanoKonstrukcijo()

        ' Only type 20 follows a link. Every other type gets an empty LinkKonstrukcija.
        If CInt(Me.pKonstrukcija.Item("idTipKonstrukcije")) = 20 Then
            'Ce je idLinkKonstrukcija = 0 potem ni povezave
            If Me.pPovezanaK Is Nothing Then
                If Me.pKonstrukcija.Item("idLinkKonstrukcija") > 0 Then
                    ' Building the linked element loads its row, layers and, if it is type 20 too,
                    ' its own link.
                    Me.pPovezanaK = New KonstrukcijaTla(Me.pProjekt, Me.pCona, CInt(Me.pKonstrukcija.Item("idLinkKonstrukcija")))
                    Me.pKonstrukcija.Item("LinkKonstrukcija") = Me.pPovezanaK.Item("Naziv")
                Else
                    Me.pKonstrukcija.Item("LinkKonstrukcija") = ""
                End If
            Else
                ' The linked element is rebuilt only when the stored link id changes. Otherwise
                ' the instance loaded earlier is reused.
                If Me.pPovezanaK.Id <> Me.pKonstrukcija.Item("idLinkKonstrukcija") Then
                    Me.pPovezanaK = New KonstrukcijaTla(Me.pProjekt, Me.pCona, CInt(Me.pKonstrukcija.Item("idLinkKonstrukcija")))
                    Me.pKonstrukcija.Item("LinkKonstrukcija") = Me.pPovezanaK.Item("Naziv")
                Else
                    If Me.pKonstrukcija.Item("idLinkKonstrukcija") = 0 Then
                        Me.pKonstrukcija.Item("LinkKonstrukcija") = ""
                    End If
                End If
            End If
        Else
            Me.pKonstrukcija.Item("LinkKonstrukcija") = ""
        End If

    End Sub

    'Rekurziven klic
    Public Function dtPovezaneKonstrukcije() As Double
        ' Returns 0 when there is no linked element.
        Me.PridobiPovezanoKonstrukcijo()
        If Me.pPovezanaK Is Nothing Then
            Return 0
        Else
            Return Me.pPovezanaK.izracunajDt
        End If
    End Function

    ''' <summary>
    ''' Defaults for a new element. idTipKonstrukcije, Rai, Rae and Udov are not set; they come only
    ''' from PridobiKonstrukcijo's join.
    ''' </summary>
    Private Sub InicializirajVrednosti()

        pKonstrukcija.Item("Naziv") = ""
        pKonstrukcija.Item("Opis") = ""
        pKonstrukcija.Item("Povrsina") = 0
        pKonstrukcija.Item("Obseg") = 0
        pKonstrukcija.Item("DebelinaZidu") = 0
        pKonstrukcija.Item("PrevodnostTal") = 0
        pKonstrukcija.Item("GlobinaIzolacije") = 0
        pKonstrukcija.Item("DebelinaIzolacije") = 0
        pKonstrukcija.Item("PrevodnostIzolacije") = 0
        pKonstrukcija.Item("GlobinaKleti") = 0
        pKonstrukcija.Item("TempMedij") = 0
        pKonstrukcija.Item("Status") = 0
        pKonstrukcija.Item("Ucalc") = 0
        pKonstrukcija.Item("AnalizaOK") = False
        pKonstrukcija.Item("b") = 1
        pKonstrukcija.Item("idLinkKonstrukcija") = 0

    End Sub

    Private Sub PridobiKonstrukcijo()
        Dim sql As String

        Dim udov = ""
        If skupni.izbraniProjekt("Pravilnik") = skupni.PravilnikEnum.Pravilnik2002 Then
            udov = "Udov1"
        Else
            udov = "Udov"
        End If

        ' The Udov or Udov1 column is aliased to Udov, so the rest of the class reads "Udov"
        ' whatever the regulation. A null idLinkKonstrukcija is read as 0, so the "> 0" and "= 0"
        ' link checks work.
        sql = "SELECT a.Naziv, a.Povrsina, a.Status, a.idTipKonstrukcije, a.Ucalc, a.b, a.AnalizaOK, a.Obseg, a.DebelinaZidu, a.PrevodnostTal, a.GlobinaIzolacije, a.DebelinaIzolacije, a.PrevodnostIzolacije, a.GlobinaKleti, a.TempMedij, b.Naziv AS TipKonstrukcije, b.Rai, b.Rae,b." & udov & " AS Udov, b.PotSlika, iif(a.idLinkKonstrukcija is null,0, a.idLinkKonstrukcija) as idLinkKonstrukcija  FROM (KonstrukcijaTla a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije = b.idTipKonstrukcije) WHERE (a.idKonstrukcijaTla = ?)"

        Dim cmd As OleDb.OleDbCommand
        Dim objDR As OleDb.OleDbDataReader = Nothing
        Dim par_idKonstrukcijaTla As OleDb.OleDbParameter
        Dim poljaSteviloTotal As Int16

        pValid = False

        ' The row is cleared before the query. An id of -1 or a missing row leaves the table empty
        ' and Valid False.
        pKonstrukcija.Clear()
        If pId = -1 Then
            Return
        End If

        cmd = New OleDb.OleDbCommand(sql, con)
        par_idKonstrukcijaTla = cmd.Parameters.Add("idKonstrukcijaTla", OleDb.OleDbType.Integer)
        par_idKonstrukcijaTla.Value = pId

        Try
            objDR = cmd.ExecuteReader
            If objDR.HasRows Then
                objDR.Read()

                For poljaSteviloTotal = 0 To objDR.FieldCount - 1
                    pKonstrukcija.Item(objDR.GetName(poljaSteviloTotal)) = objDR.GetValue(poljaSteviloTotal)
                Next
                pValid = True
            End If

        Catch ex As Exception

            Throw New Exception("<Pridobi konstrukcijo za tla>" + vbLf + ex.Message)

        Finally

            objDR.Close()

        End Try

    End Sub

    Public Function ImaPovezane() As Boolean
        Dim sql As String

        sql = "SELECT top 1 idKonstrukcijaTla FROM KonstrukcijaTla WHERE idLinkKonstrukcija = ?"

        Dim cmd As OleDb.OleDbCommand
        Dim par_idLinkKonstrukcija As OleDb.OleDbParameter
        Dim KTla As Object = Nothing


        ' An unsaved element cannot be linked to, so no query is run.
        If pId = -1 Then
            Return False
        End If

        cmd = New OleDb.OleDbCommand(sql, con)
        par_idLinkKonstrukcija = cmd.Parameters.Add("idLinkKonstrukcija", OleDb.OleDbType.Integer)
        par_idLinkKonstrukcija.Value = pId

        Try
            KTla = cmd.ExecuteScalar
            ' True when at least one element has this one as its link.
            If KTla Is Nothing OrElse IsDBNull(KTla) Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception

            Throw New Exception("<Pridobi povezane konstrukcijo za tla>" + vbLf + ex.Message)

        Finally

        End Try

    End Function

    Private Sub PridobiSlojeKonstrukcije()
        Me.pSloji.Pridobi()
        ' Reloading layers drops all pending edits held in pTempSloji.
        Me.pTempSloji.Clear()
    End Sub

    'Temp sloji iz hashtable
    Private Sub ShraniSloje()
        Dim shraniSloje As Boolean = False
        Dim sloj As Sloj

        For Each item As DictionaryEntry In Me.pTempSloji

            sloj = DirectCast(item.Value, Sloj)

            ' A status 1 save triggers a reload of pSloji afterwards. Status 2 saves and status 3
            ' deletes leave pSloji as loaded.
            Select Case sloj.Status
                Case 1
                    sloj.Shrani()
                    shraniSloje = True
                Case 2
                    sloj.Shrani()
                Case 3
                    sloj.Brisi()
            End Select

        Next

        'ponovno pridobi sloje
        If shraniSloje Then
            Me.pSloji.Pridobi()
        End If


    End Sub

    Private Sub NastaviIdKonstrukcijaSlojem()
        Dim sloj As Sloj

        For Each item As DictionaryEntry In Me.pTempSloji
            sloj = DirectCast(item.Value, Sloj)
            sloj.KonstrukcijaId = pId
        Next
    End Sub

    Private Function VstaviKonstrukcijo() As Boolean
        Dim sql As String

        ' AnalizaOK is always written as 1 on insert, and also on update.
        sql = "INSERT INTO KonstrukcijaTla " & _
        "(Naziv, Povrsina, Status, idTipKonstrukcije, Obseg, DebelinaZidu, PrevodnostTal, GlobinaIzolacije, DebelinaIzolacije, PrevodnostIzolacije, GlobinaKleti, TempMedij ,Ucalc, b, idCona, idProjekt, idLinkKonstrukcija, AnalizaOK) " & _
        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 1)"

        Dim cmd As OleDb.OleDbCommand

        Dim par_Naziv As OleDb.OleDbParameter
        Dim par_Povrsina As OleDb.OleDbParameter
        Dim par_Status As OleDb.OleDbParameter
        Dim par_idTip As OleDb.OleDbParameter
        Dim par_Obseg As OleDb.OleDbParameter
        Dim par_DebelinaZidu As OleDb.OleDbParameter
        Dim par_PrevodnostTal As OleDb.OleDbParameter
        Dim par_GlobinaIzolacije As OleDb.OleDbParameter
        Dim par_DebelinaIzolacije As OleDb.OleDbParameter
        Dim par_PrevodnostIzolacije As OleDb.OleDbParameter
        Dim par_GlobinaKleti As OleDb.OleDbParameter
        Dim par_TempMedij As OleDb.OleDbParameter

        Dim par_Ucalc As OleDb.OleDbParameter
        Dim par_b As OleDb.OleDbParameter
        Dim par_idProjekt As OleDb.OleDbParameter
        Dim par_idCona As OleDb.OleDbParameter
        Dim par_idLinkKonstrukcija As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)

        par_Naziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 50)
        par_Naziv.Value = pKonstrukcija.Item("Naziv")
        par_Povrsina = cmd.Parameters.Add("Povrsina", OleDb.OleDbType.Double)
        par_Povrsina.Value = Me.pKonstrukcija.Item("Povrsina")
        par_Status = cmd.Parameters.Add("Status", OleDb.OleDbType.UnsignedTinyInt)
        par_Status.Value = pKonstrukcija.Item("Status")
        par_idTip = cmd.Parameters.Add("idTipKonstrukcije", OleDb.OleDbType.Integer)
        par_idTip.Value = pKonstrukcija.Item("idTipKonstrukcije")
        par_Obseg = cmd.Parameters.Add("Obseg", OleDb.OleDbType.Double)
        par_Obseg.Value = pKonstrukcija.Item("Obseg")
        par_DebelinaZidu = cmd.Parameters.Add("DebelinaZidu", OleDb.OleDbType.Double)
        par_DebelinaZidu.Value = pKonstrukcija.Item("DebelinaZidu")
        par_PrevodnostTal = cmd.Parameters.Add("PrevodnostTal", OleDb.OleDbType.Double)
        par_PrevodnostTal.Value = pKonstrukcija.Item("PrevodnostTal")
        par_GlobinaIzolacije = cmd.Parameters.Add("GlobinaIzolacije", OleDb.OleDbType.Double)
        par_GlobinaIzolacije.Value = pKonstrukcija.Item("GlobinaIzolacije")
        par_DebelinaIzolacije = cmd.Parameters.Add("DebelinaIzolacije", OleDb.OleDbType.Double)
        par_DebelinaIzolacije.Value = pKonstrukcija.Item("DebelinaIzolacije")
        par_PrevodnostIzolacije = cmd.Parameters.Add("PrevodnostIzolacije", OleDb.OleDbType.Double)
        par_PrevodnostIzolacije.Value = pKonstrukcija.Item("PrevodnostIzolacije")
        par_GlobinaKleti = cmd.Parameters.Add("GlobinaKleti", OleDb.OleDbType.Double)
        par_GlobinaKleti.Value = pKonstrukcija.Item("GlobinaKleti")
        par_TempMedij = cmd.Parameters.Add("TempMedij", OleDb.OleDbType.Double)
        par_TempMedij.Value = pKonstrukcija.Item("TempMedij")

        par_Ucalc = cmd.Parameters.Add("Ucalc", OleDb.OleDbType.Double)
        par_Ucalc.Value = pKonstrukcija.Item("Ucalc")

        par_b = cmd.Parameters.Add("b", OleDb.OleDbType.Double)
        par_b.Value = Me.pKonstrukcija.Item("b")
        par_idCona = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        par_idCona.Value = Me.pCona.Id
        par_idProjekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        par_idProjekt.Value = Me.pProjekt.Id
        par_idLinkKonstrukcija = cmd.Parameters.Add("idLinkKonstrukcija", OleDb.OleDbType.Integer)
        par_idLinkKonstrukcija.Value = pKonstrukcija.Item("idLinkKonstrukcija")

        'AnalizaOK = 1 (Vstavljanje nove konstrukcije)
        Try

            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Throw New Exception("<Vstavi konstrukcijo tla>" + vbLf + ex.Message)

        End Try

        Return True

    End Function

    Private Function PridobiIdKonstrukcije() As Boolean

        Dim sql As String = "SELECT idKonstrukcijaTla from KonstrukcijaTla WHERE Naziv =? AND idTipKonstrukcije=? AND idCona=? AND idProjekt=? "

        Dim cmd As OleDb.OleDbCommand
        Dim par_Naziv As OleDb.OleDbParameter
        Dim par_idTipKonstrukcije As OleDb.OleDbParameter
        Dim par_idCona As OleDb.OleDbParameter
        Dim par_idProjekt As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)
        par_Naziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 50)
        par_Naziv.Value = Me.pKonstrukcija.Item("Naziv")
        par_idTipKonstrukcije = cmd.Parameters.Add("idTipKonstrukcije", OleDb.OleDbType.Integer)
        par_idTipKonstrukcije.Value = Me.pKonstrukcija.Item("idTipKonstrukcije")
        par_idCona = cmd.Parameters.Add("idCona", OleDb.OleDbType.Integer)
        par_idCona.Value = Me.pCona.Id
        par_idProjekt = cmd.Parameters.Add("idProjekt", OleDb.OleDbType.Integer)
        par_idProjekt.Value = Me.pProjekt.Id

        Try

            pId = cmd.ExecuteScalar

        Catch ex As Exception

            Throw New Exception("<Pridobi ID konstrukcije tla>" + vbLf + ex.Message)

        End Try

        Return True

    End Function

    Private Sub AzurirajKonstrukcijo()

        Dim sql As String

        sql = "UPDATE KonstrukcijaTla " & _
        "SET Naziv = ?, Povrsina = ?, Status = ?, idTipKonstrukcije = ?, Obseg=?, DebelinaZidu=?, PrevodnostTal=?, GlobinaIzolacije=?, DebelinaIzolacije=?, PrevodnostIzolacije=?, GlobinaKleti=?, TempMedij=?, Ucalc = ?, b = ?, idLinkKonstrukcija=?, AnalizaOK = 1 " & _
        "WHERE (idKonstrukcijaTla = ?)"

        Dim cmd As OleDb.OleDbCommand

        Dim par_Naziv As OleDb.OleDbParameter
        Dim par_Povrsina As OleDb.OleDbParameter
        Dim par_Status As OleDb.OleDbParameter
        Dim par_idTipKonstrukcije As OleDb.OleDbParameter
        Dim par_Obseg As OleDb.OleDbParameter
        Dim par_DebelinaZidu As OleDb.OleDbParameter
        Dim par_PrevodnostTal As OleDb.OleDbParameter
        Dim par_GlobinaIzolacije As OleDb.OleDbParameter
        Dim par_DebelinaIzolacije As OleDb.OleDbParameter
        Dim par_PrevodnostIzolacije As OleDb.OleDbParameter
        Dim par_GlobinaKleti As OleDb.OleDbParameter
        Dim par_TempMedij As OleDb.OleDbParameter

        Dim par_Ucalc As OleDb.OleDbParameter
        Dim par_b As OleDb.OleDbParameter
        Dim par_idLinkKonstrukcija As OleDb.OleDbParameter
        Dim par_idKonstrukcijaTla As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)
        par_Naziv = cmd.Parameters.Add("Naziv", OleDb.OleDbType.VarChar, 50)
        par_Naziv.Value = Me.pKonstrukcija.Item("Naziv")
        par_Povrsina = cmd.Parameters.Add("Povrsina", OleDb.OleDbType.Double)
        par_Povrsina.Value = Me.pKonstrukcija.Item("Povrsina")
        par_Status = cmd.Parameters.Add("Status", OleDb.OleDbType.UnsignedTinyInt)
        par_Status.Value = Me.pKonstrukcija.Item("Status")
        par_idTipKonstrukcije = cmd.Parameters.Add("idTipKonstrukcije", OleDb.OleDbType.Integer)
        par_idTipKonstrukcije.Value = Me.pKonstrukcija.Item("idTipKonstrukcije")
        par_Obseg = cmd.Parameters.Add("Obseg", OleDb.OleDbType.Double)
        par_Obseg.Value = Me.pKonstrukcija.Item("Obseg")
        par_DebelinaZidu = cmd.Parameters.Add("DebelinaZidu", OleDb.OleDbType.Double)
        par_DebelinaZidu.Value = Me.pKonstrukcija.Item("DebelinaZidu")
        par_PrevodnostTal = cmd.Parameters.Add("PrevodnostTal", OleDb.OleDbType.Double)
        par_PrevodnostTal.Value = Me.pKonstrukcija.Item("PrevodnostTal")
        par_GlobinaIzolacije = cmd.Parameters.Add("GlobinaIzolacije", OleDb.OleDbType.Double)
        par_GlobinaIzolacije.Value = Me.pKonstrukcija.Item("GlobinaIzolacije")
        par_DebelinaIzolacije = cmd.Parameters.Add("DebelinaIzolacije", OleDb.OleDbType.Double)
        par_DebelinaIzolacije.Value = Me.pKonstrukcija.Item("DebelinaIzolacije")
        par_PrevodnostIzolacije = cmd.Parameters.Add("PrevodnostIzolacije", OleDb.OleDbType.Double)
        par_PrevodnostIzolacije.Value = Me.pKonstrukcija.Item("PrevodnostIzolacije")
        par_GlobinaKleti = cmd.Parameters.Add("GlobinaKleti", OleDb.OleDbType.Double)
        par_GlobinaKleti.Value = Me.pKonstrukcija.Item("GlobinaKleti")
        par_TempMedij = cmd.Parameters.Add("TempMedij", OleDb.OleDbType.Double)
        par_TempMedij.Value = Me.pKonstrukcija.Item("TempMedij")

        par_Ucalc = cmd.Parameters.Add("Ucalc", OleDb.OleDbType.Double)
        par_Ucalc.Value = Me.pKonstrukcija.Item("Ucalc")

        par_b = cmd.Parameters.Add("b", OleDb.OleDbType.Double)
        par_b.Value = Me.pKonstrukcija.Item("b")

        par_idLinkKonstrukcija = cmd.Parameters.Add("idLinkKonstrukcija", OleDb.OleDbType.Integer)
        par_idLinkKonstrukcija.Value = Me.pKonstrukcija.Item("idLinkKonstrukcija")

        par_idKonstrukcijaTla = cmd.Parameters.Add("idKonstrukcijaTla", OleDb.OleDbType.Integer)
        par_idKonstrukcijaTla.Value = Me.pId

        Try

            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Throw New Exception("<Azuriraj konstrukcijo tla>" + vbLf + ex.Message)

        End Try


    End Sub

    Private Sub AzurirajStatusKonstrukcije()

        Dim sql As String

        sql = "UPDATE KonstrukcijaTla " & _
        "SET Status = ? " & _
        "WHERE (idKonstrukcijaTla = ?)"

        Dim cmd As OleDb.OleDbCommand

        Dim par_Status As OleDb.OleDbParameter
        Dim par_idKonstrukcijaTla As OleDb.OleDbParameter

        cmd = New OleDb.OleDbCommand(sql, con)

        par_Status = cmd.Parameters.Add("Status", OleDb.OleDbType.UnsignedTinyInt)
        par_Status.Value = Me.pKonstrukcija.Item("Status")

        par_idKonstrukcijaTla = cmd.Parameters.Add("idKonstrukcijaTla", OleDb.OleDbType.Integer)
        par_idKonstrukcijaTla.Value = Me.pId

        Try

            cmd.ExecuteNonQuery()

        Catch ex As Exception

            Throw New Exception("<Azuriraj status konstrukcijeTla>" + vbLf + ex.Message)

        End Try

    End Sub

End Class
