' Stands in for Syncfusion's BrushInfo (Syncfusion.Shared.Base): the solid colour that the
' designers give panel and chart backgrounds.
Namespace Drawing

    Public Class BrushInfo

        Public Sub New(ByVal color As Color)
            BackColor = color
        End Sub

        Public ReadOnly Property BackColor As Color

    End Class

End Namespace
