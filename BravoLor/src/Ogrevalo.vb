' Models one heating emitter record in an OleDb database, keeping its columns, joined names and
' looked-up factors in one Hashtable keyed by column name or alias. One constructor seeds defaults
' for a record not yet stored; the other loads by id through Pridobi, which reads the joined row,
' adds zone height and names, and then runs six lookups that add the factor keys the calculations
' read. Shrani inserts a new record and takes its generated id, or updates an existing one;
' NewExport and NewImport move the row through a DataSet. getData and setData expose pump, fan and
' regulator fields as a grid whose layout depends on idVrstaOgreval, and Qheml and Whem turn the
' stored factors and powers into per-mesec energy values for the owning SistemOgrevanja. All
' queries run on the shared connection con.
Imports System.Data.OleDb


Public Class Ogrevalo

    ''' <summary>
    ''' -1 marks a record with no database row yet; Pridobi returns without querying while it holds,
    ''' and Shrani replaces it with the generated id after the insert.
    ''' </summary>
    Private pId As Integer = -1

    ''' <summary>
    ''' Holds every value of the record by key: the joined columns from Pridobi, the aliased factors
    ''' from the lookup methods, and results such as Qheml and Qrhhem. A key that was never set
    ''' reads back as Nothing, because Hashtable returns Nothing for a missing key.
    ''' </summary>
    Private pPodatki As New Hashtable
    ''' <summary>
    ''' Becomes True only when Pridobi finds a matching row; objects built with the defaults
    ''' constructor keep False even after Shrani.
    ''' </summary>
    Private pValid As Boolean = False
    ''' <summary>
    ''' Decides in Shrani whether to insert or update; it is cleared after a successful insert so
    ''' later saves update the same row.
    ''' </summary>
    Private pNov As Boolean = False

    Private pSistem As SistemOgrevanja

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
    ''' Reads or writes any key of pPodatki, so callers can also set keys that no loader fills, such
    ''' as idConPoVisinah.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal value As Object)
            pPodatki(ime) = value
        End Set
    End Property

    Public Property Sistem() As SistemOgrevanja
        Get
            Return pSistem
        End Get
        Set(value As SistemOgrevanja)
            pSistem = value
        End Set
    End Property

    ReadOnly Property FaktorNZaRazvod As Double
        Get
            ' TipOgrevala comes from the VrstaOgreval lookup; type 3 gives 1.1, and every other
            ' value, including the default 0 of a record with no heater type, gives 1.33.
            If (pPodatki("TipOgrevala") = 3) Then
                Return 1.1
            End If
            Return 1.33
        End Get
    End Property


    ''' <summary>
    ''' Starts a record from the InitVrednosti defaults without touching the database; pId stays -1
    ''' until Shrani inserts it when nov is True.
    ''' </summary>
    Sub New(ByVal sistem As SistemOgrevanja, ByVal nov As Boolean)
        pNov = nov
        pSistem = sistem
        InitVrednosti()
    End Sub

    ''' <summary>
    ''' Loads the stored record at once, so the connection must be usable here; a missing row leaves
    ''' Valid False.
    ''' </summary>
    Sub New(ByVal sistem As SistemOgrevanja, ByVal id As Integer)
        pId = id
        pSistem = sistem
        Pridobi()
    End Sub

#Region "Pokritje energije"

    Private pEnablePokritjeEnergije As Boolean = True
    Property EnablePokritjeEnergije As Boolean
        Get
            Return pEnablePokritjeEnergije
        End Get
        Set(value As Boolean)
            pEnablePokritjeEnergije = value
        End Set
    End Property
    Private pSumPokritjeEnergije As Double = 0
    Property SumPokritjeEnergije As Double
        Get
            Return pSumPokritjeEnergije
        End Get
        Set(value As Double)
            pSumPokritjeEnergije = value
        End Set
    End Property
#End Region


    'funkcija, ki vrne idCona glede na vrsto ogrevala in sistem
    Public Function idConZaVisino() As String

        ' Builds a comma-separated list from the system's zone ids, keeping them in the system's
        ' order. For example, with Sistem idCona "3,5,8" and idConPoVisinah "5,8,9" the result is
        ' "5,8"; with no match it is the empty string.
        Dim strids() As String
        Dim idscontouse() As String
        Dim ids As String = ""

        'preberemo vse vrstice v cone tabeli
        strids = Sistem("idCona").Split(",")

        'dobimo idjev prebranih glede na vrsto ogrevala
        If (pPodatki("idConPoVisinah") IsNot Nothing) Then
            ' Pridobi does not store idConPoVisinah, so this branch runs only when a caller has
            ' set it through Item; otherwise the else branch returns every system zone id.
            idscontouse = pPodatki("idConPoVisinah").Split(",")

            If (strids.Length > 0 AndAlso idscontouse.Length > 0) Then
                'poiščemo idjev v strids, ki se nahajajo v idscontouse 
                For i As Integer = 0 To strids.Length - 1
                    If idscontouse.Contains(strids(i)) Then
                        ids += "," & strids(i)
                    End If
                Next

                If ids.Length > 0 Then
                    ' Each match was prefixed with a comma, so "5,8" is built as ",5,8" and the
                    ' leading comma is cut here.
                    ids = ids.Substring(1)
                End If

            End If


        Else
            ' Without a filter the system's ids are rejoined unchanged.
            For i As Integer = 0 To strids.Length - 1
                ids += "," & strids(i)
            Next


            If ids.Length > 0 Then
                ids = ids.Substring(1)
            End If


        End If

        Return ids
    End Function
    Public Sub Pridobi()
        ' An unsaved record has nothing to load, so its current values are kept.
        If pId = -1 Then
            Exit Sub
        End If
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        ' The inner joins return a row only when every referenced lookup row exists, so a record
        ' pointing at a missing lookup row loads as not valid. Each joined Naziv is aliased so it
        ' lands in pPodatki under its own key next to the matching id.
        Dim strSQL As String =
        "SELECT a.idCona, a.naziv, a.pogoniVProstoru, a.idVrstaOgreval, b.Naziv as VrstaOgreval, a.idVrstaRegulatorja, c.Naziv as VrstaRegulatorja, " & _
        "a.idVrstaVentilatorja, d.Naziv as VrstaVentilatorja, a.idRegulacijaTemp, e.Naziv as RegulacijaTemp, a.idNacinVgradnje, f.Naziv as NacinVgradnje, " & _
         "a.pokritjeEnergije, a.mocCrpalka, a.mocVentilator, a.mocRegulator, a.stDodCrpalka, a.stVentilator, a.stRegulator, a.idSistemTip, g.Naziv as SistemTip " & _
         "FROM ((((((Ogrevalo a INNER JOIN VrstaOgreval AS b ON a.idVrstaOgreval = b.Id) INNER JOIN VrstaRegulatorja AS c ON a.idVrstaRegulatorja = c.Id) " & _
         "INNER JOIN VrstaVentilatorja AS d ON a.idVrstaVentilatorja = d.Id) INNER JOIN RegulacijaTemperature AS e ON a.idRegulacijaTemp = e.Id) " & _
         "INNER JOIN NacinVgradnje AS f ON a.idNacinVgradnje = f.Id) INNER JOIN SistemTip AS g ON a.idSistemTip = g.Id) WHERE a.idO=?"
        Dim dr As OleDbDataReader = Nothing


        ' Clearing first makes a reload start from an empty map, so keys from an earlier load or
        ' from InitVrednosti do not survive a failed or empty read.
        pValid = False
        pPodatki.Clear()
        cmd = New OleDbCommand(strSQL, con)
        ' OleDb binds ? placeholders by position, so the parameter name here is only a label.
        param = cmd.Parameters.Add("idO", OleDbType.Integer)
        param.Value = pId
        Try
            dr = cmd.ExecuteReader()

            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    If (IsDBNull(dr.GetValue(i))) Then
                        ' DBNull becomes the empty string so later string comparisons, such as the
                        ' idCona check below, work on loaded values.
                        pPodatki(dr.GetName(i)) = ""
                    Else
                        pPodatki(dr.GetName(i)) = dr.GetValue(i)
                    End If
                Next
                pValid = True
            End If

            ' pridobimo še vsebino cone
            If pPodatki("idCona") <> "" Then
                Dim cona As New cone(pSistem.Projekt)
                cona.PridobiPoVecId(pPodatki("idCona"))
                pPodatki("VisinaCone") = cone.PridobiMaxVisino(pPodatki("idCona").ToString)
                pPodatki("NazivCone") = cona.VrniNazive()
            End If

            ' Runs after the main row is read because each lookup uses an id column just stored in
            ' pPodatki.
            PridobiTabelaricneVrednosti()

        Catch ex As Exception
            ' Rewraps any failure with a tag naming this step and a line break before the original
            ' message.
            Throw New Exception("<Pridobi ogrevala sistem>" & vbLf & ex.Message)
        Finally
            ' Closing in Finally releases the reader whether the read succeeds or throws.
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

    'pridobimo tabelarične vrednosti tabel
    Public Sub PridobiTabelaricneVrednosti()
        ' Each of the six lookups reads its own id key and writes its own aliased keys, so none
        ' depends on another's result.
        PridobiVrednostiVrstaOgreval()
        PridobiVrednostiNacinVgradnje()
        PridobiVrednostiRegulacijaTemperature()
        PridobiVrednostiSistemTip()
        PridobiVrednostiVrstaRegulatorja()
        PridobiVrednostiVrstaVentilatorja()
    End Sub

    Public Sub PridobiVrednostiVrstaOgreval()
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        ' Aliases set the keys: GetName returns the alias, so FaktorZ is stored as RNZ1, TempVa as
        ' TVA, TempRa as TRA, and TipOgrevala keeps its name and drives NZ, NN, NG and
        ' FaktorNZaRazvod.
        Dim strSQL As String = _
            "SELECT a.FaktorZ as RNZ1,TempVa as TVA, TempRa as TRA , TipOgrevala " & _
            "FROM VrstaOgreval a WHERE a.Id=?"
        Dim dr As OleDbDataReader = Nothing
        ' An id of 0 or below means no heater type is chosen, so the keys get 0 without a query;
        ' TipOgrevala 0 then makes NZ return 1 and NN and NG return 0.
        If (pPodatki("idVrstaOgreval") <= 0) Then
            pPodatki("RNZ1") = 0
            pPodatki("TVA") = 0
            pPodatki("TRA") = 0
            pPodatki("TipOgrevala") = 0
            Exit Sub
        End If
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("Id", OleDbType.Integer)
        param.Value = pPodatki("idVrstaOgreval")
        Try
            dr = cmd.ExecuteReader()

            ' If no lookup row matches, the keys are left as they were.
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti iz vrste ogreval>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub
    Public Sub PridobiVrednostiNacinVgradnje()
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        ' FaktorN is selected twice so that RNN and PNN2 receive the same value; NN uses RNN for
        ' type 2 and PNN2 for type 3.
        Dim strSQL As String = _
            "SELECT a.FaktorZ as RNZ2,FaktorN as RNN, FaktorN as PNN2 " & _
            "FROM NacinVgradnje a WHERE a.Id=?"
        Dim dr As OleDbDataReader = Nothing
        If (pPodatki("idNacinVgradnje") <= 0) Then
            pPodatki("RNZ2") = 0
            pPodatki("RNN") = 0
            pPodatki("PNN2") = 0

            Exit Sub
        End If
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("Id", OleDbType.Integer)
        param.Value = pPodatki("idNacinVgradnje")
        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti iz način vgradnje>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub
    Public Sub PridobiVrednostiRegulacijaTemperature()
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        ' Faktor is stored as both RNG and PNG, so NG returns the same value for types 2, 3 and 4
        ' unless one key is overwritten.
        Dim strSQL As String = _
            "SELECT a.Faktor as RNG,Faktor as PNG " & _
            "FROM RegulacijaTemperature a WHERE a.Id=?"
        Dim dr As OleDbDataReader = Nothing
        If (pPodatki("idRegulacijaTemp") <= 0) Then
            pPodatki("RNG") = 0
            pPodatki("PNG") = 0
            Exit Sub
        End If
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("Id", OleDbType.Integer)
        param.Value = pPodatki("idRegulacijaTemp")
        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti iz način vgradnje>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub
    Public Sub PridobiVrednostiSistemTip()
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        Dim strSQL As String = _
            "SELECT a.FaktorZ as PNZ,FaktorN as PNN1 " & _
            "FROM SistemTip a WHERE a.Id=?"
        Dim dr As OleDbDataReader = Nothing
        ' Unlike the other lookups the defaults here are 1, not 0, so a record without a system
        ' type still gives NZ a factor of 1 for TipOgrevala 3.
        If (pPodatki("idSistemTip") <= 0) Then
            pPodatki("PNZ") = 1
            pPodatki("PNN1") = 1
            Exit Sub
        End If
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("Id", OleDbType.Integer)
        param.Value = pPodatki("idSistemTip")
        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti iz vrsta sistema>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub
    Public Sub PridobiVrednostiVrstaRegulatorja()
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        Dim strSQL As String = _
            "SELECT a.Moc as MocR " & _
            "FROM VrstaRegulatorja a WHERE a.Id=?"
        Dim dr As OleDbDataReader = Nothing
        If (pPodatki("idVrstaRegulatorja") <= 0) Then
            pPodatki("MocR") = 0
            Exit Sub
        End If
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("Id", OleDbType.Integer)
        param.Value = pPodatki("idVrstaRegulatorja")
        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti iz vrsta regulatorja>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub
    Public Sub PridobiVrednostiVrstaVentilatorja()
        Dim cmd As OleDbCommand
        Dim i As Short
        Dim param As OleDbParameter

        Dim strSQL As String = _
            "SELECT a.Moc as MocV " & _
            "FROM VrstaVentilatorja a WHERE a.Id=?"
        Dim dr As OleDbDataReader = Nothing
        If (pPodatki("idVrstaVentilatorja") <= 0) Then
            pPodatki("MocV") = 0
            Exit Sub
        End If
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("Id", OleDbType.Integer)
        param.Value = pPodatki("idVrstaVentilatorja")
        Try
            dr = cmd.ExecuteReader()
            If (dr.HasRows) Then
                dr.Read()
                For i = 0 To dr.FieldCount - 1
                    pPodatki(dr.GetName(i)) = dr.GetValue(i)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi tabelarične vrednosti iz vrsta ventilatorja>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' VstaviOgrevalo either returns True or throws, so a failed insert leaves pNov True and pId
    ''' -1, and the next Shrani tries the insert again.
    ''' </summary>
    Public Sub Shrani()
        Dim b As Boolean
        If (pNov) Then
            b = VstaviOgrevalo()
            If (b) Then
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajOgrevalo()
        End If
    End Sub

    ''' <summary>
    ''' Removes the stored row for pId; pId and pPodatki are kept and pNov stays False, so a later
    ''' Shrani takes the UPDATE path, not an insert.
    ''' </summary>
    Public Sub Brisi()
        Dim strSQL As String
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter

        strSQL = "Delete FROM Ogrevalo WHERE idO = ?"
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("idO", OleDbType.Integer)
        param.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši ogrevalo sistem>" & vbLf & ex.Message)
        End Try
    End Sub

    Public Function PogoniVProstoru() As Double

        ' The stored value is Boolean; under VB conversion True becomes -1 and False 0.
        Return CDbl(pPodatki("pogoniVProstoru"))
    End Function

#Region "Funkcije pomožne"
    Private Sub InitVrednosti()
        ' Seeds every key the save, grid and calculation code read, so a new record can be saved
        ' or computed before any load. pokritjeEnergije 100 makes the coverage factor in Qheml
        ' equal 1.
        pPodatki("idSistem") = -1
        pPodatki("idProjekt") = -1
        pPodatki("idCona") = ""
        pPodatki("VisinaCone") = 0
        pPodatki("naziv") = ""
        pPodatki("pogoniVProstoru") = False
        pPodatki("idVrstaOgreval") = 0
        pPodatki("VrstaOgreval") = ""
        pPodatki("idVrstaRegulatorja") = 0
        pPodatki("VrstaRegulatorja") = ""
        pPodatki("idVrstaVentilatorja") = 0
        pPodatki("VrstaVentilatorja") = ""
        pPodatki("idRegulacijaTemp") = 0
        pPodatki("RegulacijaTemp") = ""
        pPodatki("idNacinVgradnje") = 0
        pPodatki("NacinVgradnje") = ""
        pPodatki("pokritjeEnergije") = 100
        pPodatki("mocCrpalka") = 0
        pPodatki("mocVentilator") = 0
        pPodatki("mocRegulator") = 0
        pPodatki("stDodCrpalka") = 0
        pPodatki("stVentilator") = 0
        pPodatki("stRegulator") = 0
        pPodatki("idSistemTip") = 0
        pPodatki("SistemTip") = ""
        pPodatki("idConaPoVisinah") = ""
        pPodatki("RNZ1") = 0
        pPodatki("TVA") = 0
        pPodatki("TRA") = 0
        pPodatki("TipOgrevala") = 0
        pPodatki("RNZ2") = 0
        pPodatki("RNN") = 0
        pPodatki("PNN2") = 0
        pPodatki("RNG") = 0
        pPodatki("PNG") = 0
        pPodatki("PNZ") = 0
        pPodatki("PNN1") = 0
        pPodatki("MocR") = 0
        pPodatki("MocV") = 0
        pPodatki("Qheml") = 0

    End Sub
    Private Function VstaviOgrevalo() As Boolean
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim strSQL As String = "INSERT INTO Ogrevalo " & _
                                "(idSistem, idProjekt, idCona, naziv, pogoniVProstoru, idVrstaOgreval, idVrstaRegulatorja, idVrstaVentilatorja, " & _
                                "idRegulacijaTemp, idNacinVgradnje, pokritjeEnergije, mocCrpalka, mocVentilator,  mocRegulator, stDodCrpalka, " & _
                                "stVentilator, stRegulator, idSistemTip) " & _
                                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        ' Parameters must be added in the exact order of the column list because OleDb matches ?
        ' by position. idSistem and idProjekt come from pSistem, not from pPodatki, so the -1
        ' defaults stored there are never written.
        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param.Value = pSistem.Id
        param = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        param.Value = pSistem.Projekt.Id
        param = cmd.Parameters.Add("idCona", OleDbType.VarChar)
        param.Value = pPodatki.Item("idCona")
        param = cmd.Parameters.Add("Naziv", OleDbType.VarChar)
        param.Value = pPodatki.Item("naziv")
        param = cmd.Parameters.Add("pogoniVProstoru", OleDbType.Boolean)
        param.Value = pPodatki.Item("pogoniVProstoru")
        param = cmd.Parameters.Add("idVrstaOgreval", OleDbType.Integer)
        param.Value = pPodatki.Item("idVrstaOgreval")
        param = cmd.Parameters.Add("idVrstaRegulatorja", OleDbType.Integer)
        param.Value = pPodatki.Item("idVrstaRegulatorja")
        param = cmd.Parameters.Add("idVrstaVentilatorja", OleDbType.Integer)
        param.Value = pPodatki.Item("idVrstaVentilatorja")
        param = cmd.Parameters.Add("idRegulacijaTemp", OleDbType.Integer)
        param.Value = pPodatki.Item("idRegulacijaTemp")
        param = cmd.Parameters.Add("idNacinVgradnje", OleDbType.Integer)
        param.Value = pPodatki.Item("idNacinVgradnje")
        param = cmd.Parameters.Add("pokritjeEnergije", OleDbType.Double)
        param.Value = pPodatki.Item("pokritjeEnergije")
        param = cmd.Parameters.Add("mocCrpalka", OleDbType.Double)
        param.Value = pPodatki.Item("mocCrpalka")
        param = cmd.Parameters.Add("mocVentilator", OleDbType.Double)
        param.Value = pPodatki.Item("mocVentilator")
        param = cmd.Parameters.Add("mocRegulator", OleDbType.Double)
        param.Value = pPodatki.Item("mocRegulator")
        param = cmd.Parameters.Add("stDodCrpalka", OleDbType.Integer)
        param.Value = pPodatki.Item("stDodCrpalka")
        param = cmd.Parameters.Add("stVentilator", OleDbType.Integer)
        param.Value = pPodatki.Item("stVentilator")
        param = cmd.Parameters.Add("stRegulator", OleDbType.Integer)
        param.Value = pPodatki.Item("stRegulator")
        param = cmd.Parameters.Add("idSistemTip", OleDbType.Integer)
        param.Value = pPodatki.Item("idSistemTip")
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi ogrevalo>" & vbLf & ex.Message)
        End Try

        Return True
    End Function
    Private Sub AzurirajOgrevalo()
        ' The system and project ids are not in the SET list, so an update cannot move the record
        ' to another system; idO is added last to match the WHERE placeholder.
        Dim strSQL As String = "UPDATE Ogrevalo SET idCona = ?, naziv=?, pogoniVProstoru=?, idVrstaOgreval=?,  idVrstaRegulatorja=?, " & _
                                "idVrstaVentilatorja=?, idRegulacijaTemp=?, idNacinVgradnje=?, pokritjeEnergije=?, mocCrpalka=?, mocVentilator=?, " & _
                                "mocRegulator=?, stDodCrpalka=?, stVentilator=?,  stRegulator=?,  idSistemTip = ? WHERE idO = ?"
        Dim param As OleDbParameter
        Dim cmd As OleDbCommand = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("idCona", OleDbType.VarChar)
        param.Value = pPodatki.Item("idCona")
        param = cmd.Parameters.Add("naziv", OleDbType.VarChar)
        param.Value = pPodatki.Item("naziv")
        param = cmd.Parameters.Add("pogoniVProstoru", OleDbType.Boolean)
        param.Value = pPodatki.Item("pogoniVProstoru")
        param = cmd.Parameters.Add("idVrstaOgreval", OleDbType.Integer)
        param.Value = pPodatki.Item("idVrstaOgreval")
        param = cmd.Parameters.Add("idVrstaRegulatorja", OleDbType.Integer)
        param.Value = pPodatki.Item("idVrstaRegulatorja")
        param = cmd.Parameters.Add("idVrstaVentilatorja", OleDbType.Integer)
        param.Value = pPodatki.Item("idVrstaVentilatorja")
        param = cmd.Parameters.Add("idRegulacijaTemp", OleDbType.Integer)
        param.Value = pPodatki.Item("idRegulacijaTemp")
        param = cmd.Parameters.Add("idNacinVgradnje", OleDbType.Integer)
        param.Value = pPodatki.Item("idNacinVgradnje")
        param = cmd.Parameters.Add("pokritjeEnergije", OleDbType.Double)
        param.Value = pPodatki.Item("pokritjeEnergije")
        param = cmd.Parameters.Add("mocCrpalka", OleDbType.Double)
        param.Value = pPodatki.Item("mocCrpalka")
        param = cmd.Parameters.Add("mocVentilator", OleDbType.Double)
        param.Value = pPodatki.Item("mocVentilator")
        param = cmd.Parameters.Add("mocRegulator", OleDbType.Double)
        param.Value = pPodatki.Item("mocRegulator")
        param = cmd.Parameters.Add("stDodCrpalka", OleDbType.Integer)
        param.Value = pPodatki.Item("stDodCrpalka")
        param = cmd.Parameters.Add("stVentilator", OleDbType.Integer)
        param.Value = pPodatki.Item("stVentilator")
        param = cmd.Parameters.Add("stRegulator", OleDbType.Integer)
        param.Value = pPodatki.Item("stRegulator")
        param = cmd.Parameters.Add("idSistemTip", OleDbType.Integer)
        param.Value = pPodatki.Item("idSistemTip")
        param = cmd.Parameters.Add("idO", OleDbType.Integer)
        param.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj ogrevalo>" & vbLf & ex.Message)
        End Try
    End Sub

    Public Function getData(ByVal row As Short, ByVal col As Short) As Object
        ' An empty key means the cell has no field for the current heater type, and the empty
        ' string is returned instead of a lookup.
        Dim s As String = RowColName(row, col)
        If s = "" Then
            Return ""
        End If
        Return pPodatki(RowColName(row, col))
    End Function

    Public Sub setData(ByVal row As Short, ByVal col As Short, ByVal data As Object)
        ' Uses the same mapping as getData, so changing idVrstaOgreval changes which field a cell
        ' writes.
        pPodatki(RowColName(row, col)) = data
    End Sub

    ''' <summary>
    ''' Grid rows per heater group: index row - 1 picks the field, column 2 shows powers and the
    ''' other columns show counts.
    ''' </summary>
    Dim col2StringsRadiatorji() As String = New String() {"mocCrpalka", "mocVentilator", "mocRegulator"}
    Dim col4StringsRadiatorji() As String = New String() {"stDodCrpalka", "stVentilator", "stRegulator"}

    Dim col2StringsPloskovno() As String = New String() {"mocCrpalka", "mocRegulator"}
    Dim col4StringsPloskovno() As String = New String() {"stDodCrpalka", "stRegulator"}

    Dim col2StringsNad4m() As String = New String() {"mocVentilator"}
    Dim col4StringsNad4m() As String = New String() {"stVentilator"}

    ''' <summary>
    ''' Rows are 1-based and must not exceed the group's array length, or indexing throws; radiator
    ''' types have three rows, panel types two, types 7 to 15 one. For example idVrstaOgreval 3, row
    ''' 2, col 2 gives "mocRegulator", and col 4 gives "stRegulator". Any idVrstaOgreval outside 1
    ''' to 15 gives the empty string.
    ''' </summary>
    Private Function RowColName(ByVal row As Short, ByVal col As Short) As String

        If col = 2 Then
            Select Case CInt(pPodatki("idVrstaOgreval"))
                Case 0  ' ni vrste ogrevala
                    Return ""
                Case 2, 4, 5, 6  ' vrsta ogrevala je superkompaktni radiator, radiator ali konvektor
                    Return col2StringsRadiatorji(row - 1)
                Case 1, 3  ' vrsta ogrevala je ploščno ogrevanje
                    Return col2StringsPloskovno(row - 1)
                Case 7, 8, 9, 10
                    Return col2StringsNad4m(row - 1)
                Case 11, 12, 13
                    Return col2StringsNad4m(row - 1)
                Case 14, 15
                    Return col2StringsNad4m(row - 1)
                Case Else
                    Return ""
            End Select
        Else
            ' Every column other than 2 lands here, not only column 4.
            Select Case CInt(pPodatki("idVrstaOgreval"))
                Case 0  ' ni vrste ogrevala
                    Return ""
                Case 2, 4, 5, 6  ' vrsta ogrevala je superkompaktni radiator, radiator ali konvektor
                    Return col4StringsRadiatorji(row - 1)
                Case 1, 3  ' vrsta ogrevala je ploščno ogrevanje
                    Return col4StringsPloskovno(row - 1)
                Case 7, 8, 9, 10
                    Return col4StringsNad4m(row - 1)
                Case 11, 12, 13
                    Return col4StringsNad4m(row - 1)
                Case 14, 15
                    Return col4StringsNad4m(row - 1)
                Case Else
                    Return ""
            End Select
        End If
    End Function

#End Region

#Region "Export & Import"

    Private Function PridobiOgrevaloZaExport() As DataTable
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim ds As DataTable
        ' Selects all columns so the export carries the full stored row.
        Dim strSQL As String = "SELECT * from Ogrevalo where idO = ?"
        Dim dr As OleDbDataReader = Nothing

        cmd = New OleDbCommand(strSQL, con)
        param = cmd.Parameters.Add("idO", OleDbType.Integer)
        param.Value = pId
        ds = New DataTable("Ogrevalo")

        Try
            dr = cmd.ExecuteReader()
            ds.Load(dr, LoadOption.OverwriteChanges)

            ' The primary key on idO lets Merge in NewExport match rows by id, so exporting the
            ' same record twice updates its row instead of adding a second one.
            ds.PrimaryKey = New DataColumn() {ds.Columns("idO")}
            Return ds
        Catch ex As Exception
            Throw New Exception("<Pridobi Ogrevalo za export>" & vbLf & ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function

    Public Sub NewExport(ByVal eds As DataSet)
        Dim dt As DataTable
        dt = PridobiOgrevaloZaExport()
        If (dt IsNot Nothing) Then 'Lahko je prazna
            ' The first export creates the table in the DataSet; later records are merged into it.
            If (eds.Tables.Contains("Ogrevalo")) Then
                eds.Tables("Ogrevalo").Merge(dt)
            Else
                eds.Tables.Add(dt)
            End If
        End If
    End Sub

    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)

#Region "Import Ogrevalo"
        'Uporaba typeof Column.Datatype in nato določanje param.Value Ni možna - izjeme so nad tem
        Dim dt As DataTable = eds.Tables("Ogrevalo")
        Dim i As Short

        ' Starts at 1, so column 0 is not copied; values are keyed by column caption, which for a
        ' loaded table is the column name.
        For i = 1 To dt.Columns.Count - 1
            pPodatki(dt.Columns(i).Caption) = dt.Rows(rowNum).Item(i)
        Next

        ' The imported zone ids are replaced by what skupni.PridobiImportIdConaMulti returns for
        ' them before saving.
        pPodatki("idCona") = skupni.PridobiImportIdConaMulti(pPodatki("idCona"))

        dt.AcceptChanges()
        dt = Nothing
        ' Inserts under the current pSistem and its project regardless of pNov, then takes the
        ' generated id, so a new row is always created.
        VstaviOgrevalo()
        pId = PridobiIdent()
#End Region

    End Sub
#End Region


#Region "Calculations"

    Public Function Qn(Optional ByVal recalc As Boolean = False) As Double

        ' Delegates to the owning system, passing recalc through with False as the second
        ' argument.
        Return pSistem.Qn(recalc, False)

    End Function

    Public Function Qheml(ByVal mesec As Integer, ByVal Qnh As Double) As Double

        ' KS is 0.97 when the system heats with interruptions, otherwise 1.
        Dim KS As Double = IIf(Sistem.OgrevanoSPrekinitvami, 0.97, 1)
        ' k is the reciprocal of 4 minus the sum of the three factors, so KS * Fr() / k equals KS
        ' times (4 minus the sum).
        Dim k As Double = 1 / (4.0 - (NZ() + NN() + NG()))

        ' Example: NZ 0.95, NN 0.95 and NG 0.9 sum to 2.8, so 4 - 2.8 = 1.2; with KS 1, Qnh 1000
        ' and pokritjeEnergije 100 the result is (1.2 - 1) * 1000 * 1 = 200, and with KS 0.97 it
        ' is (1.164 - 1) * 1000 = 164. Factors summing to 3 give 0. The value is also stored under
        ' Qheml.
        pPodatki("Qheml") = ((KS * Fr() / k - 1) * Qnh) * (pPodatki("pokritjeEnergije") / 100)

        Return pPodatki("Qheml")
    End Function

    Private Function NN() As Double
        ' TipOgrevala selects the source: 2 reads RNN, 3 averages the SistemTip and NacinVgradnje
        ' FaktorN values, and 4 asks skupni.nzOGR.Nn for the heater type; any other type gives 0.
        ' For example PNN1 0.9 and PNN2 0.96 give 0.93.
        If (pPodatki("TipOgrevala") = 2) Then
            Return pPodatki("RNN")
        ElseIf (pPodatki("TipOgrevala") = 3) Then
            Return (pPodatki("PNN1") + pPodatki("PNN2")) / 2
        ElseIf (pPodatki("TipOgrevala") = 4) Then
            Return skupni.nzOGR.Nn(pPodatki("idVrstaOgreval"))
        End If

        Return 0
    End Function
    Private Function NZ() As Double
        ' Type 2 averages the FaktorZ values from VrstaOgreval and NacinVgradnje, type 3 takes the
        ' SistemTip FaktorZ, and type 4 asks skupni.nzOGR with the zones' average height; other
        ' types return 1.
        If (pPodatki("TipOgrevala") = 2) Then
            Return (pPodatki("RNZ1") + pPodatki("RNZ2")) / 2
        ElseIf (pPodatki("TipOgrevala") = 3) Then
            Return pPodatki("PNZ")
        ElseIf (pPodatki("TipOgrevala") = 4) Then
            Return skupni.nzOGR(pPodatki("idVrstaOgreval"), cone.PridobiPovprecnoVisino(pPodatki("idCona")))
        End If

        Return 1
    End Function
    Private Function NG() As Double
        ' Type 2 reads RNG and types 3 and 4 read PNG; both hold the same RegulacijaTemperature
        ' Faktor after a load.
        If (pPodatki("TipOgrevala") = 2) Then
            Return pPodatki("RNG")
        ElseIf (pPodatki("TipOgrevala") = 3) Then
            Return pPodatki("PNG")
        ElseIf (pPodatki("TipOgrevala") = 4) Then
            Return pPodatki("PNG")
        End If

        Return 0
    End Function
    Private Function Fr() As Double

        ' Always 1, so it leaves the product in Qheml unchanged.
        Return 1

    End Function

    Public Function Qrhhem(ByVal mesec As Integer) As Double

        ' Only emitters with pogoniVProstoru set get auxiliary energy; the result is stored under
        ' Qrhhem as well as returned.
        If (Not pPodatki("pogoniVProstoru")) Then
            pPodatki("Qrhhem") = 0
        Else
            pPodatki("Qrhhem") = Whem(mesec)
        End If

        Return pPodatki("Qrhhem")

    End Function

    Public Function Whem(ByVal mesec As Integer) As Double

        'p. 3.4.9.2.7  delovanja krožilnih črpalk
        Dim vis As Double = cone.PridobiMaxVisino(pPodatki("idCona").ToString)

        Dim k As Double
        Dim l As Double

        ' At 4 or lower, regulators, fans and extra pumps each add power times count times
        ' Sistem.X200 for the month, divided by 1000. Example: mocRegulator 2, stRegulator 3,
        ' mocCrpalka 25, stDodCrpalka 1, no fans and X200 of 200 give 2*200*3/1000 = 1.2 plus
        ' 25*200/1000 = 5, so 6.2.
        If vis <= 4 Then

            k = (pPodatki("mocRegulator") * Sistem.X200(mesec, False) * pPodatki("stRegulator")) / 1000
            l = (((pPodatki("mocVentilator") * pPodatki("stVentilator")) + (pPodatki("mocCrpalka") * pPodatki("stDodCrpalka"))) * _
                  Sistem.X200(mesec, False)) / 1000

            Return k + l
        Else
            ' Above 4 only fans count, the same fields the grid exposes for heater types 7 to 15.
            Return (pPodatki("mocVentilator") * pPodatki("stVentilator") * Sistem.X200(mesec, False)) / 1000

        End If


    End Function

#End Region
End Class
