''' <summary>
''' O programu: ime in različica programa.
''' </summary>
Public Class Avtorji

    ''' <summary>
    ''' Fills the labels from the assembly's product name and version when the form loads.
    ''' </summary>
    Private Sub Avtorji_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNaziv.Text = My.Application.Info.ProductName
        lblVerzija.Text = "Verzija " & My.Application.Info.Version.ToString
    End Sub

    ''' <summary>
    ''' Closes only this form.
    ''' </summary>
    Private Sub btnZapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZapri.Click
        Me.Close()
    End Sub

End Class
