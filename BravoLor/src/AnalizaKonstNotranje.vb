''' <summary>
''' Builds an in-memory table of the internal constructions (kind 6) of one zone in one project,
''' read through the shared OleDb connection. The constructor defines the seven columns and stores
''' the project and zone. Pridobi must then be called to fill the rows, and it can be called again
''' to refresh them. Each row gets its Ht as area times U, and a text verdict taken from the stored
''' Status.
''' </summary>
Public Class AnalizaKonstNotranje
    Inherits DataTable
    Private pCona As Cona
    Private pProjekt As Projekt
    ''' <summary>
    ''' Ids of the internal constructions, in row order.
    ''' </summary>
    Public TabelaIzpis As New ArrayList

#Region " Properties "
    Public Property Projekt() As Projekt
        Get
            Return pProjekt
        End Get
        Set(ByVal Value As Projekt)
            pProjekt = Value
        End Set
    End Property
    Public Property Cona() As Cona
        Get
            Return pCona
        End Get
        Set(ByVal Value As Cona)
            pCona = Value
        End Set
    End Property
#End Region

#Region " Inicializacije"
    ''' <summary>
    ''' The columns must exist before Pridobi runs, because it addresses row cells by these names.
    ''' </summary>
    Public Sub New(ByVal Projekt As Projekt, ByVal Cona As Cona)
        Dim t As DataColumn

        t = Me.Columns.Add("Naziv", Type.GetType("System.String"))
        t = Me.Columns.Add("Tip", Type.GetType("System.String"))
        t = Me.Columns.Add("A", Type.GetType("System.Double"))
        t = Me.Columns.Add("U", Type.GetType("System.Double"))
        t = Me.Columns.Add("Ht", Type.GetType("System.Double"))
        t = Me.Columns.Add("Umax", Type.GetType("System.Double"))
        t = Me.Columns.Add("Ustreza", Type.GetType("System.String"))

        pCona = Cona
        pProjekt = Projekt
    End Sub
    ''' <summary>
    ''' Runs one parameterised query and adds a row per construction, ordered by kind and then id.
    ''' On any failure it rethrows with a tagged message, and the reader is still closed in Finally.
    ''' </summary>
    Public Sub Pridobi()
        Dim ukaz As OleDb.OleDbCommand

        Dim param As OleDb.OleDbParameter
        Dim paramidProjekt As OleDb.OleDbParameter

        'Pridobivanje podatkov o konstrukcijah

        Dim SqlString As String = _
        "SELECT a.idKonstrukcija, " & _
        " a.Naziv, " & _
        " b.Naziv AS NazivTip, a.Povrsina, a.Ucalc, b.Udov, a.Status" & _
        " FROM (Konstrukcija a INNER JOIN TipKonstrukcije b ON a.idTipKonstrukcije" & _
        " = b.idTipKonstrukcije)" & _
        "WHERE (a.idProjekt = ?) AND (a.idCona = ?) AND (b.idVrstaKonstrukcije IN (6))" & _
        "ORDER BY b.idVrstaKonstrukcije, a.idKonstrukcija"
        Dim reader As OleDb.OleDbDataReader = Nothing
        ukaz = New OleDb.OleDbCommand(SqlString, skupni.con)
        ' OleDb binds ? placeholders by position, so the parameters are added in the order
        ' project, then zone; the names given are not used for matching.
        paramidProjekt = ukaz.Parameters.Add("idProjekt", OleDb.OleDbType.[Integer])
        paramidProjekt.Value = pProjekt.Id
        param = ukaz.Parameters.Add("idCona", OleDb.OleDbType.[Integer])
        param.Value = pCona.Id
        Dim newRow As DataRow
        ' Clearing the rows and replacing TabelaIzpis together keeps them in step: each read adds
        ' one row and one id, so row i matches element i of TabelaIzpis.
        Me.Clear()
        TabelaIzpis = New ArrayList

        Try
            reader = ukaz.ExecuteReader()
            If reader.HasRows Then
                Do While reader.Read()
                    newRow = Me.NewRow
                    newRow("Naziv") = reader.GetValue(1)
                    newRow("Tip") = reader.GetValue(2)
                    newRow("A") = reader.GetValue(3)
                    newRow("U") = reader.GetValue(4)
                    ' Example: A = 12 and U = 0.5 give Ht = 6. No b factor is applied here.
                    newRow("Ht") = newRow("A") * newRow("U")
                    newRow("Umax") = reader.GetValue(5)
                    ' A Status of 1 gives "Ustreza"; any other value gives "Ne ustreza".
                    newRow("Ustreza") = IIf(reader.GetValue(6) = 1, "Ustreza", "Ne ustreza")
                    Me.Rows.Add(newRow)
                    TabelaIzpis.Add(CInt(reader.GetValue(0)))
                Loop
            End If
        Catch ex As Exception
            Throw New Exception("<Pridobi notranje konstrukcije za analizo (tla)>" & vbLf & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
#End Region

End Class
