' Handles the main form's shutdown: when it closes, it closes whichever of ten other forms are
' visible. A one-shot timer tick stops the launcher's audio once the game is no longer running. A
' menu item clears the saved game folder and asks for a new one, and Dispose releases the
' designer's components.
Imports System.ComponentModel
Imports DiscordRPC
Imports System.IO.Compression
Imports System.Net.Http

Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Drawing.Text
Imports System.Security.Principal
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Each listed form is closed only if it is currently visible, so shutting the main form
        ' takes any open ones with it.
        If Game.Visible = True Then
            Game.Close()
        End If
        If LauncherSettings.Visible = True Then
            LauncherSettings.Close()
        End If
        If ValidationPopup.Visible = True Then
            ValidationPopup.Close()
        End If
        If SetupAccountKey.Visible = True Then
            SetupAccountKey.Close()
        End If
        If PinEntry.Visible = True Then
            PinEntry.Close()
        End If
        If Inventory.Visible = True Then
            Inventory.Close()
        End If
        If ManualValidationProcess.Visible = True Then
            ManualValidationProcess.Close()
        End If
        If Achievement.Visible = True Then
            Achievement.Close()
        End If
        If Achievements.Visible = True Then
            Achievements.Close()
        End If
        If SkinStore.Visible = True Then
            SkinStore.Close()
        End If
    End Sub
    Private Sub WaitCheckForGame_Tick(sender As Object, e As EventArgs) Handles WaitCheckForGame.Tick

        ' Stopping first makes each tick run once, so the timer must be started again before the
        ' game state is rechecked.
        WaitCheckForGame.Stop()
        ' While the game is running, the launcher's audio keeps playing.
        If isGameRunning = True Then
            Exit Sub
        End If
        If isGameRunning = False Then
            If AudioPlaying = True Then
                My.Computer.Audio.Stop()
                ' Clearing the flag records that nothing is playing, so the stop is not repeated.
                AudioPlaying = False
            End If
        End If


    End Sub
    Private Sub LocateGameFilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocateGameFilesToolStripMenuItem.Click
        ' With no folder saved yet, the click runs PlayButtonPush instead of opening the folder
        ' dialog.
        If My.Settings.gamefolder = "" Then

            PlayButtonPush()
            Exit Sub
        End If
        ' The setting is cleared and saved before the dialog opens, so it stays empty if the
        ' dialog returns a blank or whitespace path.
        My.Settings.gamefolder = ""
        My.Settings.Save()
        FolderBrowserDialog1.ShowDialog()
        If Not String.IsNullOrWhiteSpace(FolderBrowserDialog1.SelectedPath) Then
            My.Settings.gamefolder = FolderBrowserDialog1.SelectedPath
            My.Settings.Save()
            ' Keeps the settings form's folder box in step with the new path.
            LauncherSettings.GameFolderLocation.Text = My.Settings.gamefolder
        End If
    End Sub
    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose; Finally makes sure the base
            ' class is disposed even if that call throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
