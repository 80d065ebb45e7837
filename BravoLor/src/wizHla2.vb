''' <summary>
''' Hosts a cHlaOnly editor for the SistemHlajenja passed in cSistem, as one step of a multi-screen
''' input sequence. The caller sets InputType, cSistem, ZadnjiEkran and PrviEkran before Load. Both
''' forward and back save through Shrani first and close only if saving succeeds. Forward returns OK
''' and back returns Yes, so the caller can tell them apart. Button2 closes without saving.
''' </summary>
Public Class wizHla2

    Public InputType As Integer '0 - sistem hlajenja
    Public cSistem As SistemHlajenja
    Private WithEvents comSistem As cHlaOnly
    Public ZadnjiEkran As Boolean = False
    Public PrviEkran As Boolean = False


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        If Not Shrani() Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub wizTV2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On the last screen the forward button reads "Končaj" instead.
        If ZadnjiEkran = True Then btnNaprej.Text = "Končaj"
        If PrviEkran = True Then btnNazaj.Visible = False
        Select Case InputType
            Case 0
                comSistem = New cHlaOnly
                comSistem.cHla = cSistem
                comSistem.EditMode = True
                comSistem.Dock = DockStyle.Fill
                pnlVsebina.Controls.Add(comSistem)
                Me.Text = "Vnos podatkov o sistemu hlajenje"
        End Select
    End Sub

    Private Sub btnNazaj_Click(sender As System.Object, e As System.EventArgs) Handles btnNazaj.Click

        If Not Shrani() Then Exit Sub
        ' Yes rather than OK signals a step back to the caller.
        DialogResult = Windows.Forms.DialogResult.Yes
        Close()
    End Sub

    ''' <summary>
    ''' Only InputType 0 runs a save, and it fails when comSistem.shrani returns False. Any other
    ''' InputType counts as success.
    ''' </summary>
    Private Function Shrani() As Boolean
        Select Case InputType
            Case 0
                If Not comSistem.shrani Then Return False
        End Select
        Return True
    End Function

End Class
