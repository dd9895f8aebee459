''' <summary>
''' Tests the password and PIN rules through reflection and simulated clicks. IsStrongPassword is
''' checked against words that each break a rule. The first-run save must refuse a weak password,
''' then a missing PIN, and store both hashed so that only SecretMatches with the typed value
''' succeeds. Editing the password asks for the current one and opens PasswordRequirementPanel only
''' when it matches. PinEntryTests open PinEntry from LauncherSettings' ForgotPass to set a PIN or
''' reset the password.
''' </summary>
Public Class SecurityPasswordTests
    <Fact>
    Public Sub StrongPasswordRules()
        Dim main = Run(Function() Forms(Of Form1)())
        ' Each word breaks at least one rule (too short, missing an upper case letter, a lower
        ' case letter, a digit or a special character) and is passed as the failure message.
        For Each weak In {"Sh0rt!", "Password", "noupper1!", "NOLOWER1!", "NoDigits!", "NoSpecial1"}
            Assert.False(Invoke(main, "IsStrongPassword", weak), weak)
        Next
        Assert.True(Invoke(main, "IsStrongPassword", "Str0ng!Pass"))
    End Sub

    <Fact>
    Public Sub FirstRunSaveNeedsStrongPasswordAndPinFromTheKeypad()
        Run(Sub()
                ' Both secrets are emptied so the window asks for a first save.
                Settings().SecurityPassword = ""
                Settings().DigitPin = ""
            End Sub)
        Dim main = MainWindow()
        TakeBoxes()
        Run(Sub()
                Member(main, "SecurePassTextBox").Text = "weak"
                Click(Member(main, "LogInButton5"))
            End Sub)
        Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.StartsWith("Weak Password"))))
        Run(Sub()
                Member(main, "SecurePassTextBox").Text = "Str0ng!Pass"
                Click(Member(main, "LogInButton5"))
            End Sub)
        Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.StartsWith("Pincode Missing"))))
        Run(Sub()
                ' The expected 2468 means LogInButton1 clears the digits entered so far and a
                ' fifth digit is not taken.
                For Each digit In {Member(main, "Btn1"), Member(main, "Btn9"), Member(main, "Btn1"), Member(main, "LogInButton1"), Member(main, "Btn2"), Member(main, "Btn4"), Member(main, "Btn6"), Member(main, "Btn8"), Member(main, "Btn0")}
                    Click(digit)
                Next
                Assert.Equal("2468", Member(main, "MySecurePin").Text)
                Click(Member(main, "LogInButton5"))
            End Sub)
        Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.StartsWith("Success"))))
        Run(Sub()
                ' Kept hashed, not as typed.
                Assert.NotEqual("Str0ng!Pass", Settings().SecurityPassword)
                Assert.True(Form1.SecretMatches("Str0ng!Pass", Settings().SecurityPassword))
                Assert.True(Form1.SecretMatches("2468", Settings().DigitPin))
                Assert.False(Form1.SecretMatches("2469", Settings().DigitPin))
                Assert.False(Member(main, "PasswordRequirementPanel").Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditPasswordAsksForTheCurrentOne()
        Run(Sub() Settings().SecurityPassword = Form1.HashSecret("Str0ng!Pass"))
        Dim main = MainWindow()
        ' Hidden first so its visibility afterwards shows whether the edit was allowed.
        Run(Sub() Member(main, "PasswordRequirementPanel").Visible = False)
        For Each attempt In {"Wrong!Pass1", "Str0ng!Pass"}
            TakeBoxes()
            ' Answers the password prompt by typing the attempt into its first TextBox and
            ' confirming with OK.
            Ui.DialogHandler = Sub(dialog)
                                   dialog.Controls.OfType(Of TextBox)().First().Text = attempt
                                   dialog.DialogResult = DialogResult.OK
                               End Sub
            Run(Sub() Click(Member(main, "EditPassButton")))
            ' Cleared right after the click so later dialogs are not answered with this attempt.
            Ui.DialogHandler = Nothing
            If attempt.StartsWith("Wrong") Then
                Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.StartsWith("Access Denied"))))
                Assert.False(Run(Function() Member(main, "PasswordRequirementPanel").Visible))
            Else
                Assert.True(Run(Function() Member(main, "PasswordRequirementPanel").Visible), Run(Function() "window visible " & main.Visible & ", H1Z1: " & String.Join(" ", Process.GetProcessesByName("H1Z1").Select(Function(p) p.Id))))
            End If
        Next
    End Sub
End Class

''' <summary>
''' Opens PinEntry from the settings window's ForgotPass and types on its keypad.
''' </summary>
Public Class PinEntryTests
    Private Sub OpenFromForgotPassword(pin As String)
        Run(Sub()
                ' An empty DigitPin opens PinEntry to set a PIN; a stored hash opens it to check
                ' the PIN for a password reset.
                Settings().DigitPin = pin
                Click(Member(Forms(Of LauncherSettings)(), "ForgotPass"))
            End Sub)
        Assert.True(WaitFor(Function() Forms(Of PinEntry)().Visible))
    End Sub

    Private Sub Type(digits As String)
        Run(Sub()
                Dim pinEntry = Forms(Of PinEntry)()
                For Each digit In digits
                    ' The buttons are found by name in all child controls, so "9753" clicks Btn9,
                    ' Btn7, Btn5 and Btn3.
                    Click(pinEntry.Controls.Find("Btn" & digit, True).First())
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub SetPinSavesTheFourDigits()
        MainWindow()
        OpenFromForgotPassword("")
        Assert.Equal("setpin", Run(Function() Member(Forms(Of PinEntry)(), "requestedAction").Text))
        Type("9753")
        Assert.True(WaitFor(Function() Not Forms(Of PinEntry)().Visible))
        Assert.True(Form1.SecretMatches("9753", Run(Function() Settings().DigitPin)))
    End Sub

    <Fact>
    Public Sub ResetPasswordOpensThePanelOnlyForTheRightPin()
        Dim main = MainWindow()
        Run(Sub() Member(main, "PasswordRequirementPanel").Visible = False)
        OpenFromForgotPassword(Form1.HashSecret("1357"))
        TakeBoxes()
        Type("1358")
        Assert.True(WaitFor(Function() TakeBoxes().Any(Function(b) b.StartsWith("Error"))))
        Run(Sub()
                Assert.True(Forms(Of PinEntry)().Visible)
                ' A wrong PIN clears the typed digits and leaves PinEntry open for another try.
                Assert.Equal("", Member(Forms(Of PinEntry)(), "MySecurePin").Text)
                Assert.False(Member(main, "PasswordRequirementPanel").Visible)
            End Sub)
        Type("1357")
        Assert.True(WaitFor(Function() Not Forms(Of PinEntry)().Visible AndAlso Member(main, "PasswordRequirementPanel").Visible))
    End Sub
End Class
