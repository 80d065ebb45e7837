' Reads and writes rows of an OLE DB database through the shared connection con, always with
' positional "?" parameters. ToplotniMost keeps one ToplotniMost row as name-keyed values. It
' inserts, updates, copies or deletes that row, and it exports the row to a DataSet or imports a
' row from one. ToplotniMostovi is a DataTable of every ToplotniMost row for one Projekt and Cona,
' with Ht computed in memory. DorvinoOkno computes an area-weighted transmittance from its own
' fields. DorvinoPaneli lists DorvinoPaneli rows by idTP range, and DorvinoPanel groups
' DorvinoPanelSloj layers whose names and lambda come from the material tables.
Option Explicit On

Imports TXTextControl
Imports System.Data.OleDb
Imports BravoLor.skupni

#Region "------------------------------ ToplotniMostovi --------------------------------"

''' <summary>
''' Keeps one database row in pPodatki, tied to a Projekt and a Cona whose Id values go into
''' inserts. The Boolean constructor starts a record with defaults. The Integer constructor loads an
''' existing row. pNov decides whether Shrani inserts or updates.
''' </summary>
Public Class ToplotniMost
    ''' <summary>
    ''' The value -1 means no row, and PridobiToplotniMost returns early on it with Valid left
    ''' False.
    ''' </summary>
    Private pId As Integer = -1
    ''' <summary>
    ''' Keys are the column names or aliases of the last query, or the column captions after
    ''' NewImport; Item gives Nothing for a key that was never set.
    ''' </summary>
    Private pPodatki As New Hashtable()
    ''' <summary>
    ''' Becomes True only when PridobiToplotniMost finds a row; the new-record constructor never
    ''' sets it.
    ''' </summary>
    Private pValid As Boolean = False
    Private pNov As Boolean = False

    Private pProjekt As Projekt
    Private pCona As Cona

    Property Id() As Integer
        Get
            Return pId
        End Get
        Set(ByVal value As Integer)
            pId = value
        End Set
    End Property

    ReadOnly Property Valid() As Boolean
        Get
            Return pValid
        End Get
    End Property

    ''' <summary>
    ''' This is the default property, so tm("Naziv") reads or writes pPodatki. A write changes
    ''' memory only, until Shrani runs.
    ''' </summary>
    Default Property Item(ByVal ime As String) As Object
        Get
            Return pPodatki(ime)
        End Get
        Set(ByVal value As Object)
            pPodatki(ime) = value
        End Set
    End Property

    Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal value As Cona)
            pCona = value
        End Set
    End Property

    ReadOnly Property Nova() As Boolean
        Get
            Return pNov
        End Get
    End Property

    ''' <summary>
    ''' pId stays -1 and Valid stays False. Shrani inserts only when nov is True; with False, Shrani
    ''' runs the update against id -1.
    ''' </summary>
    Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal nov As Boolean)
        pNov = nov
        pProjekt = projekt
        pCona = cona
        Initvalues()
    End Sub

    ''' <summary>
    ''' Loads at once, so a database error escapes from the constructor as the wrapped exception of
    ''' Pridobi.
    ''' </summary>
    Sub New(ByVal projekt As Projekt, ByVal cona As Cona, ByVal id As Integer)
        pId = id
        pProjekt = projekt
        pCona = cona
        Pridobi()
    End Sub

    Sub Pridobi()
        Try
            PridobiToplotniMost()
        Catch ex As Exception
            ' The caller gets a new Exception that carries only the message text of the original.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only these five keys get defaults. idKatalogTM and idTipTM, which the insert also reads, are
    ''' left for the caller to set through Item before Shrani.
    ''' </summary>
    Private Sub Initvalues()
        pPodatki.Item("Naziv") = ""
        pPodatki.Item("Metoda") = 0
        pPodatki.Item("Dolzina") = 1
        pPodatki.Item("Prehodnost") = 0
        pPodatki.Item("Debelina") = ""
    End Sub

    Public Sub Shrani()
        If pNov Then
            ' After a successful insert the new id is read and pNov is cleared, so the next Shrani
            ' updates this row instead of inserting again.
            If VstaviToplotniMost() Then
                pId = PridobiIdent()
                pNov = False
            End If
        Else
            ' The update writes no idCona or idProjekt, so a Cona or Projekt changed after the
            ' first save is not stored by Shrani.
            AzurirajToplotniMost()
        End If
    End Sub

    Public Sub Brisi()
        ' Deletes by pId only; pId and pPodatki keep their values afterwards.
        BrisiToplotniMost()
    End Sub

    ''' <summary>
    ''' Uses SELECT *, so the exported table's columns follow the database table.
    ''' </summary>
    Private Function PridobiToplotniMostZaExport() As DataTable

        Dim sql As String = _
              "SELECT * from ToplotniMost where idToplotniMost = ?"

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        pr = kmd.Parameters.Add("idToplotniMost", OleDbType.Integer)
        pr.Value = pId

        Dim dbrd As OleDbDataReader = Nothing
        Dim dtbExport As New DataTable("ToplotniMost")

        Try
            dbrd = kmd.ExecuteReader()
            dtbExport.Load(dbrd, LoadOption.OverwriteChanges)
            ' The key lets Merge in NewExport match rows by idToplotniMost. Exporting the same row
            ' twice overwrites it instead of adding a duplicate.
            dtbExport.PrimaryKey = _
                            New DataColumn() {dtbExport.Columns("idToplotniMost")}

            Return dtbExport
        Catch ex As Exception
            Throw New Exception("<Pridobi ToplotniMost za export>" + vbLf + ex.Message)
        Finally
            If dbrd IsNot Nothing Then dbrd.Close()
        End Try
    End Function

    ''' <summary>
    ''' The first call adds the fetched table itself to eds, and later calls merge into it. The
    ''' table name ToplotniMost is the one NewImport reads.
    ''' </summary>
    Public Sub NewExport(ByVal eds As DataSet)
        Dim dtb As DataTable = PridobiToplotniMostZaExport()
        If dtb Is Nothing Then
            Return
        End If

        If eds.Tables.Contains("ToplotniMost") Then
            eds.Tables("ToplotniMost").Merge(dtb)

        Else
            eds.Tables.Add(dtb)

        End If

    End Sub

    ''' <summary>
    ''' rowNum is a zero-based row index into the eds table ToplotniMost.
    ''' </summary>
    Public Sub NewImport(ByVal eds As DataSet, ByVal rowNum As Integer)
        Dim i As Int16
        Dim dtb As DataTable = eds.Tables("ToplotniMost")

        ' The loop starts at 1, so the first column is not copied. Keys come from Caption, which
        ' by default equals the column name, so values land under the names the insert reads.
        For i = 1 To dtb.Columns.Count - 1
            pPodatki.Item(dtb.Columns(i).Caption) = dtb.Rows(rowNum).Item(i)
        Next
        ' Marks the rows of the shared eds table as unchanged, since dtb refers to that table
        ' itself.
        dtb.AcceptChanges()
        dtb = Nothing

        ' The row is always inserted as new. idCona and idProjekt come from this object's Cona and
        ' Projekt, not from the imported values, and the new id replaces pId.
        VstaviToplotniMost()
        pId = PridobiIdent()

    End Sub

    Private Sub PridobiToplotniMost()

        ' The LEFT JOINs keep the row when its catalog or type entry is missing. The iif calls
        ' turn the nulls of the listed columns into '' or false.
        Dim sql As String = _
      "SELECT a.Metoda, a.Naziv, a.Dolzina, a.Prehodnost, a.idKatalogTM, b.Oznaka, b.LinijskaPrehodnost, b.PotSlika, a.idTipTM, iif(a.Debelina is null,'',a.Debelina) as Debelina, c.Naziv as NazivTM, iif(b.JeDebelina is null,false,b.JeDebelina) as JeDebelina, iif(b.Debeline is null,'',b.Debeline) as Debeline,  iif(b.Prehodnosti is null,'',b.Prehodnosti) as Prehodnosti, iif(b.ToolTip is null,'',b.ToolTip) as ToolTip FROM (ToplotniMost AS a LEFT JOIN KatalogTM AS b ON a.idKatalogTM = b.idKatalogTM) LEFT JOIN TipTM AS c ON a.idTipTM = c.idTipTM WHERE a.idToplotniMost = ?"

        Dim kmd As OleDbCommand
        Dim pr As OleDbParameter

        Dim i As Int16
        Dim dbrd As OleDbDataReader = Nothing

        ' Clearing first means that a missing row, or pId of -1, leaves pPodatki empty and Valid
        ' False rather than holding stale values.
        pValid = False
        pPodatki.Clear()

        If pId = -1 Then Return

        kmd = New OleDbCommand(sql, con)
        pr = kmd.Parameters.Add("idToplotniMost", OleDbType.Integer)
        pr.Value = pId
        Try
            dbrd = kmd.ExecuteReader()
            If dbrd.HasRows Then
                dbrd.Read()
                For i = 0 To dbrd.FieldCount - 1
                    ' Keys are the result names, so c.Naziv arrives as NazivTM while a.Naziv stays
                    ' Naziv.
                    pPodatki.Item(dbrd.GetName(i)) = dbrd.GetValue(i)
                Next
                pValid = True
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi toplotni most>" + vbLf + ex.Message)
        Finally
            If dbrd IsNot Nothing Then dbrd.Close()
        End Try
    End Sub

    ''' <summary>
    ''' OLE DB matches "?" by position, so the Add order below must follow the column list; the
    ''' parameter names are only labels. Returns True once the insert runs, and a failure throws
    ''' instead.
    ''' </summary>
    Private Function VstaviToplotniMost() As Boolean
        Dim sql As String = _
            "INSERT INTO ToplotniMost " + _
                    "(Metoda, Naziv, Prehodnost, Dolzina, idKatalogTM, idTipTM, idCona, idProjekt, Debelina ) " + _
            "VALUES " + _
                    " (?, ?, ?, ?, ?, ?, ?, ?, ?)"

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        'Metoda
        pr = kmd.Parameters.Add("Metoda", OleDbType.UnsignedTinyInt)
        pr.Value = pPodatki.Item("Metoda")

        'Naziv
        pr = kmd.Parameters.Add("Naziv", OleDbType.VarChar, 100)
        pr.Value = pPodatki.Item("Naziv")

        'Prehodnost
        pr = kmd.Parameters.Add("Prehodnost", OleDbType.Double)
        pr.Value = pPodatki.Item("Prehodnost")

        'Dolzina
        pr = kmd.Parameters.Add("Dolzina", OleDbType.Double)
        pr.Value = pPodatki.Item("Dolzina")

        'idKatalogTM
        pr = kmd.Parameters.Add("idKatalogTM", OleDbType.Integer)
        pr.Value = pPodatki.Item("idKatalogTM")

        'idTipTM
        pr = kmd.Parameters.Add("idTipTM", OleDbType.Integer)
        pr.Value = pPodatki.Item("idTipTM")

        'idCona
        pr = kmd.Parameters.Add("idCona", OleDbType.Integer)
        ' Cona and Projekt must be set before the insert, because their Id values are read here.
        pr.Value = pCona.Id

        'idProjekt
        pr = kmd.Parameters.Add("idProjekt", OleDbType.Integer)
        pr.Value = pProjekt.Id

        'Debelina
        pr = kmd.Parameters.Add("Debelina", OleDbType.VarChar)
        pr.Value = pPodatki.Item("Debelina")


        Try
            kmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Vstavi toplotni most>" + vbLf + ex.Message)
        End Try

        Return True

    End Function


    ''' <summary>
    ''' Returns the PridobiIdent result after the copy is inserted. This object still refers to the
    ''' source row.
    ''' </summary>
    Public Function Kopija(ByVal novNaziv As String) As Integer

        Try
            NarediKopijo(novNaziv)
            Kopija = PridobiIdent()
        Catch ex As Exception
            Throw New Exception("<Kopija toplotnega mostu>" + vbLf + ex.Message)
        End Try

    End Function

    Private Function NarediKopijo(ByVal novNaziv As String) As Integer

        ' INSERT...SELECT copies the stored row of pId, not pPodatki, so unsaved edits are not
        ' copied, and idCona and idProjekt come from the source row. The first "?" takes the new
        ' name and the second takes the source id.
        Dim sql As String = _
            "INSERT INTO ToplotniMost " + _
                    "(Metoda, Naziv, Prehodnost, Dolzina, idKatalogTM, idTipTM, idCona, idProjekt, Debelina ) " + _
                    "SELECT a.Metoda, ?, Prehodnost, Dolzina, idKatalogTM, idTipTM, idCona, idProjekt, Debelina from ToplotniMost a where idToplotniMost = ?"

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        'Naziv
        pr = kmd.Parameters.Add("Naziv", OleDbType.VarChar, 50)
        pr.Value = novNaziv

        'idSt
        pr = kmd.Parameters.Add("idToplotniMost", OleDbType.Integer, 4)
        pr.Value = pId

        Try
            kmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Kopiraj toplotni most>" + vbLf + ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' The parameters are positional, so the id is added last to match the WHERE clause.
    ''' </summary>
    Private Sub AzurirajToplotniMost()
        Dim sql As String = _
            "UPDATE ToplotniMost SET Metoda = ? , Naziv = ?, Prehodnost = ?, " + _
                   "Dolzina = ?, idKatalogTM = ?, " + _
                   "idTipTM = ?, Debelina = ? WHERE (idToplotniMost = ?)"

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        'Metoda
        pr = kmd.Parameters.Add("Metoda", OleDbType.UnsignedTinyInt)
        pr.Value = pPodatki.Item("Metoda")

        'Naziv
        pr = kmd.Parameters.Add("Naziv", OleDbType.VarChar, 100)
        pr.Value = pPodatki.Item("Naziv")

        'Prehodnost
        pr = kmd.Parameters.Add("Prehodnost", OleDbType.Double)
        pr.Value = pPodatki.Item("Prehodnost")

        'dolzina
        pr = kmd.Parameters.Add("Dolzina", OleDbType.Double)
        pr.Value = pPodatki.Item("Dolzina")

        'idKatalogTM
        pr = kmd.Parameters.Add("idKatalogTM", OleDbType.Integer)
        pr.Value = pPodatki.Item("idKatalogTM")

        'idTipTM
        pr = kmd.Parameters.Add("idTipTM", OleDbType.Integer)
        pr.Value = pPodatki.Item("idTipTM")

        'Debelina
        pr = kmd.Parameters.Add("Debelina", OleDbType.VarChar)
        pr.Value = pPodatki.Item("Debelina")

        'Ident
        pr = kmd.Parameters.Add("idToplotniMost", OleDbType.Integer)
        pr.Value = pId

        Try
            kmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Azuriraj toplotni most>" + vbLf + ex.Message)
        End Try

    End Sub

    Private Sub BrisiToplotniMost()
        Dim sql As String = _
            "DELETE FROM ToplotniMost WHERE (idToplotniMost = ?)"

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        'Ident
        pr = kmd.Parameters.Add("idToplotniMost", OleDbType.Integer)
        pr.Value = pId

        Try
            kmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("<Briši toplotni most>" + vbLf + ex.Message)
        End Try
    End Sub

End Class

''' <summary>
''' A DataTable of the ToplotniMost rows for one Projekt and Cona, ordered by id. Its Ht column
''' exists only in memory.
''' </summary>
Public Class ToplotniMostovi
    Inherits DataTable

    Private pProjekt As Projekt
    Private pCona As Cona

    Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal value As Cona)
            pCona = value
        End Set
    End Property

    ''' <summary>
    ''' True only when there is exactly one row and its Metoda is 0; zero rows or several rows give
    ''' False.
    ''' </summary>
    ReadOnly Property PovecanjeToplotnePrehodnosti() As Boolean
        Get
            Return (Rows.Count = 1 AndAlso Rows(0).Item("Metoda") = 0)
        End Get
    End Property

    Sub New(ByVal projekt As Projekt, ByVal cona As Cona)
        Dim pk(0) As DataColumn
        Dim col As DataColumn

        ' idToplotniMost becomes the primary key, so a second row with the same id is rejected by
        ' Rows.Add.
        col = Columns.Add("idToplotniMost", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col
        col = Columns.Add("Metoda", Type.GetType("System.Byte"))
        col = Columns.Add("Naziv", Type.GetType("System.String"))
        col = Columns.Add("Dolzina", Type.GetType("System.Double"))
        col = Columns.Add("Prehodnost", Type.GetType("System.Double"))
        ' Ht is not read from the database; Pridobi fills it.
        col = Columns.Add("Ht", Type.GetType("System.Double"))

        PrimaryKey = pk
        pProjekt = projekt
        pCona = cona
    End Sub

    Public Sub Pridobi()

        Dim sql As String = _
          "SELECT a.idToplotniMost, a.Metoda, a.Naziv, a.Dolzina, a.Prehodnost " & _
          "FROM ToplotniMost a " + _
          "WHERE a.idProjekt=? and a.idCona = ? order by idToplotniMost asc"

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim pr As OleDbParameter
        Dim dbrd As OleDbDataReader = Nothing

        pr = kmd.Parameters.Add("idProjekt", OleDbType.Integer)
        pr.Value = pProjekt.Id
        pr = kmd.Parameters.Add("idCona", OleDbType.Integer)
        pr.Value = pCona.Id

        Dim dr As DataRow
        ' Each call replaces the list instead of appending to it.
        Rows.Clear()
        Try
            dbrd = kmd.ExecuteReader()
            If dbrd.HasRows Then
                While dbrd.Read()
                    dr = NewRow()
                    dr("idToplotniMost") = dbrd.GetValue(0)
                    dr("Metoda") = dbrd.GetValue(1)
                    dr("Naziv") = dbrd.GetValue(2)
                    dr("Dolzina") = dbrd.GetValue(3)
                    dr("Prehodnost") = dbrd.GetValue(4)
                    ' Worked example: Dolzina 2.5 and Prehodnost 0.1 give Ht 0.25.
                    dr("Ht") = dr("Dolzina") * dr("Prehodnost")
                    Rows.Add(dr)
                End While
            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi toplotne mostove>" + vbLf + ex.Message)
        Finally
            If dbrd IsNot Nothing Then dbrd.Close()
        End Try
    End Sub


End Class

#End Region

#Region "------------------------------ Dorvino Okna --------------------------------"

''' <summary>
''' A plain holder. The caller sets the public fields, then InitExtra fills the display strings and
''' ToplotnaPrehodnost computes the result from visina, sirina and id.
''' </summary>
Public Class DorvinoOkno
    ''' <summary>
    ''' These are shared, so changing either one alters the calculation for every instance.
    ''' </summary>
    Public Shared letevH As Double = 0.065
    Public Shared letevV As Double = 0.022

    Public idVrstePanela As Integer
    Public idDimenzija As Integer
    Public visina As Double
    Public sirina As Double
    Public idPropustnost As Integer
    Public id As Int16 = 0 ' id dorvino okna 501..504

    Public VrstePanela As String
    Public Dimenzija As String
    Public Propustnost As String

    Public Sub New()

    End Sub

    Public Sub Init()
        id = 0
    End Sub

    ''' <summary>
    ''' idVrstePanela and idDimenzija must be set first, because they index the TipiOkno lists.
    ''' idVrstePanela 0, 1 or 2 chooses the Propustnost list; any other value leaves Propustnost
    ''' unchanged.
    ''' </summary>
    Public Sub InitExtra(ByVal pId As Integer)
        id = pId
        '...zaradi maybe drop list code 
        VrstePanela = TipiOkno.pVrstePanelov(idVrstePanela)
        Dimenzija = TipiOkno.pDimenzije(idDimenzija)
        Select Case idVrstePanela
            Case 0
                Propustnost = TipiOkno.pPropustnost3(idPropustnost)
            Case 1
                Propustnost = TipiOkno.pPropustnost5(idPropustnost)
            Case 2
                Propustnost = TipiOkno.pPropustnost6(idPropustnost)
        End Select
    End Sub

    ''' <summary>
    ''' The value depends on id, and for 501 or 502 also on idVrstePanela 2. Any other id, including
    ''' the 0 set by Init, falls through and yields 0.
    ''' </summary>
    Private ReadOnly Property UVert() As Double
        Get
            Select Case id
                Case 501, 502
                    If Me.idVrstePanela = 2 Then Return 0.08524
                    Return 0.13089
                Case 503, 504
                    Return 0.03152
            End Select
        End Get
    End Property

    Private ReadOnly Property UHor() As Double
        Get
            Select Case id
                Case 501, 502
                    If Me.idVrstePanela = 2 Then Return 0.03323
                    Return 0.0368
                Case 503, 504
                    Return 0.02927
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Gives 0 for 501 or 502 and 1 for 503 or 504. Any other id also yields 0.
    ''' </summary>
    Public ReadOnly Property tipOkvirja() As Integer
        Get
            Select Case id
                'vrsta L profil
                Case 501, 502
                    Return 0
                    'vrsta Z profil
                Case 503, 504
                    Return 1
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Worked example: id 501, idVrstePanela 0, visina 1, sirina 1, ujedra 0.2. Then povrsinajedra
    ''' is 1, povrsina is 1.0404 and the frame area is 0. The edges add 0.956*0.13089 plus
    ''' 0.87*0.0368, which is about 0.1571, so the result is 0.3571/1.0404, about 0.343.
    ''' </summary>
    Public Function ToplotnaPrehodnost(ByVal ujedra As Double, ByVal uokvirja As Double) As Double
        Dim povrsinajedra As Double
        Dim povrsina As Double
        Dim povrsinaokvirja As Double

        ' For type 0 the core is the full area. For type 1 the height loses 2*letevV and the width
        ' loses 2*letevH.
        povrsinajedra = CType(IIf(tipOkvirja = 0, visina * sirina, (visina - 2 * letevV) * (sirina - 2 * letevH)), Double)
        ' The divisor enlarges each side by 0.02, so it is larger than the core area even for type
        ' 0.
        povrsina = (visina + 0.02) * (sirina + 0.02)
        ' Only type 1 has a frame area, taken as visina times 2*letevH.
        povrsinaokvirja = CType(IIf(tipOkvirja = 0, 0, visina * 2 * letevH), Double)

        ' Adds the core and frame products to the linear edge terms (reduced length times UVert or
        ' UHor), then divides the sum by the total area.
        Return (povrsinajedra * ujedra + povrsinaokvirja * uokvirja + (visina - 2 * letevV) * UVert + (sirina - 2 * letevH) * UHor) / povrsina
    End Function

End Class

#End Region

#Region "------------------------------ Dorvino Panel --------------------------------"

''' <summary>
''' Groups the layers of one panel. sloji is Nothing until Init runs, so Init must come before
''' InitExtra or GetSloj.
''' </summary>
Public Class DorvinoPanel
    Public sloji As List(Of DorvinoPanelSloj)
    Public tip As Integer       'tip panela 1=QBISS ONE, 2=QBISS AIR ALL, 3=TRIMOTERM
    Public prezracevana As Boolean
    Public debelina As Double
    Public debeline() As String
    Public id As Int16 = 0      'id dorvino panela
    Public ime As String = ""   'ime dorvino panela


    Public Sub New()

    End Sub

    Public Sub Init()
        sloji = New List(Of DorvinoPanelSloj)
        prezracevana = False
        id = 0
    End Sub

    ''' <summary>
    ''' Fills the names of each layer. Errors are swallowed, so one failing layer does not stop the
    ''' rest; a layer that fails keeps whatever names it held before.
    ''' </summary>
    Public Sub InitExtra(ByVal pId As Integer, ByVal pIme As String)

        id = pId
        ime = pIme

        Dim sl As DorvinoPanelSloj
        For Each sl In sloji
            Try
                sl.PolniNazive()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Returns the first layer whose idSkupinaMat matches, or Nothing when none does.
    ''' </summary>
    Public Function GetSloj(ByVal idSkupinaMat As Integer) As DorvinoPanelSloj
        Dim sl As DorvinoPanelSloj
        For Each sl In sloji
            If sl.idSkupinaMat = idSkupinaMat Then
                Return sl
            End If
        Next
        Return Nothing
    End Function

End Class

''' <summary>
''' A DataTable of DorvinoPaneli rows. Vrsta chooses the idTP range that Pridobi reads.
''' </summary>
Public Class DorvinoPaneli
    Inherits DataTable

    Public Enum eVrstaPanelov As Integer
        QBISSONE = 1
        QBISSAIR = 2
        TRIMOTERM = 3
        QBISSAIROKNA = 5
        TRIMOTERMSTREHE = 6
        QBISSAIRSKUPAJ = 7
    End Enum

    Private pVrsta As eVrstaPanelov

    Public Property Vrsta() As eVrstaPanelov
        Get
            Return pVrsta
        End Get
        Set(ByVal value As eVrstaPanelov)
            pVrsta = value
        End Set
    End Property

    Public Sub New()
        Dim pk(0) As DataColumn
        Dim col As DataColumn
        col = Columns.Add("idTP", Type.GetType("System.Int32"))
        col.AllowDBNull = False
        pk(0) = col
        col = Columns.Add("Naziv", Type.GetType("System.String"))
        col = Columns.Add("Nastavitve", Type.GetType("System.String"))
        col = Columns.Add("PotSlika", Type.GetType("System.String"))
        PrimaryKey = pk
    End Sub

    ''' <summary>
    ''' Vrsta must be one of the six enum values. Otherwise sql stays empty, and ExecuteReader fails
    ''' with the wrapped exception.
    ''' </summary>
    Public Sub Pridobi()

        Dim sql As String = ""
        Select Case pVrsta
            Case eVrstaPanelov.QBISSONE
                sql = "SELECT idTP, Naziv, Nastavitve, PotSlika FROM DorvinoPaneli  WHERE idTP BETWEEN 101 AND 199 order by SortOrder"
            Case eVrstaPanelov.QBISSAIR
                sql = "SELECT idTP, Naziv, Nastavitve, PotSlika FROM DorvinoPaneli  WHERE idTP BETWEEN 201 AND 299 order by SortOrder"
            Case eVrstaPanelov.TRIMOTERM
                sql = "SELECT idTP, Naziv, Nastavitve, PotSlika FROM DorvinoPaneli  WHERE idTP BETWEEN 301 AND 399 order by SortOrder"
            Case eVrstaPanelov.QBISSAIROKNA
                sql = "SELECT idTP, Naziv, Nastavitve, PotSlika FROM DorvinoPaneli  WHERE idTP BETWEEN 501 AND 599 order by SortOrder"
            Case eVrstaPanelov.QBISSAIRSKUPAJ
                ' Value 7 merges the 201-299 and 501-599 ranges and sorts by idTP first, so every
                ' 2xx row comes before any 5xx row.
                sql = "SELECT idTP, Naziv, Nastavitve, PotSlika FROM DorvinoPaneli  WHERE (idTP BETWEEN 201 AND 299) or (idTP BETWEEN 501 AND 599) order by idTP, SortOrder"
            Case eVrstaPanelov.TRIMOTERMSTREHE
                sql = "SELECT idTP, Naziv, Nastavitve, PotSlika FROM DorvinoPaneli  WHERE idTP BETWEEN 601 AND 699 order by SortOrder"
        End Select

        Dim kmd As OleDbCommand = _
           New OleDbCommand(sql, con)
        Dim dbrd As OleDbDataReader = Nothing
        Dim dr As DataRow
        Dim i As Int16

        Rows.Clear()

        Try
            dbrd = kmd.ExecuteReader()
            If dbrd.HasRows Then
                While dbrd.Read()
                    dr = NewRow()
                    ' Copies by position, which relies on the SELECT naming the four columns in
                    ' the same order as the constructor adds them.
                    For i = 0 To Columns.Count - 1
                        dr(i) = dbrd.GetValue(i)
                    Next
                    Rows.Add(dr)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi dorvino panele>" + vbLf + ex.Message)
        Finally
            If dbrd IsNot Nothing Then dbrd.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shared, so it needs no instance. It returns Naziv and Nastavitve keyed by their names for
    ''' one idTP, or an empty Hashtable when no row matches.
    ''' </summary>
    Public Shared Function NastavitveString(ByVal idTP As Integer) As Hashtable
        Dim sql As String = "Select Naziv, Nastavitve from DorvinoPaneli  WHERE idTP = ?"
        Dim kmd As OleDbCommand = _
        New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        Dim res As New Hashtable()
        Dim dbrd As OleDbDataReader = Nothing
        Dim ord As Integer

        pr = kmd.Parameters.Add("idTP", OleDbType.Integer)
        pr.Value = idTP

        Try
            dbrd = kmd.ExecuteReader()
            If dbrd.HasRows Then
                dbrd.Read()
                For ord = 0 To dbrd.FieldCount - 1
                    res(dbrd.GetName(ord)) = dbrd.GetValue(ord)
                Next
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi dorvino panel>" + vbLf + ex.Message)
        Finally
            If dbrd IsNot Nothing Then dbrd.Close()
        End Try

        Return res
    End Function

End Class

''' <summary>
''' One layer of a panel. The ids come from the constructor or the fields, the names and Lambda come
''' from PolniNazive, and a group thickness comes from PolniNovoDebelino.
''' </summary>
Public Class DorvinoPanelSloj
    Public idVrstaMat As Integer     'id vrste materiala
    Public idSkupinaMat As Integer  'id skupine materiala
    Public idMaterial As Integer
    Public debelina As Double
    Public tip As Integer           '1=automatska debelina, 2 ročna (Panel 1 in Panel 2)
    Public VrstaMat As String    ' vrste materiala
    Public SkupinaMat As String 'predstavlja id skupine materiala npr. 1. 1 stiropor, 2 mineralna volna, 3 kamena volna...
    Public Material As String
    Public Material2 As String
    Public Lambda As Double
    Public idSloj As Integer 'id sloja v polje Sloj znotraj TP sloja npr. Stiropor 35

    Public Sub New()

    End Sub

    Public Sub New(ByVal pidVrstaMat As Integer, ByVal pidSkupinaMat As Integer, ByVal pidMaterial As Integer, ByVal pdebelina As Double, ByVal ptip As Integer)
        idVrstaMat = pidVrstaMat
        idSkupinaMat = pidSkupinaMat
        idMaterial = pidMaterial
        debelina = pdebelina
        tip = ptip
    End Sub

    ''' <summary>
    ''' Looks up the material within its group. With no match the fields stay unchanged; with
    ''' several matches the last row read wins.
    ''' </summary>
    Public Sub PolniNazive()

        Dim sql As String = _
               "SELECT a.ime as Material, a.ime2 as Material2, c.Naziv AS SkupinaMat, d.Naziv AS VrstaMat, a.lamb FROM (( (Materiali a INNER JOIN MaterialVSkupini b ON a.IDmaterial = b.idMaterial)INNER JOIN SkupinaMaterialov c ON b.idSkupinaMat = c.idSkupinaMat) INNER JOIN VrstaMaterialov d ON c.idVrstaMat = d.idVrstaMat) where a.idMaterial = ? and b.idSkupinaMat = ?"

        Dim kmd As OleDbCommand = _
          New OleDbCommand(sql, con)
        Dim pr As OleDbParameter
        Dim dbrd As OleDbDataReader = Nothing

        pr = kmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pr.Value = idMaterial
        pr = kmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        pr.Value = idSkupinaMat

        Try
            dbrd = kmd.ExecuteReader()
            If dbrd.HasRows Then
                While dbrd.Read()
                    Material = dbrd.GetString(0)
                    SkupinaMat = dbrd.GetString(2)
                    VrstaMat = dbrd.GetString(3)
                    ' Only ime2 is checked for null, and a null becomes an empty string.
                    If IsDBNull(dbrd.GetValue(1)) Then
                        Me.Material2 = ""
                    Else
                        Material2 = dbrd.GetString(1)
                    End If
                    Me.Lambda = dbrd.GetValue(4)
                End While
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi nazive materiala in skupin>" + vbLf + ex.Message)
        Finally
            If dbrd IsNot Nothing Then dbrd.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites debelina with the Debelina stored for this material in its group. If no row
    ''' matches, ExecuteScalar yields Nothing, which assigns 0.
    ''' </summary>
    Public Sub PolniNovoDebelino()

        Dim sql As String = _
        "SELECT Debelina from MaterialVSkupini where idMaterial = ? and idSkupinaMat = ?"

        Dim kmd As OleDbCommand = _
          New OleDbCommand(sql, con)
        Dim pr As OleDbParameter

        pr = kmd.Parameters.Add("idMaterial", OleDbType.Integer)
        pr.Value = idMaterial
        pr = kmd.Parameters.Add("idSkupinaMat", OleDbType.Integer)
        pr.Value = idSkupinaMat

        Try
            debelina = kmd.ExecuteScalar
        Catch ex As Exception
            Throw New Exception("<Pridobi debelino materiala v skupini>" + vbLf + ex.Message)
        Finally

        End Try
    End Sub
End Class

#End Region
