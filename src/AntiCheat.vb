' Watches a launched game process and the machine it runs on for cheating tools, kills the game
' when one is confirmed, and posts JSON reports to an HTTP endpoint. A Windows Forms timer drives
' a scan every five seconds. Each tick first checks all running processes by executable name, then
' by SHA-256 hash, and only if both find nothing does it run a telemetry pass over the game's
' loaded modules. A confirmed detection sets a one-shot flag, stops the timer, kills the game,
' invokes the caller's callback and posts a report, while telemetry posts one report per new
' unexplained module without stopping anything. StartMonitoring must be called after construction
' for any scan to run.
Imports System.IO
Imports System.Net.Http
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading

Public Class AntiCheat
    ''' <summary>
    ''' The game is killed on detection, and its exit stops monitoring; the constructor rejects
    ''' Nothing here.
    ''' </summary>
    Private ReadOnly gameProcess As Process
    ''' <summary>
    ''' Receives the detection details text; it may be Nothing, in which case TriggerDetection skips
    ''' the call.
    ''' </summary>
    Private ReadOnly onDetected As Action(Of String)
    ''' <summary>
    ''' Falls back to a built-in address when the constructor gets a null or blank endpoint.
    ''' </summary>
    Private ReadOnly reportEndpoint As String

    ''' <summary>
    ''' Ticks on the UI thread, so the synchronous parts of each scan run there between awaits.
    ''' </summary>
    Private ReadOnly scanTimer As New System.Windows.Forms.Timer()
    ''' <summary>
    ''' Single-slot gate so only one async tick runs at a time; a tick that finds it taken is
    ''' dropped rather than queued.
    ''' </summary>
    Private ReadOnly scanLock As New SemaphoreSlim(1, 1)

    ''' <summary>
    ''' Integer rather than Boolean so Interlocked can read and set it atomically; it becomes 1 on
    ''' the first confirmed detection and is never reset.
    ''' </summary>
    Private hasTriggered As Integer = 0
    ''' <summary>
    ''' Once set, StartMonitoring refuses to start again, so an instance cannot be restarted.
    ''' </summary>
    Private stopped As Boolean = False

    Private ReadOnly gamePath As String = String.Empty
    ''' <summary>
    ''' Modules under this folder are exempt from telemetry; it stays empty if the game's main
    ''' module path could not be read, and then no module gets that exemption.
    ''' </summary>
    Private ReadOnly gameDirectory As String = String.Empty

    ''' <summary>
    ''' Looked up with the lowercase hex digests from CalculateSha256; the case-insensitive comparer
    ''' lets entries in either case match.
    ''' </summary>
    Private ReadOnly KnownBadHashes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Keyed by executable path; lets repeated ticks skip re-hashing files whose size and write
    ''' time have not changed.
    ''' </summary>
    Private ReadOnly hashCache As New Dictionary(Of String, CachedHash)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Holds "name|path" keys of modules already reported, so each is reported at most once per
    ''' instance.
    ''' </summary>
    Private ReadOnly suspiciousModules As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Shared across instances, so every report reuses one client and its connections.
    ''' </summary>
    Private Shared ReadOnly reportClient As New HttpClient()

    ''' <summary>
    ''' Matched against process names with ".exe" appended, ignoring case.
    ''' </summary>
    Private Shared ReadOnly KnownCheatProcesses As String() = {
        "cheatengine-x86_64.exe",
        "cheatengine-i386.exe",
        "artmoney.exe",
        "ollydbg.exe",
        "x64dbg.exe",
        "x32dbg.exe",
        "extremeinjector.exe"
    }

    ''' <summary>
    ''' Modules with these names skip telemetry wherever they are loaded from, because only the file
    ''' name is compared.
    ''' </summary>
    Private Shared ReadOnly TrustedSystemModules As String() = {
        "ntdll.dll",
        "kernel32.dll",
        "kernelbase.dll",
        "user32.dll",
        "gdi32.dll",
        "advapi32.dll",
        "msvcrt.dll",
        "ucrtbase.dll",
        "shell32.dll",
        "ole32.dll",
        "combase.dll",
        "rpcrt4.dll",
        "sechost.dll",
        "win32u.dll",
        "d3d11.dll",
        "dxgi.dll",
        "opengl32.dll",
        "d3d9.dll",
        "xinput1_3.dll",
        "steam_api.dll",
        "steam_api64.dll"
    }

    Sub New(launchedProcess As Process, detectionCallback As Action(Of String), Optional endpoint As String = Nothing)
        InitializeComponent()

        If launchedProcess Is Nothing Then
            Throw New ArgumentNullException(NameOf(launchedProcess))
        End If

        gameProcess = launchedProcess
        onDetected = detectionCallback

        reportEndpoint = If(String.IsNullOrWhiteSpace(endpoint),
            "https://launcher-services.example/ApocalypseRevivedLauncher/anticheat_report.php",
            endpoint)

        ' Reading MainModule can throw, for example if the process already exited or access is
        ' denied; the fallback leaves both paths empty rather than failing construction.
        Try
            gamePath = gameProcess.MainModule.FileName
            gameDirectory = Path.GetDirectoryName(gamePath)
        Catch
            gamePath = String.Empty
            gameDirectory = String.Empty
        End Try
    End Sub

    Public Sub StartMonitoring()
        If stopped Then
            Return
        End If

        scanTimer.Interval = 5000
        ' Removing before adding keeps a second StartMonitoring call from subscribing the handler
        ' twice, which would run every scan twice.
        RemoveHandler scanTimer.Tick, AddressOf ScanTimer_Tick
        AddHandler scanTimer.Tick, AddressOf ScanTimer_Tick
        scanTimer.Start()
    End Sub

    Public Sub StopMonitoring()
        stopped = True
        scanTimer.Stop()
        RemoveHandler scanTimer.Tick, AddressOf ScanTimer_Tick
    End Sub

    Private Async Sub ScanTimer_Tick(sender As Object, e As EventArgs)
        ' Zero timeout: returns False at once if a previous tick is still awaiting, so slow
        ' reports never pile up overlapping scans.
        If Not Await scanLock.WaitAsync(0) Then
            Return
        End If

        Try
            ' CompareExchange with equal values acts as an atomic read; it stops a tick that was
            ' already under way when another detection fired.
            If Interlocked.CompareExchange(hasTriggered, 0, 0) = 1 Then
                Return
            End If

            ' HasExited is read through ?. so a missing process yields Nothing and the If is
            ' skipped; an exited game ends monitoring for good.
            If gameProcess?.HasExited Then
                StopMonitoring()
                Return
            End If

            ' Telemetry runs only when no high-confidence detection was found, since a detection
            ' kills the game anyway.
            Dim detection As DetectionResult = PerformHighConfidenceScan()

            If detection IsNot Nothing Then
                Await TriggerDetection(detection)
            Else
                Await PerformTelemetryScan()
            End If

        Catch ex As Exception
            ' Errors are only logged so this Async Sub never throws onto the UI message loop; the
            ' next tick tries again.
            Debug.WriteLine("Anti-cheat scan error: " & ex.Message)
        Finally
            ' Released in Finally, including on the early Returns above, so later ticks are not
            ' locked out.
            scanLock.Release()
        End Try
    End Sub

    Private Async Function PerformTelemetryScan() As Task
        Try
            ' HasExited can throw if the process cannot be queried; that ends this pass quietly.
            If gameProcess?.HasExited Then
                Return
            End If
        Catch
            Return
        End Try

        Dim modules As ProcessModuleCollection

        Try
            ' Process caches its module list on first read; Refresh lets modules loaded since the
            ' last scan show up.
            gameProcess.Refresh()
            modules = gameProcess.Modules
        Catch
            Return
        End Try

        ' Modules are filtered in order: trusted names, the game's own folder, the Windows
        ' folders, and then one report per new name and path pair.
        For Each loadedModule As ProcessModule In modules
            ' A failure while handling one module skips only that module.
            Try
                Dim moduleName As String = loadedModule.ModuleName
                Dim modulePath As String = loadedModule.FileName

                If String.IsNullOrWhiteSpace(moduleName) OrElse
                   String.IsNullOrWhiteSpace(modulePath) Then
                    Continue For
                End If

                If IsTrustedModule(moduleName) Then
                    Continue For
                End If

                If IsInsideDirectory(modulePath, gameDirectory) Then
                    Continue For
                End If

                If IsWindowsModule(modulePath) Then
                    Continue For
                End If

                ' Name and path together form the key, so the same file name loaded from two
                ' folders is reported once for each, for example "hook.dll|C:\Tools\hook.dll".
                Dim moduleKey As String = moduleName & "|" & modulePath
                Dim shouldReport As Boolean = False

                ' The lock guards only the set; the report is awaited outside it so the network
                ' call does not hold the lock.
                SyncLock suspiciousModules
                    If Not suspiciousModules.Contains(moduleKey) Then
                        suspiciousModules.Add(moduleKey)
                        shouldReport = True
                    End If
                End SyncLock

                If shouldReport Then
                    Await ReportSuspiciousModule(moduleName, modulePath)
                End If
            Catch
            End Try
        Next
    End Function

    Private Async Function TriggerDetection(detection As DetectionResult) As Task
        ' Exchange sets the flag and returns its old value, so only the first caller sees 0 and
        ' continues; any later or concurrent detection returns here.
        If Interlocked.Exchange(hasTriggered, 1) = 1 Then
            Return
        End If

        ' Stopping first keeps new ticks from scanning while the game is being killed and
        ' reported.
        StopMonitoring()

        Try
            If gameProcess IsNot Nothing AndAlso Not gameProcess.HasExited Then
                gameProcess.Kill()
            End If
        Catch ex As Exception
            Debug.WriteLine("Unable to terminate game: " & ex.Message)
        End Try

        Try
            ' Exceptions from the callback are swallowed so the report below is still sent.
            onDetected?.Invoke(detection.Details)
        Catch
        End Try

        ' Sent last, after the game has already been killed.
        Await ReportDetection(detection.Type.ToString(), detection.Details)
    End Function

    ''' <summary>
    ''' Reported under its own type name, which is not a DetectionType member; it neither kills the
    ''' game nor sets hasTriggered.
    ''' </summary>
    Private Async Function ReportSuspiciousModule(moduleName As String, modulePath As String) As Task
        Dim suspiciousDetails As String =
            "Unexpected game module: " & moduleName & " (" & modulePath & ")"

        Await ReportDetection("SuspiciousModule", suspiciousDetails)
    End Function

    Private Function PerformHighConfidenceScan() As DetectionResult
        ' If with two operands returns the first unless it is Nothing, so the hash scan runs only
        ' when no process matches by name.
        Return If(CheckKnownCheatProcesses(),
            CheckKnownCheatHashes())
    End Function

    Private Function CheckKnownCheatProcesses() As DetectionResult
        Dim processes As Process()

        Try
            processes = Process.GetProcesses()
        Catch
            Return Nothing
        End Try

        For Each proc In processes
            Try
                ' ProcessName carries no extension, so a process named "tool" becomes "tool.exe"
                ' to match the list.
                Dim fullProcessName As String =
                    proc.ProcessName & ".exe"

                If KnownCheatProcesses.Any(
                    Function(name)
                        Return String.Equals(name, fullProcessName, StringComparison.OrdinalIgnoreCase)
                    End Function) Then

                    Return New DetectionResult(
                        DetectionType.KnownCheatProcess,
                        "Known prohibited process detected: " &
                        fullProcessName &
                        " (PID " &
                        proc.Id.ToString() &
                        ")"
                    )
                End If

            Catch
            Finally
                ' Each Process is disposed in Finally, which also runs when the Return above
                ' leaves the loop.
                Try
                    proc.Dispose()
                Catch
                End Try
            End Try
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Hashes each readable process executable and looks the digest up in KnownBadHashes, so a
    ''' renamed tool is still caught by its contents.
    ''' </summary>
    Private Function CheckKnownCheatHashes() As DetectionResult
        Dim processes As Process()

        Try
            processes = Process.GetProcesses()
        Catch
            Return Nothing
        End Try

        For Each proc In processes
            Try
                Dim processExePath As String =
                    GetProcessExecutablePath(proc)

                ' Processes whose main module cannot be read give an empty path and are skipped.
                If String.IsNullOrWhiteSpace(processExePath) Then
                    Continue For
                End If

                Dim executableHash As String =
                    GetCachedFileHash(processExePath)

                ' Empty means the file was missing or could not be read.
                If String.IsNullOrEmpty(executableHash) Then
                    Continue For
                End If

                If KnownBadHashes.Contains(executableHash) Then
                    Return New DetectionResult(
                        DetectionType.KnownCheatHash,
                        "Known prohibited executable detected by hash: " &
                        proc.ProcessName &
                        " (PID " &
                        proc.Id.ToString() &
                        ")"
                    )
                End If

            Catch
            Finally
                Try
                    proc.Dispose()
                Catch
                End Try
            End Try
        Next

        Return Nothing
    End Function

    Private Function IsTrustedModule(moduleName As String) As Boolean
        Return TrustedSystemModules.Any(
            Function(name)
                Return String.Equals(
                    name,
                    moduleName,
                    StringComparison.OrdinalIgnoreCase
                )
            End Function)
    End Function

    ''' <summary>
    ''' Any failure to read the main module becomes an empty string, so callers can simply skip the
    ''' process.
    ''' </summary>
    Private Function GetProcessExecutablePath(proc As Process) As String
        Try
            Return proc.MainModule.FileName
        Catch
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Length and last write time from this FileInfo are compared with the cached entry, and a
    ''' match returns the stored digest. For example, a cached 1,024-byte file rewritten with a new
    ''' timestamp is hashed again and its entry replaced.
    ''' </summary>
    Private Function GetCachedFileHash(filePath As String) As String
        Try
            Dim targetFile As New FileInfo(filePath)

            If Not targetFile.Exists Then
                Return String.Empty
            End If

            ' The lock is released before hashing, so slow file reads do not block other cache
            ' users.
            SyncLock hashCache
                If hashCache.ContainsKey(filePath) Then
                    Dim cachedEntry As CachedHash =
                        hashCache(filePath)

                    If cachedEntry.Length = targetFile.Length AndAlso
                       cachedEntry.LastWriteUtc = targetFile.LastWriteTimeUtc Then
                        Return cachedEntry.Hash
                    End If
                End If
            End SyncLock

            Dim hash As String =
                CalculateSha256(filePath)

            ' Failed hashes are not cached, so the file is retried on the next tick.
            If String.IsNullOrEmpty(hash) Then
                Return String.Empty
            End If

            SyncLock hashCache
                ' Stores the size and time read before hashing, so a file that changed during
                ' hashing will not match next time and is hashed again.
                hashCache(filePath) =
                    New CachedHash() With {
                        .Length = targetFile.Length,
                        .LastWriteUtc = targetFile.LastWriteTimeUtc,
                        .Hash = hash
                    }
            End SyncLock

            Return hash

        Catch
            Return String.Empty
        End Try
    End Function

    Private Function CalculateSha256(filePath As String) As String
        Try
            Using sha As SHA256 = SHA256.Create()
                ' FileShare.ReadWrite lets the file open even while a running process holds it
                ' open for writing.
                Using input As New FileStream(
                    filePath,
                    FileMode.Open,
                    FileAccess.Read,
                    FileShare.ReadWrite
                )

                    Dim bytes As Byte() =
                        sha.ComputeHash(input)

                    ' BitConverter yields dash-separated pairs such as "AB-CD"; removing the
                    ' dashes and lowering gives 64 lowercase hex characters for a SHA-256 digest.
                    Return BitConverter.
                        ToString(bytes).
                        Replace("-", "").
                        ToLowerInvariant()
                End Using
            End Using

        Catch
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' True only if filePath lies below directoryPath once both are made absolute; blank input or a
    ''' path that GetFullPath rejects gives False.
    ''' </summary>
    Private Function IsInsideDirectory(
                                      filePath As String,
                                      directoryPath As String
                                      ) As Boolean

        If String.IsNullOrWhiteSpace(filePath) OrElse
           String.IsNullOrWhiteSpace(directoryPath) Then

            Return False
        End If

        Try
            Dim normalizedFilePath As String =
                Path.GetFullPath(filePath).
                TrimEnd(
                    Path.DirectorySeparatorChar,
                    Path.AltDirectorySeparatorChar
                )

            Dim normalizedDirectoryPath As String =
                Path.GetFullPath(directoryPath).
                TrimEnd(
                    Path.DirectorySeparatorChar,
                    Path.AltDirectorySeparatorChar
                )

            ' The trailing separator stops prefix matches on sibling folders: with directory
            ' C:\Game, C:\Game\a.dll matches but C:\GameMods\a.dll does not, and the trimming
            ' above makes C:\Game\ behave the same as C:\Game.
            Return normalizedFilePath.StartsWith(
                normalizedDirectoryPath &
                Path.DirectorySeparatorChar,
                StringComparison.OrdinalIgnoreCase
            )

        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when the module lies under the system folder or under the Windows folder; if a folder
    ''' lookup fails, the module counts as not a Windows module and stays eligible for reporting.
    ''' </summary>
    Private Function IsWindowsModule(
                                    modulePath As String
                                    ) As Boolean

        Try
            Dim systemDirectory As String =
                Environment.GetFolderPath(
                    Environment.SpecialFolder.System
                )

            If IsInsideDirectory(
                modulePath,
                systemDirectory
            ) Then
                Return True
            End If

            Dim windowsDirectory As String =
                Environment.GetFolderPath(
                    Environment.SpecialFolder.Windows
                )

            Return IsInsideDirectory(
                modulePath,
                windowsDirectory
            )

        Catch
            Return False
        End Try
    End Function

    Private Function EscapeJson(
                               value As String
                               ) As String

        If value Is Nothing Then
            Return String.Empty
        End If

        ' Backslashes are doubled first so the backslashes added by the later replacements are not
        ' doubled again; for example a"b\c becomes a\"b\\c.
        Return value.
            Replace("\", "\\").
            Replace(Chr(34), "\" & Chr(34)).
            Replace(vbCr, "\r").
            Replace(vbLf, "\n").
            Replace(vbTab, "\t")
    End Function

    Private Async Function ReportDetection(
                                          typeName As String,
                                          details As String
                                          ) As Task

        Try

            ' ACCOUNT KEY INCLUDED HERE
            Dim accountKey As String =
                My.Settings.accountkey

            ' Hand-built JSON in which every string field except the timestamp goes through
            ' EscapeJson; the "o" format gives an ISO 8601 round-trip UTC time that needs no
            ' escaping.
            Dim payload As String =
                "{" &
                Chr(34) & "accountKey" & Chr(34) & ":" & Chr(34) & EscapeJson(accountKey) & Chr(34) & "," &
                Chr(34) & "detectionType" & Chr(34) & ":" & Chr(34) & EscapeJson(typeName) & Chr(34) & "," &
                Chr(34) & "details" & Chr(34) & ":" & Chr(34) & EscapeJson(details) & Chr(34) & "," &
                Chr(34) & "timestamp" & Chr(34) & ":" & Chr(34) &
                DateTime.UtcNow.ToString("o") & Chr(34) & "," &
                Chr(34) & "machineName" & Chr(34) & ":" & Chr(34) &
                EscapeJson(Environment.MachineName) & Chr(34) &
                "}"

            Using content As New StringContent(
                payload,
                Encoding.UTF8,
                "application/json"
            )

                Dim response As HttpResponseMessage =
                    Await reportClient.PostAsync(
                        reportEndpoint,
                        content
                    )

                ' A non-success status is only logged; nothing is retried.
                If Not response.IsSuccessStatusCode Then
                    Debug.WriteLine(
                        "Anti-cheat report failed: " &
                        response.StatusCode.ToString()
                    )
                End If
            End Using

        Catch ex As Exception
            ' Failures end here, so reporting never throws into the detection or telemetry paths.
            Debug.WriteLine(
                "Anti-cheat report error: " &
                ex.Message
            )
        End Try
    End Function

    ''' <summary>
    ''' Size and last write time stand in for a file's identity; the digest is reused only while
    ''' both still match.
    ''' </summary>
    Private Structure CachedHash
        Dim Length As Long
        Dim LastWriteUtc As Date
        Dim Hash As String
    End Structure

    ''' <summary>
    ''' Read-only pair of which check fired and the text passed to the callback and the report.
    ''' </summary>
    Private Class DetectionResult
        Public ReadOnly Type As DetectionType
        Public ReadOnly Details As String

        Public Sub New(
                      detectedType As DetectionType,
                      detectionDetails As String
                      )

            Type = detectedType
            Details = detectionDetails
        End Sub
    End Class

    ''' <summary>
    ''' Member names are sent as the report's detectionType text through ToString.
    ''' </summary>
    Private Enum DetectionType
        KnownCheatProcess
        KnownCheatHash
    End Enum
End Class
