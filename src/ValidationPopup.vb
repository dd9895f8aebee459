''' <summary>
''' Explains, before the Steam sign-in, that ownership of the game is checked by signing in with
''' Steam. OK goes on to the sign-in; Cancel stops.
''' </summary>
Public Class ValidationPopup
    Inherits Form

    ''' <summary>
    ''' With every caption button off, the answer can only come from OK or Cancel.
    ''' </summary>
    Private ReadOnly LogInThemeContainer1 As New LogInThemeContainer With {.Text = "Ownership Validation", .Dock = DockStyle.Fill, .AllowClose = False, .AllowMaximize = False, .AllowMinimize = False}
    Private ReadOnly InfoLabel As New LogInLabel With {.Text = "Before the game is installed we check that you own H1Z1 on Steam." & Environment.NewLine & Environment.NewLine & "Press OK to sign in with Steam. Your password is never seen by the launcher; only your Steam ID and game library are checked.", .Location = New Point(20, 50), .Size = New Size(440, 110), .BackColor = Color.Transparent, .ForeColor = Color.White, .FontColour = Color.White}
    Friend WithEvents OkButton As New LogInButton With {.Text = "OK", .Location = New Point(276, 170), .Size = New Size(90, 32)}
    Friend WithEvents CancelValidationButton As New LogInButton With {.Text = "Cancel", .Location = New Point(370, 170), .Size = New Size(90, 32)}

    ''' <summary>
    ''' The form is borderless, centred and kept on top. The theme container draws the frame and
    ''' hosts the label and both buttons.
    ''' </summary>
    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(480, 220)
        TopMost = True
        Text = "Ownership Validation"
        LogInThemeContainer1.Controls.AddRange({InfoLabel, OkButton, CancelValidationButton})
        Controls.Add(LogInThemeContainer1)
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' On a form shown with ShowDialog, setting DialogResult ends the dialog and hands OK back
        ' as ShowDialog's return value. On a form opened with Show, it would stay open.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub CancelValidationButton_Click(sender As Object, e As EventArgs) Handles CancelValidationButton.Click
        ' This ends a modal showing with Cancel as the result, which the caller can check to stop
        ' before any sign-in.
        DialogResult = DialogResult.Cancel
    End Sub
End Class
