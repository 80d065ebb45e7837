Public Class Tabela23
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
    ''' Fixed factors for ids 1 to 4. Any other id returns 0, not 1, so that result is not a neutral
    ''' factor.
    ''' </summary>
    Public Function Fhs(id As Integer) As Double
        Select Case id
            Case 1
                Return 1.06
            Case 2
                Return 1.11
            Case 3
                Return 1.09
            Case 4
                Return 1.08
            Case Else
                Return 0
        End Select
    End Function
End Class
