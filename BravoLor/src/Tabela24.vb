Public Class Tabela24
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

        ' Kreiramo PK.
        Me.PrimaryKey = pk

        ' Pridobimo podatke iz baze.
        Pridobi()
    End Sub

    Public Sub Pridobi()

    End Sub
    ''' <summary>
    ''' Power-law results are percentages divided by 100. For id 1 with qwg = 100, 8.5 * 100^-0.4 /
    ''' 100 is about 0.0135. Ids 5, 6, 7, 9, 10 and 11 ignore qwg. A qwg of 0 gives positive
    ''' infinity for the power-law ids.
    ''' </summary>
    Public Function qwg70(id As Integer, qwg As Double) As Double
        Select Case id
            Case 1
                Return 8.5 * qwg ^ -0.4 / 100
            Case 2
                Return 8.5 * qwg ^ -0.4 / 100
            Case 3
                Return 14 * qwg ^ -0.28 / 100
            Case 4
                Return 4.5 * qwg ^ -0.4 / 100
            Case 5
                Return 0.022
            Case 6
                Return 0.022
            Case 7
                Return 0.012
            Case 8
                Return 4.25 * qwg ^ -0.4 / 100
            Case 9
                Return 0.022
            Case 10
                Return 0.022
            Case 11
                Return 0.012
            Case Else
                Return 0
        End Select
    End Function

End Class
