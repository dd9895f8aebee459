Imports System.Convert
Imports System.Diagnostics
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Net.Http
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports DiscordRPC
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json.Linq
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Async Sub PerformActionPlayButton()
        If Me.PlayButton.Text = "Update" Then
            DownloadUpdate()
            Return
        End If


        ' An empty setting means no folder was ever chosen; if the dialog is closed without a
        ' choice, SelectedPath stays blank and nothing further happens on this press.
        If My.Settings.gamefolder = "" Then
            FolderBrowserDialog1.ShowDialog()

            If Not String.IsNullOrWhiteSpace(FolderBrowserDialog1.SelectedPath) Then
                ' The chosen path is saved before installing, so later presses take the Else
                ' branch, and it is shown in LauncherSettings.GameFolderLocation as well.
                My.Settings.gamefolder = FolderBrowserDialog1.SelectedPath
                My.Settings.Save()
                LauncherSettings.GameFolderLocation.Text = My.Settings.gamefolder

                ' The presence state is set before StartRPC so that the rich presence reflects the
                ' install.
                runningState = "IN:LAUNCHER:INSTALLING"
                StartRPC()
                ContinueInstallation()
            End If

        Else
            Dim gameExecutable As String = Path.Combine(My.Settings.gamefolder, "H1Z1.exe")
            If File.Exists(gameExecutable) Then
                ' Refresh repaints the button at once, so the new label is visible before the
                ' asset check starts and the handler yields at the await.
                GameSpy.Stop()
                Me.PlayButton.Text = "Checking for updates..."
                Me.PlayButton.Refresh()

                ' Check for updates before launching the game
                Await CheckAndDownloadAssetUpdates()

                ' Proceed with the game launch after checking updates
                ContinueInstallation()
            Else
                ' Check if the PatchVersion is out-of-date, and trigger reinstallation if necessary
                Await ValidatePatchVersion()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Downloads the newest launcher installer from the link the API returns into DownloadFolder,
    ''' starts it and quits this launcher; network and other failures end quietly with the button
    ''' restored.
    ''' </summary>
    Public Async Sub DownloadUpdate()
        GameSpy.Stop()

        ' The flag blocks a second run while one is in progress, because the async Sub hands
        ' control back to the message loop at each await and the button can be pressed again.
        If Me.isUpdating Then
            Exit Sub
        End If

        Me.isUpdating = True

        Dim originalText As String = Me.PlayButton.Text

        Try
            ' 1. Fetch the current file link from the API.
            Me.PlayButton.Maximum = 100
            Me.PlayButton.Value = 0
            Me.PlayButton.Text = "Starting update..."
            Me.PlayButton.Invalidate()
            Me.PlayButton.Refresh()

            ' Id 1 selects which file link the API returns; a Nothing result covers both a false
            ' success flag and a missing url field.
            Dim fileUrl As String = Await GetFileUrlAsync(1)
            If String.IsNullOrEmpty(fileUrl) Then
                MessageBox.Show("Could not retrieve file URL.")
                Exit Sub
            End If

            ' 2. Ensure the download folder exists.
            Directory.CreateDirectory(DownloadFolder)
            ' The installer is saved under LauncherFileName, and FileMode.Create in the download
            ' step overwrites any earlier copy.
            Dim tempDownloadPath As String = Path.Combine(DownloadFolder, LauncherFileName)

            ' 3. Download with progress reporting.
            Await DownloadFileWithProgressAsync(fileUrl, tempDownloadPath)

            ' 4. Launch the newly downloaded installer.
            Try
                Dim psi As New ProcessStartInfo(tempDownloadPath) With {
                .UseShellExecute = True
                }
                ' UseShellExecute lets the shell start the downloaded file as it would on a
                ' double-click.
                Process.Start(psi)

                ' Exit the running launcher so that the new one can replace files if needed.
                Application.Exit()

            Catch ex As Exception
                MessageBox.Show("Update finished, but couldn't launch it: " & ex.Message)
                Exit Sub
            End Try

            Me.Close()
        Catch ex As HttpRequestException
            ' Network or HTTP error; ignored.

        Catch ex As Exception
            ' Other errors (e.g. writing downloaded file, parsing JSON); ignored.

        Finally
            ' Runs on every exit path, including the early Exit Sub returns, so a failed attempt
            ' leaves the button usable again with its earlier label.
            Me.isUpdating = False
            Me.PlayButton.Text = originalText
        End Try
    End Sub

    ''' <summary>
    ''' Calls ApiEndpoint with ?id=, parses the JSON reply and returns its url when success is true;
    ''' network and parse failures are rethrown as exceptions with user-facing messages, keeping the
    ''' original as the inner exception.
    ''' </summary>
    Private Async Function GetFileUrlAsync(id As Integer) As Task(Of String)
        ' Issue a GET to the endpoint to retrieve the JSON which contains the file URL.
        ' Expected response format:
        ' { "success": true, "url": "<file url>" }
        Dim getUrlApi As String = String.Format("{0}?id={1}", ApiEndpoint, id)
        Dim response As String
        Try
            response = Await UpdateClient.GetStringAsync(getUrlApi)
        Catch ex As HttpRequestException
            Throw New Exception("Could not reach the server. Check your connection or the endpoint URL.", ex)
        End Try

        Dim json As JObject
        Try
            json = JObject.Parse(response)
        Catch ex As Exception
            Throw New Exception("Server returned an unexpected response.", ex)
        End Try

        ' A missing or false success field takes the Else branch, because a Nothing Boolean?
        ' counts as False in an If.
        If json("success")?.Value(Of Boolean)() Then
            Return json("url")?.ToString()
        Else
            Dim serverError As String = json("error")?.ToString()
            ' When the server status already shows a problem (error panel visible, capacity blank
            ' or containing "Error") the server's message is not raised again; otherwise a
            ' non-empty error field is thrown, and an empty one gives Nothing.
            If ServerErrorPanel.Visible Or ServerCapacity.Text = "" Or ServerCapacity.Text.Contains("Error") Then
            Else
                If Not String.IsNullOrEmpty(serverError) Then
                    Throw New Exception(serverError)
                End If
            End If

            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Streams the response body to savePath in 8 KB chunks and updates PlayButton's value and text
    ''' as bytes arrive; EnsureSuccessStatusCode turns a non-2xx reply into an HttpRequestException.
    ''' </summary>
    Private Async Function DownloadFileWithProgressAsync(url As String, savePath As String) As Task
        ' Start downloading with HttpClient. Use ResponseHeadersRead so we can read the data stream progressively.
        Using response As HttpResponseMessage = Await UpdateClient.GetAsync(url, HttpCompletionOption.ResponseHeadersRead)
            response.EnsureSuccessStatusCode()

            ' Without a Content-Length header the value is -1, so progress falls back to a running
            ' counter that cannot show a percentage.
            Dim totalBytes As Long = response.Content.Headers.ContentLength.GetValueOrDefault(-1L)
            Dim canReportProgress As Boolean = (totalBytes > 0)

            Using contentStream As Stream = Await response.Content.ReadAsStreamAsync()
                Using fileStream As FileStream = New FileStream(savePath, FileMode.Create, FileAccess.Write, FileShare.None, 8192, True)
                    Dim buffer(8191) As Byte
                    Dim totalRead As Long = 0
                    Dim bytesRead As Integer
                    Dim prevVal As Integer = -1

                    While True
                        bytesRead = Await contentStream.ReadAsync(buffer, 0, buffer.Length)
                        If bytesRead = 0 Then Exit While

                        Await fileStream.WriteAsync(buffer, 0, bytesRead)
                        totalRead += bytesRead

                        If canReportProgress Then
                            ' Example: 1,234,567 of 2,000,000 bytes gives 61.73, truncated to 61;
                            ' the clamp keeps a body longer than the announced length at 100.
                            Dim newVal As Decimal = (CDec(totalRead) * 100D) / CDec(totalBytes)
                            Dim val As Integer = CInt(Math.Truncate(newVal))
                            If val > 100 Then val = 100
                            ' Repainting only when the whole percent changes keeps the loop from
                            ' redrawing after every 8 KB chunk.
                            If val <> prevVal Then
                                prevVal = val
                                Me.PlayButton.Value = val
                                Me.PlayButton.Text = $"Updating... {val}%"
                                Me.PlayButton.Invalidate()
                                Me.PlayButton.Refresh()
                            End If
                        Else
                            Dim mbDownloaded = Math.Round(CDbl(totalRead) / (1024 * 1024), 2)

                            ' The bar cycles once per 6.25 MB: each 64 KB adds one and Mod 100
                            ' wraps it; at 7,000,000 bytes, 7,000,000 \ 65,536 = 106, shown as 6,
                            ' with 6.68 MB in the text.
                            Dim newVal As Integer = CInt((totalRead \ (64 * 1024)) Mod 100)
                            If newVal <> prevVal Then
                                prevVal = newVal
                                Me.PlayButton.Value = newVal
                                Me.PlayButton.Text = $"Updating... ({mbDownloaded} MB)"
                                Me.PlayButton.Invalidate()
                                Me.PlayButton.Refresh()
                            End If
                        End If
                    End While


                    ' Reached once ReadAsync returns 0 at the end of the stream, so the bar ends
                    ' full even when no length was known.
                    Me.PlayButton.Value = 100
                    Me.PlayButton.Text = "Update Complete!"
                    Me.PlayButton.Invalidate()
                    Me.PlayButton.Refresh()
                End Using
            End Using
        End Using
    End Function


    ''' <summary>
    ''' Compares PatchVersion.txt in the game folder with the copy on the server, wiping and
    ''' recreating the folder when the local file is missing or the versions differ, then hands off
    ''' to ContinueInstallation.
    ''' </summary>
    Public Async Function ValidatePatchVersion() As Task
        Dim gameFolder As String = My.Settings.gamefolder
        Dim patchFile As String = Path.Combine(gameFolder, "PatchVersion.txt")
        Dim remoteUrl As String = "https://cloud.example/ApocalypseRevivedLauncher/PatchVersion.txt"

        ' Ensure the game folder exists; create if missing.
        If Not Directory.Exists(gameFolder) Then
            Directory.CreateDirectory(gameFolder)
        End If

        ' Check if the local PatchVersion.txt is missing.
        ' If missing, the installation is incomplete; delete and recreate the folder.
        If Not File.Exists(patchFile) Then
            ' A folder without PatchVersion.txt is treated as an incomplete install, so everything
            ' in it is removed recursively before installing again.
            Directory.Delete(gameFolder, True)
            Directory.CreateDirectory(gameFolder)
            Call ContinueInstallation()
            Exit Function
        End If

        ' Read the local patch version.
        Dim localVersion As String
        Try
            localVersion = File.ReadAllText(patchFile).Trim()
        Catch ex As Exception
            ' A read failure returns without calling ContinueInstallation, so the press has no
            ' further effect.
            Exit Function
        End Try

        ' Download the remote version file.
        Dim remoteVersion As String
        Try
            Using client As New HttpClient()
                ' The 15-second timeout bounds the wait; a timeout or HTTP error also returns
                ' without continuing.
                client.Timeout = TimeSpan.FromSeconds(15)
                remoteVersion = (Await client.GetStringAsync(remoteUrl)).Trim()
            End Using
        Catch ex As Exception
            Exit Function
        End Try

        ' Compare the local and remote versions.
        ' If they differ, delete the current installation folder and restart installation.
        If Not String.Equals(localVersion, remoteVersion, StringComparison.OrdinalIgnoreCase) Then
            Directory.Delete(gameFolder, True)
            Directory.CreateDirectory(gameFolder)
            Call ContinueInstallation()
        Else
            Call ContinueInstallation()
        End If
    End Function


End Class
