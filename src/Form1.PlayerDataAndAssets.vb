Imports System.Net.Http
Imports System.IO
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Reflection.Emit
Imports System.Windows.Forms
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports System.IO.Compression
Imports System.Threading
Imports System.Diagnostics

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the auth key to the achievements endpoint through the shared client field, with
    ''' Uri.EscapeDataString keeping characters such as '&amp;' or '+' in the key from splitting the
    ''' query. The caller only learns of failure through the message box, because every exception is
    ''' caught here.
    ''' </summary>
    Public Async Function LoadPlayerAchievementsAsync(ByVal authKey As String) As Task
        ' Build a URL that includes the authKey as a query parameter.
        ' Make sure to URL-encode the authKey.
        Dim achievementsUrl As String = $"https://cloud.launcher-host.example/ApocalypseRevivedLauncher/data/check.achievements.php?authKey={Uri.EscapeDataString(authKey)}"
        Try

            ' GetAsync does not throw on an HTTP error status, so a 404 or 500 reply still reaches
            ' the debug line below. Only transport failures and timeouts reach the Catch.
            Dim response = Await client.GetAsync(achievementsUrl)

            Dim json = Await response.Content.ReadAsStringAsync()

            Debug.WriteLine("Achievements loaded successfully.")

        Catch ex As Exception
            MessageBox.Show($"Could not load achievements: {ex.Message}")
        End Try
    End Function

    ' Asynchronous method for asset checking and updating
    Public Async Function CheckAndDownloadAssetUpdates() As Task
        ' Works in two stages. A version-file comparison decides whether anything happens. Only on
        ' a mismatch is the asset feed fetched and each listed file checked by SHA-256. An empty
        ' gamefolder setting makes every path below relative to the current directory.
        Dim gameInstallFolder As String = My.Settings.gamefolder
        Dim assetsFolder As String = Path.Combine(gameInstallFolder, "Resources", "Assets")
        Dim feedUrl As String = "https://raw.githubusercontent.com/example-dev/Apocalypse-Revived-Assets/refs/heads/main/feed.json"
        Dim remoteVersionUrl As String = "https://cloud.launcher-host.example/ApocalypseRevivedLauncher/PatchVersion.txt"
        Dim localVersionFile As String = Path.Combine(gameInstallFolder, "PatchVersion.txt")
        Try

            ' 1. CHECK PATCH VERSION
            Dim remotePatchVersion As String
            ' A short-lived client with its own 15-second timeout, so a stalled version server
            ' fails into the Catch quickly. GetStringAsync throws on a non-success status. Trim
            ' lets a remote "1.4\n" match a local "1.4".
            Using versionClient As New HttpClient()
                versionClient.Timeout = TimeSpan.FromSeconds(15)
                remotePatchVersion = (Await versionClient.GetStringAsync(remoteVersionUrl)).Trim()
            End Using

            ' A missing local file leaves an empty string, which differs from any non-empty remote
            ' version, so a fresh install always goes on to patching.
            Dim localPatchVersion As String = String.Empty
            If File.Exists(localVersionFile) Then
                localPatchVersion = File.ReadAllText(localVersionFile).Trim()
            End If

            If Not String.Equals(localPatchVersion, remotePatchVersion, StringComparison.OrdinalIgnoreCase) Then
                PlayButton.Text = "Patching game files (0%)..."
            Else
                ' Matching versions end the method here, so GameSpy.Start below is reached only on
                ' the patching path.
                Return
            End If

            ' 2. CHECK ASSETS (DELTA PATCHING)
            Dim feedJson As String
            Using feedClient As New HttpClient()
                feedClient.Timeout = TimeSpan.FromSeconds(20)
                feedJson = Await feedClient.GetStringAsync(feedUrl)
            End Using

            ' Malformed JSON throws into the Catch. If feed or Assets is Nothing, neither the
            ' version file is written nor GameSpy started, so the next run repeats the whole
            ' check.
            Dim feed As GameFeed = JsonConvert.DeserializeObject(Of GameFeed)(feedJson)

            If feed IsNot Nothing AndAlso feed.Assets IsNot Nothing Then
                If Not Directory.Exists(assetsFolder) Then Directory.CreateDirectory(assetsFolder)

                ' Delta Patching: Gather only what needs updating
                Dim assetsToDownload As New List(Of GameAsset)

                For Each asset In feed.Assets
                    Dim localFilePath As String = Path.Combine(assetsFolder, asset.Filename)

                    ' Filenames come from the remote feed. A name such as "..\..\x.dll", or an
                    ' absolute path, resolves outside the assets folder, so that entry is skipped
                    ' rather than hashed or downloaded.
                    If Not IsPathInsideFolder(assetsFolder, localFilePath) Then
                        Continue For
                    End If

                    If Not File.Exists(localFilePath) Then
                        assetsToDownload.Add(asset)
                    Else
                        Dim localHash = Me.GetSha256Hash(localFilePath)
                        ' Strips the "sha256:" prefix so "sha256:AB12..." compares against the
                        ' bare digest. The comparison below ignores case, so upper- and lower-case
                        ' hex digests match.
                        Dim remoteHash = asset.Hash.Replace("sha256:", "").Trim()

                        ' If the hashes don't match, the file is outdated or corrupted
                        If Not String.Equals(localHash, remoteHash, StringComparison.OrdinalIgnoreCase) Then
                            assetsToDownload.Add(asset)
                        End If
                    End If
                Next

                ' Start the Patch only if files actually need updating
                If assetsToDownload.Count > 0 Then
                    Dim downloadedCount As Integer = 0

                    ' Downloads run one at a time on one client, each file fully buffered and then
                    ' overwriting any existing copy. If a download fails partway, the replaced
                    ' files stay and the version file is not written. The next run therefore
                    ' rehashes and fetches only what still differs.
                    Using assetDownloadClient As New HttpClient()
                        For Each asset In assetsToDownload
                            Dim destinationPath As String = Path.Combine(assetsFolder, asset.Filename)
                            Dim fileBytes As Byte() = Await assetDownloadClient.GetByteArrayAsync(asset.Url)
                            File.WriteAllBytes(destinationPath, fileBytes)

                            downloadedCount += 1

                            ' Calculate and display progress percentage
                            Dim percentComplete As Integer = CInt(CSng(downloadedCount) / assetsToDownload.Count * 100)
                            PlayButton.Text = $"Patching game files ({percentComplete}%)..."
                        Next
                    End Using
                End If

                ' Save new version to disk ONLY after downloads succeed
                File.WriteAllText(localVersionFile, remotePatchVersion)

                ' Start GameSpy
                GameSpy.Start()
            End If

        Catch ex As Exception
            MessageBox.Show($"Could not patch game files: {ex.Message}")
        End Try
    End Function

    ''' <summary>
    ''' Both paths are normalised with GetFullPath, which resolves ".." segments. A separator is
    ''' appended to the base so that a base "C:\G\Assets" does not accept "C:\G\Assets2\x". An empty
    ''' base is treated as the current directory, and the prefix test ignores case.
    ''' </summary>
    Private Shared Function IsPathInsideFolder(ByVal baseFolder As String, ByVal candidatePath As String) As Boolean
        Dim baseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim candidateFull As String = Path.GetFullPath(candidatePath)
        Return candidateFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Fills the Achievement_Tracker labels and bars from the character endpoint. When the
    ''' Inventory form is visible, it also lists container contents there. Any exception is
    ''' swallowed by the empty Catch, which ends the update silently at that point.
    ''' </summary>
    Public Async Function FetchCharacterDataAsync(ByVal authKey As String) As Task
        Dim characterDataUrl As String = "https://cloud.launcher-host.example/ApocalypseRevivedLauncher/data/character.position.php"
        Dim finalUrl As String = $"{characterDataUrl}?authKey={Uri.EscapeDataString(authKey)}"
        Try

            Dim response = Await client.GetAsync(finalUrl)
            Dim json = Await response.Content.ReadAsStringAsync()

            Dim data As CharacterDataResponse = JsonConvert.DeserializeObject(Of CharacterDataResponse)(json)

            ' Process data...
            If data IsNot Nothing AndAlso data.Success Then
                ' A successful reply must include Position. Without it, the member access throws
                ' and the empty Catch stops the rest of the update, including the inventory
                ' listing.
                Achievement_Tracker.lblCharName.Text = data.CharacterName
                ' "F2" gives two decimals, so 123.4567 shows as "123.46".
                Achievement_Tracker.lblPosX.Text = data.Position.X.ToString("F2")
                Achievement_Tracker.lblPosY.Text = data.Position.Y.ToString("F2")
                Achievement_Tracker.lblPosZ.Text = data.Position.Z.ToString("F2")

                If data.Metrics IsNot Nothing Then
                    Achievement_Tracker.lblZombiesKilled.Text = data.Metrics.ZombiesKilled.ToString()
                    Achievement_Tracker.lblWildlifeKilled.Text = data.Metrics.WildlifeKilled.ToString()
                End If

                ' Update Health, Hunger, and Hydration progress bars if resources are present.
                If data.Resources IsNot Nothing Then
                    ' Convert each resource value (e.g., 95) to a percentage (e.g., 0.95).
                    Dim healthPercent As Double = data.Resources.HealthText / 100.0
                    Dim hungerPercent As Double = data.Resources.HungerText / 100.0
                    Dim thirstPercent As Double = data.Resources.Hydration / 100.0

                    ' Update the ProgressBar controls
                    Achievement_Tracker.Health.Value = CInt(healthPercent * 100)
                    ' Dividing by 100 and multiplying back returns the original number, so a
                    ' Hunger of 95 sets Value to 95. A value outside the bar's Minimum..Maximum
                    ' raises ArgumentOutOfRangeException, leaving the remaining bars unchanged.
                    Achievement_Tracker.Hunger.Value = CInt(hungerPercent * 100)
                    Achievement_Tracker.Hydration.Value = CInt(thirstPercent * 100)
                End If
            Else
                Dim errorMsg As String = If(data IsNot Nothing, data.ErrorMessage, "Unknown error")
            End If

            ' This block runs whether or not Success was true; it depends only on the Inventory
            ' form being shown.
            If Inventory.Visible Then
                ' Items listing logic. This block is executed after processing the JSON.
                Inventory.ErrorHandlerPanel.Visible = True 'RESET ERRORS

                If data.Containers IsNot Nothing Then
                    For Each kvp In data.Containers
                        Dim slotId As String = kvp.Key
                        Dim slot As ContainerSlot = kvp.Value

                        Debug.WriteLine($"Container Slot {slotId} (ItemDefID: {slot.ItemDefinitionId}, Durability: {slot.CurrentDurability})")

                        If slot.Items IsNot Nothing AndAlso slot.Items.Count > 0 Then
                            ' Items are ordered by their SlotId property, not by the dictionary
                            ' key. The list therefore follows slot numbers, for example "[Slot 3]
                            ' Item ID: 42 | x1 | Dur: 100 | Ammo: 12".
                            For Each itemKvp In slot.Items.OrderBy(Function(i) i.Value.SlotId)
                                Dim itemKey As String = itemKvp.Key
                                Dim item As InventoryItem = itemKvp.Value

                                Dim ammoString As String = ""
                                If item.Weapon IsNot Nothing Then
                                    ammoString = $" | Ammo: {item.Weapon.AmmoCount}"
                                End If

                                Dim itemString As String = $"[Slot {item.SlotId}] Item ID: {item.ItemDefinitionId} | x{item.StackCount} | Dur: {item.CurrentDurability}{ammoString}"

                                Inventory.lstInventory.Items.Add(itemString)

                                ' ErrorPrompt is overwritten for each container, so after the
                                ' loops it shows the message for the last container visited.
                                Inventory.ErrorPrompt.Text = $"   -> Container {slotId} has {slot.Items.Count} item(s)."
                            Next
                        Else
                            Inventory.ErrorPrompt.Text = $"   -> Container {slotId} is empty."
                            Debug.WriteLine($"   -> Container {slotId} is empty.")
                        End If
                    Next
                End If

            End If
        Catch ex As Exception

        End Try
    End Function

End Class
