''' <summary>
''' When the form loads, it reads the "VrstaPrevodnosti" code-list value. A value of 2 selects Ali,
''' and 1 or any other value selects Tal. The chosen mode is shown in the caption and used to build
''' the Prevodnost data that fills the grid. Clicking btnSprejmi stores the selected row's value in
''' pPrevodnost and closes the form, so callers read sPrevodnost after the form closes. If the form
''' closes any other way, it keeps its earlier value, which is 0 unless it was set beforehand.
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
            Case Else
                pVrstaPrevodnosti = pickPrevodnost.VrstaPrevodnosti.Tal
        End Select

        Me.Text = "Prevodnost [" + pVrstaPrevodnosti.ToString() + "]"

        napolni_grid()
    End Sub

    Private Sub napolni_grid()
        ' Keeps one fixed header row and clears the old contents before rebinding, so each fill
        ' starts empty.
        gridPrevodnost.Rows.Fixed = 1
        gridPrevodnost.Clear()

        Dim dt As New Prevodnost(pVrstaPrevodnosti)

        dt.Pridobi()

        gridPrevodnost.DataSource = dt

        ' The first column is read-only and formatted with two decimals, so values can be chosen
        ' but not typed.
        gridPrevodnost.Cols(0).AllowEditing = False
        gridPrevodnost.Cols(0).Format = "N2"
        gridPrevodnost.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter

    End Sub

#End Region

#Region "Button - Sprejmi"

    Private Sub btnSprejmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSprejmi.Click

        ' Cols.Fixed is the count of fixed columns, so it indexes the first data column of the
        ' selected row. A DBNull cell would make CDbl throw before the form closes.
        pPrevodnost = CDbl(gridPrevodnost(gridPrevodnost.Row, gridPrevodnost.Cols.Fixed))

        Me.Close()

    End Sub

#End Region

End Class
