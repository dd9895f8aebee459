Imports System.IO
Imports System.IO.Compression

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' LetsPlay drives the launch as a step sequence: every tick adds one to PlayButton.Value, and
    ''' the new value picks the action, so the progress control doubles as the step counter. Steps
    ''' that wait on the user or on another component stop the timer, and the sequence resumes only
    ''' when LetsPlay is started again. Values with no branch, such as 12 to 49 and 51 to 86, only
    ''' advance, which works as a delay: at the 100 ms interval from step 1, going from 11 to 50
    ''' takes 39 ticks, about 3.9 seconds.
    ''' </summary>
    Private Sub LetsPlay_Tick(sender As Object, e As EventArgs) Handles LetsPlay.Tick

        ' The server status is read from the title once per tick; steps 6 to 8 test
        ' "Server:Offline" before "Server:Online", so a title holding both counts as offline.
        Dim RunningProgress As String = CurrentDocumentTitle
        PlayButton.Value += 1

        ' updates CurrentBar
        If PlayButton.Value = 1 Then

            ' Step 1: the sound is played only when an account key is already saved.
            If My.Settings.accountkey <> "" Then
                PlayAudio()
            End If

            ' GameSpy is stopped while the launch runs, so its tick does not rewrite or re-enable
            ' the button; step 100 starts it again.
            GameSpy.Stop()
            ' From here each step takes 100 ms until step 88 slows ticks to 250 ms and step 90 to
            ' one second.
            LetsPlay.Interval = 100
            PlayButton.Text = "Launching Game..."
            PlayButton.Refresh()

        ElseIf PlayButton.Value = 2 Then

            ' Step 2: with no saved account key the sequence halts and the key setup form is
            ' shown; PerformCancel returns the button to 0 from this pause.
            LetsPlay.Stop()
            If My.Settings.accountkey = "" Then
                SetupAccountKey.Show()
            ElseIf My.Settings.accountkey <> "" Then
                LetsPlay.Start()
            End If
        ElseIf PlayButton.Value = 3 Then
            ' Step 3: if the Discord login is not done, the sequence stays stopped with the OAuth
            ' panel shown, the toolbar collapsed to zero height and ProgressBar1 cleared while
            ' desktop authorization runs.
            LetsPlay.Stop()
            If My.Settings.DiscordLoggedIn = True Then
                LetsPlay.Start()

            ElseIf My.Settings.DiscordLoggedIn = False Then
                DiscordOauth.Visible = True
                GameToolBar.Size = New Point(1427, 0)
                ProgressBar1.Value = ProgressBar1.Minimum
                TriggerDiscordDesktopAppAuth()
            End If
        ElseIf PlayButton.Value = 4 Then

            ' Step 4 only restarts the timer, which begins a fresh interval before step 5.
            LetsPlay.Stop()
            LetsPlay.Start()
        ElseIf PlayButton.Value = 5 Then
            ' Step 5 jumps to 11, so steps 6 to 10 are skipped on this path and the next tick
            ' gives 12.
            PlayButton.Value = 11

        ElseIf PlayButton.Value = 6 Then

            ' Steps 6, 7 and 8 run the same check. Offline: a balloon is shown and the timer stays
            ' stopped with the button reading "Server Offline". Online, or no status but a network
            ' present: the sequence continues. No network: the button goes back to 0 and "Play".
            LetsPlay.Stop()
            If RunningProgress.Contains("Server:Offline") = True Then


                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
                NotifyIcon1.BalloonTipText = "Game Server is Offline"
                NotifyIcon1.ShowBalloonTip(5000)
                PlayButton.Text = "Server Offline"
            ElseIf RunningProgress.Contains("Server:Online") Then
                LetsPlay.Start()


            ElseIf My.Computer.Network.IsAvailable = True Then
                LetsPlay.Start()

            ElseIf My.Computer.Network.IsAvailable = False Then

                MsgBox("It appears you have no Internet connection, this game requires the internet to play.", MsgBoxStyle.Critical, "No Internet")
                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Refresh()

            Else
                MsgBox("Something appears to have gone wrong, and the Launcher cannot start. Please Uninstall the Launcher and reinstall it. It is also likely your game files got corrupted, so we have deleted these for you automatically.", MsgBoxStyle.Critical, "Game Launch Failure")

                ' The game folder and everything in it is removed before the button is reset.
                If My.Computer.FileSystem.DirectoryExists(My.Settings.gamefolder) Then
                    My.Computer.FileSystem.DeleteDirectory(My.Settings.gamefolder, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Refresh()

            End If
        ElseIf PlayButton.Value = 7 Then


            LetsPlay.Stop()
            If RunningProgress.Contains("Server:Offline") = True Then


                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
                NotifyIcon1.BalloonTipText = "Game Server is Offline"
                NotifyIcon1.ShowBalloonTip(5000)
                PlayButton.Text = "Server Offline"
            ElseIf RunningProgress.Contains("Server:Online") Then
                LetsPlay.Start()


            ElseIf My.Computer.Network.IsAvailable = True Then
                LetsPlay.Start()

            ElseIf My.Computer.Network.IsAvailable = False Then

                MsgBox("It appears you have no Internet connection, this game requires the internet to play.", MsgBoxStyle.Critical, "No Internet")
                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Refresh()

            Else
                MsgBox("Something appears to have gone wrong, and the Launcher cannot start. Please Uninstall the Launcher and reinstall it. It is also likely your game files got corrupted, so we have deleted these for you automatically.", MsgBoxStyle.Critical, "Game Launch Failure")

                If My.Computer.FileSystem.DirectoryExists(My.Settings.gamefolder) Then
                    My.Computer.FileSystem.DeleteDirectory(My.Settings.gamefolder, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Refresh()

            End If

        ElseIf PlayButton.Value = 8 Then


            LetsPlay.Stop()
            If RunningProgress.Contains("Server:Offline") = True Then


                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
                NotifyIcon1.BalloonTipText = "Game Server is Offline"
                NotifyIcon1.ShowBalloonTip(5000)
                PlayButton.Text = "Server Offline"
            ElseIf RunningProgress.Contains("Server:Online") Then
                LetsPlay.Start()


            ElseIf My.Computer.Network.IsAvailable = True Then
                LetsPlay.Start()

            ElseIf My.Computer.Network.IsAvailable = False Then

                MsgBox("It appears you have no Internet connection, this game requires the internet to play.", MsgBoxStyle.Critical, "No Internet")
                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Refresh()

            Else
                MsgBox("Something appears to have gone wrong, and the Launcher cannot start. Please Uninstall the Launcher and reinstall it. It is also likely your game files got corrupted, so we have deleted these for you automatically.", MsgBoxStyle.Critical, "Game Launch Failure")

                If My.Computer.FileSystem.DirectoryExists(My.Settings.gamefolder) Then
                    My.Computer.FileSystem.DeleteDirectory(My.Settings.gamefolder, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                PlayButton.Value = 0
                PlayButton.Text = "Play"
                PlayButton.Refresh()

            End If

        ElseIf PlayButton.Value = 10 Then
            ' Step 10 hands over to the download chain: BackgroundWorker1 to 8 each fetch one
            ' file, each completion handler advances the value, and LetsPlay restarts only after
            ' the eighth finishes.
            LetsPlay.Stop()
            BackgroundWorker1.RunWorkerAsync()
        ElseIf PlayButton.Value = 50 Then
            ' Step 50 creates a new splash each time it is reached and leaves the timer running.
            activeSplash = New AntiCheatSplash

            activeSplash.ShowSplash()
        Else
            If PlayButton.Value = 87 Then
                ' Step 87: the timer is stopped and not restarted in this method, so the sequence
                ' waits here while server capacity is checked.
                LetsPlay.Stop()
                If My.Computer.FileSystem.FileExists(My.Settings.gamefolder & "\ClientStatus.xml") = True Then

                End If
                CheckServerCapacityLevels()
            ElseIf PlayButton.Value = 88 Then
                ' Step 88 slows the remaining steps to 250 ms a tick.
                LetsPlay.Interval = 250
            ElseIf PlayButton.Value = 89 Then
                ' Step 89 patches the two locale files in the game folder's Locale directory; any
                ' exception ends the launch with the button back at 0 and "Play" and the timer
                ' left stopped.
                LetsPlay.Stop()
                Try
                    Dim localePath As String = System.IO.Path.Combine(My.Settings.gamefolder, "Locale")
                    Dim dataFile As String = System.IO.Path.Combine(localePath, "en_us_data.dat")
                    Dim dirFile As String = System.IO.Path.Combine(localePath, "en_us_data.dir")

                    PatchLocaleFiles(dataFile, dirFile)
                Catch ex As Exception
                    MessageBox.Show("The locale patch failed:" & Environment.NewLine & Environment.NewLine & ex.Message, "Patch Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    PlayButton.Text = "Play"
                    PlayButton.Value = 0
                    PlayButton.Enabled = True
                    PlayButton.Refresh()
                    Exit Sub
                End Try
                LetsPlay.Start()
            End If
        End If
        ' This block is separate from the chain above, so values 90, 91 and 100 are matched after
        ' it; the two sets of values never overlap.
        If PlayButton.Value = 90 Then
            ' Step 90: the current capacity text becomes the baseline for OnPopulationChanged, and
            ' removing the handler before adding it keeps exactly one subscription even if this
            ' step runs again.
            CurrentPopulation = ServerCapacity.Text
            RemoveHandler ServerCapacity.TextChanged, AddressOf OnPopulationChanged
            AddHandler ServerCapacity.TextChanged, AddressOf OnPopulationChanged
            ' RPCv2 is stopped and DiscordRPC started before the game is launched; GameSpy does
            ' the reverse when the game exits.
            RPCv2.Stop()
            lastRpcRunningState = ""
            Me.DiscordRPC.Start()
            LaunchGame()
            ' At one second a tick, step 91 follows about a second after launch and step 100 about
            ' ten seconds after.
            LetsPlay.Interval = 1000
        ElseIf PlayButton.Value = 91 Then
            ' Step 91 loads a blank page into UpdateCapacity and blocks further navigation;
            ' GameSpy allows it again once the game has exited.
            UpdateCapacity.Navigate("about:blank")
            UpdateCapacity.AllowNavigation = False
            Login()
        ElseIf PlayButton.Value = 100 Then
            ' Step 100 ends the sequence: the button returns to 0 and "Play", the Tag is marked so
            ' GameSpy stops itself after the game exits, and LetsPlay's interval goes back to 100
            ' ms for the next launch.
            LetsPlay.Stop()
            PlayButton.Text = "Play"
            PlayButton.Value = 0
            PlayButton.Enabled = 1
            PlayButton.Tag = "Game Running"
            PlayButton.Refresh()
            GameSpy.Start()
            LetsPlay.Interval = 100
        End If
    End Sub
    ''' <summary>
    ''' Returns the button to its idle state and closes the account key form, leaving LetsPlay
    ''' stopped so a paused launch is abandoned.
    ''' </summary>
    Public Sub PerformCancel()

        PlayButton.Text = "Play"
        PlayButton.Value = 0
        PlayButton.Enabled = 1
        PlayButton.Refresh()
        SetupAccountKey.Close()


    End Sub

    ''' <summary>
    ''' Runs on every ServerCapacity text change after step 90, but acts only once the text differs
    ''' from the snapshot taken there. It then unsubscribes itself, so it fires once per launch, and
    ''' starts the achievement timer at 120000 ms, two minutes.
    ''' </summary>
    Private Sub OnPopulationChanged(sender As Object, e As EventArgs)
        If CurrentPopulation <> ServerCapacity.Text Then


            RemoveHandler ServerCapacity.TextChanged, AddressOf OnPopulationChanged
            AchievementTimer.Interval = 120000
            AchievementTimer.Start()
            BuildPlayerData()

        End If
    End Sub

    ''' <summary>
    ''' Closes the key panel and leaves the key masked again, whatever state LogInButton2 left it
    ''' in.
    ''' </summary>
    Private Sub LogInButton4_Click(sender As Object, e As EventArgs) Handles LogInButton4.Click
        KeyGroupBox.Visible = False
        If UserAccountKey.UseSystemPasswordChar = False Then
            UserAccountKey.UseSystemPasswordChar = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Builds and shows a modal, top-most masked input box; AcceptButton and CancelButton map Enter
    ''' to OK and Escape to Cancel. The typed text is returned on OK, while Cancel or closing the
    ''' window returns an empty string, so a caller cannot tell a cancel from an empty entry.
    ''' </summary>
    Private Function ShowPasswordDialog(prompt As String, title As String) As String
        Dim inputForm As New Form()
        inputForm.Width = 450
        inputForm.Height = 180
        inputForm.Text = title
        inputForm.StartPosition = FormStartPosition.CenterParent
        inputForm.TopMost = True
        inputForm.FormBorderStyle = FormBorderStyle.FixedDialog
        inputForm.MaximizeBox = False
        inputForm.MinimizeBox = False
        inputForm.Icon = Me.Icon

        'Prompt label
        Dim lblPrompt As New Label()
        lblPrompt.Text = prompt
        lblPrompt.Left = 20
        lblPrompt.Top = 20
        lblPrompt.Width = 400
        lblPrompt.Height = 40
        lblPrompt.AutoSize = False

        'Input textbox
        Dim txtPassword As New TextBox()
        txtPassword.Left = 20
        txtPassword.Top = 65
        txtPassword.Width = 400
        txtPassword.Height = 25
        txtPassword.PasswordChar = "*"c

        'OK button
        Dim btnOk As New Button()
        btnOk.Text = "OK"
        btnOk.Left = 255
        btnOk.Top = 105
        btnOk.Width = 80
        btnOk.DialogResult = DialogResult.OK

        'Cancel button
        Dim btnCancel As New Button()
        btnCancel.Text = "Cancel"
        btnCancel.Left = 340
        btnCancel.Top = 105
        btnCancel.Width = 80
        btnCancel.DialogResult = DialogResult.Cancel

        inputForm.Controls.Add(lblPrompt)
        inputForm.Controls.Add(txtPassword)
        inputForm.Controls.Add(btnOk)
        inputForm.Controls.Add(btnCancel)
        inputForm.AcceptButton = btnOk
        inputForm.CancelButton = btnCancel

        Dim result As DialogResult = inputForm.ShowDialog()
        Return If(result = DialogResult.OK, txtPassword.Text, "")
    End Function

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Toggles whether the account key box shows its text or masks it.
    ''' </summary>
    Private Sub LogInButton2_Click(sender As Object, e As EventArgs) Handles LogInButton2.Click
        If UserAccountKey.UseSystemPasswordChar = True Then
            UserAccountKey.UseSystemPasswordChar = False
            Exit Sub
        ElseIf UserAccountKey.UseSystemPasswordChar = False Then
            UserAccountKey.UseSystemPasswordChar = True
            Exit Sub
        End If
    End Sub

    Private Sub LogInButton3_Click(sender As Object, e As EventArgs) Handles LogInButton3.Click
        ' Whatever is in the box is saved, even an empty string, and an empty key makes step 2
        ' show the key setup form again on the next launch.
        My.Settings.accountkey = (UserAccountKey.Text)
        My.Settings.Save()
        KeyGroupBox.Visible = False
        If UserAccountKey.UseSystemPasswordChar = False Then
            UserAccountKey.UseSystemPasswordChar = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Each of the eight workers downloads one file into the game folder. Every exception is
    ''' swallowed, so the completion handler still runs and the chain moves on even when a file did
    ''' not arrive.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/UserOptions.ini", My.Settings.gamefolder & "\UserOptions.ini")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork


        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/ClientConfig.ini", My.Settings.gamefolder & "\ClientConfig.ini")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/H1Z1_BE.exe", My.Settings.gamefolder & "\H1Z1_BE.exe")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub BackgroundWorker4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork


        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/InputProfile_Default.xml", My.Settings.gamefolder & "\InputProfile_Default.xml")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub BackgroundWorker5_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker5.DoWork
        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/H1EmuVoiceClient.exe", My.Settings.gamefolder & "\H1EmuVoiceClient.exe")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub BackgroundWorker6_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker6.DoWork
        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/H1Z1_FP.exe", My.Settings.gamefolder & "\H1Z1_FP.exe")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub BackgroundWorker7_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker7.DoWork
        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/logo.bmp", My.Settings.gamefolder & "\logo.bmp")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub BackgroundWorker8_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker8.DoWork
        Try
            My.Computer.Network.DownloadFile("https://docs.launcher-files.example/download/z1/lz4.dll", My.Settings.gamefolder & "\lz4.dll")
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The completion handlers start the workers one after another, never in parallel, each adding
    ''' one to PlayButton.Value. Started from step 10, seven increments give 17, and the tick after
    ''' worker 8 restarts LetsPlay gives 18.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker2.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker3.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker4.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker4_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker5.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker5_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker5.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker6.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker6_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker6.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker7.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker7_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker7.RunWorkerCompleted
        PlayButton.Value += 1
        BackgroundWorker8.RunWorkerAsync()

    End Sub
    Private Sub BackgroundWorker8_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker8.RunWorkerCompleted
        ' The last handler adds nothing; it hands control back to LetsPlay, whose own tick
        ' supplies the next increment.
        LetsPlay.Start()

    End Sub
    ''' <summary>
    ''' Streams the archive to the temp folder in 8 KB blocks, then unpacks every entry into the
    ''' game folder, reporting progress for both phases. isDownloading and isExtracting mark the
    ''' current phase and are cleared in Finally whatever the outcome. Cancellation is checked
    ''' before each block and each entry. Cancelling or an exception leaves the temporary zip in
    ''' place, because it is deleted only after a full extraction.
    ''' </summary>
    Private Sub DownloadGameWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DownloadGameWorker.DoWork
        Dim worker = DirectCast(sender, System.ComponentModel.BackgroundWorker)
        Dim zipUrl As String = "https://cloud.launcher-files.example/download/Z1Patch/H1Z1.zip"
        Dim tempPath As String = IO.Path.GetTempPath()
        Dim zipFilePath As String = IO.Path.Combine(tempPath, "H1Z1.zip")
        Dim extractPath As String = My.Settings.gamefolder

        Try
            isDownloading = True
            isExtracting = False

            worker.ReportProgress(0, "Downloading (0%)...")

            Using client As New System.Net.Http.HttpClient()
                ' ResponseHeadersRead returns once the headers arrive, so the body is read from
                ' the stream block by block instead of being held whole in memory; blocking on the
                ' tasks happens on the worker thread, not the UI thread.
                Using response = client.GetAsync(zipUrl, System.Net.Http.HttpCompletionOption.ResponseHeadersRead).GetAwaiter().GetResult()
                    response.EnsureSuccessStatusCode()
                    ' Without a Content-Length the total is 0, no download percentages are
                    ' reported, and the 0% text stays until extraction.
                    Dim totalBytes As Long = If(response.Content.Headers.ContentLength, 0L)

                    Using contentStream = response.Content.ReadAsStreamAsync().GetAwaiter().GetResult()
                        Using fileStream As New System.IO.FileStream(zipFilePath, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
                            Dim buffer(8191) As Byte
                            Dim totalRead As Long = 0
                            Dim bytesRead As Integer

                            While True
                                If worker.CancellationPending Then
                                    e.Cancel = True
                                    Return
                                End If
                                bytesRead = contentStream.Read(buffer, 0, buffer.Length)
                                If bytesRead = 0 Then Exit While

                                fileStream.Write(buffer, 0, bytesRead)
                                totalRead += bytesRead

                                If totalBytes > 0 Then
                                    ' Multiplying before dividing keeps the precision: 4,096 of
                                    ' 16,384 bytes gives 409,600 / 16,384 = 25.
                                    Dim percent As Integer = CInt((totalRead * 100L) / totalBytes)
                                    percent = Math.Min(100, percent)
                                    worker.ReportProgress(percent, $"Downloading ({percent}%)...")
                                End If
                            End While
                        End Using
                    End Using
                End Using
            End Using

            isDownloading = False
            isExtracting = True

            ' Progress starts again at 0 for the extraction phase.
            worker.ReportProgress(0, "Extracting...")

            If Not IO.Directory.Exists(extractPath) Then
                IO.Directory.CreateDirectory(extractPath)
            End If

            Using zip As ZipArchive = ZipFile.OpenRead(zipFilePath)
                Dim totalEntries As Integer = zip.Entries.Count
                Dim extractedCount As Integer = 0

                For Each entry As ZipArchiveEntry In zip.Entries
                    If worker.CancellationPending Then
                        e.Cancel = True
                        Return
                    End If

                    ' Entries with an empty Name are folder entries, so only the directory is
                    ' created.
                    If String.IsNullOrEmpty(entry.Name) Then
                        IO.Directory.CreateDirectory(ResolveEntryPath(extractPath, entry.FullName))
                    Else
                        Dim destinationPath As String = ResolveEntryPath(extractPath, entry.FullName)
                        Dim destinationDir As String = IO.Path.GetDirectoryName(destinationPath)
                        If Not String.IsNullOrEmpty(destinationDir) Then
                            IO.Directory.CreateDirectory(destinationDir)
                        End If
                        ' Existing files are overwritten, so running the download again refreshes
                        ' an installed game.
                        entry.ExtractToFile(destinationPath, True)
                    End If

                    extractedCount += 1
                    Dim percent As Integer = 0
                    If totalEntries > 0 Then
                        ' For example, 3 of 12 entries gives 300 / 12 = 25 percent.
                        percent = CInt(extractedCount * 100L / totalEntries)
                    End If
                    worker.ReportProgress(percent, $"Extracting ({percent}%)...")
                Next
            End Using

            If IO.File.Exists(zipFilePath) Then
                IO.File.Delete(zipFilePath)
            End If

        Finally
            isDownloading = False
            isExtracting = False
        End Try
    End Sub


    ''' <summary>
    ''' Turns an archive entry name into a full path under basePath, or throws. The base gets a
    ''' trailing separator first, so a base of C:\Games\Z does not accept C:\Games\Zed\file as a
    ''' match. An entry such as ..\x.dll resolves outside the base and fails the prefix test, and
    ''' the IOException ends the worker with e.Error set.
    ''' </summary>
    Private Function ResolveEntryPath(basePath As String, entryName As String) As String
        Dim fullBase As String = IO.Path.GetFullPath(basePath)
        If Not fullBase.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
            fullBase &= IO.Path.DirectorySeparatorChar
        End If
        Dim fullPath As String = IO.Path.GetFullPath(IO.Path.Combine(fullBase, entryName))
        If Not fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Archive entry '" & entryName & "' would be extracted outside the game folder.")
        End If
        Return fullPath
    End Function

    ''' <summary>
    ''' The same PlayButton.Value that LetsPlay uses as its step counter shows the percentage here,
    ''' clamped to 0 through Maximum.
    ''' </summary>
    Private Sub DownloadGameWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles DownloadGameWorker.ProgressChanged
        PlayButton.Value = Math.Min(PlayButton.Maximum, Math.Max(0, e.ProgressPercentage))

        If e.UserState IsNot Nothing Then
            PlayButton.Text = e.UserState.ToString()
            PlayButton.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Cancel and error reset the button and leave LetsPlay stopped. On success Value is reset to 0
    ''' before LetsPlay starts, so its first tick is step 1 and the launch begins right after the
    ''' install.
    ''' </summary>
    Private Sub DownloadGameWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DownloadGameWorker.RunWorkerCompleted
        PlayButton.Enabled = True

        If e.Cancelled Then
            MsgBox("Download cancelled.")
            PlayButton.Value = 0
        ElseIf e.Error IsNot Nothing Then
            MsgBox("Error occurred during download: " & e.Error.Message, MsgBoxStyle.Critical)
            PlayButton.Value = 0
        Else

            ' A "Server Offline" text set elsewhere is kept.
            If PlayButton.Text <> "Server Offline" Then
                PlayButton.Text = "Play"
                PlayButton.Refresh()
            End If

            PlayButton.Value = 0

            LetsPlay.Start()
        End If
    End Sub

    Private Sub ExitApplicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitApplicationToolStripMenuItem.Click
        Close()
    End Sub
    ''' <summary>
    ''' Polls for the game process. While it runs, the launcher hides and the Game form shows. On
    ''' the tick the process disappears, presence goes back to the launcher idle state. On every
    ''' tick without the game, Logout runs, achievement tracking stops and the button follows the
    ''' server status in the title. If the server goes offline while the game runs, the process is
    ''' killed and TimerGameRestart resumes polling 2.5 seconds later.
    ''' </summary>
    Private Sub GameSpy_Tick(sender As Object, e As EventArgs) Handles GameSpy.Tick
        Dim RunningProgress As String = CurrentDocumentTitle
        H1Z1 = Process.GetProcessesByName("H1Z1")

        gameRunningNow = (H1Z1.Length > 0)

        ' After 10 seconds a pending population request is marked failed and its 10 second window
        ' restarts.
        If gameRunningNow AndAlso populationRequestActive Then
            If (DateTime.Now - populationRequestStarted).TotalSeconds >= 10 Then
                populationRequestActive = False
                serverPopulationFailed = True
                populationRequestActive = True
                populationRequestStarted = DateTime.Now
            End If
        End If

        If gameRunningNow Then
            isGameRunning = True

            ' An "Update" text is left in place so a pending update stays visible.
            If PlayButton.Text = "Update" Then

            ElseIf PlayButton.Text <> "Game Running..." Then
                PlayButton.Text = "Game Running..."
                PlayButton.Enabled = False
                PlayButton.Refresh()
            End If

            Game.Show()
            Me.Hide()

        Else
            ' isGameRunning still holds the previous tick's result, so this block runs only on the
            ' tick the game exits.
            If isGameRunning = True Then

                Me.DiscordRPC.Stop()
                rpc.ClearPresence()
                runningState = "IN:LAUNCHER:IDLE"

                lastRpcRunningState = ""
                StartRPC()
                RPCv2.Start()

            End If
            isGameRunning = False

            Logout()

            AchievementTimer.Interval = 120000
            AchievementTimer.Stop()

            If Achievement_Tracker.Visible = True Then
                Achievement_Tracker.Close()
            End If
            If RunningProgress.Contains("Server:Online") = True Then

                ' This is the case to control the Play button text
                If PlayButton.Text.Contains("Downloading") OrElse
           PlayButton.Text.Contains("Extracting") OrElse
           PlayButton.Text.Contains("Launching Game") Then
                    ' This branch is reached while a download, extraction or launch is shown, and
                    ' the button stays disabled so another cannot start.
                    PlayButton.Enabled = False

                    PlayButton.Refresh()
                Else
                    If PlayButton.Text = "Update" Then
                    Else
                        PlayButton.Text = "Play"
                        PlayButton.Refresh()
                    End If
                    PlayButton.Enabled = True

                End If
            ElseIf RunningProgress.Contains("Server:Offline") = True Then
                PlayButton.Text = "Server Offline"
                PlayButton.Refresh()

            End If


            If Visible = False Then
                Me.Show()
            End If

            ' The Tag set at step 100 makes GameSpy stop once the game has closed, and navigation
            ' blocked at step 91 is allowed again.
            If PlayButton.Tag = "Game Running" Then
                GameSpy.Stop()
                If Not H1Z1.Length > 0 Then
                    UpdateCapacity.AllowNavigation = True
                    gameWasLaunchedByLauncher = False
                End If
            End If
        End If

        If RunningProgress.Contains("Server:Offline") = True Then

            If H1Z1.Length > 0 Then
                GameSpy.Stop()
                ' Only the first matching process is killed; the restart timer resumes polling,
                ' and the next tick takes the game-exit path.
                H1Z1(0).Kill()
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Apocalypse Revived"
                NotifyIcon1.BalloonTipText = "Server has gone Offline, check back soon."
                NotifyIcon1.ShowBalloonTip(8000)
                TimerGameRestart.Interval = 2500
                TimerGameRestart.Start()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Stopping first makes this timer fire once for each Start.
    ''' </summary>
    Private Sub TimerGameRestart_Tick(sender As Object, e As EventArgs) Handles TimerGameRestart.Tick
        TimerGameRestart.Stop()
        GameSpy.Start()

    End Sub

End Class
