' Stand-in for the launcher's web servers (server page, population, key check, player data,
' achievements, anti-cheat reports, rewards and store pages, versions, game and launcher downloads,
' the Discord sign-in pages), Steam's OpenID sign-in and Web API, and the asset feed on GitHub.
' One HTTPS server on 127.0.0.1:443 for all their host names (stubs/setup.sh maps the names and makes
' the certificate). Routes go by path only. Every answer is computed from the request and from the
' data file, read afresh on each request; changes the launcher makes (LoginState, mark_seen,
' anti-cheat reports, Discord link) are written back to it. Each request is logged as one line.
' Start: mono stubs/Server/bin/Debug/net48/Server.exe [data file] (default stubs/Server/data.json).
' Relative paths in the data file are relative to stubs/Server/.
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports Newtonsoft.Json.Linq

''' <summary>
''' Each accepted connection is served on a pool task: Serve completes the TLS handshake,
''' ReadRequest parses one request, and Answer runs inside DataLock on a fresh parse of the data
''' file. Answer checks the overrides entry for the path before it looks through Routes, so one
''' handler's Save and the next request's read never interleave. The response is written once and
''' the connection closed. Pending Discord states in LoginStates live only in memory, so a restart
''' forgets them. A callback succeeds only when both its state and its code from
''' DiscordStandIn.TakeCode are accepted.
''' </summary>
Module Program

    ReadOnly ServerDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", ".."))
    Const FeedBase As String = "/example-dev/Apocalypse-Revived-Assets/refs/heads/main/"
    Public DataFile As String
    ReadOnly DataLock As New Object()
    ReadOnly OpenIdSecret As Byte() = NewSecret()
    ' Discord sign-in states served by login.php: state -> (launcher version, account key).
    ReadOnly LoginStates As New Dictionary(Of String, String())

    Class Request
        Public Method, Host, Target, Path As String
        Public Query As New Dictionary(Of String, String)
        Public Body As String = ""
    End Class

    Class Response
        Public Status As Integer = 200
        Public ContentType As String = "text/html; charset=utf-8"
        Public Body As Byte() = {}
        Public Location As String
    End Class

    ' Path -> handler. A path ending in "*" matches every path that starts with it.
    ReadOnly Routes As New Dictionary(Of String, Func(Of Request, JObject, Response)) From {
        {"/", AddressOf Home},
        {"/ApocalypseRevivedLauncher/", AddressOf ServerPage},
        {"/ApocalypseRevivedLauncher/LoginState/", AddressOf ServerPage},
        {"/ApocalypseRevivedLauncher/server.capacity.php", AddressOf Capacity},
        {"/ApocalypseRevivedLauncher/api-check", AddressOf ApiCheck},
        {"/ApocalypseRevivedLauncher/PatchVersion.txt", Function(r, d) PlainText(d.Value(Of String)("patchVersion"))},
        {"/ApocalypseRevivedLauncher/data/character.position.php", AddressOf CharacterData},
        {"/ApocalypseRevivedLauncher/data/check.achievements.php", AddressOf AchievementsCheck},
        {"/ApocalypseRevivedLauncher/anticheat_report.php", AddressOf AntiCheatReport},
        {"/download/Z1Patch/gameversion.txt", Function(r, d) PlainText(d.Value(Of String)("gameVersion"))},
        {"/download/Z1Patch/appSettings.php", AddressOf AppSettings},
        {"/download/Z1Patch/H1Z1.zip", AddressOf GameZip},
        {"/download/Z1Patch/application.update.php", AddressOf LauncherUpdate},
        {"/download/Z1Patch/launcher-update", Function(r, d) FileAnswer(DataPath(d, "launcherUpdateFile"))},
        {"/download/z1/*", Function(r, d) FileAnswer(FileIn(DataPath(d, "gameFolder"), r.Path.Substring(13)))},
        {FeedBase & "feed.json", AddressOf AssetFeed},
        {FeedBase & "assets/*", Function(r, d) FileAnswer(FileIn(DataPath(d, "assetsFolder"), r.Path.Substring(FeedBase.Length + 7)))},
        {"/rewards/achievements", AddressOf RewardsPage},
        {"/rewards/store/login.to.store.php", AddressOf StorePage},
        {"/openid/login", AddressOf SteamOpenId},
        {"/IPlayerService/GetOwnedGames/v1/", AddressOf OwnedGames},
        {"/L_oauth/login.php", AddressOf DiscordLoginPage},
        {"/L_oauth/callback.php", AddressOf DiscordCallback}
    }

    Sub Main(args As String())
        DataFile = Path.GetFullPath(If(args.Length > 0, args(0), Path.Combine(ServerDir, "data.json")))
        Dim cert As New X509Certificate2(Path.Combine(ServerDir, "certs", "server.pfx"), "standin")

        DiscordStandIn.Start()

        ' Each connection blocks a pool thread while it is served, and Mono adds pool threads slowly
        ' (on two cores, 8 idle connections held a request back for 7 seconds).
        Threading.ThreadPool.SetMinThreads(64, 64)
        Dim listener As New TcpListener(IPAddress.Loopback, 443)
        listener.Start()
        Console.WriteLine("Web stand-in listening on https://127.0.0.1:443, data: " & DataFile)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Task.Run(Sub() Serve(client, cert))
        Loop
    End Sub

    Sub Serve(client As TcpClient, cert As X509Certificate2)
        Try
            Using client
                Using ssl As New SslStream(client.GetStream())
                    ' Only TLS 1.2 is offered here, while the real Steam and GitHub hosts also
                    ' negotiate TLS 1.3, so a client that allows nothing but TLS 1.3 fails the
                    ' handshake here though not there.
                    ssl.AuthenticateAsServer(cert, False, SslProtocols.Tls12, False)
                    Dim req As Request = ReadRequest(ssl)
                    If req Is Nothing Then Return

                    Dim res As Response
                    SyncLock DataLock
                        res = Answer(req, JObject.Parse(File.ReadAllText(DataFile)))
                    End SyncLock
                    Console.WriteLine(req.Method & " https://" & req.Host & req.Target & " -> " & res.Status)

                    Dim head As New StringBuilder()
                    head.Append("HTTP/1.1 " & res.Status & " " & CType(res.Status, HttpStatusCode).ToString() & vbCrLf)
                    head.Append("Content-Type: " & res.ContentType & vbCrLf)
                    head.Append("Content-Length: " & res.Body.Length & vbCrLf)
                    If res.Location IsNot Nothing Then head.Append("Location: " & res.Location & vbCrLf)
                    ' Every connection carries exactly one request and is then closed, unlike
                    ' HTTP/1.1 servers that keep connections open by default, so a client that
                    ' reuses a connection must open a new one for each request.
                    head.Append("Connection: close" & vbCrLf & vbCrLf)
                    Dim headBytes As Byte() = Encoding.ASCII.GetBytes(head.ToString())
                    ssl.Write(headBytes, 0, headBytes.Length)
                    ssl.Write(res.Body, 0, res.Body.Length)
                    ssl.Flush()
                End Using
            End Using
        Catch ex As Exception
            Console.WriteLine("connection failed: " & ex.Message)
        End Try
    End Sub

    Function ReadRequest(stream As Stream) As Request
        ' Header lines up to the blank line, read byte by byte.
        Dim headBytes As New List(Of Byte)
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Return Nothing
            headBytes.Add(CByte(b))
        Loop Until headBytes.Count >= 4 AndAlso headBytes(headBytes.Count - 4) = 13 AndAlso headBytes(headBytes.Count - 3) = 10 AndAlso
                   headBytes(headBytes.Count - 2) = 13 AndAlso headBytes(headBytes.Count - 1) = 10

        Dim lines As String() = Encoding.ASCII.GetString(headBytes.ToArray()).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim first As String() = lines(0).Split(" "c)
        Dim req As New Request With {.Method = first(0), .Target = first(1)}
        Dim q As Integer = req.Target.IndexOf("?"c)
        req.Path = If(q < 0, req.Target, req.Target.Substring(0, q))
        If q >= 0 Then req.Query = ParseForm(req.Target.Substring(q + 1))

        ' Only a body announced by Content-Length is read. A body sent with Transfer-Encoding:
        ' chunked is left unread and Body stays empty, whereas an HTTP/1.1 server must decode
        ' chunked request bodies.
        Dim length As Integer = 0
        For Each line As String In lines.Skip(1)
            Dim colon As Integer = line.IndexOf(":"c)
            If colon < 0 Then Continue For
            Dim name As String = line.Substring(0, colon).Trim().ToLowerInvariant()
            Dim value As String = line.Substring(colon + 1).Trim()
            If name = "host" Then req.Host = value.Split(":"c)(0)
            If name = "content-length" Then length = Integer.Parse(value)
            If name = "expect" AndAlso value.ToLowerInvariant() = "100-continue" Then
                Dim cont As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                stream.Write(cont, 0, cont.Length)
            End If
        Next

        Dim body(length - 1) As Byte
        Dim read As Integer = 0
        While read < length
            Dim got As Integer = stream.Read(body, read, length - read)
            If got = 0 Then Exit While
            read += got
        End While
        req.Body = Encoding.UTF8.GetString(body, 0, read)
        Return req
    End Function

    <System.Runtime.CompilerServices.Extension>
    Function GetValueOrDefault(fields As Dictionary(Of String, String), name As String, Optional fallback As String = Nothing) As String
        Dim value As String = Nothing
        Return If(fields.TryGetValue(name, value), value, fallback)
    End Function

    Function ParseForm(text As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each pair As String In text.Split("&"c)
            If pair = "" Then Continue For
            Dim parts As String() = pair.Split(New Char() {"="c}, 2)
            result(WebUtility.UrlDecode(parts(0))) = If(parts.Length = 2, WebUtility.UrlDecode(parts(1)), "")
        Next
        Return result
    End Function

    Function Answer(req As Request, data As JObject) As Response
        ' An entry in "overrides" (path -> status, body or file) stands for a failing backend.
        Dim override As JObject = TryCast(data("overrides")?(req.Path), JObject)
        If override IsNot Nothing Then
            Dim res As Response = If(override("file") IsNot Nothing, FileAnswer(DataPath(override, "file")), PlainText(If(override.Value(Of String)("body"), "")))
            res.Status = If(override.Value(Of Integer?)("status"), res.Status)
            Return res
        End If

        For Each route In Routes
            If route.Key = req.Path OrElse (route.Key.EndsWith("*") AndAlso req.Path.StartsWith(route.Key.TrimEnd("*"c))) Then
                Return route.Value(req, data)
            End If
        Next
        Return Page("Not Found", "<p>Nothing here.</p>", 404)
    End Function

    ' ---- answers ----

    Function Page(title As String, body As String, Optional status As Integer = 200) As Response
        Dim html As String = "<!DOCTYPE html><html><head><meta charset=""utf-8""><title>" & WebUtility.HtmlEncode(title) &
            "</title></head><body>" & body & "</body></html>"
        Return New Response With {.Status = status, .Body = Encoding.UTF8.GetBytes(html)}
    End Function

    Function PlainText(value As String) As Response
        Return New Response With {.ContentType = "text/plain; charset=utf-8", .Body = Encoding.UTF8.GetBytes(If(value, ""))}
    End Function

    Function JsonAnswer(value As JToken, Optional status As Integer = 200) As Response
        Return New Response With {.Status = status, .ContentType = "application/json", .Body = Encoding.UTF8.GetBytes(value.ToString(Newtonsoft.Json.Formatting.None))}
    End Function

    Function FileAnswer(filePath As String) As Response
        If filePath Is Nothing OrElse Not File.Exists(filePath) Then Return Page("Not Found", "<p>No such file.</p>", 404)
        Return New Response With {.ContentType = "application/octet-stream", .Body = File.ReadAllBytes(filePath)}
    End Function

    ' ---- data ----

    Function DataPath(data As JObject, name As String) As String
        Dim value As String = data.Value(Of String)(name)
        If String.IsNullOrEmpty(value) Then Return Nothing
        Return Path.GetFullPath(Path.Combine(ServerDir, value))
    End Function

    ' A file directly inside the folder; any other name gives Nothing.
    Function FileIn(folder As String, name As String) As String
        name = Uri.UnescapeDataString(name)
        If folder Is Nothing OrElse name = "" OrElse Path.GetFileName(name) <> name Then Return Nothing
        Return Path.Combine(folder, name)
    End Function

    Function Account(data As JObject, key As String) As JObject
        If String.IsNullOrEmpty(key) Then Return Nothing
        Return TryCast(data("accounts")?(key), JObject)
    End Function

    Sub Save(data As JObject)
        File.WriteAllText(DataFile, data.ToString())
    End Sub

    Function Population(data As JObject) As Integer
        Return data("accounts").Children(Of JProperty)().Count(Function(a) a.Value.Value(Of Boolean)("online"))
    End Function

    ' True when the version asked about is older than the stand-in's launcher version.
    Function IsOlder(asked As String, current As String) As Boolean
        Dim a As Version = Nothing, c As Version = Nothing
        If asked Is Nothing OrElse Not Version.TryParse(asked.Split("+"c)(0), a) OrElse Not Version.TryParse(current, c) Then Return False
        Return a < c
    End Function

    ' ---- the launcher's web backend ----

    Function Home(req As Request, data As JObject) As Response
        Return Page("Apocalypse Revived", "<p>Apocalypse Revived</p>")
    End Function

    ' The server panel; LoginState/ first records the account's state, then shows the same page.
    Function ServerPage(req As Request, data As JObject) As Response
        Dim key As String = req.Query.GetValueOrDefault("account")
        Dim acct As JObject = Account(data, key)
        Dim state As String = req.Query.GetValueOrDefault("state")
        If req.Path.EndsWith("/LoginState/") AndAlso acct IsNot Nothing AndAlso (state = "Online" OrElse state = "Offline") Then
            acct("online") = (state = "Online")
            Save(data)
        End If

        Dim markers As New List(Of String) From {"Server:" & data.Value(Of String)("serverState")}
        If data.Value(Of Boolean)("maintenance") Then markers.Add("Maintenance:InPlace")
        If IsOlder(req.Query.GetValueOrDefault("version"), data.Value(Of String)("launcherVersion")) Then markers.Add("UpdateAvailable")
        If acct IsNot Nothing AndAlso Not acct.Value(Of Boolean)("discordLinked") Then markers.Add("CORDPLUG:FALSE")

        Dim body As String = "<h1>Apocalypse Revived</h1><p>Server: " & data.Value(Of String)("serverState") & "</p>"
        If req.Query.GetValueOrDefault("hidestats") <> "yes" Then
            body &= "<p>Players online: " & Population(data) & "/" & data.Value(Of Integer)("maxPopulation") & "</p>"
        End If
        Return Page("Apocalypse Revived " & String.Join(" ", markers), body)
    End Function

    Function Capacity(req As Request, data As JObject) As Response
        Return JsonAnswer(New JObject From {{"populationNumber", Population(data)}, {"maxPopulationNumber", data("maxPopulation")}})
    End Function

    Function ApiCheck(req As Request, data As JObject) As Response
        Dim key As String = Nothing
        Try
            key = JObject.Parse(req.Body).Value(Of String)("accounttoken")
        Catch ex As Exception
            Return JsonAnswer(New JObject From {{"valid", False}, {"error", "Body is not JSON"}}, 400)
        End Try
        Return JsonAnswer(New JObject From {{"valid", Account(data, key) IsNot Nothing}})
    End Function

    Function CharacterData(req As Request, data As JObject) As Response
        Dim character As JObject = TryCast(Account(data, req.Query.GetValueOrDefault("authKey"))?("character"), JObject)
        If character Is Nothing Then Return JsonAnswer(New JObject From {{"success", False}, {"error", "No character for this account key"}})
        Dim result As New JObject From {{"success", True}}
        result.Merge(character)
        Return JsonAnswer(result)
    End Function

    ' GET lists the account's achievements; POST action=mark_seen marks the one titled as seen.
    Function AchievementsCheck(req As Request, data As JObject) As Response
        Dim fields As Dictionary(Of String, String) = If(req.Method = "POST", ParseForm(req.Body), req.Query)
        Dim acct As JObject = Account(data, fields.GetValueOrDefault("authKey"))
        If acct Is Nothing Then Return JsonAnswer(New JObject From {{"success", False}, {"error", "Unknown account key"}})

        If req.Method = "POST" Then
            If fields.GetValueOrDefault("action") <> "mark_seen" Then Return JsonAnswer(New JObject From {{"success", False}, {"error", "Unknown action"}})
            Dim ach As JToken = acct("achievements").FirstOrDefault(Function(a) a.Value(Of String)("title") = fields.GetValueOrDefault("title"))
            If ach Is Nothing Then Return JsonAnswer(New JObject From {{"success", False}, {"error", "No such achievement"}})
            ach("seen") = True
            Save(data)
            Return JsonAnswer(New JObject From {{"success", True}})
        End If

        Return JsonAnswer(New JObject From {
            {"success", True},
            {"characterId", acct("character")?("characterId")},
            {"achievements", acct("achievements")}})
    End Function

    Function AntiCheatReport(req As Request, data As JObject) As Response
        Dim report As JToken
        Try
            report = JObject.Parse(req.Body)
        Catch ex As Exception
            report = req.Body
        End Try
        If data("anticheatReports") Is Nothing Then data("anticheatReports") = New JArray()
        CType(data("anticheatReports"), JArray).Add(report)
        Save(data)
        Return JsonAnswer(New JObject From {{"success", True}})
    End Function

    Function AppSettings(req As Request, data As JObject) As Response
        Dim pop As String = If(data.Value(Of Boolean)("showPopulation"), "POP:TRUE", "POP:FALSE")
        Return Page("Apocalypse Revived " & pop & " GV:" & data.Value(Of String)("gameVersion"), "<p>Launcher settings</p>")
    End Function

    ' H1Z1.zip, made from the game folder on each request.
    Function GameZip(req As Request, data As JObject) As Response
        Dim folder As String = DataPath(data, "gameFolder")
        If folder Is Nothing OrElse Not File.Exists(Path.Combine(folder, "H1Z1.exe")) Then Return Page("Not Found", "<p>No game folder.</p>", 404)
        Using buffer As New MemoryStream()
            Using zip As New ZipArchive(buffer, ZipArchiveMode.Create, True)
                For Each filePath As String In Directory.GetFiles(folder, "*", SearchOption.AllDirectories).OrderBy(Function(f) f)
                    Dim entryName As String = filePath.Substring(folder.Length).TrimStart(Path.DirectorySeparatorChar).Replace(Path.DirectorySeparatorChar, "/"c)
                    Using entry As Stream = zip.CreateEntry(entryName).Open(), source As FileStream = File.OpenRead(filePath)
                        source.CopyTo(entry)
                    End Using
                Next
            End Using
            Return New Response With {.ContentType = "application/zip", .Body = buffer.ToArray()}
        End Using
    End Function

    Function LauncherUpdate(req As Request, data As JObject) As Response
        Dim updateFile As String = DataPath(data, "launcherUpdateFile")
        If req.Query.GetValueOrDefault("id") <> "1" OrElse updateFile Is Nothing OrElse Not File.Exists(updateFile) Then
            Return JsonAnswer(New JObject From {{"success", False}, {"error", "No update file"}})
        End If
        Return JsonAnswer(New JObject From {{"success", True}, {"url", "https://" & req.Host & "/download/Z1Patch/launcher-update"}})
    End Function

    ' feed.json lists every file in the assets folder with the hash of the file served.
    Function AssetFeed(req As Request, data As JObject) As Response
        Dim assets As New JArray()
        Dim folder As String = DataPath(data, "assetsFolder")
        If folder IsNot Nothing AndAlso Directory.Exists(folder) Then
            For Each filePath As String In Directory.GetFiles(folder).OrderBy(Function(f) f)
                Dim name As String = Path.GetFileName(filePath)
                Dim hash As String
                Using sha As SHA256 = SHA256.Create()
                    hash = BitConverter.ToString(sha.ComputeHash(File.ReadAllBytes(filePath))).Replace("-", "").ToLowerInvariant()
                End Using
                assets.Add(New JObject From {
                    {"version", data("patchVersion")},
                    {"filename", name},
                    {"url", "https://" & req.Host & FeedBase & "assets/" & Uri.EscapeDataString(name)},
                    {"hash", "sha256:" & hash}})
            Next
        End If
        ' The feed goes out as application/json, while raw.githubusercontent.com serves such files
        ' as text/plain, so a client that checks the content type sees a different value here than
        ' on GitHub.
        Return JsonAnswer(New JObject From {{"assets", assets}})
    End Function

    Function RewardsPage(req As Request, data As JObject) As Response
        If Not data.Value(Of Boolean)("rewardsEnabled") Then Return Page("Apocalypse Revived Rewards:Disabled", "<p>Rewards are coming soon.</p>")
        Dim acct As JObject = Account(data, req.Query.GetValueOrDefault("akeycode"))
        Dim items As String = ""
        If acct IsNot Nothing Then
            For Each ach As JToken In acct("achievements")
                items &= "<li>" & WebUtility.HtmlEncode(ach.Value(Of String)("title")) & If(ach.Value(Of Boolean)("completed"), " (completed)", "") & "</li>"
            Next
        End If
        Return Page("Apocalypse Revived Rewards", "<ul>" & items & "</ul>")
    End Function

    Function StorePage(req As Request, data As JObject) As Response
        Dim state As String = data.Value(Of String)("storeState")
        If state = "Disabled" OrElse state = "Closed" Then Return Page("Apocalypse Revived Store:" & state, "<p>Skin store: " & state & "</p>")
        Return Page("Apocalypse Revived Skin Store", "<p>Skin store</p>")
    End Function

    ' ---- Steam ----

    Function NewSecret() As Byte()
        Dim secret(31) As Byte
        Using rng = RandomNumberGenerator.Create()
            rng.GetBytes(secret)
        End Using
        Return secret
    End Function

    ' OpenID 2.0 signature: HMAC-SHA256 over "name:value\n" for each signed field.
    Function OpenIdSignature(fields As Dictionary(Of String, String)) As String
        Dim text As New StringBuilder()
        For Each name As String In fields.GetValueOrDefault("openid.signed", "").Split(","c)
            text.Append(name & ":" & fields.GetValueOrDefault("openid." & name, "") & vbLf)
        Next
        Using hmac As New HMACSHA256(OpenIdSecret)
            Return Convert.ToBase64String(hmac.ComputeHash(Encoding.UTF8.GetBytes(text.ToString())))
        End Using
    End Function

    ' GET: sends the browser back to openid.return_to with a signed assertion for the signed-in
    ' account. POST check_authentication: is_valid:true only for a signature made here.
    Function SteamOpenId(req As Request, data As JObject) As Response
        If req.Method = "POST" Then
            Dim form As Dictionary(Of String, String) = ParseForm(req.Body)
            Dim valid As Boolean = form.GetValueOrDefault("openid.mode") = "check_authentication" AndAlso
                form.ContainsKey("openid.signed") AndAlso form.GetValueOrDefault("openid.sig") = OpenIdSignature(form)
            Return PlainText("ns:http://specs.openid.net/auth/2.0" & vbLf & "is_valid:" & valid.ToString().ToLowerInvariant() & vbLf)
        End If

        Dim returnTo As String = req.Query.GetValueOrDefault("openid.return_to")
        If String.IsNullOrEmpty(returnTo) Then Return Page("Steam Community :: Error", "<p>No openid.return_to.</p>", 400)
        Dim steamId As String = data("steam")?.Value(Of String)("signedInSteamId")
        Dim fields As New Dictionary(Of String, String) From {
            {"openid.ns", "http://specs.openid.net/auth/2.0"},
            {"openid.mode", "cancel"}}
        ' With no signed-in Steam id configured, the browser is sent straight back with
        ' openid.mode=cancel. Steam itself would instead show its sign-in form and wait for the
        ' user.
        If Not String.IsNullOrEmpty(steamId) Then
            fields("openid.mode") = "id_res"
            fields("openid.op_endpoint") = "https://steamcommunity.com/openid/login"
            fields("openid.claimed_id") = "https://steamcommunity.com/openid/id/" & steamId
            fields("openid.identity") = fields("openid.claimed_id")
            fields("openid.return_to") = returnTo
            fields("openid.response_nonce") = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ") & Guid.NewGuid().ToString("N").Substring(0, 8)
            fields("openid.assoc_handle") = "1234567890"
            fields("openid.signed") = "signed,op_endpoint,claimed_id,identity,return_to,response_nonce,assoc_handle"
            fields("openid.sig") = OpenIdSignature(fields)
        End If
        Dim query As String = String.Join("&", fields.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value)))
        Dim res As Response = Page("Steam Community :: Sign In", "<p>Signing in...</p>", 302)
        res.Location = returnTo & If(returnTo.Contains("?"), "&", "?") & query
        Return res
    End Function

    Function OwnedGames(req As Request, data As JObject) As Response
        ' The key parameter is never read, whereas the Steam Web API rejects GetOwnedGames calls
        ' without a valid key. Each listed game also gets a playtime_forever of 0 and no other
        ' per-game fields, where Steam reports the account's real playtime.
        Dim games As JArray = TryCast(data("steam")?("ownedGames")?(req.Query.GetValueOrDefault("steamid", "")), JArray)
        Dim response As New JObject()
        If games IsNot Nothing Then
            response("game_count") = games.Count
            response("games") = New JArray(games.Select(Function(g) New JObject From {{"appid", g}, {"playtime_forever", 0}}))
        End If
        Return JsonAnswer(New JObject From {{"response", response}})
    End Function

    ' ---- Discord sign-in pages ----

    ' The waiting page; remembers the state with the launcher version and account it came with.
    Function DiscordLoginPage(req As Request, data As JObject) As Response
        Dim state As String = req.Query.GetValueOrDefault("state")
        If String.IsNullOrEmpty(state) Then Return Page("Apocalypse Revived Discord sign-in failed", "<p>No state.</p>", 400)
        LoginStates(state) = {req.Query.GetValueOrDefault("version", ""), req.Query.GetValueOrDefault("account", "")}
        Return Page("Apocalypse Revived Waiting for Discord", "<p>Approve the sign-in in your Discord app.</p>")
    End Function

    ' Accepts a code the Discord client stand-in issued, once, for a state login.php served; the
    ' account is then linked to Discord and the title carries the launcher version.
    Function DiscordCallback(req As Request, data As JObject) As Response
        Dim login As String() = Nothing
        Dim state As String = req.Query.GetValueOrDefault("state", "")
        If Not LoginStates.TryGetValue(state, login) OrElse Not DiscordStandIn.TakeCode(req.Query.GetValueOrDefault("code", "")) Then
            Return Page("Apocalypse Revived Discord sign-in failed", "<p>The sign-in could not be verified.</p>", 403)
        End If
        LoginStates.Remove(state)
        Dim acct As JObject = Account(data, login(1))
        If acct IsNot Nothing Then
            acct("discordLinked") = True
            Save(data)
        End If
        Return Page("Apocalypse Revived Discord linked " & login(0), "<p>Signed in with Discord. You can return to the launcher.</p>")
    End Function

End Module
