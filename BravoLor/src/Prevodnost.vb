' Holds the conductivity values that can be chosen for one kind of conductivity, keyed on the
' value itself; the constructor fixes the kind and Pridobi refills the rows.
#Region "Podatki"

Public Class Prevodnost
    Inherits DataTable


    Private pVrsta As pickPrevodnost.VrstaPrevodnosti

    Public Sub New(ByVal vrsta As pickPrevodnost.VrstaPrevodnosti)
        Dim dcVrednost As DataColumn
        Dim pk(0) As DataColumn

        dcVrednost = Me.Columns.Add("Prevodnost", Type.GetType("System.Double"))
        dcVrednost.AllowDBNull = False

        pk(0) = dcVrednost

        Me.PrimaryKey = pk

        pVrsta = vrsta

    End Sub

    Public Sub Pridobi()

        ' Clearing first lets Pridobi be called again: re-adding the same values would break the
        ' primary key.
        Me.Rows.Clear()

        Dim dr As DataRow
        Dim lastVal As Double

        ' The soil kind gives 1, 1.5, 2, 2.5 and 3; any other kind gives about 0.03, 0.04 and
        ' 0.05.
        If pVrsta = pickPrevodnost.VrstaPrevodnosti.Tal Then
            lastVal = 1

            For i As Int16 = 1 To 5
                dr = Me.NewRow()

                dr(0) = lastVal

                lastVal += 0.5

                Me.Rows.Add(dr)
            Next

        Else
            lastVal = 0.03

            For i As Int16 = 1 To 3
                dr = Me.NewRow()

                dr(0) = lastVal

                lastVal += 0.01

                Me.Rows.Add(dr)
            Next

        End If


    End Sub

End Class

#End Region
