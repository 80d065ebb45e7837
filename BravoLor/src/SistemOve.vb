' Loads, saves, deletes and analyses one stored solar power system record, and moves that record
' in and out of a DataSet for export and import. Field values live in a name-keyed Hashtable.
' Pridobi and NewImport fill it, and the insert and update commands read it. Queries run on the
' shared connection skupni.con with positional "?" parameters, so parameters must be added in
' placeholder order. AnalizirajSistem reloads the record, adds the monthly irradiation for the
' project's zone, tilt and direction, and writes twelve monthly yields plus their total into a
' one-row table.
Imports System.Data.OleDb


Public Class SistemOve
    ''' <summary>
    ''' -1 means no stored record; Pridobi then returns without querying and leaves the object
    ''' invalid.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Keys follow the column names and aliases of the SELECT in Pridobi, so readers and writers
    ''' must use exactly those strings.
    ''' </summary>
    Private pPodatki As New Hashtable
    Private pValid As Boolean = False
    ''' <summary>
    ''' True until the first successful insert; it decides whether Shrani inserts or updates.
    ''' </summary>
    Private pNov As Boolean = False
    Private pProjekt As Projekt
    Private tAnaliza As System.Data.DataTable
    ''' <summary>
    ''' Monthly irradiation, index 0 = January through 11 = December, filled by PridobiSoncnoSevanje
    ''' in query column order.
    ''' </summary>
    Private SSMesec(11) As Double
    Private sumQPV As Double = 0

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
    ''' Default property, so callers can write obj("Naziv"); an unknown key returns Nothing instead
    ''' of throwing.
    ''' </summary>
    Default Public Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal Value As Object)
            pPodatki(ime) = Value
        End Set
    End Property
    Public ReadOnly Property AnalizaSistema() As DataTable
        Get
            Return tAnaliza
        End Get
    End Property

    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property

    Public ReadOnly Property QpvLeto As Double
        Get
            Return sumQPV
        End Get
    End Property

    'konstruktor dva ločena - kako? ponoven klic konstruktorja z New() učinkuje kot nov nastavek!!
    Public Sub New(ByVal projekt As Projekt, ByVal nov As Boolean)   'ali obstoječi objekt (true) ali pa ustvari nov (za referenco)
        ' Only this constructor sets pNov, so only objects built this way are inserted by Shrani.
        pNov = nov
        pProjekt = projekt
        InitVrednosti()
    End Sub
    Public Sub New(ByVal projekt As Projekt, ByVal id As Integer)   'pridobi po id
        pId = id
        pProjekt = projekt
        InitVrednosti()
        Pridobi()
    End Sub
    Private Sub InitVrednosti()
        pPodatki("idProjekt") = -1
        pPodatki("Naziv") = ""
        pPodatki("Povrsina") = 0
        pPodatki("idTipCelic") = 0
        pPodatki("TipCelic") = ""
        pPodatki("Rs") = 0
        pPodatki("idNacinVgradnje") = 0
        pPodatki("NacinVgradnje") = ""
        pPodatki("Rp") = 0
        pPodatki("Smer") = ""
        pPodatki("Naklon") = 0
        pPodatki("OddajaVOmrezje") = True

        pPodatki("SoncnoObsevanje") = 0
        pPodatki("Po") = 0
        pPodatki("Rp") = 0

    End Sub
    Public Sub Pridobi()
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim q As String
        Dim r As OleDbDataReader = Nothing
        Dim i As Short

        q = "SELECT a.Naziv, a.Povrsina, a.idTipCelic, b.Naziv as TipCelic, b.Rs, a.idNacinVgradnje, c.Naziv as NacinVgradnje, c.Rp, a.Smer, a.Naklon, a.OddajaVOmrezje " & _
            "FROM ((SistemOVE AS a INNER JOIN OveTipCelic AS b ON a.idTipCelic = b.Id) INNER JOIN OveNacinVgradnje AS c ON a.idNacinVgradnje = c.Id) WHERE a.idSistem=?"
        pValid = False
        ' The table is cleared before the id check, so with pId = -1 the Hashtable ends up empty
        ' and defaults from InitVrednosti are gone.
        pPodatki.Clear()
        If pId = -1 Then Exit Sub

        cmd = New OleDbCommand(q, skupni.con)
        param = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        param.Value = pId

        Try
            r = cmd.ExecuteReader

            If r.HasRows Then
                r.Read() 'da berem prvega
                For i = 0 To (r.FieldCount - 1)
                    ' Only the first matching row is read; each value is stored under its column
                    ' name or alias, e.g. "TipCelic" for b.Naziv.
                    pPodatki(r.GetName(i)) = r.GetValue(i)
                Next

                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi sistem OVE>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub
    Public Sub PridobiSoncnoSevanje()
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter
        Dim q As String
        Dim r As OleDbDataReader = Nothing
        Dim i As Short


        q = "SELECT a.Jan, a.Feb, a.Mar, a.Apr, a.Maj, a.Jun, a.Jul, a.Avg, a.Sep, a.Okt, a.Nov, a.Dec FROM SoncnoObsevanje AS a " & _
            "WHERE a.ConaSoncnoSevanje = ? AND a.Naklon = ? AND a.Smer = ?"

        cmd = New OleDbCommand(q, skupni.con)
        param = cmd.Parameters.Add("ConaSoncnoSevanje", OleDbType.VarChar)
        param.Value = pProjekt.ConaSoncnegaObsevanja

        param = cmd.Parameters.Add("Naklon", OleDbType.Integer)
        param.Value = pPodatki("Naklon")

        param = cmd.Parameters.Add("Smer", OleDbType.VarChar)
        ' For a tilt of 0 the stored direction is ignored and the fixed value "NI" is matched, so
        ' flat systems share one irradiation row per zone.
        If pPodatki("Naklon") = 0 Then
            param.Value = "NI"
        Else
            param.Value = pPodatki("Smer")
        End If


        Try
            r = cmd.ExecuteReader

            ' With no matching row, SSMesec is left at zeros. With
            ' several rows, the last one read wins.
            Array.Clear(SSMesec, 0, SSMesec.Length)
            If r.HasRows Then
                While r.Read()
                    For i = 0 To (r.FieldCount - 1)
                        SSMesec(i) = CDbl(r.GetValue(i))
                    Next
                End While

            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi mesečne podatke sončno sevanje>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try
    End Sub

    Public Sub Shrani()
        ' After a successful insert the new identity is read back and pNov is cleared, so a second
        ' Shrani updates the same row.
        If pNov Then
            If VstaviSistem() Then
                pId = skupni.PridobiIdent()
                pNov = False
            End If
        Else
            AzurirajSistem()
        End If
    End Sub
    Public Sub Brisi()
        Dim q As String
        Dim cmd As OleDbCommand
        Dim param As OleDbParameter

        q = "Delete FROM SistemOVE WHERE idSistem = ?"

        cmd = New OleDbCommand(q, skupni.con)
        param = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        ' Only the database row is removed; pId and the Hashtable keep their values.
        param.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši sistem OVE>" & vbLf & ex.Message)
        End Try
    End Sub
    Public Sub AnalizirajSistem()

        ' Reloading first discards any unsaved edits in the Hashtable, so analysis always uses the
        ' stored record. Pridobi also removes "Po", which is rebuilt below.
        Pridobi()
        PripraviTabeloAnalizaSistema()

        ' Late-bound multiplication on Hashtable entries, so Povrsina and Rs must hold numeric
        ' values. Example: 10 * 0.15 gives Po = 1.5.
        pPodatki("Po") = pPodatki("Povrsina") * pPodatki("Rs") 'ker se živo sreko lahko oddaja tudi v omrežje!

        PridobiSoncnoSevanje()

        Dim ssSistem As Double

        sumQPV = 0
        For i As Short = 0 To 11
            ' Example for January: SSMesec(0) = 2000, 31 days, Po = 1.5, Rp = 0.8 gives 2000 /
            ' 1000 * 31 * 1.5 * 0.8 = 74.4. Month i goes to column i + 1 (Mes1..Mes12), because
            ' column 0 holds the row label.
            ssSistem = SSMesec(i) / 1000 * skupni.stDniMesec(i) * pPodatki("Po") * pPodatki("Rp")  'seštejem po mesecih 
            sumQPV += ssSistem
            tAnaliza.Rows(0).Item(i + 1) = ssSistem
        Next

        ' Column 13 is "Vsota", the last of the 14 columns built in PripraviTabeloAnalizaSistema.
        tAnaliza.Rows(0).Item(13) = sumQPV


    End Sub
    Private Sub PripraviTabeloAnalizaSistema()

        ' The schema is built once per object. Later calls keep the same table and its single
        ' "QPV" row so bound consumers see fresh values.
        If tAnaliza Is Nothing Then
            tAnaliza = New DataTable("AnalizaSistema")
            Dim z As DataColumn

            z = tAnaliza.Columns.Add("Naziv", Type.GetType("System.String"))
            For i As Short = 1 To 12
                z = tAnaliza.Columns.Add("Mes" & i, Type.GetType("System.Double"))
                z.DefaultValue = 0
            Next
            z = tAnaliza.Columns.Add("Vsota", Type.GetType("System.Double"))
            z.DefaultValue = 0

            'dodam samo eno vrstico in vanjo nalagam podatke - tako se bodo ponudbe v bazi shranjevale po vrsticah
            Dim nova_vrstica As DataRow


            nova_vrstica = tAnaliza.NewRow
            nova_vrstica(0) = "QPV"
            tAnaliza.Rows.Add(nova_vrstica)
        Else
            'samo resetiraj vrednosti
            For i As Integer = 1 To tAnaliza.Columns.Count - 1
                ' Columns 1 to 13 are zeroed while column 0, the label, stays.
                tAnaliza.Rows(0).Item(i) = 0
            Next i
        End If


    End Sub


    Private Function VstaviSistem() As Boolean
        Dim cmd As OleDbCommand
        Dim p, p1, p2, p3, p4, p5, p6, p7 As OleDbParameter
        Dim q As String

        q = "INSERT INTO SistemOVE(idProjekt, Naziv, Povrsina, idTipCelic, idNacinVgradnje, Smer, Naklon, OddajaVOmrezje) " & _
            "VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        cmd = New OleDbCommand(q, skupni.con)

        ' Parameters must follow the INSERT column list because OleDb binds "?" by position, not
        ' by name. The project id comes from pProjekt, not from the Hashtable.
        p2 = cmd.Parameters.Add("idProjekt", OleDbType.Integer)
        p2.Value = pProjekt.Id

        p1 = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 255)
        p1.Value = pPodatki("Naziv")

        p5 = cmd.Parameters.Add("Povrsina", OleDbType.Double)
        p5.Value = pPodatki("Povrsina")

        p3 = cmd.Parameters.Add("idTipCelic", OleDbType.SmallInt)
        p3.Value = pPodatki("idTipCelic")

        p = cmd.Parameters.Add("idNacinVgradnje", OleDbType.SmallInt)
        p.Value = pPodatki("idNacinVgradnje")

        ' Smer is sent with size 2, and Naklon as an unsigned byte, so tilt must fit 0 to 255.
        p7 = cmd.Parameters.Add("Smer", OleDbType.VarChar, 2)
        p7.Value = pPodatki("Smer")

        p4 = cmd.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        p4.Value = pPodatki("Naklon")

        p6 = cmd.Parameters.Add("OddajaVOmrezje", OleDbType.Boolean)
        p6.Value = pPodatki("OddajaVOmrezje")


        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi sistem OVE>" & vbLf & ex.Message)
        End Try

        ' Reaching this line means the insert did not throw; any database error was rethrown above
        ' with a tagged message.
        Return True

    End Function

    Private Sub AzurirajSistem()
        Dim cmd As OleDbCommand
        Dim p, p1, p2, p3, p4, p5, p6, p7 As OleDbParameter
        Dim q As String

        q = "UPDATE SistemOVE SET " & _
            "Naziv = ?, Povrsina = ?, idTipCelic = ?, idNacinVgradnje = ?, Smer = ?, Naklon = ?, OddajaVOmrezje = ? " & _
            "WHERE idSistem = ?"
        cmd = New OleDbCommand(q, skupni.con)

        p1 = cmd.Parameters.Add("Naziv", OleDbType.VarChar, 255)
        p1.Value = pPodatki("Naziv")

        p5 = cmd.Parameters.Add("Povrsina", OleDbType.Double)
        p5.Value = pPodatki("Povrsina")

        p3 = cmd.Parameters.Add("idTipCelic", OleDbType.SmallInt)
        p3.Value = pPodatki("idTipCelic")

        p = cmd.Parameters.Add("idNacinVgradnje", OleDbType.SmallInt)
        p.Value = pPodatki("idNacinVgradnje")

        p7 = cmd.Parameters.Add("Smer", OleDbType.VarChar, 2)
        p7.Value = pPodatki("Smer")

        p4 = cmd.Parameters.Add("Naklon", OleDbType.UnsignedTinyInt)
        p4.Value = pPodatki("Naklon")

        p6 = cmd.Parameters.Add("OddajaVOmrezje", OleDbType.Boolean)
        p6.Value = pPodatki("OddajaVOmrezje")

        ' Added last because the WHERE placeholder comes after the seven SET placeholders.
        p2 = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        p2.Value = pId

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj sistem OVE>" & vbLf & ex.Message)
        End Try

    End Sub

    Private Function PridobiSistemZaExport() As DataTable
        Dim cmd As OleDbCommand
        Dim p1 As OleDbParameter
        Dim q As String
        Dim t As DataTable
        Dim tar As DataTable
        Dim r As OleDbDataReader = Nothing

        q = "SELECT * from SistemOVE where idSistem = ?"
        cmd = New OleDbCommand(q, skupni.con)

        p1 = cmd.Parameters.Add("idSistem", OleDbType.Integer)
        p1.Value = pId

        tar = New DataTable("SistemOVE")
        Try
            r = cmd.ExecuteReader

            tar.Load(r, LoadOption.OverwriteChanges)
            ' The primary key lets Merge in NewExport match rows by idSistem, so exporting the
            ' same system twice updates one row instead of adding a duplicate.
            tar.PrimaryKey = New DataColumn() {tar.Columns("idSistem")}
            t = tar

        Catch ex As Exception
            Throw New Exception("<Pridobi SistemOVE za export>" & vbLf & ex.Message)
        Finally
            If r IsNot Nothing Then r.Close()
        End Try

        Return t
    End Function

    Public Sub NewExport(ByVal eds As DataSet)
        Dim ssTable As DataTable
        ssTable = PridobiSistemZaExport()

        If Not ssTable Is Nothing Then
            ' The first exported system adds the table; later ones merge into it, so one DataSet
            ' table can carry many systems.
            If eds.Tables.Contains("SistemOVE") Then
                eds.Tables("SistemOVE").Merge(ssTable)
            Else
                eds.Tables.Add(ssTable)
            End If
        End If

    End Sub
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim t As DataTable
        Dim i As Short

        t = eds.Tables("SistemOVE")

        For i = 1 To ((t.Columns.Count) - 1) 'od prve kolone ne uvozim nič, tudi idSistem se ne, ker ta se generira na novo - tako je bolj varno!
            ' Values are keyed by column Caption, which by default equals the column name, so they
            ' land on the same keys the insert reads. Any imported idProjekt is not used, because
            ' VstaviSistem takes the id from pProjekt.
            pPodatki(t.Columns(i).Caption) = t.Rows(rowNum).Item(i)
        Next

        ' Accepts changes on the whole imported table, not only on row rowNum.
        t.AcceptChanges()
        t = Nothing

        'ker svojih identov ne prenašam je vzame pridobi ident!
        VstaviSistem()
        ' The record gets a fresh identity in this database, and pNov is cleared so later Shrani
        ' calls update it.
        pId = skupni.PridobiIdent()
        pNov = False

    End Sub


End Class
