Public Class PinEntry
    Public Sub LoadAction()
        ' This function is used to determine the action to be performed on the PinEntry form.
        ' It checks the requestedAction label and sets the appropriate text.
        If requestedAction.Text = "setpin" Then
            PinEntryLabel.Text = "Enter a memorable 4-digit pin"
            ' Show a messagebox informing the user that they need to enter a 4-digit pin to use as a security pin when they need to reset password
            MsgBox("Please enter a 4-digit security pin to protect your account. This pin will be required to reset your password in the future.", vbInformation, "Security Pin Required")
        ElseIf requestedAction.Text = "resetpassword" Then
            PinEntryLabel.Text = "Enter your 4-digit security pin"
        End If
    End Sub

    Private Sub MySecurePin_TextChanged(sender As Object, e As EventArgs) Handles MySecurePin.TextChanged
        Dim myMasterPin As String
        If MySecurePin.Text.Length = 4 Then
            MySecurePin.Visible = False
            If requestedAction.Text = "setpin" Then
                ' Save the pin to the application settings.
                My.Settings.DigitPin = Form1.HashSecret(MySecurePin.Text)
                ' Save settings informing the user that the pin has been set successfully.
                My.Settings.Save()
                MsgBox("Security pin set successfully!", vbInformation, "Success")
                ' Open the GameToolBar form with information gathered from the pin entry form after the user has set their pin.
                Form1.OpenGameToolBar.Start()
                Hide()
            ElseIf requestedAction.Text = "resetpassword" Then
                ' Check if the entered pin matches the master pin stored in application settings.If it does,
                ' close the form to allow the user to proceed with resetting their password.
                myMasterPin = My.Settings.DigitPin
                If Form1.SecretMatches(MySecurePin.Text, myMasterPin) Then
                    Hide()
                    Form1.PasswordRequirementPanel.Visible = True
                    ' Set focus to the SecurePassTextBox for input.
                    Form1.SecurePassTextBox.Focus()
                Else
                    MsgBox("Incorrect security pin. Please try again.", vbCritical, "Error")
                    ' Clear the entry so the user can try again.
                    MySecurePin.Text = ""
                    MySecurePin.Visible = True
                    Exit Sub
                End If
            End If
        ElseIf MySecurePin.Text.Length <> 4 Then
            Exit Sub
        End If
        Close()
    End Sub

    Private Sub PinEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Speed up loading, shrink tool bar so many controls are not visible.
        Form1.GameToolBar.Size = New Point(1427, 0)
        ' Set progress to 0, if we need to log back into game.
        Form1.ProgressBar1.Value = 0
    End Sub
    ' Append the clicked button's tag to the MySecurePin label text, so that digits are always
    ' in order left to right.
    Private Sub Btn0_Click(sender As Object, e As EventArgs) Handles Btn0.Click
        ' If the pin already has 4 digits, then do nothing, otherwise append the Btn0 tag to the MySecurePin label text.
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn0.Tag
    End Sub

    Private Sub Btn1_Click(sender As Object, e As EventArgs) Handles Btn1.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn1.Tag
    End Sub

    Private Sub Btn2_Click(sender As Object, e As EventArgs) Handles Btn2.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn2.Tag
    End Sub

    Private Sub Btn3_Click(sender As Object, e As EventArgs) Handles Btn3.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn3.Tag
    End Sub

    Private Sub Btn6_Click(sender As Object, e As EventArgs) Handles Btn6.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn6.Tag
    End Sub

    Private Sub Btn5_Click(sender As Object, e As EventArgs) Handles Btn5.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn5.Tag
    End Sub

    Private Sub Btn4_Click(sender As Object, e As EventArgs) Handles Btn4.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn4.Tag
    End Sub

    Private Sub Btn9_Click(sender As Object, e As EventArgs) Handles Btn9.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn9.Tag
    End Sub

    Private Sub Btn8_Click(sender As Object, e As EventArgs) Handles Btn8.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn8.Tag
    End Sub

    Private Sub Btn7_Click(sender As Object, e As EventArgs) Handles Btn7.Click
        If MySecurePin.Text.Length = 4 Then
            Exit Sub
        End If
        MySecurePin.Text = MySecurePin.Text & Btn7.Tag
    End Sub
End Class
