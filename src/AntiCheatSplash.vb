''' <summary>
''' The anti-cheat splash shown while a launch goes on; it closes itself after a short while.
''' </summary>
Public Class AntiCheatSplash
    Inherits Form

    Private WithEvents CloseTimer As New Timer With {.Interval = 4000}

    Public Sub ShowSplash()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        TopMost = True
        ClientSize = New Size(800, 412)
        BackgroundImage = My.Resources.Anti_Cheat
        BackgroundImageLayout = ImageLayout.Stretch
        Show()
        CloseTimer.Start()
    End Sub

    Private Sub CloseTimer_Tick(sender As Object, e As EventArgs) Handles CloseTimer.Tick
        CloseTimer.Stop()
        Close()
    End Sub
End Class
