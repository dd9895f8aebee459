Partial Public Class Form1
    Inherits Form

    ''' <summary>The state of the Discord sign-in under way, sent back with its callback.</summary>
    Private authState As String = ""

    ''' <summary>
    ''' Starts a Discord sign-in in the ServerInfo web view: creates a random state value, loads the
    ''' login waiting page, obtains an access code off the UI thread, then sends the code and state
    ''' to the callback page.
    ''' </summary>
    Private Async Sub TriggerDiscordDesktopAppAuth()
        Dim applicationClientId As String = "YOUR_DISCORD_CLIENT_ID"
        Dim pageBaseUrl As String = "https://apocalypse-revived.example"
        Dim loginPageUrl As String = pageBaseUrl & "/L_oauth/login.php"
        Dim callbackUrl As String = pageBaseUrl & "/L_oauth/callback.php"

        ' 32 random bytes become 64 lowercase hex characters; BitConverter.ToString separates
        ' bytes with dashes, which are removed, and the value is kept in authState for the
        ' injected page script too.
        Dim stateBytes(31) As Byte
        Using rng = System.Security.Cryptography.RandomNumberGenerator.Create()
            rng.GetBytes(stateBytes)
        End Using
        authState = BitConverter.ToString(stateBytes).Replace("-", "").ToLowerInvariant()

        ' Each variable part is escaped with Uri.EscapeDataString so that an account key
        ' containing & or = cannot break the query string.
        Dim loginPageTarget As String = loginPageUrl &
            "?version=" & Uri.EscapeDataString(Application.ProductVersion) &
            "&viewing=new" &
            "&account=" & Uri.EscapeDataString(My.Settings.accountkey) &
            "&state=" & Uri.EscapeDataString(authState)

        Try
            ' The TaskCompletionSource turns the next NavigationCompleted event into an awaitable
            ' task; the handler is attached before Navigate so the event cannot be missed, and
            ' TrySetResult ignores any later completion.
            Dim loginPageLoadCompleted = New TaskCompletionSource(Of Boolean)()
            Dim loginCompletedHandler As EventHandler(Of Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs) = Nothing
            loginCompletedHandler = Sub(ignoredSender As Object, ignoredArgs As Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs)
                                        loginPageLoadCompleted.TrySetResult(ignoredArgs.IsSuccess)
                                    End Sub

            AddHandler ServerInfo.CoreWebView2.NavigationCompleted, loginCompletedHandler
            ServerInfo.CoreWebView2.Navigate(loginPageTarget)

            Dim loginPageLoaded As Boolean = Await loginPageLoadCompleted.Task
            ' The temporary handler is removed at once so later navigations leave this finished
            ' task alone; the form's own ServerInfo_NavigationCompleted handler still runs for
            ' every navigation.
            RemoveHandler ServerInfo.CoreWebView2.NavigationCompleted, loginCompletedHandler
            If Not loginPageLoaded Then
                Throw New Exception("The Discord login waiting page could not be loaded.")
            End If

            ' Task.Run keeps the UI thread free while CaptureDiscordDesktopAccessCode works with
            ' the client id; its result becomes the code parameter of the callback.
            Dim accessCode As String = Await Task.Run(Function() CaptureDiscordDesktopAccessCode(applicationClientId))

            ' The callback receives the same state value that was sent to the login page.
            Dim callbackNavigationUrl As String = callbackUrl & "?code=" & Uri.EscapeDataString(accessCode) & "&state=" & Uri.EscapeDataString(authState)
            ServerInfo.CoreWebView2.Navigate(callbackNavigationUrl)
            waitforlogin.Start()
            OpenGameToolBar.Start()
            DiscordOauth.Visible = False
        Catch ex As OperationCanceledException
            DiscordOauth.Visible = False
            OpenGameToolBar.Start()
            PlayButton.Value = 0
            PlayButton.Text = "Play"
            PlayButton.Enabled = True
            MsgBox("You cancelled the Discord Authorisation. Game launch was cancelled.", MsgBoxStyle.Information, "Cancelled")
        Catch ex As Exception
            DiscordOauth.Visible = False
            OpenGameToolBar.Start()
            PlayButton.Value = 0
            PlayButton.Text = "Play"
            PlayButton.Enabled = True
            MsgBox("Discord authentication failed: " & ex.Message, MsgBoxStyle.Critical, "Discord Authentication")
        End Try
    End Sub

    ''' <summary>
    ''' After each navigation of ServerInfo, if the page is Discord's login or authorize page,
    ''' injects script that asks a local Discord client for an authorization code over its WebSocket
    ''' and sends the page to the callback with it.
    ''' </summary>
    Private Async Sub ServerInfo_NavigationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs) Handles ServerInfo.NavigationCompleted
        Dim currentUrl As String = ServerInfo.Source.ToString()
        If currentUrl.StartsWith("https://discord.com/login") OrElse currentUrl.StartsWith("https://discord.com/oauth2/authorize") Then
            ' The script sets window.discordRpcTriggered so repeated completions on the same
            ' document run it only once; it tries ports 6463 to 6472 in turn, moving on only when
            ' a socket errors before READY, then sends AUTHORIZE with the identify scope and, on a
            ' reply carrying a code, navigates to the callback with the current authState.
            Dim rpcScript As String = "
        (function() {
            if (window.discordRpcTriggered) return;
            window.discordRpcTriggered = true;

            const clientId = 'YOUR_DISCORD_CLIENT_ID';
            const callbackUrl = 'https://apocalypse-revived.example/L_oauth/callback.php';

            function tryPort(port) {
                if (port > 6472) return;
                const ws = new WebSocket('ws://127.0.0.1:' + port + '/?v=1&client_id=' + clientId + '&encoding=json');
                let connected = false;

                ws.onmessage = function(event) {
                    const msg = JSON.parse(event.data);
                    if (msg.evt === 'READY') {
                        connected = true;
                        ws.send(JSON.stringify({
                            cmd: 'AUTHORIZE',
                            args: {
                                client_id: clientId,
                                scopes: ['identify']
                            },
                            nonce: 'auth_' + Date.now()
                        }));
                    }
                    if (msg.cmd === 'AUTHORIZE') {
                        if (msg.evt !== 'ERROR' && msg.data && msg.data.code) {
                            window.location.href = callbackUrl + '?code=' + encodeURIComponent(msg.data.code) + '&state=" & Uri.EscapeDataString(authState) & "';
                        }
                        ws.close();
                    }
                };
                ws.onerror = function() {
                    if (!connected) tryPort(port + 1);
                };
            }
            tryPort(6463);
        })();"
            Await ServerInfo.CoreWebView2.ExecuteScriptAsync(rpcScript)
        End If
    End Sub

    ''' <summary>
    ''' Creates the web view environment with its profile under the roaming ApplicationData folder
    ''' and hooks LaunchingExternalUriScheme so that external URI scheme launches reach
    ''' CoreWebView2_LaunchingExternalUriScheme.
    ''' </summary>
    Private Async Sub InitializeWebViewWithDiscordSupport()
        Dim environmentOptions As New Microsoft.Web.WebView2.Core.CoreWebView2EnvironmentOptions
        environmentOptions.AdditionalBrowserArguments = "--disable-features=BlockInsecurePrivateNetworkRequests,PrivateNetworkAccessSendPreflights,PrivateNetworkAccessRespectPreflightResults --allow-running-insecure-content"
        Dim userDataFolder As String = IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), "ApocalypseRevivedLauncher")
        Dim environment = Await Microsoft.Web.WebView2.Core.CoreWebView2Environment.CreateAsync(Nothing, userDataFolder, environmentOptions)
        Await ServerInfo.EnsureCoreWebView2Async(environment)
        AddHandler ServerInfo.CoreWebView2.LaunchingExternalUriScheme, AddressOf CoreWebView2_LaunchingExternalUriScheme
    End Sub

    ''' <summary>
    ''' Sets up ServerInfo with a profile folder under LocalAppData, falling back to roaming AppData
    ''' when that folder cannot be created or its permissions read, then loads the server panel; any
    ''' failure is explained to the user and the form closes.
    ''' </summary>
    Private Async Function InitializeServerInfoWebView() As Task
        Dim serverInfoUserDataFolder As String = IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData), "Apocalypse Revived", "Launcher", "WebView2", "ServerInfo")
        Try
            Try
                IO.Directory.CreateDirectory(serverInfoUserDataFolder)
                Dim dirInfo As New IO.DirectoryInfo(serverInfoUserDataFolder)
                ' The returned security object is not used; the call only has to succeed, and an
                ' exception here switches to the fallback folder.
                Dim dirSecurity As System.Security.AccessControl.DirectorySecurity = dirInfo.GetAccessControl()
                ' Accessing GetAccessControl() confirms we can read permissions on this folder, before we pass it to WebView2.
            Catch localAppDataAccessException As Exception
                ' LocalAppData is unavailable due to folder access issues; use AppData as a safer fallback for the WebView2 user data folder.
                serverInfoUserDataFolder = IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), "Apocalypse Revived", "WebView2", "ServerInfo")
                IO.Directory.CreateDirectory(serverInfoUserDataFolder)
            End Try

            Dim environment = Await Microsoft.Web.WebView2.Core.CoreWebView2Environment.CreateAsync(Nothing, serverInfoUserDataFolder)
            Await ServerInfo.EnsureCoreWebView2Async(environment)
            ' The flag is set only once the core is ready, before the title handler is attached
            ' and LoadServerPanel runs.
            serverInfoWebViewInitialized = True
            AddHandler ServerInfo.CoreWebView2.DocumentTitleChanged, AddressOf CoreWebView2_DocumentTitleChanged
            LoadServerPanel()
        Catch initializationException As Exception
            Dim startupErrorMessage As String = "Apocalypse Revived Server Info failed to initialize." & Environment.NewLine & Environment.NewLine & initializationException.Message
            If TypeOf initializationException Is Runtime.InteropServices.COMException Then
                Dim comException = DirectCast(initializationException, Runtime.InteropServices.COMException)
                ' ErrorCode is a signed Integer; masking with &HFFFFFFFFL widens it to a Long
                ' without the sign, so -1 prints as FFFFFFFF rather than a negative number.
                startupErrorMessage = startupErrorMessage & Environment.NewLine & Environment.NewLine & "HRESULT: 0x" & (comException.ErrorCode And &HFFFFFFFFL).ToString("X8")
            End If
            startupErrorMessage = startupErrorMessage & Environment.NewLine & Environment.NewLine &
                "Apocalypse Revived Server Info data folder:" & Environment.NewLine & serverInfoUserDataFolder
            MessageBox.Show(
                startupErrorMessage,
                "Apocalypse Revived Server Info Initialization Error",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
            ' Setting DialogResult to Cancel and closing ends this form; AppisReady checks for a
            ' missing CoreWebView2 afterwards.
            DialogResult = DialogResult.Cancel
            Close()
        End Try
    End Function


    ''' <summary>
    ''' Finishes start-up once Discord sign-in is done: records the login, prepares ServerInfo,
    ''' restores saved settings into the UI, starts timers and presence, and fetches or refreshes
    ''' gameversion.txt.
    ''' </summary>
    Public Async Sub AppisReady()

        My.Settings.DiscordLoggedIn = True
        ' Only on the first run (SkinsLoaded "0") is the tracker position reset to 0,0 and the
        ' flag set to "1", so later starts keep the saved coordinates.
        If My.Settings.SkinsLoaded = "0" Then
            My.Settings.SkinsLoaded = "1"
            My.Settings.TrackerX = "0"
            My.Settings.TrackerY = "0"
            My.Settings.Save()
        End If
        PopulationPollTimer.Start()
        PasswordRequirementPanel.Size = New Point(613, 258)

        SetRoundedCorners(16)
        Await InitializeServerInfoWebView()
        ' After a failed initialization the window is already closing and CoreWebView2 is Nothing.
        If ServerInfo.CoreWebView2 Is Nothing Then Return

        ' Turning off dev tools, default context menus and browser shortcuts stops the embedded
        ' page from behaving like a normal browser window.
        Dim webview = ServerInfo.CoreWebView2.Settings
        webview.AreDevToolsEnabled = False
        webview.AreDefaultContextMenusEnabled = False
        webview.AreBrowserAcceleratorKeysEnabled = False
        webview = Nothing
        TermsAndConditionsPanel.Size = New Point(1427, 617)

        ' Moves to the next background image, wrapping round: with three images, index 2 becomes 3
        ' and then 0.
        currentImage += 1
        If currentImage >= images.Length Then
            currentImage = 0
        End If
        If My.Settings.gamefolder <> "" Then
            LauncherSettings.GameFolderLocation.Text = My.Settings.gamefolder
        End If
        If My.Settings.accountkey <> "" Then
            UserAccountKey.Text = My.Settings.accountkey
        End If


        GameSpy.Start()
        ServerCapacity.Visible = True
        MoveOptionsPane()
        PrepareBackgroundWorker()
        PasswordSecurityToolTip.SetToolTip(SecurePassTextBox, "Enter your security password to access the settings.")
        If My.Settings.SecurityPassword = "" Then
            PasswordRequirementPanel.Visible = True
        End If
        FolderButtonToolTip.SetToolTip(LauncherSettings.FolderBrowserButton, "Open Game Folder Location")
        ToolTip1.SetToolTip(SettingsCog, "Open Launcher Settings")
        ToolTip1.SetToolTip(BugButton, "Found a bug? Click here to report it!")

        PasswordRequirementPanel.Location = New Point(412, 690)

        ' The idle state is set before StartRPC so that presence shows the launcher as idle.
        runningState = "IN:LAUNCHER:IDLE"
        StartRPC()

        ' A missing gameversion.txt is downloaded next to the executable unless ServerCapacity is
        ' blank or shows "Error"; GetGameVersion runs in both cases, except when the download
        ' throws, which ends the method.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\gameversion.txt") = False Then


            Try
                If ServerCapacity.Text.Contains("Error") = True Or ServerCapacity.Text = "" Then
                Else
                    My.Computer.Network.DownloadFile("https://cloud.apocalypse-revived.example/download/Z1Patch/gameversion.txt", Application.StartupPath & "\gameversion.txt")
                End If
            Catch ex As Exception
                Exit Sub
            End Try

            GetGameVersion()
        ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\gameversion.txt") Then
            ' An existing file is deleted and WaitGameVersion is started instead of reading the
            ' old copy here.
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\gameversion.txt")
            WaitGameVersion.Start()
        End If

    End Sub


End Class
