' Stands in for Syncfusion's GradientPanel (Syncfusion.Tools.Windows): a WinForms Panel that holds
' the look the designers give it.
Namespace Windows.Forms.Tools

    Public Class GradientPanel
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Property BackgroundColor As Syncfusion.Drawing.BrushInfo
        Public Property Border3DStyle As Border3DStyle
        Public Property BorderColor As Color
        Public Property BorderSides As Border3DSide
        Public Property BorderSingle As ButtonBorderStyle

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
