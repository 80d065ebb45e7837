''' <summary>
''' Reference table loaded in the constructor. Lookups go by Id through the primary key.
''' </summary>
Public Class Tabela15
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

        kolona = Me.Columns.Add("Temp", System.Type.GetType("System.Double"))
        kolona = Me.Columns.Add("Fcor", System.Type.GetType("System.Double"))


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
        stavek = "SELECT Id, Temp, Fcor from Tabela15 order by Id"
        'obvezna uporaba: skupni.con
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
                    ' Values are copied by position, so the SELECT must list its columns in the
                    ' same order as the columns added in New.
                    For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
                        novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
                    Next

                    ' A repeated Id in the database breaks the primary key, and the whole load
                    ' ends with an exception.
                    Me.Rows.Add(novaVrstica)
                End While

            End If

        Catch ex As Exception
            ' Only the message of the original exception is carried over; the inner exception is
            ' not attached.
            Throw New Exception("<Pridobi sifrant Tabela15>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

    Public Function Temp(id As Integer) As Double
        Dim vrstica As DataRow = Me.Rows.Find(id)

        ' An unknown Id returns 0, which cannot be told apart from a stored 0.
        If vrstica Is Nothing Then Return 0

        ' A NULL value from the database cannot convert to Double and throws here.
        Return vrstica(1)
    End Function
    Public Function Fcor(id As Integer) As Double
        Dim vrstica As DataRow = Me.Rows.Find(id)

        If vrstica Is Nothing Then Return 0

        Return vrstica(2)
    End Function
End Class
