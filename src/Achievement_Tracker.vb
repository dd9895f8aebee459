''' <summary>
''' Keeps a tracker window tied to the game session. Load restores the saved screen position, arms
''' the move-saving handler and starts Timer1. The timer polls Form1.isGameRunning and the character
''' label: it closes the form once the game stops, silences audio once character data is present,
''' and hides the form with a notice when the label still reads "No Data". Closing is cancelled
''' while the game runs; otherwise an open Achievements form is closed with it.
''' </summary>
Public Class Achievement_Tracker
    ''' <summary>
    ''' Set only after Load applies the saved position, so moves made before that are not written
    ''' over the stored coordinates.
    ''' </summary>
    Dim locationset As Boolean = False
    Private Sub LogInButton1_Click(sender As Object, e As EventArgs) Handles LogInButton1.Click
        Process.Start("https://game-portal.example/tracker")
    End Sub

    Private Sub Achievement_Tracker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(My.Settings.TrackerX, My.Settings.TrackerY)
        locationset = True
        Timer1.Start()
    End Sub

    Private Sub LogInButton2_Click(sender As Object, e As EventArgs) Handles LogInButton2.Click
        Achievements.Show()
        If Achievements.Visible = True Then
            If Achievements.WindowState = FormWindowState.Minimized Then
                Achievements.WindowState = FormWindowState.Normal
            End If
            Achievements.BringToFront()
        End If
    End Sub

    Private Sub Achievement_Tracker_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        If locationset Then
            ' Each move is saved at once, so the last position survives even if the form closes
            ' abnormally.
            My.Settings.TrackerX = Me.Location.X
            My.Settings.TrackerY = Me.Location.Y
            My.Settings.Save()
        End If
    End Sub

    Private Sub Achievement_Tracker_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While the game runs, any close request is refused, including the ones Timer1_Tick makes.
        If Form1.isGameRunning Then
            e.Cancel = True
        Else
            If Form1.isGameRunning = False Then
                If Achievements.Visible = True Then
                    Achievements.Close()
                End If
            End If

        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Form1.isGameRunning = False Then
            Timer1.Stop()
            Me.Close()
            Return
        End If
        If Me.Visible Then
            ' Once the label holds a name, polling stops for good and the audio is halted.
            If lblCharName.Text <> "No Data" Then
                Timer1.Stop()
                My.Computer.Audio.Stop()
                Form1.AudioPlaying = False
            End If
        End If
        ' This point is reached only while the game still runs, because the stopped case returned
        ' earlier.
        If lblCharName.Text = "No Data" Then
            Timer1.Stop()
            Me.Hide()
            MsgBox("No character data found. Please ensure you have logged into the game and that your account key is valid.", vbInformation, "No Character Data")
            Me.Close()
        End If
    End Sub

    Private Sub SkinStoreBtn_Click(sender As Object, e As EventArgs) Handles SkinStoreBtn.Click
        ' An already open store is raised instead of being shown again.
        If SkinStore.Visible Then
            SkinStore.BringToFront()
        Else
            SkinStore.Show()
        End If


    End Sub
End Class
