''' <summary>
''' List of energy sources. The constructor only builds the columns, so Pridobi must be called to
''' fill it.
''' </summary>
Public Class TipEnergent
    Inherits DataTable

#Region "Konstruktorji"

    Public Sub New()
        ' Ustvarimo primary key, ki je sestavljen iz enega polja.
        Dim kolona As DataColumn
        Dim pk(0) As DataColumn

        kolona = Me.Columns.Add("idEnergent", System.Type.GetType("System.Int32"))
        ' Ce ima stolpec lastnost AllowDBNull = false, potem NULL vrednosti niso dovoljene.
        kolona.AllowDBNull = False
        ' Dodatimo kolono v PK.
        pk(0) = kolona

        kolona = Me.Columns.Add("Energent", System.Type.GetType("System.String"))

        ' Kreiramo PK.
        Me.PrimaryKey = pk

    End Sub

#End Region

#Region "Funkcije"

    Public Sub Pridobi(tip As Integer)
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim novaVrstica As DataRow
        Dim stKoloneZaPrebrat As Short

        ' Nastavimo stavek in cmd.
        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT Id, Energent + ' ('+Enota+')' as Energent from Energenti where filter = ? or filter = 3 order by id asc"
        ' Rows with filter 3 are returned for every tip, along with the rows matching tip. In
        ' Access SQL, + propagates NULL, so a row without Enota gets a NULL name.
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)
        Dim param1 As OleDb.OleDbParameter
        ' OLE DB binds ? markers by position, not by parameter name.
        param1 = cmd.Parameters.Add("filter", OleDb.OleDbType.Integer)
        param1.Value = tip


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
                    ' Values are copied by position: Id fills idEnergent and the joined text fills
                    ' Energent.
                    For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
                        novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
                    Next

                    Me.Rows.Add(novaVrstica)
                End While

            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi energente>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns Nothing when no row matches. Otherwise it returns a Hashtable keyed by the column
    ''' names of the SELECT, and its values can be DBNull.
    ''' </summary>
    Public Shared Function Energent(idEnergent As Integer) As Hashtable
        Dim cmd As OleDb.OleDbCommand
        Dim stavek As String
        Dim reader As OleDb.OleDbDataReader
        Dim i As Integer


        ' Nastavimo stavek in cmd.
        ' Select stavek prebere vse stolpce, zato je tu OK.
        stavek = "SELECT Energent, Enota, Kurilnost, KurilnostEnota, FaktorPrimarna, " &
                 "FaktorCO2 , OVE, KurilnostInput, OVEInput, NazivInput from Energenti " &
                 "where Id = ?"
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)
        Dim param1 As OleDb.OleDbParameter
        param1 = cmd.Parameters.Add("Id", OleDb.OleDbType.Integer)
        param1.Value = idEnergent

        Energent = Nothing

        ' Prebermo vse vrstice iz tabele.
        reader = Nothing
        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then

                Energent = New Hashtable

                ' If several rows match, each later row overwrites the same keys, so the last row
                ' wins.
                While reader.Read
                    For i = 0 To reader.FieldCount - 1
                        Energent.Item(reader.GetName(i)) = reader.GetValue(i)
                    Next

                End While

            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi tip energenta>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Function

#End Region
End Class
