''' <summary>
''' Shows one of four editor controls inside pnlVsebina, chosen by InputType, and reports the user's
''' navigation choice through DialogResult, so a caller can chain these dialogs into a wizard.
''' Before showing the form, the caller must set InputType, the matching data object (cSistem, cGT,
''' cRS or cHT) and the PrviEkran/ZadnjiEkran flags, because Load reads them only once. Both
''' navigation buttons first save through Shrani, and the form stays open if the editor rejects the
''' save.
''' </summary>
Public Class wizTV2
    ''' <summary>
    ''' 0 is the hot-water system, 1 the generator, 2 the distribution system and 3 heat storage.
    ''' Any other value adds no editor.
    ''' </summary>
    Public InputType As Integer
    Public cSistem As SistemTV
    Public cGT As GeneratorTV
    Public cRS As RazvodniSistemTV
    Public cHT As HranilnikToploteTV
    Public ZadnjiEkran As Boolean = False
    Public PrviEkran As Boolean = False
    Private WithEvents comSistem As cTVOnly
    Private WithEvents comGT As cGTVOnly
    Private WithEvents comRS As cRSTVOnly
    Private WithEvents comHT As cHTVOnly

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNaprej.Click
        If Not Shrani() Then Exit Sub
        ' OK tells the caller to advance, or to finish when this is the last screen.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub wizTV2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ZadnjiEkran Then btnNaprej.Text = "Končaj"
        If PrviEkran Then btnNazaj.Visible = False
        ' The editor receives the caller's data object directly, so its edits land on that object.
        Select Case Me.InputType
            Case 0
                Me.comSistem = New cTVOnly
                Me.comSistem.cSistem = Me.cSistem
                Me.comSistem.EditMode = True
                Me.comSistem.Dock = DockStyle.Fill
                Me.pnlVsebina.Controls.Add(Me.comSistem)
                Me.Text = "Vnos podatkov o sistemu tople vode"
            Case 1
                Me.comGT = New cGTVOnly
                Me.comGT.cGT = Me.cGT
                Me.comGT.EditMode = True
                Me.comGT.Dock = DockStyle.Fill
                Me.pnlVsebina.Controls.Add(Me.comGT)
                Me.Text = "Vnos podatkov o generatorju"
            Case 2
                Me.comRS = New cRSTVOnly
                Me.comRS.cRS = Me.cRS
                Me.comRS.EditMode = True
                Me.comRS.Dock = DockStyle.Fill
                Me.pnlVsebina.Controls.Add(Me.comRS)
                Me.Text = "Vnos podatkov o razvodnem sistemu"
            Case 3
                Me.comHT = New cHTVOnly
                Me.comHT.cHT = Me.cHT
                Me.comHT.EditMode = True
                Me.comHT.Dock = DockStyle.Fill
                Me.pnlVsebina.Controls.Add(Me.comHT)
                Me.Text = "Vnos podatkov hranilnika toplote"
        End Select
    End Sub

    Private Sub btnNazaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazaj.Click
        If Not Shrani() Then Exit Sub
        ' Yes tells the caller to step back. The data is still saved first.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the save to the active editor's shrani. For an InputType outside 0–3 it returns True
    ''' without saving anything.
    ''' </summary>
    Private Function Shrani() As Boolean
        Select Case Me.InputType
            Case 0
                If Not Me.comSistem.shrani Then Return False
            Case 1
                If Not Me.comGT.shrani Then Return False
            Case 2
                If Not Me.comRS.shrani Then Return False
            Case 3
                If Not Me.comHT.shrani Then Return False
        End Select
        Return True
    End Function
End Class
