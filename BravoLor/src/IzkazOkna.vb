' Loads the windows of every zone in one project into an in-memory table and derives a combined
' factor for each window. The constructor builds twelve columns keyed on id. Pridobi clears the
' rows, PridobiOkna fills the first eleven columns from the database by position, and
' RecalculateValues fills the last column from four of them. The project must be set before
' Pridobi runs, because its Id is the query parameter.
Imports System.Data.OleDb
Public Class IzkazOkna
    Inherits DataTable
    Private pProjekt As Projekt
    Public Property Projekt() As Projekt
        Get
            Projekt = pProjekt
        End Get
        Set(ByVal value As Projekt)
            pProjekt = value
        End Set
    End Property

    Private pCona As Cona
    Private pConaSoncnoSevanje As String = ""
    Private pOgrevanoDniZacetek As Int16
    Private pOgrevanoDniKonec As Int16

    Private SSMesec(11) As Double
    Public Sub New(ByVal projekt As Projekt)
        MyBase.New()

        Dim myColumn As DataColumn
        Dim PKC(0) As DataColumn

        myColumn = Columns.Add("id", Type.GetType("System.Int32"))
        myColumn.AllowDBNull = False
        PKC(0) = myColumn

        myColumn = Columns.Add("Naziv", Type.GetType("System.String"))
        myColumn = Columns.Add("Smer", Type.GetType("System.String"))
        myColumn = Columns.Add("Naklon", Type.GetType("System.Byte"))
        myColumn = Columns.Add("Povrsina", Type.GetType("System.Double"))
        myColumn = Columns.Add("U", Type.GetType("System.Double"))
        myColumn = Columns.Add("EnergPrehOkna", Type.GetType("System.Double"))
        myColumn = Columns.Add("FaktorSencenja", Type.GetType("System.Double"))
        myColumn = Columns.Add("FcOgrevanje", Type.GetType("System.Double"))
        myColumn = Columns.Add("FcHlajenje", Type.GetType("System.Double"))
        myColumn = Columns.Add("Umax", Type.GetType("System.Double"))
        myColumn = Columns.Add("FaktorCelotnegaSevanja", Type.GetType("System.Double"))

        Me.PrimaryKey = PKC
        pProjekt = projekt
    End Sub

    Public Sub Pridobi(Optional ByVal VseCone As Boolean = False)
        ' Clearing first lets Pridobi be called again without re-adding ids, which the id primary
        ' key would reject.
        Me.Rows.Clear()

        PridobiOkna()
        RecalculateValues()
    End Sub

    Private Sub RecalculateValues()
        For index As Int16 = 0 To Me.Rows.Count - 1
            ' Column 11 is the product of columns 6 to 9, which are EnergPrehOkna, FaktorSencenja,
            ' FcOgrevanje and FcHlajenje; for example 0.6 × 0.9 × 1.0 × 0.5 gives 0.27.
            Me.Rows(index)(11) = Me.Rows(index)(9) * Me.Rows(index)(8) * Me.Rows(index)(7) * Me.Rows(index)(6)
        Next

    End Sub

    Private Sub PridobiOkna()

        ' An empty direction comes back as NI, and Umax is 1.3 when the window type has JeOkno
        ' set, otherwise 1.6. The select order must match the table's column order, because values
        ' are copied by position.
        Dim sSql As String = "SELECT o.idOkno, o.Naziv, IIF(o.Smer='','NI',o.Smer) as Smer ,o.Naklon, " & _
        "o.Povrsina, o.TopPrehOkna As U, o.EnergPrehOkna, o.FaktorSencenja, o.FcOgrevanje, o.FcHlajenje, " & _
        "IIF(t.JeOkno,1.3,1.6) As Umax " & _
        "FROM ((Cona As c INNER JOIN Namembnost As n ON c.idNamembnost = n.idNamembnost) " & _
        "INNER JOIN Okno As o ON c.idCona = o.idCona) INNER JOIN TipOkno As t ON o.idTipOkno = t.idTipOkno " & _
        "WHERE c.idProjekt=? "

        Dim ric As OleDbDataReader = Nothing
        Dim dbc As New OleDbCommand(sSql, skupni.con)
        Dim prp As OleDbParameter
        prp = dbc.Parameters.Add("idProjekt", OleDbType.Integer)
        prp.Value = pProjekt.Id


        Try
            ric = dbc.ExecuteReader

            If ric.HasRows Then
                Dim row As DataRow
                While ric.Read
                    row = Me.NewRow
                    ' Stopping at Count - 2 copies the eleven query fields into columns 0 to 10
                    ' and leaves the computed column empty.
                    For i As Int16 = 0 To Me.Columns.Count - 2
                        row(i) = ric.GetValue(i)

                    Next
                    Me.Rows.Add(row)
                End While
            End If
        Catch ex As Exception
            ' Failures are rethrown with a context prefix, and the Finally block still closes the
            ' reader.
            Throw New Exception("<Pridobi Izkaz oken>" & vbLf & ex.Message)
        Finally
            If ric IsNot Nothing Then
                ric.Close()
            End If

        End Try

    End Sub

End Class
