''' <summary>
''' Asks for the account key when a launch finds none saved. The key is issued on Discord with
''' /authkey; saving it lets the launch go on, cancelling stops it.
''' </summary>
Public Class SetupAccountKey
    Inherits Form

    ''' <summary>
    ''' The caption buttons are all switched off on this container, so Save and Cancel below are
    ''' this form's own ways out of the prompt.
    ''' </summary>
    Private ReadOnly LogInThemeContainer1 As New LogInThemeContainer With {.Text = "Account Key", .Dock = DockStyle.Fill, .AllowClose = False, .AllowMaximize = False, .AllowMinimize = False}
    Private ReadOnly PromptLabel As New LogInLabel With {.Text = "Enter the account key you were given on Discord with /authkey.", .Location = New Point(20, 50), .Size = New Size(400, 36), .BackColor = Color.Transparent, .ForeColor = Color.White, .FontColour = Color.White}
    Friend ReadOnly KeyTextBox As New LogInUserTextBox With {.Location = New Point(20, 92), .Size = New Size(400, 29)}
    Friend WithEvents SaveKeyButton As New LogInButton With {.Text = "Save", .Location = New Point(236, 136), .Size = New Size(90, 32)}
    Friend WithEvents CancelKeyButton As New LogInButton With {.Text = "Cancel", .Location = New Point(330, 136), .Size = New Size(90, 32)}

    ''' <summary>
    ''' The form has no border of its own, and the theme container draws the frame. The controls are
    ''' added to the container rather than the form so they sit inside that frame.
    ''' </summary>
    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(440, 184)
        TopMost = True
        Text = "Account Key"
        LogInThemeContainer1.Controls.AddRange({PromptLabel, KeyTextBox, SaveKeyButton, CancelKeyButton})
        Controls.Add(LogInThemeContainer1)
    End Sub

    Private Sub SaveKeyButton_Click(sender As Object, e As EventArgs) Handles SaveKeyButton.Click
        ' A blank or spaces-only entry, such as "   ", trims to "". It is ignored: nothing is
        ' saved, the dialog stays open and the launch does not resume.
        If KeyTextBox.Text.Trim() = "" Then Exit Sub
        ' The key is stored trimmed, so " abc " is saved as "abc", and My.Settings.Save writes it
        ' to disk for later launches.
        My.Settings.accountkey = KeyTextBox.Text.Trim()
        My.Settings.Save()
        ' Form1 is the main form's default instance, and its key field is updated to show the
        ' value just saved.
        Form1.UserAccountKey.Text = My.Settings.accountkey
        Close()
        ' The launch resumes only after a non-blank key has been saved and this dialog closed.
        Form1.LetsPlay.Start()
    End Sub

    Private Sub CancelKeyButton_Click(sender As Object, e As EventArgs) Handles CancelKeyButton.Click
        ' This handler does not close the form itself; Form1.PerformCancel is left to stop the
        ' launch.
        Form1.PerformCancel()
    End Sub
End Class
