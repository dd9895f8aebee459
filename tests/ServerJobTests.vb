Imports System.IO.Compression
Imports Newtonsoft.Json.Linq

''' <summary>
''' Jobs that run against the web stand-in. Each test may change the stand-in's data file and the
''' settings it uses; both are put back when it ends.
''' </summary>
Public MustInherit Class StandInJobTest
    Implements IDisposable

    Protected Shared ReadOnly DataFile As String = If(Environment.GetEnvironmentVariable("LAUNCHER_DATA"), "/tmp/launcher-data.json")
    ''' <summary>
    ''' Field initializers run before the constructor body, so this snapshot is taken before the
    ''' test changes anything. Dispose writes it back, which undoes every EditData and Override the
    ''' test made.
    ''' </summary>
    Private ReadOnly savedData As String = File.ReadAllText(DataFile)
    ''' <summary>
    ''' The settings object is read on the UI thread through Run. Dispose relies on this order:
    ''' index 0 is accountkey, 1 is gamefolder and 2 is ownershipValidated.
    ''' </summary>
    Private ReadOnly savedSettings As Object() = Run(Function() New Object() {Settings().accountkey, Settings().gamefolder, Settings().ownershipValidated})
    ''' <summary>How many times the ownership prompt was shown (and cancelled, ending the job there).</summary>
    Protected OwnershipPrompts As Integer

    Protected Sub New()
        ' The jobs here stop at the ownership prompt: a launch test may have left ownership validated.
        Run(Sub() Settings().ownershipValidated = False)
        ' The returned list is dropped on purpose, so message boxes answered during earlier tests
        ' never reach this test's assertions.
        TakeBoxes()
        ' Ui calls this on the UI thread for each visible modal form, every 100 ms. Setting
        ' DialogResult closes a ValidationPopup, so the job stops there. OwnershipPrompts is only
        ' changed on the UI thread, and WaitFor also evaluates its condition there.
        DialogHandler = Sub(dialog)
                            If TypeOf dialog Is ValidationPopup Then
                                OwnershipPrompts += 1
                                dialog.DialogResult = DialogResult.Cancel
                            End If
                        End Sub
    End Sub

    ''' <summary>
    ''' Read-modify-write of the whole file: each call parses the current contents, so edits from
    ''' earlier calls are kept. The object is written back as indented JSON.
    ''' </summary>
    Protected Shared Sub EditData(edit As Action(Of JObject))
        Dim data = JObject.Parse(File.ReadAllText(DataFile))
        edit(data)
        File.WriteAllText(DataFile, data.ToString())
    End Sub

    Protected Shared Function Data() As JObject
        Return JObject.Parse(File.ReadAllText(DataFile))
    End Function

    ''' <summary>
    ''' Sets overrides[path] to the answer. The answers used here carry "status", "body" or "file"
    ''' keys. The data file must already hold an "overrides" object; otherwise d("overrides") is
    ''' Nothing and the indexing throws.
    ''' </summary>
    Protected Shared Sub Override(path As String, answer As JObject)
        EditData(Sub(d) d("overrides")(path) = answer)
    End Sub

    Protected Shared Function NewFolder() As String
        ' The "N" format gives 32 hex digits with no hyphens, so each call yields a distinct,
        ' newly created folder.
        Dim folder = Path.Combine(Path.GetTempPath(), "serverjob-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Calls a launcher method that returns a Task on the UI thread and waits for it.</summary>
    Protected Shared Sub RunTask(target As Object, method As String, ParamArray args() As Object)
        ' The method is invoked on the UI thread and its Task is handed back, and the test thread
        ' then blocks on Wait. The UI thread keeps pumping messages meanwhile, so the task's
        ' continuations can still run. A task unfinished after 30 s fails the assertion.
        Assert.True(Run(Function() DirectCast(Invoke(target, method, args), Task)).Wait(30000))
    End Sub

    ''' <summary>Closes the achievement banners that are open (on the UI thread).</summary>
    Protected Shared Sub CloseBanners()
        ' The list is copied first because Close removes forms from OpenForms during the loop.
        ' Callers run this on the UI thread, either inside Run or through Run(AddressOf
        ' CloseBanners).
        For Each banner In Application.OpenForms.OfType(Of Achievement)().ToList()
            banner.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The handler is cleared first, so modal forms shown after the test no longer touch this
        ' instance's counter. Then the data file and the three settings are restored in the order
        ' they were saved.
        DialogHandler = Nothing
        File.WriteAllText(DataFile, savedData)
        Run(Sub()
                Settings().accountkey = savedSettings(0)
                Settings().gamefolder = savedSettings(1)
                Settings().ownershipValidated = savedSettings(2)
            End Sub)
    End Sub
End Class

Public Class PopulationTests
    Inherits StandInJobTest

    <Fact>
    Public Sub PollShowsTheNumbersNullAsNAAndBadJsonAsError()
        Dim main = MainWindow()
        ' Runs one full poll, then reads the capacity label on the UI thread once the poll's task
        ' has finished.
        Dim poll = Function() As String
                       RunTask(main, "PollPopulationAsync")
                       Return Run(Function() Member(main, "ServerCapacity").Text)
                   End Function
        ' The expected "1/50" below follows from this edit: one account marked online and a
        ' maximum population of 50.
        EditData(Sub(d)
                     d("accounts")("AR-TEST-KEY-0001")("online") = True
                     d("maxPopulation") = 50
                 End Sub)
        ' A good answer after an error clears the label once as the error panel goes.
        poll()
        Assert.Equal("Players Online: 1/50", poll())
        ' A body of "null" is valid JSON with no numbers in it, which the label shows as N/A.
        Override("/ApocalypseRevivedLauncher/server.capacity.php", New JObject From {{"body", "null"}})
        Assert.Equal("Players Online: N/A", poll())
        ' Truncated JSON that cannot parse is the case that shows "Error".
        Override("/ApocalypseRevivedLauncher/server.capacity.php", New JObject From {{"body", "{""populationNumber"":"}})
        ' "Error" brings up the server error panel, whose handlers may clear the label again.
        Dim texts As New List(Of String)
        ' Every text change is recorded, because the label may already have been cleared again by
        ' the time the poll returns. That is why the check is Contains rather than an equality.
        AddHandler DirectCast(Run(Function() Member(main, "ServerCapacity")), ToolStripItem).TextChanged, Sub(c, e) texts.Add(DirectCast(c, ToolStripItem).Text)
        poll()
        Assert.Contains("Players Online: Error", texts)
    End Sub
End Class

Public Class ServerPageTests
    Inherits StandInJobTest

    <Fact>
    Public Sub PageTitleSetsPlayButtonAndPanels()
        Dim main = MainWindow()
        ' CoreWebView2 is only available once the window has finished loading; MainWindow waits
        ' for that before returning.
        Dim core As Microsoft.Web.WebView2.Core.CoreWebView2 = Run(Function() Member(main, "ServerInfo").CoreWebView2)
        Dim seen As String = ""
        ' The snapshot is taken when the page title changes, before timers or later handlers can
        ' alter the button. Its form is "title|play text|visibility of the four controls". For
        ' example, "…|Play|False True True True" gives "Play" at index 1 and the visibility list
        ' at index 2.
        AddHandler core.DocumentTitleChanged, Sub() seen = main.CurrentDocumentTitle & "|" & Member(main, "PlayButton").Text & "|" &
                                                  String.Join(" ", From name In {"ServerErrorPanel", "PlayButton", "ServerCapacity", "ServerInfo"} Select Member(main, name).Visible)
        ' Applies the data edit, reloads the server panel, and waits up to 10 s for a title
        ' containing the marker. It returns the Play button's text from that snapshot; the last
        ' snapshot is the assertion message if the wait fails.
        Dim show = Function(marker As String, edit As Action(Of JObject)) As String
                       EditData(edit)
                       Run(Sub() main.LoadServerPanel())
                       Assert.True(WaitFor(Function() seen.Contains(marker), 10), seen)
                       Return seen.Split("|"c)(1)
                   End Function
        ' Returns the tray balloon text that pressing Play left behind, read on the same UI-thread
        ' turn as the press.
        Dim pushPlay = Function() Run(Function()
                                          main.PlayButtonPush()
                                          Return Member(main, "NotifyIcon1").BalloonTipText
                                      End Function)
        ' GameSpy sets the button back to Play every 100 ms and each population poll brings the server
        ' panel back. Under xunit Application.ProductVersion is the
        ' runner's, so the page is asked about with the launcher's own version as the program does.
        Run(Sub()
                Member(main, "GameSpy").Stop()
                Member(main, "PopulationPollTimer").Stop()
                ' Reads the private "server" field, the page address. Everything from "version="
                ' up to the next "&" is replaced, so "version=x&a=b" becomes "version=<assembly
                ' version>&a=b", and the rest of the query is kept.
                Dim server = GetType(Form1).GetField("server", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                server.SetValue(main, Text.RegularExpressions.Regex.Replace(server.GetValue(main), "version=[^&]*", "version=" & GetType(Form1).Assembly.GetName().Version.ToString()))
            End Sub)
        Try
            ' An offline page title gives the "Server Offline" button, and pressing Play then
            ' reports the server as offline in the balloon.
            Assert.Equal("Server Offline", show("Server:Offline", Sub(d) d("serverState") = "Offline"))
            Assert.Equal("Game Server is Offline", pushPlay())
            Run(Sub()
                    ' The button is put back to value 0 with the offline text, so the next step
                    ' shows that the Online page alone turns it into Play.
                    Member(main, "PlayButton").Value = 0
                    Member(main, "PlayButton").Text = "Server Offline"
                End Sub)
            Assert.Equal("Play", show("Server:Online", Sub(d) d("serverState") = "Online"))
            ' A launcherVersion unequal to the assembly version makes the page report an update,
            ' and the button reads Update.
            Assert.Equal("Update", show("UpdateAvailable", Sub(d) d("launcherVersion") = "99.0.0.0"))
            show("Server:Locked", Sub(d) d("serverState") = "Locked")
            Assert.Contains("Maintenance", pushPlay())
            Run(Sub() Member(main, "PlayButton").Text = "Play")
            ' The version is set back to the assembly's own so the update case cannot apply; the
            ' maintenance flag alone then decides the panels.
            show("Maintenance:InPlace", Sub(d)
                                            d("serverState") = "Online"
                                            d("launcherVersion") = GetType(Form1).Assembly.GetName().Version.ToString()
                                            d("maintenance") = True
                                        End Sub)
            ' Maintenance shows only the error panel: the error panel is True, and the Play
            ' button, capacity label and page are False.
            Assert.Equal("True False False False", seen.Split("|"c)(2))
        Finally
            ' The window is left in maintenance; the next test gets a new one. Its tray icon, which
            ' showed balloons, goes now: Mono's finalizer for it fails once the display is closed.
            Run(Sub()
                    Member(main, "NotifyIcon1").Dispose()
                    main.Hide()
                    ' Dropping the default instance makes the next MainWindow call build a new
                    ' window.
                    Fresh(Of Form1)()
                End Sub)
        End Try
    End Sub
End Class

Public Class KeyCheckTests
    Inherits StandInJobTest

    <Fact>
    Public Sub ValidGoesOnInvalidIsRefusedServerErrorOffersRetry()
        Dim main = MainWindow()
        ' Each check starts from an unvalidated key and an empty new game folder, so
        ' GetReadyToPlay runs the key check from the beginning.
        Dim check = Sub(key As String)
                        Run(Sub()
                                Settings().accountkey = key
                                Settings().ownershipValidated = False
                                Settings().gamefolder = NewFolder()
                                main.GetReadyToPlay()
                            End Sub)
                    End Sub
        check("AR-TEST-KEY-0001")
        ' A known key passes the check and reaches the ownership prompt, which the base handler
        ' counts and cancels.
        Assert.True(WaitFor(Function() OwnershipPrompts = 1, 10))

        check("AR-NO-SUCH-KEY")
        ' An unknown key ends in a "Validation Unsuccessful" box, and the count staying at 1 shows
        ' that no prompt followed.
        Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.StartsWith("Validation Unsuccessful:")), 10))
        Assert.Equal(1, OwnershipPrompts)

        ' A status 500 from the key check is the server-error case that shows the Retry button.
        Override("/ApocalypseRevivedLauncher/api-check", New JObject From {{"status", 500}, {"body", "down"}})
        Dim retry As Control = Run(Function() Member(main, "RetryDatabaseButton"))
        Dim play As Control = Run(Function() Member(main, "PlayButton"))
        Dim shown As String = ""
        ' GameSpy sets the button back to Play every 100 ms, so it is read as Retry appears.
        AddHandler retry.VisibleChanged, Sub() If retry.Visible Then shown = play.Text & "|" & play.Enabled
        check("AR-TEST-KEY-0001")
        Assert.True(WaitFor(Function() retry.Visible, 10))
        Assert.Equal("Server Offline|False", shown)
        Run(Sub()
                ' An empty "overrides" object is written rather than removing the key, so later
                ' Override calls still find it. Clicking in the same UI turn means Retry already
                ' sees the healthy server.
                EditData(Sub(d) d("overrides") = New JObject())
                Click(retry)
                Assert.False(retry.Visible)
            End Sub)
        ' Retry presses Play again: the launch goes on to the ownership prompt.
        Assert.True(WaitFor(Function() OwnershipPrompts = 2, 10))
    End Sub
End Class

Public Class SteamOwnershipTests
    Inherits StandInJobTest

    <Fact>
    Public Sub SignInIsVerifiedAndTheLibraryChecked()
        ' The form is built on the UI thread. ShowDialog runs a nested message loop there while
        ' the test thread waits in Run. The base handler only answers ValidationPopup, so the
        ' sign-in form closes with OK on its own.
        Dim signIn = Run(Function() New oAuth())
        Assert.Equal(DialogResult.OK, Run(Function() signIn.ShowDialog()))
        Assert.Equal("76561198000000001", signIn.VerifiedSteamId64)
        Dim checker As New SteamLibraryChecker()
        ' The call runs on the test thread, which has no synchronization context, so blocking on
        ' Result does not wait on the UI thread. The second profile is the one expected not to own
        ' the game.
        Assert.True(checker.UserOwnsGame("https://steamcommunity.com/profiles/76561198000000001", 295110).Result)
        Assert.False(checker.UserOwnsGame("https://steamcommunity.com/profiles/76561198000000002", 295110).Result)
    End Sub

    <Fact>
    Public Sub ForgedSignatureIsRefused()
        ' The callback claims the same id as the valid sign-in, but with a made-up signature. The
        ' query values are percent-encoded as a real callback's would be.
        Dim forged = "https://steamlogin.local/callback?openid.ns=http%3A%2F%2Fspecs.openid.net%2Fauth%2F2.0&openid.mode=id_res" &
            "&openid.claimed_id=https%3A%2F%2Fsteamcommunity.com%2Fopenid%2Fid%2F76561198000000001" &
            "&openid.identity=https%3A%2F%2Fsteamcommunity.com%2Fopenid%2Fid%2F76561198000000001" &
            "&openid.signed=signed%2Cclaimed_id%2Cidentity&openid.sig=Zm9yZ2VkIHNpZ25hdHVyZQ%3D%3D"
        ' Show is used instead of ShowDialog, so Run returns at once and the test can watch the
        ' form close by itself.
        Dim signIn = Run(Function()
                             Dim form As New oAuth()
                             form.Show()
                             ' Supersedes the sign-in page the form has just started to load.
                             Member(form, "browser").CoreWebView2.Navigate(forged)
                             Return form
                         End Function)
        ' Either outcome counts, closed or hidden. What matters is the verification-failure box
        ' and that no id was recorded.
        Assert.True(WaitFor(Function() signIn.IsDisposed OrElse Not signIn.Visible, 15))
        Assert.Contains("Steam Login: Steam login could not be verified.", TakeBoxes())
        Assert.Null(signIn.VerifiedSteamId64)
    End Sub

    <Fact>
    Public Sub CancelledSignInRestartsGameSpyAndResetsPlay()
        Dim main = MainWindow()
        ' The login page answers 500, and the handler below accepts the ownership popup but
        ' cancels the sign-in form. That drives the cancelled path.
        Override("/openid/login", New JObject From {{"status", 500}, {"body", "down"}})
        DialogHandler = Sub(dialog)
                            If TypeOf dialog Is ValidationPopup Then dialog.DialogResult = DialogResult.OK
                            If TypeOf dialog Is oAuth Then dialog.DialogResult = DialogResult.Cancel
                        End Sub
        Run(Sub()
                ' Value 5 is set beforehand, so the later return to 0 shows a reset actually
                ' happened.
                Member(main, "PlayButton").Value = 5
                main.ValidateOwnerShip()
            End Sub)
        Assert.True(WaitFor(Function() Member(main, "GameSpy").Enabled AndAlso Member(main, "PlayButton").Value = 0, 10))
    End Sub
End Class

Public Class GameDownloadTests
    Inherits StandInJobTest

    ''' <summary>Runs PrepareGameInstall into an empty folder; returns the button texts shown on the way.</summary>
    Private Function Install(folder As String) As List(Of String)
        Dim main = MainWindow()
        Dim texts As New List(Of String)
        ' The handlers and settings are all set on the UI thread before PrepareGameInstall starts
        ' the worker, so no button text is missed.
        Run(Sub()
                Dim worker As ComponentModel.BackgroundWorker = Member(main, "DownloadGameWorker")
                AddHandler DirectCast(Member(main, "PlayButton"), Control).TextChanged, Sub(s, e) texts.Add(DirectCast(s, Control).Text)
                ' The launch that follows a download is another job.
                AddHandler worker.RunWorkerCompleted, Sub() Member(main, "LetsPlay").Stop()
                Settings().ownershipValidated = True
                Settings().gamefolder = folder
                main.PrepareGameInstall()
            End Sub)
        ' Waits up to 60 s for the worker to go idle. The texts are returned whether or not the
        ' job succeeded; the callers decide what counts.
        Assert.True(WaitFor(Function() Not Member(main, "DownloadGameWorker").IsBusy, 60))
        Return texts
    End Function

    <Fact>
    Public Sub DownloadsWithProgressAndExtracts()
        ' The "game" subfolder does not exist yet, so the install must create it.
        Dim folder = Path.Combine(NewFolder(), "game")
        Dim texts = Install(folder)
        Assert.Contains("Downloading (100%)...", texts)
        Assert.Contains("Extracting (100%)...", texts)
        Assert.True(File.Exists(Path.Combine(folder, "H1Z1.exe")))
        Assert.Empty(TakeBoxes())
    End Sub

    <Fact>
    Public Sub AnEntryLeavingTheFolderIsRefused()
        Dim parent = NewFolder()
        Dim crafted = Path.Combine(parent, "crafted.zip")
        ' The archive holds a single entry whose name climbs out of the extraction folder.
        Using zip = ZipFile.Open(crafted, ZipArchiveMode.Create)
            Using writer As New StreamWriter(zip.CreateEntry("../outside.txt").Open())
                writer.Write("escaped")
            End Using
        End Using
        Override("/download/Z1Patch/H1Z1.zip", New JObject From {{"file", crafted}})
        Install(Path.Combine(parent, "game"))
        Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.Contains("would be extracted outside the game folder")), 10))
        ' The file must not exist next to the game folder; the refusal box alone is not enough.
        Assert.False(File.Exists(Path.Combine(parent, "outside.txt")))
    End Sub
End Class

Public Class AssetPatchTests
    Inherits StandInJobTest

    ''' <summary>
    ''' The four ".." steps assume the test assembly sits four folders below the directory that
    ''' holds "stubs".
    ''' </summary>
    Private Shared ReadOnly ServedAssets As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(AssetPatchTests).Assembly.Location), "..", "..", "..", "..", "stubs", "Server", "assets"))

    <Fact>
    Public Sub OnlyChangedAssetsAreFetchedThenThePatchVersionWritten()
        Dim game = NewFolder(), assets = Path.Combine(game, "Resources", "Assets")
        Directory.CreateDirectory(assets)
        File.Copy(Path.Combine(ServedAssets, "motd.txt"), Path.Combine(assets, "motd.txt"))
        ' The old write time acts as a marker: if motd.txt were downloaded again, its time would
        ' change.
        File.SetLastWriteTimeUtc(Path.Combine(assets, "motd.txt"), New Date(2001, 1, 1))
        ' servers.json differs from the served copy, loading_tips.ini is missing, and the patch
        ' version is "0". This covers changed, absent and outdated cases in one run.
        File.WriteAllText(Path.Combine(assets, "servers.json"), "old")
        File.WriteAllText(Path.Combine(game, "PatchVersion.txt"), "0")
        Run(Sub() Settings().gamefolder = game)
        RunTask(MainWindow(), "CheckAndDownloadAssetUpdates")
        ' The unchanged asset is left untouched, while the changed and missing ones match the
        ' served bytes exactly.
        Assert.Equal(New Date(2001, 1, 1), File.GetLastWriteTimeUtc(Path.Combine(assets, "motd.txt")))
        For Each name In {"servers.json", "loading_tips.ini"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(ServedAssets, name)), File.ReadAllBytes(Path.Combine(assets, name)))
        Next
        Assert.Equal(Data().Value(Of String)("patchVersion"), File.ReadAllText(Path.Combine(game, "PatchVersion.txt")))
        ' A failed check is told, not dropped.
        Override("/ApocalypseRevivedLauncher/PatchVersion.txt", New JObject From {{"status", 500}, {"body", "down"}})
        ' Boxes from the first run are dropped, so the next assertion sees only those from the
        ' failing check.
        TakeBoxes()
        RunTask(Forms(Of Form1)(), "CheckAndDownloadAssetUpdates")
        Assert.Contains(TakeBoxes(), Function(b) b.Contains("Could not patch game files"))
    End Sub

    <Fact>
    Public Sub PlayWithAnInstalledGameAsksForOwnershipOnce()
        Dim main = MainWindow(), game = NewFolder()
        ' An empty file named as the game executable and the current patch version make the folder
        ' look installed, so Play goes straight to ownership.
        File.WriteAllText(Path.Combine(game, "H1Z1.exe"), "")
        File.WriteAllText(Path.Combine(game, "PatchVersion.txt"), Data().Value(Of String)("patchVersion"))
        Run(Sub()
                Settings().gamefolder = game
                Invoke(main, "PerformActionPlayButton")
            End Sub)
        Assert.True(WaitFor(Function() OwnershipPrompts = 1, 10))
        ' Waiting 5 s more for a second prompt, and not finding one, shows that the prompt is not
        ' repeated.
        Assert.False(WaitFor(Function() OwnershipPrompts > 1, 5))
    End Sub

    <Fact>
    Public Sub ValidatePatchVersionClearsOnlyAnOutdatedInstall()
        Dim main = MainWindow()
        Dim game = NewFolder()
        ' Writes the given local version, runs the check, and reports whether PatchVersion.txt
        ' survived it.
        Dim validate = Function(localVersion As String) As Boolean
                           File.WriteAllText(Path.Combine(game, "PatchVersion.txt"), localVersion)
                           Run(Sub() Settings().gamefolder = game)
                           RunTask(main, "ValidatePatchVersion")
                           Return File.Exists(Path.Combine(game, "PatchVersion.txt"))
                       End Function
        Assert.True(validate(Data().Value(Of String)("patchVersion")))
        Assert.False(validate("0"))
        Assert.True(Directory.Exists(game))
        ' Both runs, current and outdated, go on to the ownership prompt.
        Assert.Equal(2, OwnershipPrompts)
    End Sub
End Class

Public Class PlayerDataTests
    Inherits StandInJobTest

    <Fact>
    Public Sub TrackerAndInventoryShowTheCharacter()
        Dim main = MainWindow()
        Run(Sub()
                Settings().accountkey = "AR-TEST-KEY-0001"
                ' The inventory form is shown before BuildPlayerData runs, so its list is filled
                ' by that call.
                Forms(Of Inventory)().Show()
            End Sub)
        Dim tracker = Run(Function() Forms(Of Achievement_Tracker)())
        ' Without a running game the tracker closes itself on its first tick, so its showing is recorded.
        Dim shown As Boolean
        ' The flag latches to True, because the tracker may close itself on its first tick right
        ' after appearing.
        AddHandler tracker.VisibleChanged, Sub() shown = shown OrElse tracker.Visible
        Run(Sub() Invoke(main, "BuildPlayerData"))
        Assert.True(WaitFor(Function() shown, 15))
        Run(Sub()
                Assert.Equal("Survivor", Member(tracker, "lblCharName").Text)
                Assert.Equal("1024.50", Member(tracker, "lblPosX").Text)
                Assert.Equal("-310.75", Member(tracker, "lblPosZ").Text)
                Assert.Equal("42", Member(tracker, "lblZombiesKilled").Text)
                Assert.Equal(95, Member(tracker, "Health").Value)
                Assert.Equal(80, Member(tracker, "Hunger").Value)
                Assert.Equal(70, Member(tracker, "Hydration").Value)
                Dim items = DirectCast(Member(Forms(Of Inventory)(), "lstInventory"), ListBox).Items.Cast(Of String)().ToList()
                Assert.Equal({"[Slot 1] Item ID: 1403 | x3 | Dur: 0", "[Slot 2] Item ID: 1373 | x1 | Dur: 1800 | Ammo: 6"}, items)
                ' The tracker may already be disposed after closing itself, so it is hidden only
                ' if it still exists.
                If Not tracker.IsDisposed Then tracker.Hide()
                Forms(Of Inventory)().Hide()
                CloseBanners()
            End Sub)
    End Sub
End Class

Public Class AchievementTests
    Inherits StandInJobTest

    <Fact>
    Public Sub OneBannerPerCompletedUnseenThenMarkedSeen()
        Dim main = MainWindow()
        ' Returns the titles of the open banners; the list is built on the UI thread.
        Dim banners = Function() Run(Function() Application.OpenForms.OfType(Of Achievement)().Select(Function(b) b.AchievementTitleText).ToList())
        Run(Sub() Settings().accountkey = "AR-TEST-KEY-0001")
        ' Banners left open by other tests are counted first and skipped below.
        Dim before = banners().Count
        RunTask(main, "RunAchievementCheckAsync")
        Assert.Equal({"First Blood"}, banners().Skip(before))
        ' Reads the "seen" flag of the achievement with this title from the current data file.
        Dim seenOf = Function(title As String) Data()("accounts")("AR-TEST-KEY-0001")("achievements").Children().First(Function(a) a.Value(Of String)("title") = title).Value(Of Boolean)("seen")
        Assert.True(seenOf("First Blood"))
        Assert.False(seenOf("Zombie Hunter"))
        ' A second check finds nothing unseen, so the count stays at one new banner.
        RunTask(main, "RunAchievementCheckAsync")
        Assert.Equal(before + 1, banners().Count)
        Run(AddressOf CloseBanners)
    End Sub
End Class

Public Class LauncherUpdateTests
    Inherits StandInJobTest

    ''' <summary>
    ''' DownloadUpdate starts the downloaded file and exits the program. The file served here is not
    ''' executable and there is no desktop opener, so starting it fails, which the launcher reports;
    ''' the download itself is what is checked.
    ''' </summary>
    <Fact>
    Public Sub UpdateIsDownloadedWithProgress()
        Dim update = Path.Combine(NewFolder(), "update.bin")
        ' Mod 251 keeps every value in the byte range for CByte across all 300000 bytes, and gives
        ' a repeating, non-uniform file to compare.
        File.WriteAllBytes(update, Enumerable.Range(0, 300000).Select(Function(i) CByte(i Mod 251)).ToArray())
        EditData(Sub(d) d("launcherUpdateFile") = update)
        Dim main = MainWindow()
        Dim texts As New List(Of String)
        Run(Sub()
                AddHandler DirectCast(Member(main, "PlayButton"), Control).TextChanged, Sub(s, e) texts.Add(DirectCast(s, Control).Text)
                main.DownloadUpdate()
            End Sub)
        ' isUpdating going false marks the end of the download, whatever happens when the file is
        ' started.
        Assert.True(WaitFor(Function() Not Member(main, "isUpdating"), 30))
        Dim downloaded = Path.Combine(Member(main, "DownloadFolder"), "ApocalypseRevivedLauncher.exe")
        Assert.Equal(File.ReadAllBytes(update), File.ReadAllBytes(downloaded))
        File.Delete(downloaded)
        ' The folder is removed without recursion, so this step succeeds only once the file above
        ' has been deleted.
        Directory.Delete(Path.GetDirectoryName(downloaded))
        Assert.Contains("Updating... 100%", texts)
        Assert.Contains("Update Complete!", texts)
        Assert.Contains(TakeBoxes(), Function(b) b.Contains("Update finished, but couldn't launch it"))
    End Sub
End Class
