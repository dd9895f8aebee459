' Runs the launcher's online checks: verifying the saved account key against a remote API before
' the game install is prepared, probing the game server before loading its info and settings
' pages, polling player population on a timer, and confirming Steam ownership through a sign-in
' dialog. Failures are reported to the user by changing the play button, error panels and labels
' instead of propagating exceptions. GetReadyToPlay hands off to PrepareGameInstall only when the
' response carries valid = true. TryServerConnection awaits IsServerReachableAsync before it
' navigates. ValidateOwnerShip stops GameSpy for the sign-in and restarts it on each outcome it
' handles.
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DiscordRPC
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being an Async Sub, callers cannot await it; control returns to them at the first Await, and
    ''' the UI updates happen later on the UI thread. A key that is empty or only whitespace after
    ''' trimming ends the method silently.
    ''' </summary>
    Public Async Sub GetReadyToPlay()

        Dim accountKey As String = My.Settings.accountkey
        accountKey = accountKey.Trim()

        If String.IsNullOrWhiteSpace(accountKey) Then
            Exit Sub
        End If

        Clipboard.Clear()

        Try

            Using client As New System.Net.Http.HttpClient()
                client.Timeout = TimeSpan.FromSeconds(10)

                ' JSON payload
                Dim json As String = JsonConvert.SerializeObject(New With {.accounttoken = accountKey})
                Using content As New StringContent(json, Encoding.UTF8, "application/json")

                    ' Send POST request
                    Dim response As HttpResponseMessage = Await client.PostAsync("https://cloud.gamehost.example/ApocalypseRevivedLauncher/api-check", content)
                    Dim responseString As String = Await response.Content.ReadAsStringAsync()

                    ' A non-success status puts the UI into the same offline state as the catch
                    ' block below: the button is zeroed, disabled and relabelled, and the retry
                    ' and world-server error controls are shown.
                    If Not response.IsSuccessStatusCode Then
                        Beep()
                        LetsPlay.Stop()
                        PlayButton.Value = 0
                        PlayButton.Text = "Server Offline"
                        PlayButton.Enabled = False
                        ServerErrorPanel.Visible = False
                        PlayButton.Refresh()
                        RetryDatabaseButton.Visible = True
                        WorldServerErrorHandler.Visible = True
                        Exit Sub

                    Else
                        ' Parse JSON response
                        Dim respJson As JObject = JObject.Parse(responseString)
                        ' Reading as Boolean? means a missing "valid" field yields Nothing;
                        ' "Nothing = True" is then Nothing, which If treats as false, so the
                        ' failure message is shown.
                        Dim valid As Boolean? = respJson.Value(Of Boolean?)("valid")

                        If valid = True Then
                            PrepareGameInstall()
                        Else
                            MsgBox("Your account key could not be verified." & vbCrLf &
                           "Please try again later." & vbCrLf &
                           "Your saved account key has not been deleted.", MsgBoxStyle.Exclamation, "Validation Unsuccessful")
                            PlayButton.Enabled = True
                            PlayButton.Refresh()
                        End If

                    End If
                End Using
            End Using

        Catch ex As Exception
            ' Reached on the 10-second timeout, network failures, and response bodies that
            ' JObject.Parse rejects.
            Debug.WriteLine("Account validation failed: " & ex.Message)
            Beep()
            LetsPlay.Stop()
            PlayButton.Value = 0
            PlayButton.Text = "Server Offline"
            PlayButton.Enabled = False
            ServerErrorPanel.Visible = False
            PlayButton.Refresh()
            RetryDatabaseButton.Visible = True
            WorldServerErrorHandler.Visible = True
            Exit Sub
        End Try
        ' Reached after both the valid and the invalid branch, so the button is re-enabled whether
        ' or not verification succeeded.
        PlayButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Only a 2xx status counts as reachable; redirects that end in an error, the 5-second timeout
    ''' and any exception all return False.
    ''' </summary>
    Private Async Function IsServerReachableAsync() As Task(Of Boolean)
        Try
            Using client As New HttpClient()
                client.Timeout = TimeSpan.FromSeconds(5)
                Dim response = Await client.GetAsync("https://gamehost.example")
                Return response.IsSuccessStatusCode
            End Using
        Catch ex As Exception
            Debug.WriteLine("Server check failed: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Chooses one of three states: no network, server reachable, or server unreachable. The
    ''' reachability request is only made when the network is available.
    ''' </summary>
    Public Async Sub TryServerConnection()

        Dim currentTitle = CurrentDocumentTitle

        ' Check internet connection
        If Not My.Computer.Network.IsAvailable Then
            ServerInfo.CoreWebView2.Navigate("about:blank")
            AppSettings.Navigate("about:blank")
            GameToolBar.Visible = False
            ServerErrorPanel.Visible = True
            AppServerStatusLabel.Text = "No Internet connection detected, please check your internet connection and try again."
        ElseIf Await IsServerReachableAsync() Then
            Try
                ServerInfo.CoreWebView2.Navigate(server)
                ' Escaping keeps spaces or "&" in the version from breaking the query string; for
                ' example, "1.0 beta" is sent as "1.0%20beta".
                Dim encodedGameVersion = System.Uri.EscapeDataString(localGameVersion)
                AppSettings.Navigate("https://cloud.gamehost.example/download/Z1Patch/appSettings.php?gv=" & encodedGameVersion)
                ServerErrorPanel.Visible = False
                GameToolBar.Visible = True
            Catch ex As Exception
                Debug.WriteLine("Error loading server info: " & ex.Message)
                ServerErrorPanel.Visible = True
                ' The maintenance flag only changes the wording when loading the pages throws.
                If maintenance = True Then
                    AppServerStatusLabel.Text = "Undergoing Server Maintenance"
                Else
                    AppServerStatusLabel.Text = "Error loading server information. Please try again."
                End If
            End Try
        Else
            ServerInfo.CoreWebView2.Navigate("about:blank")
            AppSettings.Navigate("about:blank")
            ' Unlike the no-network branch, this branch also hides the ServerInfo view.
            ServerInfo.Visible = False
            GameToolBar.Visible = False
            ServerErrorPanel.Visible = True
            AppServerStatusLabel.Text = "Internal Server error detected, The server appears to be unreachable. Please try again."
        End If

    End Sub

    ''' <summary>
    ''' Awaiting inside the handler keeps the poll on the UI thread, so PollPopulationAsync can set
    ''' the label directly.
    ''' </summary>
    Private Async Sub PopulationPollTimer_Tick(sender As Object, e As EventArgs) Handles PopulationPollTimer.Tick
        Await PollPopulationAsync()
    End Sub

    Private Async Function PollPopulationAsync() As Task
        Try
            Dim jsonStr As String = Await httpClient.GetStringAsync("https://cloud.gamehost.example/ApocalypseRevivedLauncher/server.capacity.php")
            ' A literal "null" body is treated the same as an empty one.
            If String.IsNullOrWhiteSpace(jsonStr) OrElse jsonStr = "null" Then
                ServerCapacity.Text = "Players Online: N/A"
                Exit Function
            End If
            Dim jsonObj = JObject.Parse(jsonStr)
            ' If either key is missing, the Value call throws and the label shows "Error". For
            ' example, {"populationNumber":12,"maxPopulationNumber":50} is displayed as "Players
            ' Online: 12/50".
            Dim pop As Integer = jsonObj("populationNumber").Value(Of Integer)()
            Dim maxPop As Integer = jsonObj("maxPopulationNumber").Value(Of Integer)()
            ServerCapacity.Text = $"Players Online: {pop}/{maxPop}"
            ' The options pane is repositioned only after a successful update, presumably because
            ' the label text length has changed.
            MoveOptionsPane()
        Catch ex As Exception
            ServerCapacity.Text = "Players Online: Error"
        End Try
    End Function


    Public Async Sub ValidateOwnerShip()
        If SetupAccountKey.Visible Then
            SetupAccountKey.Close()
        End If
        Using validationPrompt As New ValidationPopup
            ' Declining the popup resets the play button to blank and zero before any sign-in is
            ' attempted.
            If validationPrompt.ShowDialog() <> DialogResult.OK Then
                GameSpy.Start()
                PlayButton.Value = "0"
                PlayButton.Text = ""
                PlayButton.Refresh()
                Exit Sub
            End If
        End Using

        Using validateOwner As New oAuth
            ' GameSpy stays stopped while the sign-in dialog and the library check run, and is
            ' restarted on both ownership outcomes and when the sign-in is cancelled.
            GameSpy.Stop()

            ' Both an OK result and a non-Nothing verified ID are required; otherwise the Else
            ' branch resets the play button.
            If validateOwner.ShowDialog() = DialogResult.OK AndAlso validateOwner.VerifiedSteamId64 IsNot Nothing Then
                Dim steamChecker As New SteamLibraryChecker()

                ' The profile URL is built from the verified 64-bit ID, and the check is made
                ' against the numeric app ID passed here.
                Dim owns As Boolean = Await steamChecker.UserOwnsGame($"https://steamcommunity.com/profiles/{validateOwner.VerifiedSteamId64}", 295110)

                If owns Then
                    MsgBox("Thanks for confirming you own this game!", MsgBoxStyle.Information, "Validation Confirmed!")
                    OwnershipConfirmed()
                    GameSpy.Start()
                ElseIf Not owns Then
                    MsgBox("Sorry you cannot play this game as you don't own it on Steam. If you believe this is an error, please contact support.", MsgBoxStyle.Critical, "Ownership Validation Failed")
                    GameSpy.Start()
                End If
            Else
                GameSpy.Start()
                PlayButton.Value = "0"
                PlayButton.Text = ""
                PlayButton.Refresh()
            End If
        End Using
    End Sub

End Class
