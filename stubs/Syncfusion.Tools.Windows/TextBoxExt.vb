' Stands in for Syncfusion's TextBoxExt (Syncfusion.Tools.Windows): a plain WinForms TextBox.
Namespace Windows.Forms.Tools

    Public Class TextBoxExt
        Inherits TextBox
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
