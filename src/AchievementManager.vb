' Asks a web endpoint for the player's achievements and returns them as a list. The auth key is
' escaped into the query string, and the JSON reply is read as an AchievementCheckResponse. The
' list is returned only when the reply is present, marked successful and has a list. If the reply
' fails those checks or an exception occurs, an empty list is returned, so the caller never gets
' Nothing.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class AchievementManager
    ''' <summary>
    ''' One shared client is reused for every call.
    ''' </summary>
    Private Shared ReadOnly client As New HttpClient()

    Public Shared Async Function CheckAndNotifyAchievementsAsync(authKey As String) As Task(Of List(Of PlayerAchievementDto))
        Dim url = $"https://cloud.example/ApocalypseRevivedLauncher/data/check.achievements.php?authKey={Uri.EscapeDataString(authKey)}"

        Try
            Dim response = Await client.GetAsync(url)
            Dim json = Await response.Content.ReadAsStringAsync()

            Dim achievementResponse = JsonConvert.DeserializeObject(Of AchievementCheckResponse)(json)

            If achievementResponse IsNot Nothing AndAlso achievementResponse.Success AndAlso achievementResponse.Achievements IsNot Nothing Then
                Return achievementResponse.Achievements
            End If
        Catch ex As Exception
            Debug.WriteLine($"Error checking achievements: {ex.Message}")
        End Try

        Return New List(Of PlayerAchievementDto)()
    End Function
End Class
