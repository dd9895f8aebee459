''' <summary>
''' Tests the SetupAccountKey prompt that a launch with an empty account key stops at.
''' LaunchWithoutKey clears the key, sets PlayButton's Value to 1, starts the LetsPlay timer and
''' returns the main window once the prompt is visible. One test checks that a blank key is refused
''' and a real one is saved, shown in UserAccountKey and followed by the launch moving on. The other
''' checks that Cancel puts Play back to step 0 with the key still empty.
''' </summary>
Public Class SetupAccountKeyTests
    ''' <summary>A launch without a key stops at LetsPlay's step 2 and shows SetupAccountKey.</summary>
    Private Function LaunchWithoutKey() As Form1
        Run(Sub() Settings().accountkey = "")
        Dim main = MainWindow()
        Run(Sub()
                Member(main, "PlayButton").Value = 1
                Member(main, "LetsPlay").Start()
            End Sub)
        Assert.True(WaitFor(Function() Member(Forms(Of SetupAccountKey)(), "Visible"), 10))
        Return main
    End Function

    <Fact>
    Public Sub SaveStoresTheKeyAndTheLaunchGoesOn()
        Dim main = LaunchWithoutKey()
        Run(Sub()
                Assert.False(Member(main, "LetsPlay").Enabled)
                Dim keyBox = Forms(Of SetupAccountKey)()
                ' Three spaces count as no key, so the prompt stays open and the setting stays
                ' empty.
                Member(keyBox, "KeyTextBox").Text = "   "
                Click(Member(keyBox, "SaveKeyButton"))
                Assert.True(keyBox.Visible)
                Assert.Equal("", Settings().accountkey)
                Member(keyBox, "KeyTextBox").Text = "KEY-1234"
                Click(Member(keyBox, "SaveKeyButton"))
                Assert.Equal("KEY-1234", Settings().accountkey)
                Assert.Equal("KEY-1234", Member(main, "UserAccountKey").Text)
                Member(main, "LetsPlay").Stop()
            End Sub)
        ' A Value of 2 or more shows the launch went on past the key step instead of going back to
        ' 0 as Cancel does.
        Assert.True(Run(Function() Member(main, "PlayButton").Value >= 2))
    End Sub

    <Fact>
    Public Sub CancelResetsPlay()
        Dim main = LaunchWithoutKey()
        Run(Sub() Click(Member(Forms(Of SetupAccountKey)(), "CancelKeyButton")))
        Run(Sub()
                Assert.Equal(0, Member(main, "PlayButton").Value)
                Assert.Equal("Play", Member(main, "PlayButton").Text)
                Assert.Equal("", Settings().accountkey)
            End Sub)
    End Sub
End Class
