' Stands in for wyDay's AutomaticUpdater control (AutomaticUpdater.dll). ForceCheckForUpdate reads
' the update server named by "-server=" in wyUpdateCommandline (an XML file, by path, file:// or
' http:// URL, a relative path being relative to the program's folder; see updateserver.xml),
' compares its latest version with the program's and raises exactly one of UpToDate,
' UpdateAvailable, CheckingFailed or Cancelled, on the thread that started the check, after the
' check has run in the background. Downloading and installing belong to the separate installer
' program (wyUpdate), which this machine does not have: InstallNow only reports that it can't
' install, and BeforeDownloading, BeforeInstalling and ReadyToBeInstalled are never raised.
Public Class AutomaticUpdater
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public Event UpToDate(ByVal sender As Object, ByVal e As SuccessArgs)
    Public Event UpdateAvailable(ByVal sender As Object, ByVal e As EventArgs)
    Public Event CheckingFailed(ByVal sender As Object, ByVal e As FailArgs)
    Public Event Cancelled(ByVal sender As Object, ByVal e As EventArgs)
    Public Event BeforeDownloading(ByVal sender As Object, ByVal e As BeforeArgs)
    Public Event BeforeInstalling(ByVal sender As Object, ByVal e As BeforeArgs)
    Public Event ReadyToBeInstalled(ByVal sender As Object, ByVal e As EventArgs)

    Public ReadOnly Property Translation As New Translation
    Public Property wyUpdateCommandline As String
    ''' <summary>The form whose assembly's version is the program's version.</summary>
    Public Property ContainerForm As Form
    Public Property GUID As String
    Public Property KeepHidden As Boolean
    Public Property UpdateType As UpdateType
    Public Property WaitBeforeCheckSecs As Integer

    Private pUpdateStepOn As UpdateStepOn = UpdateStepOn.Nothing
    Private preklicano As Boolean

    Public Sub New()
        ' The start screen gives it a transparent background over its picture.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
    End Sub

    Public ReadOnly Property UpdateStepOn As UpdateStepOn
        Get
            Return pUpdateStepOn
        End Get
    End Property

    ''' <summary>
    ''' Starts a check now. False (and no event) while a check is already running.
    ''' </summary>
    Public Function ForceCheckForUpdate() As Boolean
        If pUpdateStepOn = UpdateStepOn.Checking Then Return False
        pUpdateStepOn = UpdateStepOn.Checking
        preklicano = False
        Dim ukaznaVrstica = wyUpdateCommandline
        Dim program = If(ContainerForm IsNot Nothing, ContainerForm.GetType().Assembly, Reflection.Assembly.GetEntryAssembly())
        Dim mojaVerzija = program.GetName().Version
        Dim kontekst = If(Threading.SynchronizationContext.Current, New Threading.SynchronizationContext)
        Threading.ThreadPool.QueueUserWorkItem(
            Sub()
                Dim najnovejsa As Version = Nothing
                Try
                    najnovejsa = PreberiStreznik(ukaznaVrstica)
                Catch ex As Exception
                End Try
                kontekst.Post(Sub() Porocaj(mojaVerzija, najnovejsa), Nothing)
            End Sub)
        Return True
    End Function

    ''' <summary>The latest version the server names; throws when it can't be read.</summary>
    Private Shared Function PreberiStreznik(ByVal ukaznaVrstica As String) As Version
        Dim m = System.Text.RegularExpressions.Regex.Match(If(ukaznaVrstica, ""), "-server=(""[^""]*""|\S+)")
        If Not m.Success Then Throw New ArgumentException("No -server= in wyUpdateCommandline.")
        Dim streznik = m.Groups(1).Value.Trim(""""c)
        Dim naslov As Uri = Nothing
        If Not Uri.TryCreate(streznik, UriKind.Absolute, naslov) Then
            naslov = New Uri(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, streznik))
        End If
        Dim dokument As New System.Xml.XmlDocument
        Using wc As New Net.WebClient
            dokument.LoadXml(wc.DownloadString(naslov))
        End Using
        Return New Version(dokument.SelectSingleNode("/updateserver/latest/@version").Value)
    End Function

    ''' <summary>On the thread that started the check: one outcome, none once disposed.</summary>
    Private Sub Porocaj(ByVal mojaVerzija As Version, ByVal najnovejsa As Version)
        If IsDisposed OrElse pUpdateStepOn <> UpdateStepOn.Checking Then Return
        If preklicano Then
            pUpdateStepOn = UpdateStepOn.Nothing
            RaiseEvent Cancelled(Me, EventArgs.Empty)
        ElseIf najnovejsa Is Nothing Then
            pUpdateStepOn = UpdateStepOn.Nothing
            Text = Translation.FailedToCheck
            RaiseEvent CheckingFailed(Me, New FailArgs)
        ElseIf najnovejsa > mojaVerzija Then
            pUpdateStepOn = UpdateStepOn.UpdateAvailable
            Text = Translation.UpdateAvailable & " (" & najnovejsa.ToString() & ")"
            RaiseEvent UpdateAvailable(Me, EventArgs.Empty)
        Else
            pUpdateStepOn = UpdateStepOn.Nothing
            Text = Translation.AlreadyUpToDate
            RaiseEvent UpToDate(Me, New SuccessArgs)
        End If
    End Sub

    ''' <summary>Installing is wyUpdate's work, and there is no wyUpdate here.</summary>
    Public Sub InstallNow()
        MessageBox.Show(Translation.UpdateFailed, Translation.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>A click on the shown control offers what can be done at this step.</summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        Dim meni As New ContextMenuStrip
        If pUpdateStepOn = UpdateStepOn.Checking Then
            meni.Items.Add(Translation.CancelCheckingMenu, Nothing, Sub() preklicano = True)
        ElseIf pUpdateStepOn = UpdateStepOn.UpdateAvailable Then
            meni.Items.Add(Translation.DownloadUpdateMenu, Nothing, Sub() InstallNow())
        End If
        meni.Items.Add(Translation.HideMenu, Nothing, Sub() Hide())
        meni.Show(Me, New Point(0, Height))
    End Sub

    ''' <summary>A round mark and, when the control is wide enough, its status text.</summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim barva = If(pUpdateStepOn = UpdateStepOn.UpdateAvailable, Color.Orange, Color.SteelBlue)
        Using b As New SolidBrush(barva)
            e.Graphics.FillEllipse(b, 1, (Height - 14) \ 2, 14, 14)
        End Using
        TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(18, 0, Width - 18, Height), ForeColor,
                              TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
    End Sub

    ''' <summary>Shown, the control widens to its status text within its container.</summary>
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Visible AndAlso Parent IsNot Nothing Then
            Width = Math.Min(18 + TextRenderer.MeasureText(Text, Font).Width, Parent.ClientSize.Width - Left)
        End If
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

End Class

''' <summary>Where the updater is.</summary>
Public Enum UpdateStepOn
    [Nothing] = 0
    Checking = 1
    UpdateAvailable = 2
End Enum

''' <summary>What the control does by itself; the program lets it do nothing.</summary>
Public Enum UpdateType
    DoNothing = 0
End Enum

Public Class SuccessArgs
    Inherits EventArgs
End Class

Public Class FailArgs
    Inherits EventArgs
End Class

Public Class BeforeArgs
    Inherits EventArgs
End Class
