''' <summary>
''' Glavno okno merjene energetske izkaznice: seznam izkaznic (cMEI) v telesu pnlBody, tako da je
''' njegov Parent.Parent to okno; pnlLeft cMEI zaklene med urejanjem.
''' </summary>
Public Class OsnovniMEI

    Private Sub OsnovniMEI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Osnovni.ZacniSejo()
        lblIzkaznice.Selected = True
        comMEI.PrikaziProjekte()
    End Sub

End Class
