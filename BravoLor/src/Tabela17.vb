''' <summary>
''' Keeps the rows of database table Tabela17 (Id and MocP0) in memory and adds formulas keyed by
''' id. The constructor defines Id as a non-null primary key and MocP0, then calls Pridobi, so the
''' table is filled as soon as it is created and skupni.con must already be open. Moc0 looks values
''' up in the loaded rows, while Moc100 and Moc30 compute from id and qn alone and never read the
''' rows.
''' </summary>
Public Class Tabela17
    Inherits DataTable

    ''' <summary>
    ''' Konstruktor podatkovne tabele.
    ''' </summary>
    Public Sub New()
        ' Ustvarimo primary key, ki je sestavljen iz enega polja.
        Dim kolona As DataColumn
        Dim pk(0) As DataColumn

        kolona = Me.Columns.Add("Id", System.Type.GetType("System.Int32"))
        ' Ce ima stolpec lastnost AllowDBNull = false, potem NULL vrednosti niso dovoljene.
        kolona.AllowDBNull = False
        ' Dodatimo kolono v PK.
        pk(0) = kolona

        kolona = Me.Columns.Add("MocP0", System.Type.GetType("System.Double"))

        ' Kreiramo PK.
        Me.PrimaryKey = pk

        ' Pridobimo podatke iz baze.
        Pridobi()
    End Sub

    ''' <summary>
    ''' Reloads the table. Existing rows are cleared first, so rows added before a read error stay
    ''' in the table.
    ''' </summary>
    Public Sub Pridobi()
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim novaVrstica As DataRow
        Dim stKoloneZaPrebrat As Short

        ' Nastavimo stavek in cmd.
        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT Id, MocP0 from Tabela17 order by Id"
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)

        ' Izpraznimo datatable.
        Rows.Clear()

        ' Prebermo vse vrstice iz tabele.
        reader = Nothing
        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then

                While reader.Read
                    ' Ustvarimo novo vrstico v memorijski tabeli in v njo prebermo vrednosti.
                    novaVrstica = Me.NewRow
                    For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
                        ' Values are copied by position, so the SELECT column order must match the
                        ' order in which the constructor added the columns.
                        novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
                    Next

                    Me.Rows.Add(novaVrstica)
                End While

            End If

        Catch ex As Exception
            ' Every failure, including a closed connection or a duplicate Id rejected by the
            ' primary key, is rethrown as a plain Exception whose message starts with the table
            ' tag.
            Throw New Exception("<Pridobi sifrant Tabela17>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ids 1, 7, 9, 10 and 11 use the power formula, and ids 2 to 6 and 8 use linear ones. Any
    ''' other id returns 0. Example: id 2 with qn = 100 gives (35 + 40) / 1000 = 0.075, and id 1
    ''' with qn = 100 gives 45 × 9.12 / 1000 ≈ 0.41.
    ''' </summary>
    Public Function Moc100(id As Integer, qn As Double) As Double
        Select Case id
            Case 1
                Return 45 * qn ^ 0.48 / 1000
            Case 2
                Return (0.35 * qn + 40) / 1000
            Case 3
                Return (0.7 * qn + 80) / 1000
            Case 4
                Return (2 * qn + 40) / 1000
            Case 5
                Return (2.6 * qn + 60) / 1000
            Case 6
                Return (0.148 * qn + 40) / 1000
            Case 7
                Return 45 * qn ^ 0.48 / 1000
            Case 8
                Return (0.148 * qn + 40) / 1000
            Case 9
                Return 45 * qn ^ 0.48 / 1000
            Case 10
                Return 45 * qn ^ 0.48 / 1000
            Case 11
                Return 45 * qn ^ 0.48 / 1000
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Uses the same id grouping as Moc100. For the power-law ids the result is exactly one third
    ''' of Moc100 (15 against 45), and ids 6 and 8 give the same value in both functions.
    ''' </summary>
    Public Function Moc30(id As Integer, qn As Double) As Double
        Select Case id
            Case 1
                Return 15 * qn ^ 0.48 / 1000
            Case 2
                Return (0.1 * qn + 20) / 1000
            Case 3
                Return (0.2 * qn + 40) / 1000
            Case 4
                Return (1.8 * qn + 40) / 1000
            Case 5
                Return (2.2 * qn + 70) / 1000
            Case 6
                Return (0.148 * qn + 40) / 1000
            Case 7
                Return 15 * qn ^ 0.48 / 1000
            Case 8
                Return (0.148 * qn + 40) / 1000
            Case 9
                Return 15 * qn ^ 0.48 / 1000
            Case 10
                Return 15 * qn ^ 0.48 / 1000
            Case 11
                Return 15 * qn ^ 0.48 / 1000
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Returns MocP0 of the loaded row with this Id, or 0 when no such row exists. A row whose
    ''' MocP0 is NULL fails the conversion to Double.
    ''' </summary>
    Public Function Moc0(id As Integer) As Double
        Dim vrstica As DataRow = Me.Rows.Find(id)

        If vrstica Is Nothing Then Return 0

        Return vrstica(1)
    End Function

End Class
