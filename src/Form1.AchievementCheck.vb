' Checks the saved account key's achievements with a remote service, shows a top-most popup for
' each one that is completed but not yet seen, and then posts it back as seen. Both the one-off
' player-data build and each timer tick fetch character data before running this check. Only the
' build path then shows the tracker.
Imports Newtonsoft.Json
Imports System.Drawing.Text
Imports System.Net.Http
Imports System.Runtime.InteropServices
Imports Microsoft.Web.WebView2.Core
Imports System.Net.NetworkInformation
Imports DiscordRPC
Imports System.IO.Pipes

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Async Function RunAchievementCheckAsync() As Task
        Dim authKey As String = My.Settings.accountkey
        ' With no saved key, no request is made and nothing is shown.
        If String.IsNullOrEmpty(authKey) Then Exit Function

        Dim unlocked As List(Of PlayerAchievementDto) =
            Await AchievementManager.CheckAndNotifyAchievementsAsync(authKey)

        ' A Nothing result from the manager is treated as nothing to report.
        If unlocked Is Nothing Then Exit Function

        For Each ach As PlayerAchievementDto In unlocked
            If ach.Completed AndAlso Not ach.Seen Then
                Dim notif = New Achievement()
                notif.AchievementTitle.Text = ach.Title
                notif.AchievementDesc.Text = "Achievement Unlocked!"
                notif.TopMost = True
                notif.Show()

                ' The seen flag is posted only after the popup is shown, one title at a time. A
                ' failed post leaves the flag unset, so the same popup can appear again on a later
                ' check.
                Await MarkAchievementAsSeenAsync(authKey, ach.Title)
            End If
        Next
    End Function

    ''' <summary>
    ''' Character data is awaited before the achievement check so that the check runs against
    ''' freshly fetched data.
    ''' </summary>
    Private Async Sub BuildPlayerData()
        Dim authKey As String = My.Settings.accountkey
        If String.IsNullOrEmpty(authKey) Then Exit Sub

        Await FetchCharacterDataAsync(authKey)
        Await RunAchievementCheckAsync()
        Achievement_Tracker.Show()
    End Sub

    Private Async Function MarkAchievementAsSeenAsync(authKey As String, achievementTitle As String) As Task
        Dim apiUrl As String = "https://cloud.launcher.example/ApocalypseRevivedLauncher/data/check.achievements.php"

        Try
            Dim parameters = New Dictionary(Of String, String) From {
                {"authKey", authKey},
                {"action", "mark_seen"},
                {"title", achievementTitle}
            }

            ' The title, key and action are sent as form fields in the request body.
            Using content = New FormUrlEncodedContent(parameters)
                Dim response = Await client.PostAsync(apiUrl, content)
                Dim responseBody = Await response.Content.ReadAsStringAsync()
                Debug.WriteLine($"Mark Seen Response for '{achievementTitle}': {responseBody}")
            End Using
        Catch ex As Exception
            Debug.WriteLine($"Error marking achievement as seen: {ex.Message}")
        End Try
    End Function

    ''' <summary>
    ''' Each tick repeats the build sequence but does not show the tracker.
    ''' </summary>
    Private Async Sub AchievementTimer_Tick(sender As Object, e As EventArgs) Handles AchievementTimer.Tick
        Dim authKey As String = My.Settings.accountkey
        If String.IsNullOrEmpty(authKey) Then Exit Sub

        Await FetchCharacterDataAsync(authKey)
        Await RunAchievementCheckAsync()
    End Sub
End Class
