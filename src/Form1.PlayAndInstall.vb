' Drives the launcher's play and install flow on the main form. It checks the saved game folder
' and account key, starts the game with a JSON session argument and a server address, and attaches
' an AntiCheat monitor to the new process. Play requests go through PlayButtonPush and DoInstall,
' which read status markers from CurrentDocumentTitle and the PlayButton text before they launch,
' download through DownloadGameWorker or run the updater. runningState is shared with StartRPC,
' which updates Discord presence only when that state changes. Startup code clears a leftover
' updater, sets WebView2 browser arguments and starts the server check and timers.
Imports System.ComponentModel
Imports DiscordRPC
Imports DiscordRPC.Logging
Imports Newtonsoft.Json
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub CoreWebView2_LaunchingExternalUriScheme(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2LaunchingExternalUriSchemeEventArgs)
        If e.Uri.StartsWith("discord://", StringComparison.OrdinalIgnoreCase) Then
            e.Cancel = True
            Process.Start(New ProcessStartInfo(e.Uri) With {.UseShellExecute = True})
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order (folder setting, folder exists, executable exists), and each failure
    ''' shows a warning and returns before anything starts. A missing account key does not stop the
    ''' launch. It only sets setuprequired, so the key setup form opens after the launch attempt.
    ''' </summary>
    Private Sub LaunchGame()
        ' ---- Determine server target ----
        If useLocal = True Then
            ' useLocal is set by PlayButtonPush from app.cfg. It decides which server the game is
            ' told to use.
            ServerAddress = "127.0.0.1:1115"
        Else
            ServerAddress = "loginserver.ixsanix.co.uk:1115"
        End If

        ' ---- Validate game folder setting ----
        If String.IsNullOrWhiteSpace(My.Settings.gamefolder) Then
            MessageBox.Show(
            "Set your game folder first.",
            "Missing Game Folder", 0, MessageBoxIcon.Warning)
            Return
        End If

        Dim gameFolderPath As String = My.Settings.gamefolder.Trim()

        ' ---- Validate folder exists ----
        If Not Directory.Exists(gameFolderPath) Then
            MessageBox.Show(
            "Game folder does not exist:" & Environment.NewLine & Environment.NewLine &
            gameFolderPath,
            "Game Folder Not Found", 0, MessageBoxIcon.Warning)
            Return
        End If

        ' ---- Validate executable exists ----
        Dim gamePath As String = Path.Combine(gameFolderPath, "H1Z1.exe")

        If Not File.Exists(gamePath) Then
            MessageBox.Show(
            "H1Z1.exe was not found in:" & Environment.NewLine & Environment.NewLine &
            gameFolderPath,
            "Game Not Found", 0, MessageBoxIcon.Warning)
            Return
        End If

        ' ---- Authentication check ----
        If String.IsNullOrWhiteSpace(My.Settings.accountkey) Then
            setuprequired = True
        End If

        Dim accountKey As String = My.Settings.accountkey.Trim()

        ' ---- Build session payload ----
        Dim sessionPayload As String =
        $"{{""sessionId"":""{accountKey}"",""gameVersion"":2}}"

        ' ---- Build launch arguments ----
        Dim arguments As String =
        "sessionid=" & sessionPayload & " " &
        "server=" & ServerAddress

        ' ---- Diagnostics ----
        Debug.WriteLine("")
        Debug.WriteLine("========================================")
        Debug.WriteLine("APOCALYPSE REVIVED GAME LAUNCH")
        Debug.WriteLine("========================================")
        Debug.WriteLine("Game executable: " & gamePath)
        Debug.WriteLine("Working directory: " & gameFolderPath)
        Debug.WriteLine("Server: " & ServerAddress)
        ' Only placeholders are written here, so the debug output never contains the real account
        ' key.
        Debug.WriteLine("Session ID: [AUTH KEY PRESENT]")
        Debug.WriteLine(
        "Arguments: sessionid={PLAYER_SESSION} server=" &
        ServerAddress)
        Debug.WriteLine("========================================")

        ' ---- Launch process ----
        Try

            ' UseShellExecute must be False here so that WorkingDirectory and Arguments go
            ' straight to the executable through CreateProcess.
            Dim gameStartInfo As New ProcessStartInfo With {
                .FileName = gamePath,
                .Arguments = arguments,
                .WorkingDirectory = gameFolderPath,
                .UseShellExecute = False,
                .CreateNoWindow = False
            }

            Dim gameProcess As Process = Process.Start(gameStartInfo)

            ' The monitor is bound to the process object just started. OnCheatDetected is passed
            ' as its callback and may be invoked from a non-UI thread, which is why that handler
            ' marshals back to the form.
            activeAntiCheat = New AntiCheat(
            gameProcess,
            AddressOf OnCheatDetected,
            Nothing)

            activeAntiCheat.StartMonitoring()

        Catch ex As Exception

            ' Any start or monitor failure lands here, and setuprequired is still checked
            ' afterwards.
            MessageBox.Show(
            "H1Z1 could not be launched:" & Environment.NewLine & Environment.NewLine &
            ex.Message,
            "Game Launch Error", 0, MessageBoxIcon.Error)

        End Try

        If setuprequired = True Then
            SetupAccountKey.Show()
        End If

    End Sub

    ''' <summary>
    ''' If called off the UI thread, it re-invokes itself on the form's thread and returns, so all
    ''' later UI work runs on the UI thread. The splash is closed first so the modal popup is not
    ''' hidden behind it.
    ''' </summary>
    Private Sub OnCheatDetected(details As String)
        If Me.InvokeRequired Then
            Me.Invoke(
            New Action(Sub() OnCheatDetected(details)))
            Return
        End If

        Debug.WriteLine("CHEAT DETECTED: " & details)

        If activeSplash IsNot Nothing AndAlso Not activeSplash.IsDisposed Then
            activeSplash.Close()
        End If

        Dim popup As New CheatDetectedPopup(details)
        popup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the key stored in the user's roaming application data folder, or creates one. A VB
    ''' array declared as bytes(32) holds 33 bytes, so a new key is 66 lowercase hex characters. An
    ''' existing file's content is returned trimmed, with no length check.
    ''' </summary>
    Private Function GetOrCreateLocalSessionKey() As String
        Dim keyFolder As String

        keyFolder = Path.Combine(
        Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
        "Z1Launcher")

        Dim keyFile As String = Path.Combine(keyFolder, "session.key")

        If File.Exists(keyFile) Then
            Return File.ReadAllText(keyFile).Trim()
        End If

        Dim bytes(32) As Byte

        Using rng = System.Security.Cryptography.RandomNumberGenerator.Create()
            rng.GetBytes(bytes)
        End Using

        ' BitConverter gives "0A-FF-..." form, so removing dashes and lowercasing yields
        ' "0aff...".
        Dim key As String = BitConverter.
        ToString(bytes).
        Replace("-", "").
        ToLowerInvariant()

        ' CreateDirectory does nothing if the folder already exists, so this is needed only on the
        ' first run.
        Directory.CreateDirectory(Path.GetDirectoryName(keyFile))

        File.WriteAllText(keyFile, key)

        Return key
    End Function

    ''' <summary>
    ''' A blank selection is ignored, so the saved folder only changes when a path comes back.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        FolderBrowserDialog1.ShowDialog()

        If Not String.IsNullOrWhiteSpace(FolderBrowserDialog1.SelectedPath) Then
            My.Settings.gamefolder = FolderBrowserDialog1.SelectedPath
            My.Settings.Save()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Public Sub LoadServerPanel()
        ' CoreWebView2 is Nothing until the WebView2 control has finished initializing, so this
        ' must only be called after that point.
        ServerInfo.CoreWebView2.Navigate(server)
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' AppisReady runs whether or not the Kill call succeeds, because the catch calls it too.
        Try
            H1Z1(0).Kill()
            AppisReady()


        Catch ex As Exception
            AppisReady()

        End Try

        Dim updaterPath As String

        updaterPath = Path.Combine(
        Application.StartupPath,
        "Updater.exe")

        ' Removes an Updater.exe left in the startup folder, which DoInstall launches before
        ' exiting. Delete errors are swallowed so a locked file does not stop loading.
        If File.Exists(updaterPath) Then

            Try
                File.Delete(updaterPath)

            Catch ex As Exception

            End Try

        End If

        isGameRunning = False
        ' This variable is read only when a WebView2 environment is created, so it affects browser
        ' instances created after this point.
        Environment.SetEnvironmentVariable("WEBVIEW2_ADDITIONAL_BROWSER_ARGUMENTS", "--disable-features=BlockInsecurePrivateNetworkRequests,PrivateNetworkAccessSendPreflights --allow-running-insecure-content")


    End Sub

    Private Sub ServerInfo_NavigationStarting(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationStartingEventArgs) Handles ServerInfo.NavigationStarting
        If e.Uri.StartsWith("discord://", StringComparison.OrdinalIgnoreCase) Then
            e.Cancel = True  ' Stop the browser from navigating
            Process.Start(New ProcessStartInfo(e.Uri) With {.UseShellExecute = True})
        End If
    End Sub

    ''' <summary>
    ''' Toggles between two states. If gameversion.txt is missing, it downloads it, but only when
    ''' ServerCapacity shows a non-empty text without "Error", and then reads it. If the file
    ''' exists, it deletes it and starts WaitGameVersion, so the next pass fetches a fresh copy.
    ''' </summary>
    Public Sub RetryCoreMetrics()
        If (My.Computer.FileSystem.FileExists(Application.StartupPath & "\gameversion.txt") = False) Then
            Try
                If ServerCapacity.Text.Contains("Error") = False And ServerCapacity.Text <> "" Then
                    My.Computer.Network.DownloadFile("https://cloud.ixsanix.co.uk/download/Z1Patch/gameversion.txt", Application.StartupPath & "\gameversion.txt")
                End If

            Catch ex As Exception


                ' A failed download returns before GetGameVersion, leaving the displayed version
                ' unchanged.
                Exit Sub
            End Try
            ' If the download was skipped, the file is still absent and GetGameVersion silently
            ' does nothing.
            GetGameVersion()

        ElseIf (My.Computer.FileSystem.FileExists(Application.StartupPath & "\gameversion.txt") = True) Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\gameversion.txt")
            WaitGameVersion.Start()
        End If
    End Sub

    Public Sub StartRPC()


        ' The client is created and initialized only once and reused for every later presence
        ' update.
        If rpc Is Nothing Then
            rpc = New Global.DiscordRPC.DiscordRpcClient("YOUR_DISCORD_APP_ID")
            rpc.Logger = New FileLogger(Path.Combine(Application.StartupPath, "discordrpc.log"))
            rpc.Initialize()
        End If
        ' Skip unnecessary work
        If lastRpcRunningState = runningState Then
            Exit Sub
        End If
        If runningState = "IN:LAUNCHER:IDLE" Then


            rpcDetails = "Preparing Survival Tactics"
            rpcstate = "Browsing Launcher"

        ElseIf runningState = "IN:LAUNCHER:LAUNCHING" Then


            rpcDetails = "Launching Game"
            rpcstate = "Preparing to play"

        ElseIf runningState = "IN:GAME:PLAYING" Then

            rpcDetails = "In Game"
            rpcstate = "Playing"
        ElseIf runningState = "IN:LAUNCHER:INSTALLING" Then
            rpcDetails = "Installing H1Z1:Just Survive"
            rpcstate = "Installing"
        Else
            ' Unknown states leave lastRpcRunningState untouched, so a later switch back to the
            ' previously sent state is still skipped.
            Exit Sub
        End If


        Dim rpcText As New Global.DiscordRPC.RichPresence()
        rpcText.Details = rpcDetails
        rpcText.State = rpcstate

        rpcText.Assets = New Global.DiscordRPC.Assets With {
    .LargeImageKey = "logo",
    .LargeImageText = "Apocalypse Revived"
}

        Dim presence = rpcText ' your RichPresence object

        rpc.SetPresence(presence)
        lastRpcRunningState = runningState
    End Sub


    Public Sub PlayAudio()
        ' The AudioPlaying flag stops a second call from restarting the background loop.
        If AudioPlaying = False Then
            AudioPlaying = True
            My.Computer.Audio.Play(My.Resources.Resources1.LauncherMusic, AudioPlayMode.BackgroundLoop)
        End If

    End Sub

    Public Sub MoveOptionsPane()
        If ServerCapacity.Visible = True Then

        ElseIf ServerCapacity.Visible = False Then

        End If
        ' The strip ends at this fixed position whatever ServerCapacity's visibility is.
        ServerOptionsStrip.Location = New Point(1233, 42)
    End Sub

    Public Sub GetGameVersion()
        Dim gvPath As String

        gvPath = Path.Combine(
        Application.StartupPath,
        "gameversion.txt")

        Try
            localGameVersion = File.
            ReadAllText(gvPath).Trim()

            gameversion.Text = localGameVersion

            ' The version is escaped for the query string, so "1.2 beta" is sent as gv=1.2%20beta.
            Dim safeVersion As String =
            Uri.EscapeDataString(localGameVersion)

            AppSettings.Navigate(
            "https://cloud.ixsanix.co.uk/download/Z1Patch/appSettings.php?gv=" & safeVersion)

        Catch ex As Exception

        End Try

    End Sub


    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)

        ' Opens the saved folder through the process start API. With no folder set, it warns and
        ' then opens the folder picker.
        If My.Settings.gamefolder <> "" Then
            Process.Start(My.Settings.gamefolder)
        Else
            MessageBox.Show(
            "Set your game folder first.",
            "Missing game folder", 0, MessageBoxIcon.Warning)
            SetGameFolder()
        End If


    End Sub


    Private Sub LogInButton1_Click(sender As Object, e As EventArgs)
        SetGameFolder()
    End Sub
    ''' <summary>
    ''' Both branches save the chosen folder and show it in LauncherSettings, whether or not the
    ''' executable is present. LaunchGame checks for the executable again before starting.
    ''' </summary>
    Public Sub SetGameFolder()
        FolderBrowserDialog1.ShowDialog()

        If Not String.IsNullOrWhiteSpace(FolderBrowserDialog1.SelectedPath) Then
            If (My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath & "\H1Z1.exe") = True) Then
                My.Settings.gamefolder = FolderBrowserDialog1.SelectedPath
                My.Settings.Save()


                LauncherSettings.GameFolderLocation.Text = My.Settings.gamefolder
            Else
                My.Settings.gamefolder = FolderBrowserDialog1.SelectedPath
                My.Settings.Save()


                LauncherSettings.GameFolderLocation.Text = My.Settings.gamefolder
            End If


        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("https://discord.gg/exampleinvite")
    End Sub

    Private Sub PlayButton_Click(sender As Object, e As EventArgs) Handles PlayButton.Click
        PlayButtonPush()
    End Sub

    ''' <summary>
    ''' Status markers in CurrentDocumentTitle are checked in order: offline, then locked, then
    ''' CORDPLUG:FALSE. The first match shows a balloon and stops. Only after all three pass is the
    ''' state set to launching and presence updated before PerformActionPlayButton runs.
    ''' </summary>
    Public Sub PlayButtonPush()
        WorldServerErrorHandler.Visible = False
        RetryDatabaseButton.Visible = False
        Dim servtitle As String
        servtitle = CurrentDocumentTitle
        If servtitle.Contains("Server:Offline") = True Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
            NotifyIcon1.BalloonTipText = "Game Server is Offline"

            NotifyIcon1.ShowBalloonTip(5000)
            Exit Sub
        End If
        If servtitle.Contains("Server:Locked") = True Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
            NotifyIcon1.BalloonTipText = "Game Server is currently undergoing Maintenance. Please try again later."

            NotifyIcon1.ShowBalloonTip(5000)
            Exit Sub
        End If
        If servtitle.Contains("CORDPLUG:FALSE") = True Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
            NotifyIcon1.BalloonTipText = "ERROR 401 CORD IS UNPLUGGED. Use Discord in the Upper right corner."

            NotifyIcon1.ShowBalloonTip(5000)
            ' Clearing the stored key and Discord login makes LaunchGame and DoInstall treat the
            ' user as needing setup on the next attempt.
            My.Settings.accountkey = ""
            My.Settings.DiscordLoggedIn = False
            My.Settings.Save()
            UserAccountKey.Text = My.Settings.accountkey
            MsgBox(NotifyIcon1.BalloonTipText, MsgBoxStyle.Critical, "Discord Connection Lost")
            Exit Sub
        End If
        runningState = "IN:LAUNCHER:LAUNCHING"

        StartRPC()

        PerformActionPlayButton()

        ' The app.cfg override is read only on one named machine and only after
        ' PerformActionPlayButton has already been called. It sets useLocal, which LaunchGame
        ' reads when choosing the server address. A file with neither setting leaves useLocal
        ' unchanged.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\app.cfg") = True Then
            If My.Computer.Name = "DALVIVO" Then
                Dim filecontents As String
                filecontents = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\app.cfg")
                If filecontents.Contains("useLocal=true") Then
                    useLocal = True
                    NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
                    NotifyIcon1.BalloonTipText = "Using Local Server: " & useLocal.ToString
                    NotifyIcon1.ShowBalloonTip(8000)
                ElseIf filecontents.Contains("useLocal=false") Then
                    useLocal = False
                End If
                Exit Sub
            End If
            Exit Sub
        End If
    End Sub
    Public Sub ContinueInstallation()

        ' Installation waits on ownership validation. When not yet validated, ValidateOwnerShip
        ' runs instead and this method ends without installing.
        If My.Settings.ownershipValidated = False Then
            ValidateOwnerShip()
            Exit Sub
        ElseIf My.Settings.ownershipValidated = True Then
            DoInstall()
        End If
    End Sub
    ''' <summary>
    ''' Offline is checked through both the page title and the button text. A capacity text
    ''' containing "20/20" is treated as full. The "Update" button text runs Updater.exe and exits
    ''' the launcher. Otherwise, a blank account key leads to launching via the LetsPlay timer or
    ''' downloading the game, and a set key leads to GetReadyToPlay.
    ''' </summary>
    Public Sub DoInstall()


        Dim servtitle As String
        servtitle = CurrentDocumentTitle
        If servtitle.Contains("Server:Offline") = True Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
            NotifyIcon1.BalloonTipText = "Game Server is Offline"

            NotifyIcon1.ShowBalloonTip(5000)
            Exit Sub
        End If

        If PlayButton.Text = "Server Offline" Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
            NotifyIcon1.BalloonTipText = "Game Server is Offline"

            NotifyIcon1.ShowBalloonTip(5000)

            Exit Sub

        ElseIf PlayButton.Text <> "Server Offline" Then

            If ServerCapacity.Text.Contains("20/20") Then
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
                NotifyIcon1.BalloonTipText = "Server is currently FULL. - Try again later."

                NotifyIcon1.ShowBalloonTip(8000)
            Else
                If PlayButton.Text = "Update" Then
                    Process.Start(Application.StartupPath & "\" & "Updater.exe")
                    Application.Exit()
                Else
                    If My.Settings.accountkey = "" Then
                        If My.Computer.FileSystem.FileExists(My.Settings.gamefolder & "\H1Z1.exe") Then
                            LetsPlay.Start()
                        ElseIf My.Computer.FileSystem.FileExists(My.Settings.gamefolder & "\H1Z1.exe") = False Then
                            ' RunWorkerAsync throws if the worker is already running, so a busy
                            ' worker makes this return early.
                            If DownloadGameWorker.IsBusy = True Then Exit Sub
                            'Disable the button so that it cannot be clicked again.
                            PlayButton.Enabled = False

                            'Show that it is busy.
                            PlayButton.Text = "Downloading Game Files..."
                            PlayButton.Value = 0

                            PlayButton.Refresh()

                            'Run the async operation.
                            DownloadGameWorker.RunWorkerAsync()
                        End If

                    Else



                        GetReadyToPlay()
                    End If
                    ' The button is disabled in both the key and no-key paths, which blocks repeat
                    ' clicks until other code enables it again.
                    PlayButton.Enabled = False
                End If
            End If
            ' Reset in every branch after the offline check, including the full-server case.
            hasShownUpdateNotification = False
        End If
    End Sub
    ''' <summary>
    ''' The worker flags must be set before the download starts, because ReportProgress throws
    ''' unless WorkerReportsProgress is True. The progress range of 0–100 matches the PlayButton
    ''' value reset here. The options menu items shown depend on the machine name.
    ''' TryServerConnection and the OpenGameToolBar timer start last, after the UI is styled.
    ''' </summary>
    Public Sub PrepareBackgroundWorker()
        DownloadGameWorker.WorkerReportsProgress = True
        DownloadGameWorker.WorkerSupportsCancellation = True
        PlayButton.Maximum = 100
        PlayButton.Value = 0
        PlayButton.Refresh()

        If My.Computer.Name = "DALVIVO" Then
            GameSpyToolStripMenuItem.Visible = True
            ToolStripSeparator2.Visible = True
        End If
        SetupTermsPanel()
        ServerOptionsStrip.Renderer = New DarkToolStripRenderer()
        ServerOptionsStrip.BackColor = Color.FromArgb(16, 16, 20)
        ServerOptionsStrip.ForeColor = Color.White
        ServerOptionsStrip.BackColor = Color.FromArgb(16, 16, 20)
        TryServerConnection()

        OpenGameToolBar.Start()

    End Sub

    ''' <summary>
    ''' Like DoInstall's install path but without the server status checks. An existing executable
    ''' hands off to the LetsPlay timer; otherwise the download starts, guarded by IsBusy for the
    ''' same reason.
    ''' </summary>
    Public Sub PrepareGameInstall()
        If My.Settings.ownershipValidated = False Then
            ValidateOwnerShip()
            Exit Sub
        ElseIf My.Settings.ownershipValidated = True Then
            If My.Computer.FileSystem.FileExists(My.Settings.gamefolder & "\H1Z1.exe") Then
                LetsPlay.Start()
                Exit Sub
            ElseIf My.Computer.FileSystem.FileExists(My.Settings.gamefolder & "\H1Z1.exe") = False Then
                If DownloadGameWorker.IsBusy = True Then Exit Sub
                'Disable the button so that it cannot be clicked again.
                PlayButton.Enabled = False
                'Show that it is busy.
                PlayButton.Text = "Downloading Game Files..."
                PlayButton.Value = 0
                'Run the async operation.
                DownloadGameWorker.RunWorkerAsync()
                PlayButton.Refresh()
            End If

        End If
    End Sub
End Class
