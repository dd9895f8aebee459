' Shows the account's achievements page from the rewards site inside the Reward WebView2 control.
' On load it creates a WebView2 environment in a per-user data folder, navigates with the stored
' account key, and then turns off the default context menus. The page's title reports state: a
' title containing "Rewards:Disabled" closes the form. Timer1 closes the form when
' Achievement_Tracker is not visible, and an initialization failure is reported and also closes
' it.
Imports Microsoft.Web.WebView2.Core

Public Class Achievements

    Private _documentTitle As String = String.Empty
    ''' <summary>
    ''' This handler is attached only after EnsureCoreWebView2Async succeeds, so Reward.CoreWebView2
    ''' is set here. Every title change is checked again.
    ''' </summary>
    Private Sub CoreWebView2_DocumentTitleChanged(sender As Object, e As Object)
        _documentTitle = Reward.CoreWebView2.DocumentTitle

        If _documentTitle.Contains("Rewards:Disabled") Then
            ' Hiding first keeps the form off screen while the modal message is open.
            Me.Hide()
            MsgBox("Rewards are coming soon.", vbInformation, "Check back soon!")
            Close()
        End If
    End Sub
    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        Me.Close()
    End Sub

    Private Sub RefreshBtn_Click(sender As Object, e As EventArgs) Handles RefreshBtn.Click
        Reward.CoreWebView2.Navigate("https://rewards.example/rewards/achievements?akeycode=" & My.Settings.accountkey & "&lfapp=ApocalypseRevived&method=view&type=achievements")
    End Sub

    ''' <summary>
    ''' Stopping the timer before the modal box stops later ticks from opening more boxes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Not Achievement_Tracker.Visible Then
            Timer1.Stop()
            MsgBox("No character data found. Please ensure you have logged into the game and that your account key is valid.", vbInformation, "No Character Data")
            Me.Close()
        End If
    End Sub

    Private Async Function InitializeServerInfoWebView() As Task
        Dim webView2UserDataFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Apocalypse Revived", "Launcher", "WebView2", "Rewards")
        Try
            ' If creating the LocalApplicationData folder or reading its access control throws,
            ' the roaming ApplicationData path is used instead. A failure there reaches the outer
            ' Catch.
            Try
                IO.Directory.CreateDirectory(webView2UserDataFolder)

                Dim directoryInfo = New System.IO.DirectoryInfo(webView2UserDataFolder)
                Dim directorySecurity As System.Security.AccessControl.DirectorySecurity = directoryInfo.GetAccessControl()
            Catch ex As Exception
                webView2UserDataFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Apocalypse Revived", "WebView2", "Rewards")
                IO.Directory.CreateDirectory(webView2UserDataFolder)
            End Try
            ' A Nothing browser folder makes WebView2 use the installed runtime, with profile data
            ' kept in the chosen folder.
            Dim env = Await CoreWebView2Environment.CreateAsync(Nothing, webView2UserDataFolder)

            Await Me.Reward.EnsureCoreWebView2Async(env)

            AddHandler Reward.CoreWebView2.DocumentTitleChanged, AddressOf CoreWebView2_DocumentTitleChanged
            Reward.CoreWebView2.Navigate("https://rewards.example/rewards/achievements?akeycode=" & My.Settings.accountkey & "&lfapp=ApocalypseRevived&method=view&type=achievements")
        Catch ex As Exception
            Dim errorDetailsForMessageBoxBuilder As String = "Apocalypse Revived Rewards failed to initialize." + Environment.NewLine + Environment.NewLine + ex.Message

            If TypeOf ex Is System.Runtime.InteropServices.COMException Then
                Dim comException = DirectCast(ex, System.Runtime.InteropServices.COMException)
                ' The Long mask turns a negative ErrorCode into its unsigned value, so -2147024894
                ' prints as 0x80070002.
                errorDetailsForMessageBoxBuilder += Environment.NewLine + Environment.NewLine + "HRESULT: 0x" + (comException.ErrorCode And &HFFFFFFFFL).ToString("X8")
            End If

            errorDetailsForMessageBoxBuilder += Environment.NewLine + Environment.NewLine + "Apocalypse Revived Rewards data folder:" + Environment.NewLine + webView2UserDataFolder

            MessageBox.Show(errorDetailsForMessageBoxBuilder, "Apocalypse Revived Rewards Initialization Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Callers using ShowDialog see Cancel.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Function

    Private Async Sub Achievements_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Await InitializeServerInfoWebView()

        ' When creating the core failed, it stays Nothing, so the settings below are skipped.
        If Reward.CoreWebView2 Is Nothing Then
            Return
        End If

        With Reward.CoreWebView2.Settings
            .AreDefaultContextMenusEnabled = False
        End With

        ToolTip1.SetToolTip(Me.RefreshBtn, "Refresh")
        ToolTip2.SetToolTip(Me.CloseBtn, "Close")
    End Sub

End Class
