''' <summary>
''' Loads the idTipTM and Naziv pairs of table TipTM into memory, ordered by id, with idTipTM as the
''' primary key. The constructor only defines the columns, so Pridobi must be called before the rows
''' are used. Each call clears the rows and reloads them.
''' </summary>
Public Class TipiTM
    Inherits DataTable

#Region "Konstruktorji"
    Public Sub New()
        Dim kolona As DataColumn
        Dim pk(0) As DataColumn

        kolona = Me.Columns.Add("idTipTM", System.Type.GetType("System.Int32"))
        kolona.AllowDBNull = False
        pk(0) = kolona

        kolona = Me.Columns.Add("Naziv", System.Type.GetType("System.String"))

        Me.PrimaryKey = pk
    End Sub

#End Region

#Region "Funkcije"
    Public Sub Pridobi()
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim novaVrstica As DataRow
        Dim stKoloneZaPrebrat As Short

        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT idTipTM, Naziv FROM TipTM order by idTipTM"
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
                    ' Columns are copied by position, so the SELECT order must stay idTipTM,
                    ' Naziv.
                    For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
                        novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
                    Next

                    Me.Rows.Add(novaVrstica)

                End While

            End If

        Catch ex As Exception
            ' Any failure, such as a duplicate idTipTM or a closed connection, is rethrown with
            ' this tag before the original message.
            Throw New Exception("<Pridobi tipe toplotnih mostov>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub


#End Region

End Class
