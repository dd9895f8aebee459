Imports System.Drawing.Drawing2D

Public Class Startup
    ''' <summary>
    ''' Advances one step per tick, and the Case values shrink the interval so the bar speeds up.
    ''' Starting from the default 100 ms, the 100 steps take about 400+900+2000+850+600+1500 = 6250
    ''' ms.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If LogInProgressBar1.Value < 100 Then LogInProgressBar1.Value += 1
        Select Case LogInProgressBar1.Value
            Case 1
                ' The main window loads invisible and off the taskbar behind the splash, then the
                ' splash is raised above it.
                Form1.Opacity = 0.0
                ' Mono rebuilds a shown window when ShowInTaskbar is turned back on at step 100, and the
                ' rebuilt controls lose their z-order (the terms end up under the server page).
                If Type.GetType("Mono.Runtime") Is Nothing Then Form1.ShowInTaskbar = False
                Form1.Show()
                Me.BringToFront()
                Me.Activate()
            Case 4
                Timer1.Interval = 150
            Case 10
                Timer1.Interval = 100
            Case 30
                Timer1.Interval = 85
            Case 40
                Timer1.Interval = 60
            Case 50
                Timer1.Interval = 30
            Case 100
                Timer1.Stop()
                LogInProgressBar1.Visible = False
                Form1.ShowInTaskbar = True 'Re-enable Taskbar
                Form1.WindowState = FormWindowState.Normal 'Ensure that the main window isn't minimised
                Form1.Opacity = 1.0 'Full opacity!
                Form1.Show() 'Show on screen
                Form1.Activate()
                My.Application.HandOverTo(Form1)
                Me.Hide()
                ' A pending update starts only once the main window is visible.
                If Form1.isUpdateAvailable Then
                    Form1.PlayButtonPush()
                End If
        End Select
    End Sub

    'Logs when the startup form starts closing, for debugging
    Private Sub Startup_FormClosingDebug(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Debug.WriteLine("STARTUP CLOSING! Reason: " & e.CloseReason.ToString())
    End Sub

    Private Sub Startup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RoundCorners(25)
        TimerWait.Start() 'Begin Wait Process
    End Sub

    Private Sub RoundCorners(radius As Integer)
        Dim S As Integer = Me.Width
        Dim H As Integer = Me.Height

        If S <= 0 OrElse H <= 0 Then Return

        ' A radius of 25 gives a diameter of 50; a form under 50 px high would clamp it to its
        ' height.
        Dim diameter As Integer = Math.Min(radius * 2, Math.Min(S, H)) ' Ensure diameter doesn't exceed dimensions

        Using gp As New GraphicsPath()
            gp.StartFigure()
            gp.AddArc(0, 0, diameter, diameter, 180, 90) ' Top-left corner
            gp.AddArc(S - diameter, 0, diameter, diameter, 270, 90) ' Top-right corner
            gp.AddArc(S - diameter, H - diameter, diameter, diameter, 0, 90) ' Bottom-right corner
            gp.AddArc(0, H - diameter, diameter, diameter, 90, 90) ' Bottom-left corner
            gp.CloseFigure()

            Dim oldRegion As Region = Me.Region
            Me.Region = New Region(gp)

            ' Clean up the old region to avoid memory leaks
            If oldRegion IsNot Nothing Then oldRegion.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' One-shot 500 ms delay before the bar appears and starts.
    ''' </summary>
    Private Sub TimerWait_Tick(sender As Object, e As EventArgs) Handles TimerWait.Tick
        TimerWait.Stop()
        LogInProgressBar1.Visible = True
        Me.Timer1.Start() 'Begin Progress Bar timer
    End Sub
End Class
