Imports System.Net.Http
Imports System.Runtime.InteropServices
Imports DiscordRPC
Imports System.ComponentModel

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' When the capacity label is hidden, LetsPlay starts straight away, with no full-server check
    ''' and no presence update. When it is shown, a label containing "20/20" blocks the launch and
    ''' puts PlayButton back to an idle, enabled "Play" with zero progress.
    ''' </summary>
    Public Sub CheckServerCapacityLevels()
        If ServerCapacity.Visible = False Then
            LetsPlay.Start()
        ElseIf ServerCapacity.Visible Then
            If ServerCapacity.Text.Contains("20/20") Then
                MsgBox("Server is currently FULL. - Try again later.", MsgBoxStyle.Critical, "Server Full")
                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Enabled = True
                PlayButton.Refresh()
            Else
                ' The state string is set before StartRPC so that the presence reflects the
                ' launch.
                runningState = "IN:LAUNCHER:LAUNCHING"
                StartRPC()
                LetsPlay.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the title cached by CoreWebView2_DocumentTitleChanged; Waitforlogin_Tick polls it.
    ''' </summary>
    Public ReadOnly Property CurrentDocumentTitle As String
        Get
            Return _documentTitle
        End Get
    End Property

    ''' <summary>
    ''' The server page's document title serves as a status channel, carrying markers such as
    ''' "Server:Online", "UpdateAvailable" and "Maintenance:InPlace". Titles are ignored entirely
    ''' while the app is updating. Copying the title into ServerInfoDebug also fires
    ''' ServerInfoDebug_TextChanged.
    ''' </summary>
    Private Sub CoreWebView2_DocumentTitleChanged(sender As Object, e As Object)
        If isAppUpdating Then Exit Sub

        _documentTitle = ServerInfo.CoreWebView2.DocumentTitle

        Dim title As String = _documentTitle

        ServerInfoDebug.Text = title

        ' While PlayButton shows a busy state, "Update", or the title is locked, the server
        ' markers are not applied. The only changes then are re-enabling a disabled Update button,
        ' and turning "Game Running..." back into an enabled "Play" once the game has exited.
        If PlayButton.Text.Contains("Downloading") = True Or PlayButton.Text.Contains("Extracting") = True Or
        PlayButton.Text.Contains("Game Running") = True Or PlayButton.Text.Contains("Launching Game...") = True _
        Or title.Contains("Server:Locked") = True Or PlayButton.Text = "Update" Then
            If PlayButton.Enabled = False Then
                If PlayButton.Text = "Update" Then
                    PlayButton.Enabled = True
                    PlayButton.Refresh()
                End If
            End If

            If isGameRunning = False Then
                If PlayButton.Text = "Game Running..." Then
                    PlayButton.Text = "Play"
                    PlayButton.Enabled = True
                End If
            End If
        Else
            ' The flag makes the change happen once. Setting the text to "Update" fires
            ' PlayButton_TextChanged, which shows the update balloon.
            If title.Contains("UpdateAvailable") Then
                If Not isUpdateAvailable Then
                    isUpdateAvailable = True
                    PlayButton.Text = "Update"
                    PlayButton.Refresh()
                End If
            ElseIf title.Contains("can't be displayed") = True Or title.Contains("webpage was canceled") = True Then
                ServerInfo.CoreWebView2.Navigate(server)
            Else
                ' A normal title clears a pending update. The button is re-enabled only when no
                ' progress is showing (Value 0).
                If isUpdateAvailable Then
                    isUpdateAvailable = False
                    If PlayButton.Value = 0 Then
                        PlayButton.Enabled = True
                    End If
                    PlayButton.Refresh()
                End If
            End If
            ' Maintenance hides the play controls, capacity label and web view, and shows the
            ' error panel. Showing that panel also runs ServerErrorPanel_VisibleChanged.
            If title.Contains("Maintenance:InPlace") Then
                maintenance = True
                ServerOptionsStrip.Visible = False
                ServerErrorPanel.Visible = True
                ServerErrorPanel.BringToFront()
                PlayButton.Visible = False
                PlayButton.Refresh()
                ServerCapacity.Visible = False
                ServerInfo.Visible = False
            End If
            If title.Contains("Server:Offline") Then
                PlayButton.Text = "Server Offline"
                PlayButton.Refresh()
            ElseIf title.Contains("Server:Online") Then
                ' "Play" is restored only when there is no progress under way, and an "Update"
                ' label is kept as it is.
                If PlayButton.Text = "Update" Then
                    PlayButton.Refresh()
                Else
                    If PlayButton.Value = 0 Then
                        PlayButton.Text = "Play"
                    End If
                    PlayButton.Refresh()
                End If
            End If
        End If

        ' Whichever branch ran, a button that ends up reading "Play" is enabled.
        If PlayButton.Text = "Play" Then
            PlayButton.Enabled = True
            PlayButton.Refresh()
        End If

    End Sub


    Private Sub LogInLabel5_Click(sender As Object, e As EventArgs)
        Dim url As String = "discord://-/channels/100000000000000001/100000000000000002/100000000000000003"
        Process.Start(url)
    End Sub

    ''' <summary>
    ''' Clicking the balloon starts the download only while an update is actually pending.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(sender As Object, e As EventArgs) Handles NotifyIcon1.BalloonTipClicked
        If PlayButton.Text = "Update" Then
            DownloadUpdate()
        End If
    End Sub

    Private Sub StopToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem1.Click
        GameSpy.Stop()
        Me.Show()
    End Sub

    Private Sub StartToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StartToolStripMenuItem1.Click
        GameSpy.Start()

    End Sub

    ''' <summary>
    ''' Strips the "Players Online: " prefix, so "Players Online: 5/20" becomes "5/20" and shows as
    ''' "Playing with 5/20 players.". An empty or "0/20" count shows the menu presence with the
    ''' invite button instead.
    ''' </summary>
    Private Sub DiscordRPC_Tick(sender As Object, e As EventArgs) Handles DiscordRPC.Tick
        Dim playerCount As String = ServerCapacity.Text.Replace("Players Online: ", "").Trim

        If playerCount = "" OrElse playerCount = "0/20" Then
            Dim presence As New RichPresence()
            presence.Details = "Loading Game..."
            presence.State = "In the Menus"
            presence.Assets = New Assets() With {.LargeImageKey = "logo", .LargeImageText = "Apocalypse Revived"}
            presence.Buttons = New Global.DiscordRPC.Button() {New Global.DiscordRPC.Button() With {.Label = "Play H1Z1: Just Survive!", .Url = "https://discord.gg/ExampleInvite"}}
            rpc.SetPresence(presence)
        Else
            Dim presence As New RichPresence()
            presence.Details = "Playing with " & playerCount & " players."
            presence.State = "In-game"
            presence.Assets = New Assets() With {.LargeImageKey = "logo", .LargeImageText = "Apocalypse Revived"}
            rpc.SetPresence(presence)
            rpc.SetPresence(presence)
        End If

    End Sub

    ''' <summary>
    ''' Presence is cleared before the busy checks, so it is gone even when the close is cancelled.
    ''' Closing is refused while downloading, extracting or while the game runs.
    ''' Form1_FormClosingDebug handles the same event.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        rpc.ClearPresence()

        If isDownloading OrElse isExtracting Then
            e.Cancel = True


            NotifyIcon1.BalloonTipTitle = "Launcher"
            NotifyIcon1.BalloonTipText = "Launcher is busy preparing your game, please wait."
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
            NotifyIcon1.ShowBalloonTip(8000)
        ElseIf isGameRunning Then
            e.Cancel = True


            NotifyIcon1.BalloonTipTitle = "Launcher"
            NotifyIcon1.BalloonTipText = "Your game is open, please close the game before exiting this application."
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
            NotifyIcon1.ShowBalloonTip(8000)
        End If
    End Sub

    Private Sub DiscordButton_Click(sender As Object, e As EventArgs) Handles DiscordButton.Click
        Dim url As String = "https://discord.gg/ExampleInvite"
        Process.Start(url)
    End Sub

    ''' <summary>
    ''' The validated flag is saved before the install is prepared, so it persists even if
    ''' preparation fails.
    ''' </summary>
    Public Sub OwnershipConfirmed()
        My.Settings.ownershipValidated = True
        My.Settings.Save()
        If ManualValidationProcess.Visible = True Then
            ManualValidationProcess.Close()
        End If

        PrepareGameInstall()
    End Sub

    Private Sub LogInLabel10_DoubleClick(sender As Object, e As EventArgs)
        ServerInfo.CoreWebView2.Navigate("https://cloud.example/ApocalypseRevivedLauncher/?version=4.0.0.3")
    End Sub

    ''' <summary>
    ''' POP markers toggle the capacity label, and a title with neither marker leaves it unchanged.
    ''' The version check is a substring test, so the local version must appear right after "GV:";
    ''' otherwise, including when the marker is missing, UpdateAvailable becomes "TRUE".
    ''' </summary>
    Private Sub AppSettings_DocumentTitleChanged(sender As Object, e As EventArgs) Handles AppSettings.DocumentTitleChanged
        Dim DocumentTitle As String = AppSettings.DocumentTitle

        If DocumentTitle.Contains("POP:FALSE") Then
            ServerCapacity.Visible = False
        ElseIf DocumentTitle.Contains("POP:TRUE") Then
            ServerCapacity.Visible = True
        End If

        If DocumentTitle.Contains("GV:" & localGameVersion) Then
            UpdateAvailable.Text = "FALSE"
        Else
            UpdateAvailable.Text = "TRUE"
        End If
    End Sub

    Private Sub AppSettings_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs)

    End Sub

    ''' <summary>
    ''' Stopping the timer first makes this a one-shot attempt. Any download or parsing error is
    ''' swallowed and is not retried.
    ''' </summary>
    Private Sub WaitGameVersion_Tick(sender As Object, e As EventArgs) Handles WaitGameVersion.Tick
        WaitGameVersion.Stop()
        Try
            My.Computer.Network.DownloadFile(
                   "https://cloud.example/download/Z1Patch/gameversion.txt", Application.StartupPath & "\gameversion.txt")
            GetGameVersion()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ServerInfoDebug_TextChanged(sender As Object, e As EventArgs) Handles ServerInfoDebug.TextChanged
        ' Checks the "cannot be displayed" wording, which complements the "can't be displayed"
        ' check in the title handler.
        If ServerInfoDebug.Text.Contains("cannot be displayed") = True Or ServerInfoDebug.Text.Contains("webpage was canceled") = True Then
            ServerInfo.CoreWebView2.Navigate(server)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Hiding the error panel runs ServerErrorPanel_VisibleChanged, which clears the capacity label
    ''' and navigates the web view again before RetryCoreMetrics runs.
    ''' </summary>
    Private Sub RetryDodgeErrors_Click(sender As Object, e As EventArgs) Handles RetryDodgeErrors.Click
        ServerInfo.CoreWebView2.Reload()
        ServerErrorPanel.Visible = False
        GameToolBar.Visible = True
        ServerInfo.CoreWebView2.Reload()
        RetryCoreMetrics()
    End Sub

    ''' <summary>
    ''' Button text drives side effects. "Update" shows the balloon once per session through
    ''' hasShownUpdateNotification. "Update" and "Server Offline" stop launcher audio unless the
    ''' game runs. "Play" sets idle presence and starts WaitCheckForGame.
    ''' </summary>
    Private Sub PlayButton_TextChanged(sender As Object, e As EventArgs) Handles PlayButton.TextChanged
        If PlayButton.Text = "Update" Then
            If Not hasShownUpdateNotification Then
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Apocalypse Revived Launcher"
                NotifyIcon1.BalloonTipText = "A new update is available! Click here to Update."
                NotifyIcon1.ShowBalloonTip(5000)
                hasShownUpdateNotification = True
            End If

            If Not isGameRunning Then
                If AudioPlaying = True Then
                    My.Computer.Audio.Stop()
                    AudioPlaying = False
                End If
            End If
        ElseIf PlayButton.Text = "Server Offline" Then
            If Not isGameRunning Then
                If AudioPlaying = True Then
                    My.Computer.Audio.Stop()
                    AudioPlaying = False
                End If
            End If

        ElseIf PlayButton.Text = "Play" Then
            runningState = "IN:LAUNCHER:IDLE"
            StartRPC()
            WaitCheckForGame.Start()
        End If
    End Sub
    ''' <summary>
    ''' The security password and PIN are kept as a salted PBKDF2 hash, "salt:hash" in Base64.
    ''' </summary>
    Public Shared Function HashSecret(secret As String, Optional salt As Byte() = Nothing) As String
        ' A new random 16-byte salt is made only when none is passed. SecretMatches passes the
        ' stored salt back in to reproduce the same string.
        If salt Is Nothing Then
            salt = New Byte(15) {}
            Using rng = Security.Cryptography.RandomNumberGenerator.Create()
                rng.GetBytes(salt)
            End Using
        End If
        ' PBKDF2 with SHA-256 and 100,000 iterations gives a 32-byte key. The result is 24 Base64
        ' characters of salt, a colon, then 44 of hash. Base64 never contains ':', so splitting on
        ' it is unambiguous.
        Using pbkdf2 As New Security.Cryptography.Rfc2898DeriveBytes(secret, salt, 100000, Security.Cryptography.HashAlgorithmName.SHA256)
            Return Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(pbkdf2.GetBytes(32))
        End Using
    End Function

    Public Shared Function SecretMatches(secret As String, stored As String) As Boolean
        Dim parts = stored.Split(":"c)
        ' Re-hashes the candidate with the stored salt and compares the whole string. An empty or
        ' colon-free stored value gives False, while a salt that is not valid Base64 throws
        ' FormatException.
        Return parts.Length = 2 AndAlso HashSecret(secret, Convert.FromBase64String(parts(0))) = stored
    End Function

    ''' <summary>
    ''' Rules apply in order: at least 8 characters, not in the list (compared in lower case, so
    ''' "Password" is rejected), then one upper-case letter, one lower-case letter, one digit, and
    ''' one character that is neither, such as '!' or a space. "Passw0rd!" passes.
    ''' </summary>
    Private Function IsStrongPassword(password As String) As Boolean
        If password.Length < 8 Then Return False
        Dim commonPasswords() As String = {"password",
       "12345678",
       "123456789",
       "qwerty",
       "abc123",
       "letmein",
       "admin",
       "welcome",
       "login",
       "pass123"}
        If Array.IndexOf(commonPasswords, password.ToLower()) >= 0 Then Return False
        If Not password.Any(Function(c) Char.IsUpper(c)) Then Return False
        If Not password.Any(Function(c) Char.IsLower(c)) Then Return False
        If Not password.Any(Function(c) Char.IsDigit(c)) Then Return False
        If Not password.Any(Function(c) Not Char.IsLetterOrDigit(c)) Then Return False

        Return True
    End Function


    Private Sub LogInButton5_Click(sender As Object, e As EventArgs) Handles LogInButton5.Click
        If String.IsNullOrWhiteSpace(SecurePassTextBox.Text) Then
            MsgBox("Please enter a password.", MsgBoxStyle.Exclamation, "Empty Password")
            Return
        End If

        If Not IsStrongPassword(SecurePassTextBox.Text) Then
            MsgBox("Password is too weak. Requirements:" & vbCrLf &
               "â€¢ At least 8 characters" & vbCrLf &
               "â€¢ At least one UPPERCASE letter" & vbCrLf &
               "â€¢ At least one lowercase letter" & vbCrLf &
               "â€¢ At least one number (0-9)" & vbCrLf &
               "â€¢ At least one special character (!@#$%^&*)" & vbCrLf & vbCrLf &
               "Avoid common passwords like: password, 12345678, qwerty, etc.",
               MsgBoxStyle.Critical, "Weak Password")
            Return
        End If

        ' A PIN must be typed only when none is stored yet.
        If My.Settings.DigitPin = "" Then
            If MySecurePin.Text.Length <> 4 Then
                MsgBox("Please enter a 4-digit PIN.", MsgBoxStyle.Exclamation, "Pincode Missing")
                Return
            End If
        End If

        If My.Settings.DigitPin <> "" Then
            ' The stored value is already a hash, and the check below skips re-hashing it, so an
            ' existing PIN is kept as it is.
            MySecurePin.Text = My.Settings.DigitPin
        End If

        ' The password is re-hashed with a fresh salt every time, replacing any earlier one.
        My.Settings.SecurityPassword = HashSecret(SecurePassTextBox.Text)
        If My.Settings.DigitPin = "" Then My.Settings.DigitPin = HashSecret(MySecurePin.Text)
        My.Settings.Save()

        PasswordRequirementPanel.Visible = False
        SecurePassTextBox.Text = ""
        MsgBox("Security setup Completed.", MsgBoxStyle.Information, "Success")
        ' The toolbar collapses to height 0 and the progress resets, so OpenGameToolBar can grow
        ' it back one step per tick.
        GameToolBar.Size = New Point(1427, 0)
        ProgressBar1.Value = 0
        OpenGameToolBar.Start()

    End Sub

    Private Sub EditPassButton_Click(sender As Object, e As EventArgs) Handles EditPassButton.Click
        Dim password As String = ShowPasswordDialog("Enter your current security password to edit it:", "Edit Security Password")

        ' Blank input is ignored silently, and only a matching password reveals the requirement
        ' panel.
        If Not String.IsNullOrWhiteSpace(password) Then
            If SecretMatches(password, My.Settings.SecurityPassword) Then
                PasswordRequirementPanel.Visible = True
            Else
                MsgBox("Incorrect password entered. Access denied.", MsgBoxStyle.Critical, "Access Denied")
            End If
        End If
    End Sub

    Private Sub ServerPopulationGrabber_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs)
        populationRequestActive = True
        populationRequestStarted = DateTime.Now

    End Sub

    Private Sub SecurePassTextBox_MouseEnter(sender As Object, e As EventArgs) Handles SecurePassTextBox.MouseEnter

    End Sub

    Private Sub SecurePassTextBox_MouseLeave(sender As Object, e As EventArgs) Handles SecurePassTextBox.MouseLeave

    End Sub

    Private Sub UserAccountKey_MouseEnter(sender As Object, e As EventArgs) Handles UserAccountKey.MouseEnter

    End Sub

    Private Sub UserAccountKey_MouseLeave(sender As Object, e As EventArgs) Handles UserAccountKey.MouseLeave

    End Sub

    Private Sub DiscordButton_MouseEnter(sender As Object, e As EventArgs) Handles DiscordButton.MouseEnter
        DiscordButton.Image = My.Resources.Discord_icon_1
    End Sub

    Private Sub DiscordButton_MouseLeave(sender As Object, e As EventArgs) Handles DiscordButton.MouseLeave
        DiscordButton.Image = My.Resources.Discord_icon
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If My.Settings.accountkey = "" Then
            ManualValidationProcess.Show()
        End If
    End Sub

    Private Sub Button1_MouseEnter(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' No blank check here, so an empty entry is hashed and compared like any other. With no
    ''' password stored, SecretMatches returns False and access is denied.
    ''' </summary>
    Public Sub PerformLogin()
        Dim password As String = ShowPasswordDialog("Enter your security password to access the settings:", "Security Password Required")

        If SecretMatches(password, My.Settings.SecurityPassword) Then
            KeyGroupBox.Visible = True
            KeyGroupBox.BringToFront()
        Else
            MsgBox("Incorrect security password entered. Access denied.", MsgBoxStyle.Critical, "Access Denied")
        End If
    End Sub


    Private Sub LogInButton1_Click_1(sender As Object, e As EventArgs)
        ' Resets every setting to its default, saves that state and relaunches.
        My.Settings.Reset()
        My.Settings.Save()
        Application.Restart()
    End Sub

    Private Sub SettingsCog_Click(sender As Object, e As EventArgs) Handles SettingsCog.Click
        LauncherSettings.Show()
    End Sub

    Private Sub SettingsCog_MouseEnter(sender As Object, e As EventArgs) Handles SettingsCog.MouseEnter
        SettingsCog.BackgroundImage = My.Resources.settings_icon_1
    End Sub

    Private Sub SettingsCog_MouseLeave(sender As Object, e As EventArgs) Handles SettingsCog.MouseLeave
        SettingsCog.BackgroundImage = My.Resources.settings_icon
    End Sub

    Private Sub GameToolBar_VisibleChanged(sender As Object, e As EventArgs) Handles GameToolBar.VisibleChanged
        If GameToolBar.Visible = False Then
            ServerErrorPanel.Size = New Point(ServerErrorPanel.MaximumSize)
        End If
    End Sub

    ''' <summary>
    ''' The toolbar height tracks ProgressBar1.Value, growing by 1 per tick. Without accepted terms
    ''' the timer keeps ticking but changes nothing. At full height, a user with a password but no
    ''' PIN is sent to PinEntry in "setpin" mode.
    ''' </summary>
    Private Sub OpenGameToolBar_Tick(sender As Object, e As EventArgs) Handles OpenGameToolBar.Tick
        If ServerErrorPanel.Visible = True Then
            ServerErrorPanel.Visible = False
        End If

        If My.Settings.termsaccepted = True Then

            ProgressBar1.Increment(1)
            GameToolBar.Height = ProgressBar1.Value
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                OpenGameToolBar.Stop()

                If My.Settings.SecurityPassword = "" Then
                    Exit Sub
                End If

                If My.Settings.DigitPin = "" Then
                    PinEntry.Show()
                    PinEntry.requestedAction.Text = "setpin"
                    PinEntry.LoadAction()
                End If
            End If
        End If
    End Sub


    Private Sub ServerCapacity_TextChanged(sender As Object, e As EventArgs) Handles ServerCapacity.TextChanged

        ' When a visible error panel is hidden here, ServerErrorPanel_VisibleChanged clears this
        ' label and re-enters this handler. The checks below then read the cleared text, which
        ' hides ServerInfo and shows the loader.
        If ServerCapacity.Text.Contains("Error") Then
            ServerErrorPanel.Visible = True
            GameToolBar.Visible = False
        ElseIf Not ServerCapacity.Text.Contains("Error") Then
            ServerErrorPanel.Visible = False
            GameToolBar.Visible = True
            ' The null-conditional skips the reload when the web view has not created its core
            ' yet.
            ServerInfo.CoreWebView2?.Reload()
            Loader.Visible = False
            ServerInfo.Visible = True
        End If

        If ServerCapacity.Text = "" Or ServerCapacity.Text.Contains("Error") Then
            ServerInfo.Visible = False
        End If

        If ServerCapacity.Text = "" Then
            Loader.Visible = True
        Else
            Loader.Visible = False
        End If

        ServerOptionsStrip.Location = New Point(1233, 42)
    End Sub

    Private Sub BugButton_MouseEnter(sender As Object, e As EventArgs) Handles BugButton.MouseEnter
        BugButton.BackgroundImage = My.Resources.bug_icon_1
    End Sub

    Private Sub BugButton_MouseLeave(sender As Object, e As EventArgs) Handles BugButton.MouseLeave
        BugButton.BackgroundImage = My.Resources.bug_icon
    End Sub

    Private Sub BugButton_Click(sender As Object, e As EventArgs) Handles BugButton.Click
        Process.Start("https://bugs.example/tracker")
    End Sub


    Private Sub Waitforlogin_Tick(sender As Object, e As EventArgs) Handles waitforlogin.Tick
        Dim title As String = CurrentDocumentTitle

        ' Login is treated as complete once the cached page title contains the application's
        ' version string.
        If title.Contains(Application.ProductVersion) Then
            waitforlogin.Stop()
            My.Settings.DiscordLoggedIn = True
            My.Settings.Save()
            LetsPlay.Start()
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        My.Settings.SkinsLoaded = "0"
        My.Settings.Save()

        ' This test always succeeds after the line above, so each click leaves SkinsLoaded at "1"
        ' and the tracker position at 0,0.
        If My.Settings.SkinsLoaded = "0" Then
            My.Settings.SkinsLoaded = "1"
            My.Settings.TrackerX = "0"
            My.Settings.TrackerY = "0"
            My.Settings.Save()
        End If

        If Achievement_Tracker.Visible = True Then
            Achievement_Tracker.Location = New Point(0, 0)
            Achievement_Tracker.Focus()
        End If
    End Sub

    Private Sub PasswordRequirementPanel_VisibleChanged(sender As Object, e As EventArgs) Handles PasswordRequirementPanel.VisibleChanged
        ' With no password stored the panel is only moved. Otherwise it uses its minimum size when
        ' a PIN exists and its maximum size when one is still needed.
        If PasswordRequirementPanel.Visible Then
            If My.Settings.SecurityPassword = "" Then
                PasswordRequirementPanel.Location = New System.Drawing.Point(412, 690)
                Return
            End If

            If My.Settings.DigitPin <> "" Then
                PasswordRequirementPanel.Size = New Point(PasswordRequirementPanel.MinimumSize)
                PasswordRequirementPanel.Location = New System.Drawing.Point(537, 690)
            ElseIf My.Settings.DigitPin = "" Then
                PasswordRequirementPanel.Size = New Point(PasswordRequirementPanel.MaximumSize)
                PasswordRequirementPanel.Location = New System.Drawing.Point(412, 690)
            End If
        End If
    End Sub

    Private Sub LogInButton1_Click_2(sender As Object, e As EventArgs) Handles LogInButton1.Click
        MySecurePin.Text = ""
    End Sub

    Private Sub Btn0_Click(sender As Object, e As EventArgs) Handles Btn0.Click
        ' Each keypad button appends its Tag, and input stops at four characters. LogInButton1
        ' clears the entry.
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn0.Tag
    End Sub

    Private Sub Btn3_Click(sender As Object, e As EventArgs) Handles Btn3.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn3.Tag
    End Sub

    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn2.Tag
    End Sub

    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn1.Tag
    End Sub

    Private Sub Btn6_Click(sender As Object, e As EventArgs) Handles Btn6.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn6.Tag
    End Sub

    Private Sub Btn5_Click(sender As Object, e As EventArgs) Handles Btn5.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn5.Tag
    End Sub

    Private Sub Btn4_Click(sender As Object, e As EventArgs) Handles Btn4.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn4.Tag
    End Sub

    Private Sub Btn9_Click(sender As Object, e As EventArgs) Handles Btn9.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn9.Tag
    End Sub

    Private Sub Btn8_Click(sender As Object, e As EventArgs) Handles Btn8.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn8.Tag
    End Sub

    Private Sub Btn7_Click(sender As Object, e As EventArgs) Handles Btn7.Click
        If MySecurePin.Text.Length = 4 Then Exit Sub
        MySecurePin.Text &= Btn7.Tag
    End Sub

    Private Sub LogInButton6_Click(sender As Object, e As EventArgs) Handles LogInButton6.Click
        WorldServerErrorHandler.Visible = False
    End Sub

    Private Sub RetryDatabaseButton_Click(sender As Object, e As EventArgs) Handles RetryDatabaseButton.Click
        RetryDatabaseButton.Visible = False
        ' The button is reset to an enabled "Play" before PlayButtonPush, so the push starts from
        ' the idle state.
        PlayButton.Text = "Play"
        PlayButton.Enabled = True
        PlayButtonPush()
    End Sub

    Private Sub RetryDatabaseButton_VisibleChanged(sender As Object, e As EventArgs) Handles RetryDatabaseButton.VisibleChanged
        If RetryDatabaseButton.Visible Then
            ServerErrorPanel.Visible = False
        End If
    End Sub

    Private Sub ServerErrorPanel_VisibleChanged(sender As Object, e As EventArgs) Handles ServerErrorPanel.VisibleChanged
        If ServerErrorPanel.Visible Then
            ServerInfo.Visible = False
            AppServerStatusLabel.Text = "Something went wrong, please check your internet connection and try again."
            If My.Settings.termsaccepted Then
                TermsAndConditionsPanel.Visible = False
            End If
        ElseIf Not ServerErrorPanel.Visible Then
            ' Clearing the capacity label fires ServerCapacity_TextChanged, which shows the
            ' loader. Navigation waits until the web view is initialised.
            ServerCapacity.Text = ""
            ServerInfo.Visible = True

            If Not serverInfoWebViewInitialized Then
                Exit Sub
            End If
            ServerInfo.CoreWebView2.Navigate(server)
        End If
    End Sub

    Private Sub Form1_FormClosingDebug(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        System.Diagnostics.Debug.WriteLine("FORM1 CLOSING! Reason: " & e.CloseReason.ToString())
        ' Pauses in the debugger on any close, together with the other FormClosing handler.
        If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
    End Sub
End Class
