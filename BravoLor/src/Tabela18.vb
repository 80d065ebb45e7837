''' <summary>
''' Reference table of Pgn values keyed by Id, filled from the database when it is constructed.
''' </summary>
Public Class Tabela18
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

        kolona = Me.Columns.Add("Pgn", System.Type.GetType("System.Double"))

        ' Kreiramo PK.
        Me.PrimaryKey = pk

        ' Pridobimo podatke iz baze.
        Pridobi()
    End Sub

    Public Sub Pridobi()
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim novaVrstica As DataRow
        Dim stKoloneZaPrebrat As Short

        ' Nastavimo stavek in cmd.
        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT Id, Pgn from Tabela18 order by Id"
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
                    ' Values are copied by position, so the SELECT must keep Id first and Pgn
                    ' second to match the columns.
                    For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
                        novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
                    Next

                    ' A duplicate Id breaks the primary key, and the whole load fails.
                    Me.Rows.Add(novaVrstica)
                End While

            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi sifrant Tabela18>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    Public Function Pgn(id As Integer) As Double
        Dim vrstica As DataRow = Me.Rows.Find(id)

        ' A missing Id gives 0. A NULL Pgn in the database throws on conversion to Double.
        If vrstica Is Nothing Then Return 0

        Return vrstica(1)
    End Function

End Class
