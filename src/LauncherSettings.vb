''' <summary>
''' Shows the launcher's settings window, loading its controls from My.Settings and writing each
''' user change straight back with My.Settings.Save. The stored game folder drives most of the form:
''' Load picks the folder button's mode from whether it is empty, and the move, locate and
''' context-menu handlers rewrite it and refresh the text box. Several actions hand control to
''' Form1, using its folder dialog, its web view, its play button state and its login or play
''' routines, usually after hiding or closing this form. A prompt panel, shown by one button and
''' dismissed or confirmed by two others, guards the reset that forces the game files to be checked
''' again.
''' </summary>
Public Class LauncherSettings

    Private Sub LauncherSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Show version information
        VersionText.Text = Application.ProductVersion


        ' Setting the label text here also fires ValidationText_TextChanged, which picks the
        ' matching colour.
        If My.Settings.ownershipValidated = True Then
            ValidationText.Text = "Validated"
        Else
            If My.Settings.ownershipValidated = False Then
                ValidationText.Text = "Not Validated"
            End If
        End If
        ' The confirmation panel is pinned to a fixed spot inside the form so it covers the same
        ' area each time it is shown.
        AreYouSurePrompt.Location = New Point(12, 49)

        'Set text value of GameFolderLocation to the value of My.Settings.gamefolder
        GameFolderLocation.Text = My.Settings.gamefolder
        'Check if the GameFolderLocation is empty, if it is, change text of LocateGameFolderButton to "...", otherwise change it to "Move Files..."
        If GameFolderLocation.Text = "" Then
            LocateGameFolderButton.Text = "..."
            LocateGameFolderButton.Size = New Point(25, 30)
        ElseIf GameFolderLocation.Text <> "" Then
            LocateGameFolderButton.Text = "Move Files..."
            LocateGameFolderButton.Size = New Point(100, 30)
        End If
        LocateGameFolderButton.Refresh()

        ToolTip1.SetToolTip(ForgotPass, "Forgot your Password? Click here to reset it.")
        ' Ticking the box here fires CheckBox1_CheckedChanged, which saves the setting again and
        ' navigates Form1's web view.
        If My.Settings.PlayerStats = "yes" Then
            CheckBox1.Checked = True
        End If

        ToolTip2.SetToolTip(LocateGameFolderButton, "Right-click me to locate your game files")
    End Sub

    Private Sub ValidationText_TextChanged(sender As Object, e As EventArgs) Handles ValidationText.TextChanged
        If ValidationText.Text = "Validated" Then
            ValidationText.ForeColor = Color.ForestGreen
        ElseIf ValidationText.Text = "Not Validated" Then
            ' This is the same dark red used for the folder box border on hover.
            ValidationText.ForeColor = Color.FromArgb(112, 3, 3)
        End If
    End Sub


    Private Sub LogInButton1_Click(sender As Object, e As EventArgs) Handles LogInButton1.Click
        Me.Close()
    End Sub

    Private Sub LogInButton2_Click(sender As Object, e As EventArgs) Handles LogInButton2.Click
        ' The checks run in a fixed order (security password, account key, Discord login,
        ' ownership), and only the first missing one is reported. On any failure the form stays
        ' hidden. Only when all four pass is it closed and Form1.PerformLogin called.
        Me.Hide()
        If My.Settings.SecurityPassword = "" Then
            MsgBox("You have not set a security password yet, please set one before accessing the settings.", MsgBoxStyle.Information, "Security Password Required")
        ElseIf My.Settings.SecurityPassword <> "" Then
            If My.Settings.accountkey = "" Then
                MsgBox("You have no Account Key set, please set one before accessing the settings.", MsgBoxStyle.Information, "Account Key Required")
            Else
                If My.Settings.DiscordLoggedIn = False Then
                    MsgBox("You are not logged into Discord, please log in before accessing the settings.", MsgBoxStyle.Information, "Discord Login Required")
                Else
                    If My.Settings.ownershipValidated = False Then
                        MsgBox("You have not validated your ownership of the game, please validate before accessing the settings.", MsgBoxStyle.Information, "Ownership Validation Required")
                    Else
                        Me.Close()
                        Form1.PerformLogin()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub LogInButton5_Click(sender As Object, e As EventArgs) Handles LogInButton5.Click
        AreYouSurePrompt.Visible = False
    End Sub

    Private Sub LogInButton4_Click(sender As Object, e As EventArgs) Handles LogInButton4.Click
        Dim patchVersionPath As String = IO.Path.Combine(My.Settings.gamefolder, "PatchVersion.txt")
        If IO.File.Exists(patchVersionPath) Then
            IO.File.WriteAllText(patchVersionPath, "0.0.0.0")
        End If

        AreYouSurePrompt.Visible = False
        Me.Close()

        ' When Form1's play button reads "Update", the updater next to the launcher executable is
        ' started and this app exits. Otherwise Form1 runs its normal play-button action.
        If Form1.PlayButton.Text = "Update" Then
            Process.Start(Application.StartupPath & "\Updater.exe")
            Application.Exit()
        Else
            Form1.PerformActionPlayButton()
        End If
    End Sub

    Private Sub LogInButton3_Click(sender As Object, e As EventArgs) Handles LogInButton3.Click
        AreYouSurePrompt.Visible = True
        AreYouSurePrompt.BringToFront()
    End Sub


    Private Sub FolderBrowserButton_MouseEnter(sender As Object, e As EventArgs)
        FolderBrowserButton.BackgroundImage = My.Resources.folder
    End Sub
    Private Sub FolderBrowserButton_MouseLeave(sender As Object, e As EventArgs)
        FolderBrowserButton.BackgroundImage = My.Resources.folder_1
    End Sub

    Private Sub GameFolderLocation_MouseEnter(sender As Object, e As EventArgs)
        GameFolderLocation.BorderColour = Color.FromArgb(112, 3, 3)
    End Sub

    Private Sub GameFolderLocation_MouseLeave(sender As Object, e As EventArgs)
        GameFolderLocation.BorderColour = Color.FromArgb(90, 3, 3)
    End Sub

    Private Sub FolderBrowserButton_Click(sender As Object, e As EventArgs) Handles FolderBrowserButton.Click
        ' An empty folder setting skips opening Explorer, but the form closes either way.
        If My.Settings.gamefolder <> "" Then Process.Start(My.Settings.gamefolder)
        Me.Close()
    End Sub

    Private Sub LocateGameFolderButton_Click(sender As Object, e As EventArgs) Handles LocateGameFolderButton.Click
        'Check if the text of LocateGameFolderButton is Move Files..., if it is then do below, otherwise let the user locate the folder
        If LocateGameFolderButton.Text = "Move Files..." Then
            'Display message to user telling them they are about to move their game folder
            MsgBox("You are moving the game folder to a new location. Please ensure that you have selected the correct folder, as this action cannot be undone.", MsgBoxStyle.Information, "Move Game Folder")
            'Prompt user to select a new folder location
            Dim result As DialogResult = Form1.FolderBrowserDialog1.ShowDialog()
            ' Cancelling the dialog, or confirming with a blank path, leaves the folder and the
            ' setting untouched.
            If result = DialogResult.OK Then
                If String.IsNullOrWhiteSpace(Form1.FolderBrowserDialog1.SelectedPath) Then
                    Exit Sub
                Else
                    ' The game goes into a fixed subfolder under the chosen path. For example,
                    ' choosing D:\Games gives D:\Games combined with that subfolder name, not
                    ' D:\Games itself.
                    Dim newGameFolder As String = IO.Path.Combine(Form1.FolderBrowserDialog1.SelectedPath, "H1Z1")
                    ' The form is hidden while MoveDirectory shows its own progress dialogs. With
                    ' UICancelOption.DoNothing, cancelling there does not throw: the setting only
                    ' follows once the old folder is gone.
                    Me.Hide()
                    My.Computer.FileSystem.MoveDirectory(GameFolderLocation.Text, newGameFolder, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                    Me.Show()
                    ' The setting changes only if the old folder no longer exists after the move.
                    ' The text box is then reloaded from the setting, so it shows the old or the
                    ' new path to match.
                    If Not IO.Directory.Exists(GameFolderLocation.Text) Then
                        My.Settings.gamefolder = newGameFolder
                        My.Settings.Save()
                    End If
                    GameFolderLocation.Text = My.Settings.gamefolder
                End If
            End If
        Else
            ' The If body is empty. Cancel or a blank path does nothing, and only a confirmed,
            ' non-blank selection is stored and shown.
            If Form1.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK OrElse String.IsNullOrWhiteSpace(Form1.FolderBrowserDialog1.SelectedPath) Then
            Else
                My.Settings.gamefolder = Form1.FolderBrowserDialog1.SelectedPath
                My.Settings.Save()
                GameFolderLocation.Text = My.Settings.gamefolder
            End If
        End If
    End Sub

    Private Sub LogInButton7_Click(sender As Object, e As EventArgs) Handles LogInButton7.Click
        'Reset the character profile settings
        My.Settings.SkinsLoaded = "0"
        My.Settings.Save()
        If My.Settings.SkinsLoaded = "0" Then
            My.Settings.SkinsLoaded = "1"
            My.Settings.TrackerX = "0"
            My.Settings.TrackerY = "0"
            My.Settings.Save()
        End If

    End Sub

    Private Sub ForgotPass_Click(sender As Object, e As EventArgs) Handles ForgotPass.Click
        Me.Hide()
        If My.Settings.DigitPin = "" Then
            MsgBox("You have not set a security pin yet, please set one before resetting your password.", MsgBoxStyle.Information, "Security Pin Required")
            ' PinEntry is shown before requestedAction is set, and LoadAction runs last so it
            ' reads "setpin" or "resetpassword". This form is closed afterwards either way.
            PinEntry.Show()
            PinEntry.requestedAction.Text = "setpin"
            PinEntry.LoadAction()
        ElseIf My.Settings.DigitPin <> "" Then
            MsgBox("You will now be prompted to enter your security pin to reset your password.", MsgBoxStyle.Information, "Security Pin Required")
            PinEntry.Show()
            PinEntry.requestedAction.Text = "resetpassword"
            PinEntry.LoadAction()
        End If
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The page request carries the product version, the stored account key and a hidestats
        ' value that follows the box: "yes" when ticked, "no" when cleared. The setting is saved
        ' before the web view navigates.
        If CheckBox1.Checked = True Then
            My.Settings.PlayerStats = "yes"
            My.Settings.Save()
            Form1.ServerInfo.CoreWebView2.Navigate("https://launcher.example/ApocalypseRevivedLauncher/?version=" & Application.ProductVersion & "&viewing=new&account=" & My.Settings.accountkey & "&hidestats=yes")
        ElseIf CheckBox1.Checked = False Then
            My.Settings.PlayerStats = "no"
            My.Settings.Save()
            Form1.ServerInfo.CoreWebView2.Navigate("https://launcher.example/ApocalypseRevivedLauncher/?version=" & Application.ProductVersion & "&viewing=new&account=" & My.Settings.accountkey & "&hidestats=no")
        End If
    End Sub

    ''' <summary>
    ''' The stored folder is cleared and saved first. A new one is kept only if the dialog is
    ''' confirmed with a non-blank path; otherwise the previous one is put back.
    ''' </summary>
    Private Sub LocateGameFilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocateGameFilesToolStripMenuItem.Click
        ' The earlier path is kept in a local first, because the stored value is blanked and saved
        ' before the dialog opens. That copy is the only way to put it back.
        Dim previousFolder As String = My.Settings.gamefolder
        My.Settings.gamefolder = ""
        My.Settings.Save()
        ' The form is hidden while Form1's folder dialog is open and shown again at the end on
        ' either outcome.
        Me.Hide()
        If Form1.FolderBrowserDialog1.ShowDialog() = DialogResult.OK AndAlso Not String.IsNullOrWhiteSpace(Form1.FolderBrowserDialog1.SelectedPath) Then
            My.Settings.gamefolder = Form1.FolderBrowserDialog1.SelectedPath
            My.Settings.Save()
            ' Only a successful pick updates the text box. On restore the box keeps whatever it
            ' showed before.
            GameFolderLocation.Text = My.Settings.gamefolder
        Else
            My.Settings.gamefolder = previousFolder
            My.Settings.Save()
        End If
        Me.Show()
    End Sub
End Class
