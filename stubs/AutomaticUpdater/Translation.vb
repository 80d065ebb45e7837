' Stands in for wyDay's Translation (AutomaticUpdater.dll): the texts the updater control shows,
' which the start screen sets in Slovene.
Public Class Translation
    ''' <summary>
    ''' Every text starts as Nothing in this stub; wyDay's Translation starts each one in English.
    ''' </summary>
    Public Property CheckForUpdatesMenu As String
    Public Property DownloadUpdateMenu As String
    Public Property InstallUpdateMenu As String
    Public Property CancelUpdatingMenu As String
    Public Property CancelCheckingMenu As String
    Public Property HideMenu As String
    Public Property ViewChangesMenu As String
    Public Property PrematureExitTitle As String
    Public Property PrematureExitMessage As String
    Public Property StopChecking As String
    Public Property StopDownloading As String
    Public Property StopExtracting As String
    Public Property TryAgainLater As String
    Public Property TryAgainNow As String
    Public Property ViewError As String
    Public Property CloseButton As String
    Public Property ErrorTitle As String
    Public Property UpdateNowButton As String
    Public Property ChangesInVersion As String
    Public Property FailedToCheck As String
    Public Property FailedToDownload As String
    Public Property FailedToExtract As String
    Public Property Checking As String
    Public Property Downloading As String
    Public Property Extracting As String
    Public Property UpdateAvailable As String
    Public Property InstallOnNextStart As String
    Public Property AlreadyUpToDate As String
    Public Property SuccessfullyUpdated As String
    Public Property UpdateFailed As String
End Class
