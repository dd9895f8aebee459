Imports Newtonsoft.Json.Linq

''' <summary>
''' Shared setup for the launch jobs: a copy of the game stand-in as the game folder, the launcher's
''' settings for a ready account, and the web stand-in's data file restored after each test.
''' </summary>
Public MustInherit Class LaunchJob
    Implements IDisposable

    ''' <summary>
    ''' The account key of the ready account; it must appear in the game's sessionid argument and in
    ''' any anticheat report the tests look for.
    ''' </summary>
    Protected Const Key As String = "AR-TEST-KEY-0001"
    Protected ReadOnly DataFile As String = Environment.GetEnvironmentVariable("LAUNCHER_DATA")
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own empty-named temp folder
    ''' and Games can tell its processes apart by path.
    ''' </summary>
    Protected ReadOnly GameFolder As String = Path.Combine(Path.GetTempPath(), "launchjob-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly savedData As String = File.ReadAllText(DataFile)
    Private Shared ReadOnly SavedNames As String() = {"accountkey", "ownershipValidated", "termsaccepted", "gamefolder", "DiscordLoggedIn"}
    ''' <summary>
    ''' Read in the order of SavedNames so that Dispose can put each value back by index.
    ''' </summary>
    Private ReadOnly savedSettings As Object() = Run(Function() SavedNames.Select(Function(name) Settings()(name)).ToArray())

    Public Sub New()
        ' Climbs four folders up from the test assembly to the repository's stubs folder, so it
        ' depends on how deep the build output lies.
        Dim stand = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(LaunchJob).Assembly.Location), "..", "..", "..", "..", "stubs", "H1Z1", "game"))
        For Each source In Directory.GetFiles(stand, "*", SearchOption.AllDirectories)
            ' The substring keeps the leading separator: with stand "/r/stubs/H1Z1/game" and
            ' source "/r/stubs/H1Z1/game/data/a.pak", the target is GameFolder & "/data/a.pak".
            Dim target = GameFolder & source.Substring(stand.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(source, target)
        Next
        ' Marks the copied H1Z1.exe executable so it can be started as a process here.
        Process.Start("chmod", "+x " & Path.Combine(GameFolder, "H1Z1.exe")).WaitForExit()
        ' Left there when the built folder was used as the game folder by hand: each test waits for its own.
        File.Delete(Path.Combine(GameFolder, "launch-args.txt"))
        ' The returned boxes are thrown away, so later TakeBoxes calls in the test see only boxes
        ' shown after setup.
        TakeBoxes()
    End Sub

    ''' <summary>The main window with the settings of a ready account and Play at rest.</summary>
    Protected Function ReadyWindow(Optional discordLoggedIn As Boolean = True) As Form1
        ' The ready account's settings are written before MainWindow is asked for; DiscordLoggedIn
        ' is set afterwards from the argument.
        Run(Sub()
                Settings().accountkey = Key
                Settings().ownershipValidated = True
                Settings().termsaccepted = True
                Settings().gamefolder = GameFolder
            End Sub)
        Dim main = MainWindow()
        Run(Sub()
                Settings().DiscordLoggedIn = discordLoggedIn
                ' Stops LetsPlay and resets PlayButton to step 0, enabled and labelled Play,
                ' whatever an earlier test left running.
                Member(main, "LetsPlay").Stop()
                Member(main, "PlayButton").Value = 0
                Member(main, "PlayButton").Text = "Play"
                Member(main, "PlayButton").Enabled = True
            End Sub)
        ' The population label shows the data of this test (DoInstall reads it) before Play.
        Dim d = Data()
        ' Counts the accounts whose online flag is true: with 3 online and a maxPopulation of 50
        ' the expected label is "Players Online: 3/50".
        Dim population = "Players Online: " & d("accounts").Children(Of JProperty)().Count(Function(a) a.Value.Value(Of Boolean)("online")) & "/" & CStr(d("maxPopulation"))
        ' Waiting for this label means the window has read the data as changed by EditData, such
        ' as the 20 extra players of FullServerStopsTheLaunch.
        Assert.True(WaitFor(Function() Member(main, "ServerCapacity").Text = population, 10))
        Return main
    End Function

    ''' <summary>
    ''' Rewrites the whole data file from the changed object; Dispose restores the saved text
    ''' afterwards.
    ''' </summary>
    Protected Sub EditData(change As Action(Of JObject))
        Dim data = JObject.Parse(File.ReadAllText(DataFile))
        change(data)
        File.WriteAllText(DataFile, data.ToString())
    End Sub

    Protected Function Data() As JObject
        Return JObject.Parse(File.ReadAllText(DataFile))
    End Function

    ''' <summary>The presences the Discord stand-in recorded for this process, oldest first.</summary>
    Protected Function Presences() As List(Of JToken)
        Try
            ' discord-state.json lies beside the data file; only presences carrying this test
            ' process's pid count.
            Dim state = JObject.Parse(File.ReadAllText(Path.Combine(Path.GetDirectoryName(DataFile), "discord-state.json")))
            Return state("presences").Where(Function(p) p.Value(Of Integer?)("pid") = Process.GetCurrentProcess().Id).ToList()
        Catch ex As Exception
            ' A missing or half-written file gives an empty list, so a WaitFor polling this just
            ' tries again.
            Return New List(Of JToken)
        End Try
    End Function

    Protected Function Games() As Process()
        ' Only H1Z1 processes started from this test's GameFolder count; a process whose
        ' MainModule can't be read, for example one that has just exited, is skipped.
        Return Process.GetProcessesByName("H1Z1").Where(Function(p)
                                                            Try
                                                                Return p.MainModule.FileName.StartsWith(GameFolder)
                                                            Catch ex As Exception
                                                                Return False
                                                            End Try
                                                        End Function).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Cleared first so no dialog raised during cleanup is answered by this test's handler.
        Ui.DialogHandler = Nothing
        For Each game In Games()
            game.Kill()
        Next
        Thread.Sleep(1500) ' requests already sent (login state, reports) land before the data is put back
        File.WriteAllText(DataFile, savedData)
        Run(Sub()
                ' Puts each setting back from savedSettings by the same index it was saved under.
                For i = 0 To SavedNames.Length - 1
                    Settings()(SavedNames(i)) = savedSettings(i)
                Next
            End Sub)
        ' A folder that can't be deleted, for example because a file is still held, doesn't fail
        ' the test.
        Try
            Directory.Delete(GameFolder, True)
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' Launch tests through the Play button, the install path, a full server and the cheat check.
''' </summary>
Public Class LaunchTests
    Inherits LaunchJob

    <Fact>
    Public Sub PlayRunsTheGameUntilItEnds()
        Dim main = ReadyWindow()
        ' Presences seen before the click are counted so only the ones that follow it are checked.
        Dim seen = Presences().Count
        Run(Sub() Click(Member(main, "PlayButton")))
        Dim argsFile = Path.Combine(GameFolder, "launch-args.txt")
        Assert.True(WaitFor(Function() File.Exists(argsFile), 60))
        ' The file can exist before both lines are written, so the line count is awaited too.
        Assert.True(WaitFor(Function() File.ReadAllLines(argsFile).Length = 2, 5))
        Assert.Equal({"sessionid={sessionId:" & Key & ",gameVersion:2}", "server=loginserver.ixsanix.co.uk:1115"}, File.ReadAllLines(argsFile))
        Assert.Contains(Presences().Skip(seen), Function(p) CStr(p.SelectToken("activity.details")) = "Launching Game")

        ' The second argument is the failure message, built on the UI side to show which part of
        ' the condition was not met.
        Assert.True(WaitFor(Function() Forms(Of Game)().Visible AndAlso Not main.Visible AndAlso Member(main, "PlayButton").Text = "Game Running...", 60),
                    Run(Function() $"Game {Forms(Of Game)().Visible}, main {main.Visible}, Play ""{Member(main, "PlayButton").Text}"" step {Member(main, "PlayButton").Value}, games {Games().Length}"))
        ' Closing while the game runs is refused: the window stays undisposed and the balloon tip
        ' explains why.
        Run(Sub() main.Close())
        Assert.False(Run(Function() main.IsDisposed))
        Assert.Equal("Your game is open, please close the game before exiting this application.", Run(Function() Member(main, "NotifyIcon1").BalloonTipText))

        seen = Presences().Count
        Run(Sub() Click(Member(Forms(Of Game)(), "LogInButton1"))) ' the Game window's "Terminate H1Z1.exe"
        ' Once the game ends the main window comes back with Play enabled and the Game window
        ' hidden.
        Assert.True(WaitFor(Function() main.Visible AndAlso Member(main, "PlayButton").Text = "Play" AndAlso Member(main, "PlayButton").Enabled AndAlso Not Forms(Of Game)().Visible, 10))
        Assert.True(WaitFor(Function() Presences().Skip(seen).Any(Function(p) CStr(p.SelectToken("activity.state")) = "Browsing Launcher"), 5))
    End Sub

    <Fact>
    Public Sub PlayInstallsTheGameIntoAnEmptyFolderThenRunsIt()
        ' Emptying the folder makes Play install the game before launching it.
        Directory.Delete(GameFolder, True)
        Directory.CreateDirectory(GameFolder)
        Dim main = ReadyWindow()
        Run(Sub() Click(Member(main, "PlayButton")))
        Dim exe = Path.Combine(GameFolder, "H1Z1.exe"), argsFile = Path.Combine(GameFolder, "launch-args.txt")
        Assert.True(WaitFor(Function() File.Exists(exe), 60))
        ' Mono's zip extraction drops the exec bit (README): the one step outside the program.
        Process.Start("chmod", "+x " & exe).WaitForExit()
        Assert.True(WaitFor(Function() File.Exists(argsFile) AndAlso File.ReadAllLines(argsFile).Length = 2, 60))
        Assert.Equal("sessionid={sessionId:" & Key & ",gameVersion:2}", File.ReadAllLines(argsFile)(0))
        ' Exactly one game may run from this folder, so an install doesn't start the game twice.
        Assert.Single(Games())
    End Sub

    <Fact>
    Public Sub FullServerStopsTheLaunch()
        ' Adds online accounts FULL-1 to FULL-20; the test relies on these pushing the online
        ' count to the data file's maxPopulation.
        EditData(Sub(d)
                     For i = 1 To 20
                         d("accounts")("FULL-" & i) = New JObject From {{"online", True}}
                     Next
                 End Sub)
        Dim main = ReadyWindow()
        Run(Sub() Click(Member(main, "PlayButton")))
        Assert.True(WaitFor(Function() Member(main, "NotifyIcon1").BalloonTipText = "Server is currently FULL. - Try again later.", 20))
        ' Gives a launch that wrongly went on time to start the game before checking that none
        ' runs.
        Thread.Sleep(1500)
        Assert.Empty(Games())
    End Sub

    <Fact>
    Public Sub CheatProcessEndsTheGameAndIsReported()
        Dim main = ReadyWindow()
        Dim popupDetails As String = Nothing
        ' Only a CheatDetectedPopup is answered: its details are kept and OK is clicked; other
        ' dialogs are left alone.
        Ui.DialogHandler = Sub(dialog)
                               Dim popup = TryCast(dialog, CheatDetectedPopup)
                               If popup Is Nothing Then Return
                               popupDetails = Member(popup, "DetailsTextBox").Text
                               Click(Member(popup, "OkButton"))
                           End Sub
        ' Calls LaunchGame directly, skipping the LetsPlay steps before it.
        Run(Sub() Invoke(main, "LaunchGame"))
        Assert.True(WaitFor(Function() Games().Length = 1, 10))
        Dim game = Games().Single()

        ' A copy of sleep under a prohibited process name gives a real process the check can find;
        ' the argument 60 keeps it alive for 60 seconds.
        File.Copy("/bin/sleep", Path.Combine(GameFolder, "cheatengine-x86_64.exe"))
        Using cheat = Process.Start(Path.Combine(GameFolder, "cheatengine-x86_64.exe"), "60")
            Try
                Assert.True(WaitFor(Function() popupDetails IsNot Nothing, 15))
                ' The game must already have been ended when the popup appeared.
                Assert.True(game.HasExited)
                Assert.StartsWith("Known prohibited process detected: cheatengine-x86_64.exe", popupDetails)
                Assert.True(WaitFor(Function() Data()("anticheatReports").Any(Function(r) r.Value(Of String)("detectionType") = "KnownCheatProcess" AndAlso r.Value(Of String)("accountKey") = Key), 10))
            Finally
                ' Killed in Finally so the fake cheat doesn't outlive a failed assertion.
                cheat.Kill()
            End Try
        End Using
    End Sub
End Class

Public Class ClosingTests
    Inherits LaunchJob

    <Fact>
    Public Sub RefusedWhileDownloadingThenClosesItsWindowsAndClearsThePresence()
        Dim main = ReadyWindow()
        Run(Sub()
                ' Sets the private isDownloading flag by reflection to stand for a download in
                ' progress.
                main.GetType().GetField("isDownloading", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(main, True)
                main.Close()
                Assert.False(main.IsDisposed)
                Assert.Equal("Launcher is busy preparing your game, please wait.", Member(main, "NotifyIcon1").BalloonTipText)
                main.GetType().GetField("isDownloading", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(main, False)
                ' LauncherSettings is shown so the later close can be checked to hide it too.
                Forms(Of LauncherSettings)().Show()
            End Sub)
        Dim seen = Presences().Count
        Run(Sub() main.Close())
        Assert.True(Run(Function() main.IsDisposed AndAlso Not Forms(Of LauncherSettings)().Visible))
        ' A presence whose activity is null means the presence was cleared.
        Assert.True(WaitFor(Function() Presences().Skip(seen).Any(Function(p) p("activity").Type = JTokenType.Null), 5))
    End Sub
End Class

Public Class DiscordTests
    Inherits LaunchJob

    <Fact>
    Public Sub IdleAtStart()
        ' The current main window is disposed before counting, so the Browsing Launcher presence
        ' awaited afterwards must come from the window ReadyWindow returns.
        Run(Sub() Forms(Of Form1)().Dispose())
        Dim seen = Presences().Count
        ReadyWindow()
        Assert.True(WaitFor(Function() Presences().Skip(seen).Any(Function(p) CStr(p.SelectToken("activity.state")) = "Browsing Launcher"), 5))
    End Sub

    ''' <summary>Presses Play with DiscordLoggedIn off, so the launch signs in at LetsPlay's step 3.</summary>
    Private Function PlayWithoutDiscord() As Form1
        Dim main = ReadyWindow(discordLoggedIn:=False)
        Run(Sub() Click(Member(main, "PlayButton")))
        Return main
    End Function

    <Fact>
    Public Sub SignInContinuesTheLaunch()
        Dim taken = TakenCodes()
        Dim main = PlayWithoutDiscord()
        ' A step above 3 means the launch went on past the Discord sign-in step.
        Assert.True(WaitFor(Function() Settings().DiscordLoggedIn AndAlso Member(main, "PlayButton").Value > 3, 40))
        Run(Sub() Member(main, "LetsPlay").Stop())
        Assert.Equal(taken + 1, TakenCodes())
    End Sub

    ''' <summary>The codes the Discord stand-in issued that the sign-in callback accepted.</summary>
    Private Function TakenCodes() As Integer
        Return JObject.Parse(File.ReadAllText(Path.Combine(Path.GetDirectoryName(DataFile), "discord-state.json")))("codes").Count(Function(c) c.Value(Of Boolean)("taken"))
    End Function

    <Fact>
    Public Sub RefusalCancelsTheLaunch()
        EditData(Sub(d) d("discord") = New JObject From {{"declineAuthorize", True}})
        Dim main = PlayWithoutDiscord()
        Dim boxes As New List(Of String)
        ' Boxes are collected on each poll because TakeBoxes hands each box out once; the message
        ' lists them all with the step reached.
        Assert.True(WaitFor(Function()
                                boxes.AddRange(TakeBoxes())
                                Return boxes.Contains("Cancelled: You cancelled the Discord Authorisation. Game launch was cancelled.")
                            End Function, 40), String.Join(" / ", boxes) & " / step " & Run(Function() Member(main, "PlayButton").Value))
        Run(Sub()
                Assert.False(Settings().DiscordLoggedIn)
                Assert.Equal("Play", Member(main, "PlayButton").Text)
                Assert.Equal(0, Member(main, "PlayButton").Value)
            End Sub)
    End Sub
End Class
