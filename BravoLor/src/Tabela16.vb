Public Class Tabela16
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
    ''' Fixed formula instead of a database table. Ids 2 and 3 share one curve, and any other id
    ''' gives 0.
    ''' </summary>
    Public Function ToplotneIzgube(id As Integer, qn As Double) As Double

        ' qn is capped at 400, so for id 1 the largest result is 400 * (25 - 8 * 2.602) / 1000 =
        ' 1.672. A qn of 0 or below gives NaN from Log10.
        If qn > 400 Then qn = 400

        Select Case id
            Case 1
                Return qn * (25 - 8 * Math.Log10(qn)) / 1000
            Case 2
                Return qn * (17.5 - 5.5 * Math.Log10(qn)) / 1000
            Case 3
                Return qn * (17.5 - 5.5 * Math.Log10(qn)) / 1000
            Case Else
                Return 0
        End Select
    End Function
End Class
