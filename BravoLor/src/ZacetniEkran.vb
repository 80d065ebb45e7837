' Start screen that checks for program updates on load and, on a panel click, confirms the
' database version before opening a main window. Load runs CheckUpdate, which localises the
' wyUpdater control, disables both start panels, shows a wait cursor and forces a check against
' the production server. The updater events re-enable the panels and reset the cursor, and
' checkFail carries a failed check forward to UpdateAvailable. A panel click runs
' PreveriVerzijoZaStart, which may launch an external database updater and re-check, then opens
' Osnovni or OsnovniMEI and closes this form.
Imports BravoLor.skupni

Public Class ZacetniEkran
    ''' <summary>
    ''' Set only by CheckingFailed and never reset here; while True, UpdateAvailable leaves the
    ''' updater control hidden.
    ''' </summary>
    Public checkFail As Boolean = False

    Private Sub ButtonAdv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdv1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The panel is disabled from CheckUpdate until an updater event re-enables it, so this runs
    ''' only after the update check has finished, failed or been cancelled.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        If PreveriVerzijoZaStart() = False Then Exit Sub

        ' The updater control is disposed only when it reports a pending update, before this form
        ' closes.
        If WyUpdater.UpdateStepOn = wyDay.Controls.UpdateStepOn.UpdateAvailable Then
            WyUpdater.Dispose()
        End If

        Dim frmOsnovni As New Osnovni
        frmOsnovni.Show()
        Me.Close()
    End Sub

    Private Sub ButtonAdv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdv2.Click
        Dim frmAvtorji As New Avtorji
        frmAvtorji.Show()
    End Sub

    ''' <summary>
    ''' Same sequence as Panel1_Click, but opens OsnovniMEI.
    ''' </summary>
    Private Sub Panel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.Click
        If PreveriVerzijoZaStart() = False Then Exit Sub

        If WyUpdater.UpdateStepOn = wyDay.Controls.UpdateStepOn.UpdateAvailable Then
            WyUpdater.Dispose()
        End If

        Dim frmOsnovniMEI As New OsnovniMEI
        frmOsnovniMEI.Show()
        Me.Close()
    End Sub

    Private Sub ButtonAdv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdv3.Click
        ' The button caption is passed directly to Process.Start, so it must hold a path or
        ' address the shell can open.
        System.Diagnostics.Process.Start(ButtonAdv3.Text)
    End Sub

    ''' <summary>
    ''' Maps CheckVersion's code to a Boolean: 0 shows a critical message and returns False, 2
    ''' returns False with no further message because CheckVersion already showed the error, and 1
    ''' returns True.
    ''' </summary>
    Private Function PreveriVerzijoZaStart() As Boolean

        'Preveri verzijo podatkovne baze
        Dim cRac = CheckVersion()

        If cRac = 0 Then
            'verzija programa in zapisana verzija v bazi sta različne
            MsgBox("Database is not consistent with program!", MsgBoxStyle.Critical, "BravoLorA")
            Return False
        ElseIf cRac = 2 Then
            'Izhod ker je prišlo do napake med preverjanjem
            'zadeva se zapre ko se zapre zadnje okno
            Return False
        End If

        Return True
    End Function

    Private Sub ZacetniEkran_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckUpdate()
    End Sub

    Private Function CheckVersion() As Short
        'Funkcija preveri ali je podatkovna baza zadnje verzije
        'Vrne vrednosti:
        ' 0 ker verzija aplikacije in verzija podatkovne baze nista skladni
        ' 1 če sta verziji skladni
        ' 2 če je napaka pri preverjanju
        Try
            ' The running assembly's version is compared against the version stored in the
            ' database.
            Dim vProg = Reflection.Assembly.GetExecutingAssembly().GetName().Version
            ' OrElse short-circuits, so in devMode the database updater runs without a first
            ' query; otherwise it runs only on a mismatch.
            If devMode OrElse CheckVersion(vProg) = False Then
                ' The executable and its XML argument are relative names, resolved against the
                ' process working directory.
                Dim startInfo As New ProcessStartInfo("EnergijaDBUpdate.exe", "DBUpdate.xml")
                startInfo.WindowStyle = ProcessWindowStyle.Hidden
                Dim aProcess As Process
                aProcess = Process.Start(startInfo)
                ' Blocks the UI thread until the updater exits; its exit code is not read, and the
                ' outcome is decided by querying the version again.
                aProcess.WaitForExit()
                If CheckVersion(vProg) = False Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Return 1
            End If

        Catch ex As Exception
            ' Any exception, including the ApplicationException thrown by the overload, is shown
            ' here and reported as code 2.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "BravoLor")
            Return 2
        End Try

    End Function

    Private Function CheckVersion(ByVal withVersion As Version) As Boolean
        'Funkcija preveri ali je podatkovna baza zadnje verzije
        Dim Con As New OleDb.OleDbConnection(sConStr)
        Dim Cmd As OleDb.OleDbCommand
        Dim sSQL As String

        ' An opening failure is wrapped on its own, so its message differs from a query failure.
        Try
            Con.Open()
        Catch ex As Exception
            Throw New ApplicationException("Povezava do podatkovne baze ni mogoča!" & ex.Message)
        End Try

        Try

            sSQL = "Select DBversion FROM Verzija"

            Cmd = New OleDb.OleDbCommand(sSQL, Con)
            ' An empty table makes ExecuteScalar return Nothing, and a value with fewer than three
            ' components makes ToString(3) throw; both end in the ApplicationException below.
            Dim vVerzija = New Version(Cmd.ExecuteScalar.ToString)
            If withVersion.ToString(3) = vVerzija.ToString(3) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw New ApplicationException("Pridobivanje informacije o podatkovni bazi je bilo prekinjeno!" & vbLf & ex.Message)
        Finally
            ' Closes the connection on both return paths and on error.
            Con.Close()
        End Try

    End Function
    Private Sub CheckUpdate()
        ' Stays hidden until ReadyToBeInstalled, or UpdateAvailable without a prior failure, shows
        ' it.
        WyUpdater.Visible = False

        With WyUpdater.Translation
            .CheckForUpdatesMenu = "&Preveri posodobitve"
            .DownloadUpdateMenu = "&Prenesi in posodobi sedaj"
            .InstallUpdateMenu = "&Namesti posodobitev takoj"
            .CancelUpdatingMenu = "&Prekliči posodabljanje"
            .CancelCheckingMenu = "&Prekliči preveranje posodobitev"
            .HideMenu = "Skrij"
            .ViewChangesMenu = "Spremembe v zadnji verziji %version%"
            .PrematureExitTitle = "wyUpdate se je predčasno zaprl"
            .PrematureExitMessage = "wyUpdate se je zaprl pred koncem postopka posodobitve."
            .StopChecking = "Prekliči preveranje posodobitev"
            .StopDownloading = "Prekliči prenašanje posodobitve"
            .StopExtracting = "Prekliči razširjanje posodobitve"
            .TryAgainLater = "Poskusi ponovno kasneje"
            .TryAgainNow = "Poskusi ponovno sedaj"
            .ViewError = "Poglej podrobnosti napake"
            .CloseButton = "Zapri"
            .ErrorTitle = "Napaka"
            .UpdateNowButton = "Posodobi sedaj"
            .ChangesInVersion = "Spremembe v zadnji verziji %version%"
            .FailedToCheck = "Napaka pri preverjanju posodobitev."
            .FailedToDownload = "Napaka pri prenašanju posodobitve."
            .FailedToExtract = "Napaka pri razširjanju posodobitve."
            .Checking = "Preverjanje posodobitev"
            .Downloading = "Prenašanje posodobitve"
            .Extracting = "Razširjanje posodobitve"
            .UpdateAvailable = "Posodobitev je nared za namestitev."
            .InstallOnNextStart = "Posodobitev bo nameščena ob ponovnem zagonu."
            .AlreadyUpToDate = "Zadnja verzija je že nameščena"
            .SuccessfullyUpdated = "Uspešno posodobljeno na verzijo %version%"
            .UpdateFailed = "Napaka pri namestitvi posodobitve."
        End With
        Me.Cursor = Cursors.WaitCursor

        ' Both panels stay disabled until Cancelled, CheckingFailed, UpdateAvailable or UpToDate
        ' re-enables them.
        Panel1.Enabled = False
        Panel2.Enabled = False

        'Poišče posodobitve iz produkcijskega strežnika
        WyUpdater.wyUpdateCommandline = "-server=" & skupni.sWyServerProduction
        WyUpdater.ForceCheckForUpdate()
    End Sub


    ''' <summary>
    ''' Keeps the start panels disabled while an update downloads.
    ''' </summary>
    Private Sub WyUpdater_BeforeDownloading(ByVal sender As System.Object, ByVal e As wyDay.Controls.BeforeArgs) Handles WyUpdater.BeforeDownloading
        Panel1.Enabled = False
        Panel2.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the start panels disabled while an update installs.
    ''' </summary>
    Private Sub WyUpdater_BeforeInstalling(ByVal sender As System.Object, ByVal e As wyDay.Controls.BeforeArgs) Handles WyUpdater.BeforeInstalling
        Panel1.Enabled = False
        Panel2.Enabled = False
    End Sub

    Private Sub WyUpdater_Cancelled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WyUpdater.Cancelled
        If Panel1.Enabled = False Then Panel1.Enabled = True
        If Panel2.Enabled = False Then Panel2.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A failed check still allows starting the program; checkFail stops a later UpdateAvailable
    ''' from showing the control.
    ''' </summary>
    Private Sub WyUpdater_CheckingFailed(ByVal sender As System.Object, ByVal e As wyDay.Controls.FailArgs) Handles WyUpdater.CheckingFailed
        Panel1.Enabled = True
        Panel2.Enabled = True
        Me.Cursor = Cursors.Default
        checkFail = True
        WyUpdater.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the control and installs immediately, with no confirmation step in this form.
    ''' </summary>
    Private Sub WyUpdater_ReadyToBeInstalled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WyUpdater.ReadyToBeInstalled
        WyUpdater.Show()
        WyUpdater.InstallNow()
    End Sub

    Private Sub WyUpdater_UpdateAvailable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WyUpdater.UpdateAvailable
        ' With no command line set, the handler returns before re-enabling the panels or resetting
        ' the cursor.
        If WyUpdater.wyUpdateCommandline Is Nothing Then
            'Ni update-a nimamo kam iti
            Exit Sub
        End If

        Panel1.Enabled = True
        Panel2.Enabled = True
        Me.Cursor = Cursors.Default

        If checkFail = False Then
            WyUpdater.Show()
        End If

    End Sub

    Private Sub WyUpdater_UpToDate(ByVal sender As System.Object, ByVal e As wyDay.Controls.SuccessArgs) Handles WyUpdater.UpToDate
        Panel1.Enabled = True
        Panel2.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
End Class
