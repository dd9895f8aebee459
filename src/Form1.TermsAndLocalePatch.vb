' Shows and records acceptance of the launcher's terms, reports online and offline login state
' through a web view, asks the Discord desktop client for an authorization code over its local IPC
' pipe, and patches one record in a pair of game locale files. The terms flow runs from
' SetupTermsPanel, which builds the controls and calls LoadTermsText, to the checkbox and button
' handlers that save the accepted flag. The Discord flow writes and reads length-prefixed frames
' through SendDiscordIpcPacket and ReadDiscordIpcPacket. PatchLocaleFiles edits the data file and
' its index file together, backing both up first and restoring them on any failure. The form's
' fields hold shared state such as server URLs, login, download and game-running flags, and
' population-request bookkeeping.
Imports System.IO
Imports System.Net.Http
Imports System.Text
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D

Partial Public Class Form1

    ''' <summary>
    ''' One HttpClient shared by every instance of the form, while mainHttpClient below is created
    ''' per instance.
    ''' </summary>
    Shared ReadOnly client As New HttpClient()
    Dim mainHttpClient As New HttpClient()

    ''' <summary>
    ''' Base URL from which server and the capacity and increment endpoint URLs are built. It must
    ''' stay declared above them, because field initializers run in textual order and would
    ''' otherwise concatenate an uninitialized value.
    ''' </summary>
    Dim primaryServer As String = "https://cloud.launcher-host.example/ApocalypseRevivedLauncher"

    ''' <summary>
    ''' Built once, when the form is constructed, from the product version and the saved account key
    ''' and stats setting. Later changes to those settings are not reflected in this string.
    ''' </summary>
    Dim server As String = primaryServer & "/?version=" & Application.ProductVersion & "&viewing=new&account=" & My.Settings.accountkey & "&hidestats=" & My.Settings.PlayerStats

    Dim capacity As String = primaryServer & "/capacity.php"
    Dim adduser As String = primaryServer & "/Increment.php"
    Dim removeuser As String = primaryServer & "/RemoveIncrement.php"
    ''' <summary>
    ''' Initial running state; the text keeps a CATEGORY:DETAIL shape with a colon separator.
    ''' </summary>
    Dim runningState As String = "IN_LAUNCHER:IDLE"
    Dim ServerAddress As String = ""
    Dim lastRpcRunningState As String = ""
    Dim serverInfoWebViewInitialized As Boolean = False
    Dim isDownloading As Boolean = False
    Dim isExtracting As Boolean = False
    Friend isGameRunning As Boolean = False
    Dim setuprequired As Boolean = False

    ''' <summary>
    ''' Snapshot of processes with this name, taken once at construction. gameRunningNow on the next
    ''' line is derived from it at the same moment, so it is true only if at least one such process
    ''' existed then.
    ''' </summary>
    Friend H1Z1() As Process = Process.GetProcessesByName("H1Z1")
    Dim gameRunningNow As Boolean = H1Z1.Length > 0
    Dim serverPopulationFailed As Boolean = False
    Dim populationRetrying As Boolean = False
    Dim populationRetryPending As Boolean = False
    ''' <summary>
    ''' Guard that RefreshServerPopulation sets so that a second population request is not started
    ''' while one is still marked active.
    ''' </summary>
    Dim populationRequestActive As Boolean = False
    Dim maintenance As Boolean = False
    Friend AudioPlaying As Boolean = False
    Dim CurrentPopulation As String = ""
    Dim isAppUpdating As Boolean = False
    Dim LoggedIn As Boolean = False
    Dim useLocal As Boolean = False
    ''' <summary>
    ''' Longer timeout than HttpClient's default of 100 seconds, so that large update downloads are
    ''' not cut off.
    ''' </summary>
    Dim UpdateClient As New HttpClient() With {.Timeout = TimeSpan.FromMinutes(5)}
    ''' <summary>
    ''' Downloads are placed in a folder under the executable's directory rather than a user profile
    ''' folder.
    ''' </summary>
    Dim DownloadFolder As String = Path.Combine(Application.StartupPath, "Downloads")
    Dim isUpdating As Boolean = False

    ''' <summary>
    ''' These four controls are created here and placed into the terms popup by SetupTermsPanel.
    ''' WithEvents lets the Handles clauses below bind to them.
    ''' </summary>
    Private WithEvents RtbTerms As New RichTextBox()
    Private WithEvents ChkAgreeTerms As New CheckBox()
    Private WithEvents BtnAcceptTerms As New Button()
    Private WithEvents BtnDeclineTerms As New Button()

    ''' <summary>
    ''' InitializeComponent must run first so that designer controls such as GameToolBar and
    ''' TermsAndConditionsPopUp exist before any method here touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Wraps GameToolBar in a transparent host panel pinned near the bottom of its parent. The
    ''' early return makes repeat calls do nothing once the host exists.
    ''' </summary>
    Private Sub InstallGameToolbarHost()
        If gameToolbarHost IsNot Nothing Then Return

        Dim parent As Control = GameToolBar.Parent
        ' The toolbar's z-order index and height are captured before it is moved, so both can be
        ' restored afterwards.
        Dim originalIndex As Integer = parent.Controls.GetChildIndex(GameToolBar)
        Dim originalHeight As Integer = GameToolBar.Height
        ' The host's height is taken from ProgressBar1.Maximum, with a floor of 1 so that the
        ' bounds below are never zero-height.
        Dim progressHeight As Integer = Math.Max(1, ProgressBar1.Maximum)

        ' Layout is suspended during the reparenting and resumed in Finally, so the parent lays
        ' out again even if a step throws.
        parent.SuspendLayout()
        Try
            ' Undocking first releases the toolbar from the parent's dock layout before it leaves
            ' that parent.
            GameToolBar.Dock = DockStyle.None

            gameToolbarHost = New Panel() With {
                .Name = "GameToolbarHost",
                .Dock = DockStyle.None,
                .BackColor = Color.Transparent,
                .Padding = New Padding(0),
                .Margin = New Padding(0),
                .TabStop = False
            }

            parent.Controls.Add(gameToolbarHost)
            ' Example: with a client area of 800x600 and a Maximum of 40, the host gets left 10,
            ' top 600-40-8=552, width 780 and height 40. The Math.Max calls keep the top at 0 or
            ' more and the width at 1 or more on tiny parents.
            gameToolbarHost.SetBounds(
                10,
                Math.Max(0, parent.ClientSize.Height - progressHeight - 8),
                Math.Max(1, parent.ClientSize.Width - 20),
                progressHeight
            )
            ' Anchoring to the bottom, left and right keeps the 10-pixel side margins and the
            ' bottom gap when the parent resizes.
            gameToolbarHost.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            gameToolbarHost.Controls.Add(GameToolBar)
            ' Inside the host the toolbar docks to the bottom. Its height is then set back to the
            ' value captured before the move.
            GameToolBar.Dock = DockStyle.Bottom
            GameToolBar.Height = originalHeight

            ' Puts the host at the toolbar's former z-order position. Math.Min clamps the index to
            ' the last valid position in the parent's collection.
            parent.Controls.SetChildIndex(gameToolbarHost, Math.Min(originalIndex, parent.Controls.Count - 1))
        Finally
            parent.ResumeLayout(True)
        End Try
    End Sub

    ''' <summary>
    ''' Clips the picture box to a rounded rectangle, so both painting and hit-testing follow the
    ''' rounded corners.
    ''' </summary>
    Private Sub RoundPictureBox(pb As PictureBox, radius As Integer)

        Dim path As New GraphicsPath()
        Dim r = pb.ClientRectangle
        ' Each corner arc fits a square of side twice the radius. For example, radius 10 gives
        ' 20x20 boxes, so the top-right arc sits at x = Right-20.
        Dim d = radius * 2
        ' The arcs go clockwise: top-left from 180 degrees, top-right from 270, bottom-right from
        ' 0 and bottom-left from 90. Each spans 90 degrees, and CloseFigure joins the straight
        ' edges between them.
        path.AddArc(r.X, r.Y, d, d, 180, 90)
        path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
        path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
        path.CloseFigure()
        pb.Region = New Region(path)
        path.Dispose()

    End Sub

    ''' <summary>
    ''' Same rounded-rectangle construction as RoundPictureBox, but it is sized from the form's
    ''' outer Width and Height and assigned to the form's own Region.
    ''' </summary>
    Private Sub SetRoundedCorners(radius As Integer)

        Dim path As New GraphicsPath()
        Dim r = New Rectangle(0, 0, Me.Width, Me.Height)
        Dim d = radius * 2
        path.AddArc(r.X, r.Y, d, d, 180, 90)
        path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
        path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
        path.CloseFigure()
        Me.Region = New Region(path)
        path.Dispose()

    End Sub

    ''' <summary>
    ''' Does nothing unless the game was running at construction and no request is already active.
    ''' When it proceeds, it marks a request active, stamps its start time and clears the previous
    ''' failure flag.
    ''' </summary>
    Private Sub RefreshServerPopulation()

        If Not gameRunningNow OrElse populationRequestActive Then Return

        populationRequestActive = True
        populationRequestStarted = Date.Now
        serverPopulationFailed = False

    End Sub

    Private Sub SetupTermsPanel()

        ' Clearing first means that calling this again rebuilds the popup rather than stacking
        ' duplicate controls.
        TermsAndConditionsPopUp.Controls.Clear()

        ' The footer is docked at the bottom with a fixed 70-pixel height. The checkbox sits at
        ' y=8 and the buttons at y=32, and the 34-pixel-tall buttons end at y=66, inside that
        ' height.
        Dim Footer As New Panel() With {
            .Dock = DockStyle.Bottom,
            .Height = 70,
            .BackColor = TermsAndConditionsPopUp.BackColor
        }

        TermsAndConditionsPopUp.Controls.Add(Footer)

        With RtbTerms
            .Dock = DockStyle.Fill
            .BackColor = Color.FromArgb(18, 18, 22)
            .ForeColor = Color.WhiteSmoke
            .Font = New Font("Segoe UI", 9.5F)
            .BorderStyle = BorderStyle.None
            .ReadOnly = True
            .ScrollBars = RichTextBoxScrollBars.Vertical
        End With
        TermsAndConditionsPopUp.Controls.Add(RtbTerms)
        ' WinForms docks controls from the back of the z-order to the front, so bringing the Fill
        ' control to the front makes it take only the space left above the footer.
        RtbTerms.BringToFront()

        With ChkAgreeTerms
            ' A doubled ampersand shows a literal '&', because a single one would mark a keyboard
            ' mnemonic.
            .Text = "I have read and agree to the Terms && Conditions"
            .ForeColor = Color.WhiteSmoke
            .Font = New Font("Segoe UI", 9.5F)
            .AutoSize = True
            .Location = New Point(10, 8)
        End With
        Footer.Controls.Add(ChkAgreeTerms)

        With BtnAcceptTerms
            .Text = "Accept && Continue"
            .Size = New Size(160, 34)
            .Location = New Point(10, 32)
            .Font = New Font("Segoe UI", 9.5F, FontStyle.Bold)
            .ForeColor = Color.White
            .BackColor = Color.FromArgb(45, 110, 60)
            .FlatStyle = FlatStyle.Flat
            ' Accept starts disabled; ChkAgreeTerms_CheckedChanged enables it only while the box
            ' is checked.
            .Enabled = False
        End With
        BtnAcceptTerms.FlatAppearance.BorderColor = Color.FromArgb(70, 140, 85)
        BtnAcceptTerms.FlatAppearance.BorderSize = 1
        BtnAcceptTerms.FlatAppearance.MouseOverBackColor = Color.FromArgb(55, 130, 72)
        Footer.Controls.Add(BtnAcceptTerms)

        With BtnDeclineTerms
            .Text = "Decline"
            .Size = New Size(120, 34)
            .Location = New Point(180, 32)
            .Font = New Font("Segoe UI", 9.5F)
            .ForeColor = Color.White
            .BackColor = Color.FromArgb(60, 60, 68)
            .FlatStyle = FlatStyle.Flat
        End With
        BtnDeclineTerms.FlatAppearance.BorderColor = Color.FromArgb(90, 90, 100)
        BtnDeclineTerms.FlatAppearance.BorderSize = 1
        BtnDeclineTerms.FlatAppearance.MouseOverBackColor = Color.FromArgb(75, 75, 85)
        Footer.Controls.Add(BtnDeclineTerms)

        ' Fills RtbTerms with content, which requires the controls above to be configured first.
        LoadTermsText()

    End Sub

    Public Sub Login()

        ' In local mode no login state is sent, and LoggedIn stays False, so Logout also has
        ' nothing to send.
        If useLocal Then Return

        ' The LoggedIn flag makes Login and Logout edge-triggered: each navigation happens only on
        ' a change between the offline and online states. Repeated calls send nothing further.
        If LoggedIn = False Then

            ' Login state is reported by navigating the server info web view to a URL carrying the
            ' version, the account key and state=Online. CoreWebView2 must already be initialized
            ' for this call to work.
            ServerInfo.CoreWebView2.Navigate("https://cloud.launcher-host.example/ApocalypseRevivedLauncher/LoginState/?version=" & Application.ProductVersion & "&viewing=new&account=" & My.Settings.accountkey & "&state=Online")

            LoggedIn = True

        End If

    End Sub

    Public Sub Logout()

        If LoggedIn Then

            ' The same URL as in Login, but with state=Offline.
            ServerInfo.CoreWebView2.Navigate("https://cloud.launcher-host.example/ApocalypseRevivedLauncher/LoginState/?version=" & Application.ProductVersion & "&viewing=new&account=" & My.Settings.accountkey & "&state=Offline")

            LoggedIn = False

        End If

    End Sub

    ''' <summary>
    ''' Streams the file through SHA-256 and returns the 32-byte digest as 64 lowercase hex
    ''' characters. BitConverter gives text like "AB-CD-..."; the dashes are removed and the result
    ''' is lowercased. Opening a missing or locked file throws.
    ''' </summary>
    Private Function GetSha256Hash(filePath As String) As String
        Using sha256 As SHA256 = SHA256.Create()
            Using stream As FileStream = File.OpenRead(filePath)
                Dim hashBytes As Byte() = sha256.ComputeHash(stream)
                Return BitConverter.ToString(hashBytes).Replace("-", "").ToLowerInvariant()
            End Using
        End Using
    End Function

    Private Sub ChkAgreeTerms_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAgreeTerms.CheckedChanged
        BtnAcceptTerms.Enabled = ChkAgreeTerms.Checked
    End Sub

    Private Sub BtnAcceptTerms_Click(sender As Object, e As EventArgs) Handles BtnAcceptTerms.Click
        ' The setting is saved immediately, so that acceptance survives a restart. LoadTermsText
        ' checks this flag to decide whether to hide the panel.
        My.Settings.termsaccepted = True
        My.Settings.Save()
        TermsAndConditionsPanel.Visible = False
    End Sub

    Private Sub BtnDeclineTerms_Click(sender As Object, e As EventArgs) Handles BtnDeclineTerms.Click
        ' Declining closes the whole application, so the launcher cannot be used without
        ' acceptance.
        Application.Exit()
    End Sub

    Private Sub AddHeading(text As String)
        ' Moving the selection to the end makes SelectionFont and SelectionColor apply to the text
        ' that AppendText adds next, leaving earlier text unchanged.
        RtbTerms.SelectionStart = RtbTerms.TextLength
        RtbTerms.SelectionFont = New Font("Segoe UI", 11.0F, FontStyle.Bold)
        RtbTerms.SelectionColor = Color.FromArgb(230, 100, 100)
        RtbTerms.AppendText(text & Environment.NewLine)
    End Sub

    Private Sub AddBody(text As String)
        RtbTerms.SelectionStart = RtbTerms.TextLength
        RtbTerms.SelectionFont = New Font("Segoe UI", 9.5F, FontStyle.Regular)
        RtbTerms.SelectionColor = Color.WhiteSmoke
        ' Body text is followed by a blank line, while a heading is followed only by a line break,
        ' so each heading sits directly above its body.
        RtbTerms.AppendText(text & Environment.NewLine & Environment.NewLine)
    End Sub

    Private Sub LoadTermsText()

        ' The panel is raised above the other controls before filling it, so the terms cover the
        ' launcher whenever they are shown.
        Me.TermsAndConditionsPanel.BringToFront()

        AddHeading("Apocalypse Revived — Terms & Conditions")
        AddBody("Last Updated: 23 August 2026" & Environment.NewLine &
"Welcome to Apocalypse Revived, a PvE-only H1Z1 community server. By downloading the launcher, creating an account key, or connecting to the server in any way, you agree to the following Terms & Conditions. If you do not agree, please do not use the launcher or connect to the server.")

        AddHeading("1. About This Server")
        AddBody("Apocalypse Revived is an unofficial, community-run H1Z1 server operating a strict PvE (Player vs Environment) ruleset. Player-vs-player damage is disabled server-wide, and constructed bases are protected from raiding. The server is not affiliated with, endorsed by, or operated on behalf of the original publishers or developers of H1Z1." & Environment.NewLine & Environment.NewLine &
"This is a free, community project maintained by volunteers. It is provided 'as is' with no guarantee of uptime, data retention, or continued availability.")

        AddHeading("2. Eligibility")
        AddBody("You must be able to form a binding agreement in your country of residence to use this service. If local law sets a minimum age for agreeing to terms like these, you confirm you meet it, and that a parent or guardian has given permission if required." & Environment.NewLine & Environment.NewLine &
"By requesting an account key, you confirm the information you provide (including your Discord identity used for /authkey) is accurate and belongs to you.")

        AddHeading("3. Account Keys & Access")
        AddBody("Access to the server is granted via a personal account key, issued through our Discord using the /authkey command." & Environment.NewLine & Environment.NewLine &
"Your account key is personal and non-transferable. You are responsible for keeping it confidential. Any activity performed using your account key is treated as your own activity, whether or not you personally performed it." & Environment.NewLine & Environment.NewLine &
"We reserve the right to revoke, reset, or refuse to issue an account key at our discretion, including but not limited to violations of these Terms.")

        AddHeading("4. Server Rules & Conduct")
        AddBody("By playing on Apocalypse Revived, you agree to:" & Environment.NewLine &
"• Respect the PvE ruleset. Attempts to circumvent, disable, or exploit systems that enforce PvE protections (including base protection) are prohibited." & Environment.NewLine &
"• Play cooperatively. Chat and voice communication are intended for coordinating against the environment, not for harassment, hate speech, discrimination, or targeted abuse of other players or staff." & Environment.NewLine &
"• Not exploit bugs or unintended behavior. If you discover a bug, dupe, or exploit, report it to staff rather than using or sharing it. Knowingly exploiting bugs for personal gain may result in a ban and reversal of any gains." & Environment.NewLine &
"• Not interfere with other players' bases, characters, or progress through means outside the intended game systems." & Environment.NewLine &
"• Not impersonate staff, misrepresent your affiliation with the server, or spread false information about server status, staff, or other players.")

        AddHeading("5. Anti-Cheat System")
        AddBody("Apocalypse Revived operates an automated anti-cheat system as part of the official launcher. By using the launcher to connect to the server, you consent to the following:" & Environment.NewLine &
"• The anti-cheat system performs automated checks for the purpose of detecting unauthorized third-party software commonly associated with cheating, exploiting, or gaining an unfair advantage." & Environment.NewLine &
"• These checks run locally while the game is active and only for the duration of your play session." & Environment.NewLine &
"• If a violation is detected, the anti-cheat system may automatically terminate your game session and report the detection, including your account key and basic session information, to our moderation systems for review." & Environment.NewLine &
"• We do not disclose the specific detection methods, criteria, or technical implementation of the anti-cheat system. This is intentional and necessary to preserve its effectiveness." & Environment.NewLine &
"• Attempting to bypass, disable, tamper with, reverse-engineer, or interfere with the anti-cheat system is a direct violation of these Terms and will result in an immediate and likely permanent ban, regardless of whether any other rule was broken." & Environment.NewLine &
"• False positives can occur. If you believe you were incorrectly flagged, you may appeal through our Discord — see Section 8.")

        AddHeading("6. Enforcement & Bans")
        AddBody("We reserve the right, at our sole discretion, to warn, suspend, or permanently ban any account, character, or associated identifiers (including account key, machine identifiers, and IP address where applicable) for violation of these Terms." & Environment.NewLine & Environment.NewLine &
"Bans may be issued automatically (e.g. via anti-cheat detection) or manually by server staff following review." & Environment.NewLine & Environment.NewLine &
"Ban decisions are final unless successfully appealed through the process outlined in Section 8. We are under no obligation to explain the specific evidence behind a ban." & Environment.NewLine & Environment.NewLine &
"We reserve the right to remove, reset, or roll back characters, inventories, or base structures found to be the result of exploiting, duping, or other prohibited activity — even retroactively.")

        AddHeading("7. No Warranty & Limitation of Liability")
        AddBody("The server, launcher, and all associated tools are provided 'as is' and 'as available', without warranties of any kind, express or implied." & Environment.NewLine & Environment.NewLine &
"We do not guarantee the server will be available at all times, free of bugs, or that your characters, items, or progress will be preserved indefinitely. Wipes, resets, or data loss may occur, including as a result of maintenance, technical failure, or migration." & Environment.NewLine & Environment.NewLine &
"To the fullest extent permitted by law, Apocalypse Revived, its staff, and volunteers are not liable for any indirect, incidental, or consequential loss arising from your use of the launcher or server, including loss of in-game progress, items, or time invested." & Environment.NewLine & Environment.NewLine &
"You use the launcher and connect to the server entirely at your own risk. Running any third-party executable, including our launcher, carries inherent risk, and you are responsible for ensuring your own system security.")

        AddHeading("8. Appeals & Support")
        AddBody("Ban appeals, anti-cheat false-positive reports, and general support requests should be submitted through our official Discord server." & Environment.NewLine & Environment.NewLine &
"We aim to review appeals in good faith but are not obligated to reverse any enforcement decision." & Environment.NewLine & Environment.NewLine &
"Please do not attempt to contact staff through in-game means, alternate accounts, or harassment — this will not expedite a review and may result in further action.")

        AddHeading("9. Changes to These Terms")
        AddBody("We may update these Terms & Conditions at any time to reflect changes to the server, its rules, or its systems. Continued use of the launcher or server after changes are posted constitutes acceptance of the updated Terms. We recommend checking this page periodically.")

        AddHeading("10. Termination")
        AddBody("We reserve the right to discontinue the server, launcher, or any related service at any time, for any reason, without prior notice or compensation. Sections relating to liability, enforcement of past violations, and anti-cheat consent survive termination of the service.")

        AddHeading("11. Contact")
        AddBody("For questions about these Terms, account keys, bans, or the anti-cheat system, reach out via our official Discord server, linked in the launcher and on launcher-host.example/Apocalypse-Revived." & Environment.NewLine & Environment.NewLine &
"Apocalypse Revived is an unofficial, community-operated H1Z1 server. Not affiliated with the original publishers or developers of H1Z1.")

        ' After all the appends the caret is at the end. Resetting it to 0 and scrolling makes the
        ' reader start at the first heading.
        RtbTerms.SelectionStart = 0
        RtbTerms.ScrollToCaret()

        ' The text is still loaded when terms were accepted earlier, but the panel is then shrunk
        ' to zero size, disabled and hidden, so it neither shows nor takes input.
        If My.Settings.termsaccepted = True Then
            TermsAndConditionsPanel.Size = New Point(0, 0)
            TermsAndConditionsPanel.Enabled = False
            TermsAndConditionsPanel.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Asks the Discord desktop client, over the first IPC pipe that answers, for an authorization
    ''' code for this application. A refusal by the user ends in OperationCanceledException.
    ''' </summary>
    Private Function CaptureDiscordDesktopAccessCode(clientId As String) As String
        ' Tries the ten pipe names discord-ipc-0 through discord-ipc-9. Each gets a 500 ms connect
        ' timeout, so with no client running this takes about five seconds before the final
        ' exception. Only connect timeouts and IO errors move on to the next pipe. A failure after
        ' a connection succeeds ends the whole call.
        For pipeNumber As Integer = 0 To 9
            Using pipe As New System.IO.Pipes.NamedPipeClientStream(".", "discord-ipc-" & pipeNumber, System.IO.Pipes.PipeDirection.InOut)
                Try
                    pipe.Connect(500)
                Catch ex As Exception When TypeOf ex Is TimeoutException OrElse TypeOf ex Is IOException
                    Continue For
                End Try

                ' Opcode 0 is the handshake, carrying protocol version 1 and the application's
                ' client id. The reply must contain the quoted word READY before any command is
                ' sent.
                SendDiscordIpcPacket(pipe, 0, New Newtonsoft.Json.Linq.JObject From {{"v", 1}, {"client_id", clientId}}.ToString())
                Dim ready As String = ReadDiscordIpcPacket(pipe)
                If Not ready.Contains("""READY""") Then
                    Throw New Exception("The Discord client refused the connection. " & ready)
                End If

                ' The AUTHORIZE command asks only for the identify scope. The nonce comes from UTC
                ' ticks, so it varies from call to call.
                Dim authorize As New Newtonsoft.Json.Linq.JObject From {
                    {"cmd", "AUTHORIZE"},
                    {"args", New Newtonsoft.Json.Linq.JObject From {{"client_id", clientId}, {"scopes", New Newtonsoft.Json.Linq.JArray("identify")}}},
                    {"nonce", "auth_" & DateTime.UtcNow.Ticks}
                }
                ' Opcode 1 carries ordinary command frames after the handshake.
                SendDiscordIpcPacket(pipe, 1, authorize.ToString())

                ' Reads block until the client sends something. The calling thread therefore waits
                ' while the user decides in the Discord client.
                Do
                    ' An empty string means the pipe closed mid-frame, as ReadDiscordIpcPacket
                    ' reports it. A zero-length payload also comes back empty and ends the call
                    ' the same way.
                    Dim reply As String = ReadDiscordIpcPacket(pipe)
                    If reply = "" Then
                        Throw New Exception("The Discord client closed the connection.")
                    End If
                    Dim message = Newtonsoft.Json.Linq.JObject.Parse(reply)
                    ' Frames for other commands or events are skipped, so only the reply to
                    ' AUTHORIZE decides the result.
                    If message.Value(Of String)("cmd") <> "AUTHORIZE" Then Continue Do
                    If message.Value(Of String)("evt") = "ERROR" Then
                        ' Discord answers 5000 (OAuth2 error) when the user declines the request.
                        If message("data").Value(Of Integer)("code") = 5000 Then
                            Throw New OperationCanceledException(message("data").Value(Of String)("message"))
                        End If
                        Throw New Exception(message("data").Value(Of String)("message"))
                    End If
                    ' On success, the authorization code is read from data.code in the reply.
                    Return message("data").Value(Of String)("code")
                Loop
            End Using
        Next

        Throw New Exception("The Discord desktop app is not running.")
    End Function

    Private Sub SendDiscordIpcPacket(pipe As System.IO.Pipes.NamedPipeClientStream, opcode As Integer, json As String)

        ' Each frame is an 8-byte header followed by the UTF-8 JSON. Bytes 0-3 hold the opcode and
        ' bytes 4-7 hold the payload byte length, both as Int32 in BitConverter's machine byte
        ' order. For example, opcode 1 with a 120-byte payload writes a header, then 120 bytes.
        Dim payload As Byte() = Encoding.UTF8.GetBytes(json)
        Dim header As Byte() = New Byte(7) {}
        BitConverter.GetBytes(opcode).CopyTo(header, 0)
        BitConverter.GetBytes(payload.Length).CopyTo(header, 4)
        pipe.Write(header, 0, header.Length)
        pipe.Write(payload, 0, payload.Length)
        ' Flushing pushes the header and payload out before the caller starts waiting for the
        ' reply.
        pipe.Flush()

    End Sub

    Private Function ReadDiscordIpcPacket(pipe As System.IO.Pipes.NamedPipeClientStream) As String

        Dim header As Byte() = New Byte(7) {}
        Dim offset As Integer = 0

        ' Pipe reads may return fewer bytes than requested, so the header is read in a loop until
        ' all 8 bytes have arrived. A return of 0 means the other end closed, and the method then
        ' returns an empty string.
        While offset < 8

            Dim bytesRead As Integer = pipe.Read(header, offset, 8 - offset)
            If bytesRead = 0 Then Return ""
            offset += bytesRead

        End While

        ' The payload length is read from header bytes 4-7; the opcode in bytes 0-3 is not used by
        ' callers here. A length of 0 makes an empty array, and the loop below is then skipped.
        Dim payloadLength As Integer = BitConverter.ToInt32(header, 4)
        Dim payload As Byte() = New Byte(payloadLength - 1) {}
        offset = 0

        While offset < payloadLength

            Dim bytesRead As Integer = pipe.Read(payload, offset, payloadLength - offset)
            If bytesRead = 0 Then Return ""
            offset += bytesRead

        End While

        Return Encoding.UTF8.GetString(payload)

    End Function

    ''' <summary>
    ''' Replaces one tab-separated text record in the data file and updates the index file to match.
    ''' The index file lists each record's id, byte offset, byte length and a fourth field.
    ''' </summary>
    Private Sub PatchLocaleFiles(datPath As String, dirPath As String)

        Try

            Dim datBytes() As Byte = File.ReadAllBytes(datPath)
            Dim dirBytes() As Byte = File.ReadAllBytes(dirPath)

            ' ASCII decoding maps each byte to exactly one character, so any string index found
            ' below is also the byte offset in the file.
            Dim datText As String = System.Text.Encoding.ASCII.GetString(datBytes)
            Dim dirText As String = System.Text.Encoding.ASCII.GetString(dirBytes)


            ' If the replacement record is already present, the method returns before making
            ' backups or writing anything. Calling it again therefore leaves both files untouched.
            If datText.IndexOf("2073725223" & vbTab & "ucdt" & vbTab & "Apocalypse Revived", StringComparison.Ordinal) >= 0 Then
                Debug.WriteLine("")
                Debug.WriteLine("========================================")
                Debug.WriteLine("LOCALE PATCH")
                Debug.WriteLine("========================================")
                Debug.WriteLine("Apocalypse Revived is already patched.")
                Debug.WriteLine("No changes were made.")
                Debug.WriteLine("========================================")
                Return
            End If

            Dim datBackupPath As String = datPath & ".backup"
            Dim dirBackupPath As String = dirPath & ".backup"

            ' Both originals are copied to .backup files, overwriting older backups. The Catch
            ' block below restores from these copies.
            File.Copy(datPath, datBackupPath, True)
            File.Copy(dirPath, dirBackupPath, True)

            Dim oldRecord() As Byte = System.Text.Encoding.ASCII.GetBytes("2073725223" & vbTab & "ucdt" & vbTab & "Main Server")

            Dim newRecord() As Byte = System.Text.Encoding.ASCII.GetBytes("2073725223" & vbTab & "ucdt" & vbTab & "Apocalypse Revived")

            ' The old record is 10+1+4+1+11 = 27 bytes and the new one is 10+1+4+1+18 = 34 bytes,
            ' so sizeDifference is +7.
            Dim sizeDifference As Integer = newRecord.Length - oldRecord.Length

            Debug.WriteLine("")
            Debug.WriteLine("========================================")
            Debug.WriteLine("LOCALE PATCH")
            Debug.WriteLine("========================================")
            Debug.WriteLine("Old record size: " & oldRecord.Length.ToString())
            Debug.WriteLine("New record size: " & newRecord.Length.ToString())
            Debug.WriteLine("Size difference: +" & sizeDifference.ToString())

            Dim datIndex As Integer = datText.IndexOf("2073725223" & vbTab & "ucdt" & vbTab & "Main Server", StringComparison.Ordinal)


            If datIndex < 0 Then Throw New Exception("Could not find Main Server in en_us_data.dat.")

            Debug.WriteLine("DAT target offset: " & datIndex.ToString())

            ' Only the first index line that starts with the record id followed by a tab is
            ' examined here.
            Dim dirIndex As Integer = dirText.IndexOf("2073725223" & vbTab, StringComparison.Ordinal)

            If dirIndex < 0 Then Throw New Exception("Could not find 2073725223 in en_us_data.dir.")

            Dim lineEndIndex As Integer = dirText.IndexOf(vbCrLf, dirIndex, StringComparison.Ordinal)

            If lineEndIndex < 0 Then Throw New Exception("Could not determine the DIR record boundary.")

            Dim dirLine As String = dirText.Substring(dirIndex, lineEndIndex - dirIndex)

            Debug.WriteLine("DIR target: " & dirLine)

            Dim dirParts() As String = dirLine.Split(vbTab)

            ' Exactly four tab-separated fields are required for the target line.
            If dirParts.Length <> 4 Then Throw New Exception("Unexpected DIR record format:" & Environment.NewLine & dirLine)

            Dim dirOffset As Integer
            Dim dirSize As Integer

            If Not Integer.TryParse(dirParts(1), dirOffset) Then Throw New Exception("Invalid DIR offset.")

            If Not Integer.TryParse(dirParts(2), dirSize) Then Throw New Exception("Invalid DIR size.")

            ' The index must point at exactly the byte offset where the old record was found in
            ' the data file. Otherwise the files disagree and nothing is written.
            If datIndex <> dirOffset Then Throw New Exception("DAT/DIR offset mismatch." & Environment.NewLine & "DAT offset: " & datIndex.ToString() & Environment.NewLine & "DIR offset: " & dirOffset.ToString())


            ' The indexed length must equal the 27-byte old record, confirming the record ends
            ' where the rewrite below assumes.
            If dirSize <> oldRecord.Length Then Throw New Exception("Unexpected original record size." & Environment.NewLine & "DIR size: " & dirSize.ToString() & Environment.NewLine & "DAT size: " & oldRecord.Length.ToString())

            Dim newDatLength As Integer = datBytes.Length + sizeDifference
            Dim newDatBytes(newDatLength - 1) As Byte

            ' The new data file is built as the bytes before the record, then the 34-byte new
            ' record, then CR LF, then everything that followed the old record.
            Array.Copy(datBytes, 0, newDatBytes, 0, datIndex)
            Array.Copy(newRecord, 0, newDatBytes, datIndex, newRecord.Length)

            newDatBytes(datIndex + newRecord.Length) = 13
            newDatBytes(datIndex + newRecord.Length + 1) = 10

            ' The old record is taken to be followed by a 2-byte CR LF, which the lines above have
            ' rewritten. For example, with datIndex 1000, the old tail starts at 1029 and is
            ' copied to 1036, shifted by 7.
            Dim oldPreviousLineEnd As Integer = datIndex + oldRecord.Length + 2
            Dim newPreviousLineEnd As Integer = datIndex + newRecord.Length + 2

            Dim bytesAfterPrevious As Integer = datBytes.Length - oldPreviousLineEnd

            Array.Copy(datBytes, oldPreviousLineEnd, newDatBytes, newPreviousLineEnd, bytesAfterPrevious)

            ' Splitting on CRLF with StringSplitOptions.None keeps empty entries, including a
            ' trailing one. Joining with CRLF later therefore reproduces the original line breaks
            ' exactly.
            Dim dirLines() As String = dirText.Split({vbCrLf}, StringSplitOptions.None)
            Dim foundEntry As Boolean = False

            For i As Integer = 0 To dirLines.Length - 1

                Dim thisLine As String = dirLines(i)

                If thisLine.StartsWith("2073725223" & vbTab, StringComparison.Ordinal) Then

                    Dim parts() As String = thisLine.Split(vbTab)

                    ' The target record still starts at the same offset; only its length field
                    ' changes, from 27 to 34.
                    parts(2) = newRecord.Length.ToString()

                    dirLines(i) = String.Join(vbTab, parts)

                    foundEntry = True

                ElseIf foundEntry AndAlso thisLine.Length > 0 Then

                    ' Every non-empty line after the target has its offset moved by +7. This
                    ' relies on later index lines describing records that lie later in the data
                    ' file. Lines with fewer than four fields, or with a non-numeric offset, are
                    ' left as they are.
                    Dim parts() As String = thisLine.Split(vbTab)

                    If parts.Length >= 4 Then

                        Dim thisOffset As Integer

                        If Integer.TryParse(parts(1), thisOffset) Then

                            parts(1) = (thisOffset + sizeDifference).ToString()
                            dirLines(i) = String.Join(vbTab, parts)

                        End If

                    End If

                End If

            Next

            If Not foundEntry Then Throw New Exception("Target DIR entry was not updated.")


            Dim newDirText As String = String.Join(vbCrLf, dirLines)

            Dim newDirBytes() As Byte = System.Text.Encoding.ASCII.GetBytes(newDirText)

            ' The index file must keep its exact byte length. Changing 27 to 34 keeps two digits,
            ' but an offset that crosses a digit boundary, such as 9995 becoming 10002, adds a
            ' character and aborts here before anything is written.
            If newDirBytes.Length <> dirBytes.Length Then Throw New Exception("DIR size changed unexpectedly." & Environment.NewLine & "Original: " & dirBytes.Length.ToString() & Environment.NewLine & "New: " & newDirBytes.Length.ToString())

            ' The data file is written first and the index file second. Both are then re-read from
            ' disk to confirm the change.
            File.WriteAllBytes(datPath, newDatBytes)
            File.WriteAllBytes(dirPath, newDirBytes)

            Dim verifyDatBytes() As Byte = File.ReadAllBytes(datPath)
            Dim verifyDatText As String = System.Text.Encoding.ASCII.GetString(verifyDatBytes)

            If verifyDatText.IndexOf("2073725223" & vbTab & "ucdt" & vbTab & "Apocalypse Revived", StringComparison.Ordinal) < 0 Then Throw New Exception("DAT verification failed.")


            Dim verifyDirBytes() As Byte = File.ReadAllBytes(dirPath)
            Dim verifyDirText As String = System.Text.Encoding.ASCII.GetString(verifyDirBytes)

            ' The verified index line expects the original offset, the new length 34, and a fourth
            ' field beginning with "d".
            Dim expectedDirLine As String = "2073725223" & vbTab & datIndex.ToString() & vbTab & newRecord.Length.ToString() & vbTab & "d"

            If verifyDirText.IndexOf(expectedDirLine, StringComparison.Ordinal) < 0 Then Throw New Exception("DIR verification failed.")


            Debug.WriteLine("========================================")
            Debug.WriteLine("LOCALE PATCH SUCCESS")
            Debug.WriteLine("Original DAT size: " & datBytes.Length.ToString())
            Debug.WriteLine("New DAT size: " & newDatBytes.Length.ToString())
            Debug.WriteLine("DIR size: " & newDirBytes.Length.ToString())
            Debug.WriteLine("Target DAT offset: " & datIndex.ToString())
            Debug.WriteLine("Target DIR offset: " & datIndex.ToString())
            Debug.WriteLine("Original record size: " & oldRecord.Length.ToString())
            Debug.WriteLine("New record size: " & newRecord.Length.ToString())
            Debug.WriteLine("Following records shifted: +" & sizeDifference.ToString())
            Debug.WriteLine("========================================")

        Catch ex As Exception

            ' On any failure, including a failed verification, both files are copied back from
            ' their backups, which undoes a partial write. An error during this restore is only
            ' logged.
            Try

                Dim datBackupPath As String = datPath & ".backup"
                Dim dirBackupPath As String = dirPath & ".backup"

                If File.Exists(datBackupPath) Then File.Copy(datBackupPath, datPath, True)
                If File.Exists(dirBackupPath) Then File.Copy(dirBackupPath, dirPath, True)


            Catch restoreEx As Exception
                Debug.WriteLine("RESTORE ERROR: " & restoreEx.Message)
            End Try

            ' The original exception is rethrown with its stack intact, so the caller still sees
            ' why the patch failed.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Two resource images, with currentImage holding the index of the one currently selected from
    ''' this array.
    ''' </summary>
    Dim images() As Image = {My.Resources.tester, My.Resources.tester2}
    Dim currentImage As Integer = 0
    Dim rpcDetails As String = ""
    Dim rpcstate As String = ""
    Dim wasGameRunning As Boolean = False
    ''' <summary>
    ''' Tracks whether this launcher started the game, separately from wasGameRunning, which records
    ''' whether the game was running.
    ''' </summary>
    Dim gameWasLaunchedByLauncher As Boolean = False
    Friend isUpdateAvailable As Boolean = False
    Private _documentTitle As String = String.Empty
    Dim hasShownUpdateNotification As Boolean = False
    ''' <summary>
    ''' Holds the most recent URL recorded as good, starting empty.
    ''' </summary>
    Dim lastGoodUrl As String = ""
    Dim lastKnownPopulationTitle As String = ""

End Class
