Imports System.Net.Http
Imports Newtonsoft.Json.Linq

Public Class SteamLibraryChecker
    Private Const ApiKey As String = "YOUR_STEAM_WEB_API_KEY"
    Private Shared ReadOnly client As New HttpClient()

    ' 1. Handles URL Parsing
    Private Function ParseProfileUrl(url As String) As (IsSteamId64 As Boolean, IdOrVanity As String)
        ' The Uri constructor throws on a relative or malformed address. parts(1) throws when the
        ' path has fewer than two segments, for example a bare profile root.
        Dim uri As New Uri(url)
        ' Trimming the slashes first makes "/id/name/" split into exactly {"id", "name"}, with no
        ' empty entries.
        Dim parts = uri.AbsolutePath.Trim("/"c).Split("/"c)

        ' Any first segment other than "profiles" is treated as a vanity name.
        If parts(0).Equals("profiles", StringComparison.OrdinalIgnoreCase) Then
            Return (True, parts(1)) ' Already a SteamID64
        Else
            Return (False, parts(1)) ' Vanity name
        End If
    End Function

    ' 2. Resolves Vanity URL to SteamID64
    Public Async Function ResolveSteamId64(vanityName As String) As Task(Of String)
        Dim url = $"https://api.steampowered.com/ISteamUser/ResolveVanityURL/v1/?key={ApiKey}&vanityurl={vanityName}"
        Dim response = Await client.GetStringAsync(url)
        Dim json = JObject.Parse(response)
        Dim result = json("response")

        ' Any success code other than 1 throws, so callers get an exception rather than an empty
        ' ID.
        If result("success").ToObject(Of Integer)() = 1 Then
            Return result("steamid").ToString()
        Else
            Throw New Exception("Could not resolve vanity URL — profile may not exist.")
        End If
    End Function


    Public Async Function UserOwnsGame(profileUrl As String, targetAppId As Integer) As Task(Of Boolean)
        ' 1. Parse to see if we need to resolve a vanity name
        Dim parsed = ParseProfileUrl(profileUrl)
        Dim steamId64 As String

        If parsed.IsSteamId64 Then
            steamId64 = parsed.IdOrVanity
        Else
            steamId64 = Await ResolveSteamId64(parsed.IdOrVanity)
        End If

        ' 2. Fetch Owned Games
        ' IPlayerService/GetOwnedGames usually requires the Profile and Inventory to be PUBLIC
        Dim url = $"https://api.steampowered.com/IPlayerService/GetOwnedGames/v1/?key={ApiKey}&steamid={steamId64}&format=json"
        ' GetStringAsync throws HttpRequestException on a non-success status code.
        Dim response = Await client.GetStringAsync(url)

        Dim json = JObject.Parse(response)  'Using Newtonsoft deserialization
        Dim games = json("response")("games")

        ' Returns False rather than throwing, so a hidden library cannot be told apart from one
        ' without the game.
        If games Is Nothing Then
            Return False ' Private profile or no games
        End If

        ' Check if the target AppID is in the list
        For Each game In games
            ' Returns on the first match.
            If game("appid").ToObject(Of Integer)() = targetAppId Then
                Return True
            End If
        Next

        Return False
    End Function
End Class
