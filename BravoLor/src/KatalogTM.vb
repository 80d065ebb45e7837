''' <summary>
''' Catalogue thermal bridges of one bridge type, for pickKatalogTM. The constructor only defines
''' the columns, so Pridobi must be called to load the rows. A row with JeDebelina has no single ψ:
''' Debeline and Prehodnosti are parallel ';' lists of thicknesses and their ψ.
''' </summary>
Public Class KatalogTM
    Inherits DataTable

    Private pIdTipTM As Integer

#Region "Konstruktorji"
    Public Sub New(ByVal idTipTM As Integer)
        Dim kolona As DataColumn
        Dim pk(0) As DataColumn

        pIdTipTM = idTipTM

        ' The picker reads the key by position (column 0), the rest by name.
        kolona = Me.Columns.Add("idKatalogTM", System.Type.GetType("System.Int32"))
        kolona.AllowDBNull = False
        pk(0) = kolona

        kolona = Me.Columns.Add("LinijskaPrehodnost", System.Type.GetType("System.Double"))
        kolona = Me.Columns.Add("PotSlika", System.Type.GetType("System.String"))
        kolona = Me.Columns.Add("JeDebelina", System.Type.GetType("System.Boolean"))
        kolona = Me.Columns.Add("Debeline", System.Type.GetType("System.String"))
        kolona = Me.Columns.Add("Prehodnosti", System.Type.GetType("System.String"))
        kolona = Me.Columns.Add("ToolTip", System.Type.GetType("System.String"))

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

        stavek = "SELECT idKatalogTM, LinijskaPrehodnost, PotSlika, JeDebelina, Debeline, Prehodnosti, ToolTip " & _
            "FROM KatalogTM WHERE idTipTM = ? order by idKatalogTM"
        cmd = New OleDb.OleDbCommand(stavek, skupni.con)
        cmd.Parameters.Add("idTipTM", OleDb.OleDbType.Integer).Value = pIdTipTM

        ' Izpraznimo datatable.
        Rows.Clear()

        reader = Nothing
        Try
            reader = cmd.ExecuteReader()

            If reader.HasRows Then

                While reader.Read
                    novaVrstica = Me.NewRow
                    ' Values are copied by position, so the SELECT and the constructor keep the same
                    ' column order.
                    For stKoloneZaPrebrat = 0 To Me.Columns.Count - 1
                        novaVrstica(stKoloneZaPrebrat) = reader.GetValue(stKoloneZaPrebrat)
                    Next

                    Me.Rows.Add(novaVrstica)

                End While

            End If

        Catch ex As Exception
            Throw New Exception("<Pridobi katalog toplotnih mostov>" & vbNewLine & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub

#End Region

End Class
