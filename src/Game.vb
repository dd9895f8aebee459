''' <summary>
''' A secondary window that stays open only while the main form's play button reads "Game
''' Running...", because a repeating timer closes it on any tick where that text differs. A second
''' timer fires once and then drops the window from topmost to the back. Its buttons end the running
''' game through the main form's list, copy the window position, or open web pages. Closing the
''' window stops audio only when the main form says no game is running and audio is playing.
''' </summary>
Public Class Game

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If Form1.PlayButton.Text = "Game Running..." Then

        Else
            Me.Close()
        End If

    End Sub

    Private Sub Game_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Timer1.Start()
        Timer2.Start()
        ToolTip1.SetToolTip(BugButton, "Found a bug? Click here to report it!")

    End Sub

    Private Sub LogInButton1_Click(sender As Object, e As EventArgs) Handles LogInButton1.Click

        Try
            ' Any exception, such as an empty list, is swallowed so the running flag below is
            ' still cleared.
            Form1.H1Z1(0).Kill()
        Catch ex As Exception

        End Try

        Form1.isGameRunning = False

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Me.TopMost = False
        Me.SendToBack()
    End Sub


    Private Sub LogInLabel1_DoubleClick(sender As Object, e As EventArgs) Handles LogInLabel1.DoubleClick
        ' The position is copied as "X, Y" text, so a window at (120, 45) gives "120, 45".
        Clipboard.SetText(Me.Location.X & ", " & Me.Location.Y)
    End Sub

    Private Sub BugButton_MouseEnter(sender As Object, e As EventArgs) Handles BugButton.MouseEnter
        Me.BugButton.BackgroundImage = My.Resources.bug_icon_1
    End Sub

    Private Sub BugButton_MouseLeave(sender As Object, e As EventArgs) Handles BugButton.MouseLeave
        Me.BugButton.BackgroundImage = My.Resources.bug_icon
    End Sub

    Private Sub BugButton_Click(sender As Object, e As EventArgs) Handles BugButton.Click
        Process.Start("https://game-portal.example/tracker")
    End Sub


    Private Sub Game_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Form1.isGameRunning = False Then
            If Form1.AudioPlaying = True Then
                My.Computer.Audio.Stop()
                Form1.AudioPlaying = False
            Else

            End If
        Else

        End If
    End Sub
    Private Sub LogInButton2_Click(sender As Object, e As EventArgs) Handles LogInButton2.Click
        Process.Start("https://game-portal.example/rewards/#rewards")
    End Sub
End Class
