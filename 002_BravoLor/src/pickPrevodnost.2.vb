''' <summary>
''' Dialog listing fixed conductivity values of one kind. The kind is read during Load, so it is
''' fixed for the life of the form.
''' </summary>
Public Class pickPrevodnost

#Region "Spremenljivke"

    Public Property sPrevodnost() As Double
        Get
            Return pPrevodnost
        End Get
        Set(ByVal value As Double)
            pPrevodnost = value
        End Set
    End Property
    Private pPrevodnost As Double

    Private pVrstaPrevodnosti As VrstaPrevodnosti

    Public Enum VrstaPrevodnosti
        Tal
        Ali
    End Enum

#End Region

#Region "Nalaganje"

    Private Sub nalozi_Prevodnosi() Handles Me.Load
        gridPrevodnost.SetupEditorControl = False

        Dim vrstaPrevodnosti As Int16 = LoadCodeListValue("VrstaPrevodnosti")

        Select Case vrstaPrevodnosti
            Case 1
                pVrstaPrevodnosti = pickPrevodnost.VrstaPrevodnosti.Tal
            Case 2
                pVrstaPrevodnosti = pickPrevodnost.VrstaPrevodnosti.Ali
            ' Any code other than 1 or 2 falls back to Tal, so the dialog always has a list to
            ' show.
            Case Else
                pVrstaPrevodnosti = pickPrevodnost.VrstaPrevodnosti.Tal
        End Select

        ' The title shows the enum name, e.g. "Prevodnost [Ali]".
        Me.Text = "Prevodnost [" + pVrstaPrevodnosti.ToString() + "]"

        napolni_grid()
    End Sub

    Private Sub napolni_grid()
        gridPrevodnost.Rows.Fixed = 1
        gridPrevodnost.Clear()

        Dim dt As New Prevodnost(pVrstaPrevodnosti)

        dt.Pridobi()

        gridPrevodnost.DataSource = dt

        gridPrevodnost.Cols(0).AllowEditing = False
        gridPrevodnost.Cols(0).Format = "N2"
        gridPrevodnost.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter

    End Sub

#End Region

#Region "Button - Sprejmi"

    Private Sub btnSprejmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSprejmi.Click

        pPrevodnost = gridPrevodnost.Row

        Me.Close()

    End Sub

#End Region

End Class

#Region "Podatki"

''' <summary>
''' One-column table of candidate values. The column is also the primary key, so a duplicate value
''' makes Rows.Add throw.
''' </summary>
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

        ' Clearing first lets Pridobi run again without hitting the primary key on values already
        ' present.
        Me.Rows.Clear()

        Dim dr As DataRow
        Dim lastVal As Double

        ' Tal yields 1.0, 1.5, 2.0, 2.5, 3.0; any other kind yields 0.03, 0.04, 0.05.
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

                ' Values build up by repeated addition, so they can carry small binary rounding
                ' that the grid's N2 format hides.
                lastVal += 0.01

                Me.Rows.Add(dr)
            Next

        End If


    End Sub

End Class

#End Region
