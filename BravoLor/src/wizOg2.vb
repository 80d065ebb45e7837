''' <summary>
''' Hosts one of five editor controls in a dialog, picked by InputType, and links its back and
''' forward buttons to saving. The caller sets InputType, the matching data object and the screen
''' flags before showing the form, because Load reads them once to create, fill and dock the control
''' and to set the title. Both navigation buttons call Shrani first and close only if the hosted
''' control's save succeeds. The caller tells the result apart by DialogResult: OK for forward, Yes
''' for back.
''' </summary>
Public Class wizOg2
    Public InputType As Integer
    Public cSistem As SistemOgrevanja, cGT As GeneratorToplote, cRS As RazvodniSistem, cO As Ogrevalo, cHT As HranilnikToplote
    ''' <summary>
    ''' Read only in Load, so changes after the form is shown have no effect on the buttons.
    ''' </summary>
    Public ZadnjiEkran As Boolean = False, PrviEkran As Boolean = False

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        ' A failed save leaves the dialog open so the user can correct the input.
        If Not Shrani() Then Return

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes without saving; for a modal dialog with no DialogResult set, the result is Cancel.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private WithEvents comSistem As cSistemOnly, comGT As cGTOnly, comRS As cRSOnly, comO As cOgrevalaOnly, comHT As cHTOnly
    Private Sub wizTV2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ZadnjiEkran Then btnNaprej.Text = "Končaj"
        If PrviEkran Then btnNazaj.Visible = False
        ' Values map 0 system, 1 generator, 2 distribution, 3 storage, 4 emitters; any other value
        ' leaves the panel empty.
        Select Case InputType
            Case 0
                comSistem = New cSistemOnly
                comSistem.cSistem = cSistem
                comSistem.EditMode = True
                comSistem.Dock = DockStyle.Fill
                pnlVsebina.Controls.Add(comSistem)
                ' For type 0, cSistem must already be assigned because its ToplaVoda flag is read
                ' here.
                If cSistem.ToplaVoda Then
                    Me.Text = "Vnos podatkov o sistemu ogrevanja in priprave tople sanitarne vode"
                Else
                    Me.Text = "Vnos podatkov o sistemu ogrevanja"
                End If
            Case 1
                comGT = New cGTOnly
                comGT.cGT = cGT
                comGT.EditMode = True
                comGT.Dock = DockStyle.Fill
                pnlVsebina.Controls.Add(comGT)
                Me.Text = "Vnos podatkov o generatorju"
            Case 2
                comRS = New cRSOnly
                comRS.cRS = cRS
                comRS.EditMode = True
                comRS.Dock = DockStyle.Fill
                pnlVsebina.Controls.Add(comRS)
                Me.Text = "Vnos podatkov o razvodnem sistemu"
            Case 4
                comO = New cOgrevalaOnly
                comO.cO = cO
                comO.EditMode = True
                comO.Dock = DockStyle.Fill
                pnlVsebina.Controls.Add(comO)
                Me.Text = "Vnos podatkov o ogrevalih"
                ' Lets the emitters control relabel the forward button while it is edited.
                AddHandler comO.SpremembaProcenta, AddressOf comO_spremembaProcenta
            Case 3
                comHT = New cHTOnly
                comHT.cHT = cHT
                comHT.EditMode = True
                comHT.Dock = DockStyle.Fill
                pnlVsebina.Controls.Add(comHT)
                Me.Text = "Vnos podatkov hranilnika toplote"

        End Select
    End Sub
    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        If Not Shrani() Then Return

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the hosted control's save result; for InputType outside 0–4 it returns True without
    ''' saving anything.
    ''' </summary>
    Private Function Shrani() As Boolean
        Select Case InputType
            Case 0
                If Not comSistem.shrani Then Return False
            Case 1
                If Not comGT.shrani Then Return False
            Case 2
                If Not comRS.shrani Then Return False
            Case 4
                If Not comO.shrani Then Return False

            Case 3
                If Not comHT.shrani Then Return False
        End Select
        Return True
    End Function

    Private Sub comO_spremembaProcenta(ByVal sprememba As Boolean)
        ' True shows "Naprej >>"; False restores "Končaj" only on the last screen and otherwise
        ' leaves the label unchanged.
        If sprememba Then
            btnNaprej.Text = "Naprej >>"
        Else
            If ZadnjiEkran Then btnNaprej.Text = "Končaj"
        End If

    End Sub
End Class
