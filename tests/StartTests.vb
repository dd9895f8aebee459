Public Class StartTests
    <Fact>
    Public Sub SplashShowsMainWindowHiddenThenHandsOver()
        Run(Sub()
                Settings().termsaccepted = True
                Fresh(Of Form1)()
                Forms(Of Startup)().Show()
            End Sub)
        Assert.True(WaitFor(Function() Forms(Of Form1)().Visible, 5))
        Assert.Equal(0.0, Run(Function() Forms(Of Form1)().Opacity))
        Assert.True(WaitFor(Function() Not Forms(Of Startup)().Visible, 20))
        Assert.True(Run(Function() Forms(Of Form1)().Visible AndAlso Forms(Of Form1)().ShowInTaskbar AndAlso Forms(Of Form1)().Opacity = 1.0))
        ' The splash stays open hidden in the program; the tests share one process, so it goes.
        Run(Sub() Forms(Of Startup)().Dispose())
    End Sub
End Class

Public Class TermsTests
    ''' <summary>The main window as a first run loads it, before the terms are accepted.</summary>
    Private Function FirstRunWindow() As Form1
        Run(Sub() Settings().termsaccepted = False)
        Return MainWindow()
    End Function

    <Fact>
    Public Sub AcceptIsEnabledByTheTickAndSaved()
        Dim main = FirstRunWindow()
        Run(Sub()
                Dim agree As CheckBox = Member(main, "ChkAgreeTerms"), accept As Button = Member(main, "BtnAcceptTerms")
                Assert.True(Member(main, "TermsAndConditionsPanel").Visible)
                Assert.False(accept.Enabled)
                agree.Checked = True
                Assert.True(accept.Enabled)
                accept.PerformClick()
                Assert.True(Settings().termsaccepted)
                Assert.False(Member(main, "TermsAndConditionsPanel").Visible)
            End Sub)
    End Sub

    ''' <summary>Ends the test process's message loop, so run.sh runs it on its own.</summary>
    <Fact, Trait("Ends", "Application")>
    Public Sub DeclineExits()
        Dim main = FirstRunWindow()
        Run(Sub() DirectCast(Member(main, "BtnDeclineTerms"), Button).PerformClick())
        Assert.True(WaitFor(Function() main.IsDisposed OrElse Not main.Visible, 10))
    End Sub
End Class
