''' <summary>
''' Plain public-field holder; VirEnergije starts empty, and the two conversion factors plus
''' DovedenaEnergija, PrimarnaEnergija and Emisije start at zero.
''' </summary>
Public Class KazalnikiSistema
    Public VirEnergije As String = ""
    Public FaktorPretvorbeEnergija As Double = 0
    Public FaktorPretvorbeCo2 As Double = 0
    Public DovedenaEnergija, PrimarnaEnergija, Emisije As Double

    Public Sub New()
        DovedenaEnergija = 0
        PrimarnaEnergija = 0
        Emisije = 0
    End Sub
End Class
