''' <summary>
''' Tells the player, modally, that the anti-cheat closed the game, with the detection details.
''' </summary>
Public Class CheatDetectedPopup
    Inherits Form

    ''' <summary>
    ''' The container fills the form with its close, maximise and minimise buttons turned off, so OK
    ''' is the only dismiss control it shows.
    ''' </summary>
    Private ReadOnly LogInThemeContainer1 As New LogInThemeContainer With {.Text = "Apocalypse Revived Anti-Cheat", .Dock = DockStyle.Fill, .AllowClose = False, .AllowMaximize = False, .AllowMinimize = False}
    Private ReadOnly InfoLabel As New LogInLabel With {.Text = "The game was closed because prohibited software was detected. The detection has been reported.", .Location = New Point(20, 50), .Size = New Size(440, 40), .BackColor = Color.Transparent, .ForeColor = Color.White, .FontColour = Color.White}
    ''' <summary>
    ''' The box is read-only and scrolls vertically, so long detection details stay readable at its
    ''' fixed height.
    ''' </summary>
    Friend ReadOnly DetailsTextBox As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Location = New Point(20, 96), .Size = New Size(440, 90), .BackColor = Color.FromArgb(35, 35, 35), .ForeColor = Color.White}
    Friend WithEvents OkButton As New LogInButton With {.Text = "OK", .Location = New Point(370, 196), .Size = New Size(90, 32)}

    Public Sub New(details As String)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(480, 244)
        TopMost = True
        Text = "Cheat Detected"
        DetailsTextBox.Text = details
        ' The controls go inside the docked container, not the form, so they draw on top of it.
        LogInThemeContainer1.Controls.AddRange({InfoLabel, DetailsTextBox, OkButton})
        Controls.Add(LogInThemeContainer1)
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' Under ShowDialog, setting DialogResult closes the form and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub
End Class
