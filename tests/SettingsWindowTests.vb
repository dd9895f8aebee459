''' <summary>
''' Drives the settings window's folder buttons. Each test opens a freshly loaded window for a
''' chosen game folder through OpenWindow. The saved game folder, the dialog handler and the temp
''' root are all put back or removed in Dispose.
''' </summary>
Public Class SettingsWindowTests
    Implements IDisposable

    Private ReadOnly savedFolder As String = Run(Function() Settings().gamefolder)
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "settings-" & Guid.NewGuid().ToString("N"))

    Private Function OpenWindow(gameFolder As String) As LauncherSettings
        Return Run(Function()
                       Settings().gamefolder = gameFolder
                       Fresh(Of LauncherSettings)()
                       Forms(Of LauncherSettings)().Show()
                       Return Forms(Of LauncherSettings)()
                   End Function)
    End Function

    <Fact>
    Public Sub OpenFolderWithNoGameFolderOnlyCloses()
        Dim window = OpenWindow("")
        Run(Sub() Click(Member(window, "FolderBrowserButton")))
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Public Sub AMoveIntoTheGameFolderItselfFailsAndKeepsIt()
        Dim game = Path.Combine(root, "game")
        Directory.CreateDirectory(game)
        File.WriteAllText(Path.Combine(game, "H1Z1.exe"), "game")
        Dim window = OpenWindow(game)
        ' The folder itself is picked as the new place: H1Z1 would go inside what is moved.
        Ui.DialogHandler = Sub(dialog) dialog.DialogResult = DialogResult.OK
        Dim failure As Exception = Nothing
        Run(Sub()
                ' With the handler answering OK, the main window's folder dialog returns the game
                ' folder itself as the target.
                Member(Forms(Of Form1)(), "FolderBrowserDialog1").SelectedPath = game
                Try
                    Click(Member(window, "LocateGameFolderButton"))
                Catch ex As Reflection.TargetInvocationException
                    failure = ex.InnerException
                End Try
            End Sub)
        Assert.IsType(Of InvalidOperationException)(failure)
        Assert.Equal(game, Run(Function() Settings().gamefolder))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.DialogHandler = Nothing
        Run(Sub() Settings().gamefolder = savedFolder)
        If Directory.Exists(root) Then Directory.Delete(root, True)
    End Sub
End Class
