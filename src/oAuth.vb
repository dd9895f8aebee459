' A WinForms dialog hosts a WebView2 browser to run a Steam OpenID 2.0 sign-in, and it reports the
' result through VerifiedSteamId64 together with DialogResult OK. On load it prepares a WebView2
' data folder, builds the checkid_setup request and navigates to Steam's login page. Each
' navigation refreshes a read-only address bar whose lock icon and colours depend on HTTPS plus a
' host allow-list. When Steam redirects to the local ReturnTo address, the navigation is cancelled
' and the callback query is posted back to Steam with check_authentication. The dialog closes with
' OK only if Steam answers is_valid:true.
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Security.AccessControl
Imports System.IO

Public Class oAuth

    Private lockTooltip As New ToolTip
    Private WithEvents browser As New WebView2
    Private addressBar As New TableLayoutPanel
    Private lblLock As New Label
    Private txtUrl As New TextBox

    ''' <summary>
    ''' ReturnTo is never loaded. NavigationStarting only matches it as a prefix so it can intercept
    ''' the callback, and Realm must cover it in the OpenID request.
    ''' </summary>
    Const ReturnTo = "https://steamlogin.local/callback"
    Const Realm = "https://steamlogin.local/"

    ''' <summary>
    ''' Hosts must match exactly, ignoring case. Any host not listed verbatim, including other
    ''' subdomains of these domains, gets the untrusted styling.
    ''' </summary>
    ReadOnly TrustedHosts() As String = {"steamcommunity.com", "store.steampowered.com", "help.steampowered.com", "checkout.steampowered.com"}
    ''' <summary>
    ''' The property stays Nothing unless verification succeeds, so callers should read it only
    ''' after DialogResult OK.
    ''' </summary>
    Public Property VerifiedSteamId64 As String = Nothing

    Public Sub New()
        InitializeComponent()

        Me.Width = 800
        Me.Height = 650
        Me.Text = "Login with Steam"

        addressBar.Dock = DockStyle.Top
        addressBar.Height = 34
        addressBar.ColumnCount = 2
        addressBar.RowCount = 1
        addressBar.BackColor = Color.White
        addressBar.Padding = New Padding(6)
        addressBar.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 30))
        addressBar.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))

        lockTooltip.AutoPopDelay = 8000
        lockTooltip.InitialDelay = 300
        lockTooltip.ReshowDelay = 100
        lockTooltip.ShowAlways = True
        lockTooltip.IsBalloon = False

        lblLock.Text = "🔒"
        lblLock.Dock = DockStyle.Fill
        lblLock.Font = New Font("Segoe UI", 10)
        lblLock.ForeColor = Color.Gray
        lblLock.TextAlign = ContentAlignment.MiddleCenter

        txtUrl.Dock = DockStyle.Fill
        txtUrl.ReadOnly = True
        txtUrl.BorderStyle = BorderStyle.None
        txtUrl.Font = New Font("Segoe UI", 9.5)
        txtUrl.Text = "Loading..."
        txtUrl.ForeColor = Color.Black
        txtUrl.BackColor = Color.White

        addressBar.Controls.Add(lblLock, 0, 0)
        addressBar.Controls.Add(txtUrl, 1, 0)
        Me.Controls.Add(addressBar)

        browser.Dock = DockStyle.Fill
        Me.Controls.Add(browser)
        ' Bringing the browser to the front makes it dock last, so Fill takes the space left below
        ' the Top-docked address bar instead of sitting under it.
        browser.BringToFront()

        Me.CenterToScreen()
        Me.Icon = Form1.Icon
        Me.TopMost = True

        ' WebView2 setup runs in the Load handler rather than here because it awaits asynchronous
        ' environment creation.
        AddHandler Load, AddressOf SteamLoginForm_Load
    End Sub

    ''' <summary>
    ''' The trust display requires both an https scheme and an allow-listed host. A string that the
    ''' Uri constructor rejects falls to the Catch, which shows the raw text with a "?" lock.
    ''' </summary>
    Private Sub UpdateAddressBar(url As String)
        Try
            Dim uri = New Uri(url)
            Dim isHttps = uri.Scheme.Equals("https", StringComparison.OrdinalIgnoreCase)
            Dim isTrustedHost = TrustedHosts.Any(Function(h) uri.Host.Equals(h, StringComparison.OrdinalIgnoreCase))

            'Avoid phishing through URL obfuscation
            txtUrl.Text = uri.Host & uri.PathAndQuery
            txtUrl.Select(0, 0)

            'Update UI based on trust level
            If isHttps AndAlso isTrustedHost Then
                lblLock.Text = "🔒"
                lblLock.ForeColor = Color.Green
                txtUrl.ForeColor = Color.Black
                addressBar.BackColor = Color.White
                txtUrl.BackColor = Color.White
                lockTooltip.SetToolTip(lblLock, "Connection is secure" & vbCrLf & "Your information (for example, passwords or credit card numbers) is private when it is sent to " & uri.Host & ".")
            Else
                lblLock.Text = "🔓"
                lblLock.ForeColor = Color.Red
                txtUrl.ForeColor = Color.Red
                addressBar.BackColor = Color.MistyRose
                txtUrl.BackColor = Color.MistyRose
                lockTooltip.SetToolTip(lblLock, "Connection is not secure" & vbCrLf & "You should not enter any sensitive information on this site.")
            End If
        Catch
            txtUrl.Text = url
            lblLock.Text = "?"
            lblLock.ForeColor = Color.Red
            lockTooltip.SetToolTip(lblLock, "Could not verify this connection.")
        End Try
    End Sub
    ''' <summary>
    ''' Pairs are split on &amp; and then on the first = only, so "?a=1&amp;b=x=y&amp;c" yields a→1
    ''' and b→x=y and drops c. A repeated key keeps its last value, and an empty query returns an
    ''' empty dictionary.
    ''' </summary>
    Private Function ParseQueryString(query As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        Dim cleaned = query.TrimStart("?"c)

        If cleaned.Length = 0 Then Return result

        Dim pairs = cleaned.Split("&"c)
        For Each Line As String In pairs
            Dim parts = Line.Split(New Char() {"="c}, 2)
            If parts.Length = 2 Then
                Dim key = Uri.UnescapeDataString(parts(0))
                Dim value = Uri.UnescapeDataString(parts(1))
                result(key) = value
            End If
        Next

        Return result
    End Function
    Private Async Sub SteamLoginForm_Load(sender As Object, e As EventArgs)
        ' The primary data folder lives under LocalApplicationData. If creating it or reading its
        ' ACL throws, the inner Catch switches to a folder under the roaming ApplicationData.
        Dim webViewDataPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Apocalypse Revived", "Launcher", "WebView2")
        Try
            Try
                IO.Directory.CreateDirectory(webViewDataPath)
                Dim dirInfo As New DirectoryInfo(webViewDataPath)
                Dim dirSecurity As DirectorySecurity = dirInfo.GetAccessControl()
            Catch ex As Exception
                webViewDataPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Apocalypse Revived", "WebView2")
                IO.Directory.CreateDirectory(webViewDataPath)
            End Try
            ' A failure here or in EnsureCoreWebView2Async lands in the outer Catch, which reports
            ' the error and the folder in use, then closes the dialog with Cancel.
            Dim env As CoreWebView2Environment = Await CoreWebView2Environment.CreateAsync(Nothing, webViewDataPath, Nothing)
            Await browser.EnsureCoreWebView2Async(env)

            ' Using identifier_select for identity and claimed_id lets Steam pick the account. The
            ' claimed_id Steam returns ends in the SteamID64 that VerifyAndExtractSteamId
            ' extracts.
            Dim url As String = "https://steamcommunity.com/openid/login?" &
                "openid.ns=" & Uri.EscapeDataString("http://specs.openid.net/auth/2.0") &
                "&openid.mode=checkid_setup" &
                "&openid.return_to=" & Uri.EscapeDataString(ReturnTo) &
                "&openid.realm=" & Uri.EscapeDataString(Realm) &
                "&openid.identity=" & Uri.EscapeDataString("http://specs.openid.net/auth/2.0/identifier_select") &
                "&openid.claimed_id=" & Uri.EscapeDataString("http://specs.openid.net/auth/2.0/identifier_select")

            browser.CoreWebView2.Navigate(url)
        Catch ex As Exception
            Dim errorText = "WebView2 failed to initialize." & Environment.NewLine & Environment.NewLine & ex.Message
            ' ErrorCode is a signed Integer, and masking it with the Long &HFFFFFFFFL gives the
            ' unsigned 32-bit value. For example, -2147024891 prints as 80070005.
            If TypeOf ex Is System.Runtime.InteropServices.COMException Then
                Dim comEx = CType(ex, System.Runtime.InteropServices.COMException)
                errorText &= Environment.NewLine & Environment.NewLine &
                             "HRESULT: 0x" & (comEx.ErrorCode And &HFFFFFFFFL).ToString("X8")
            End If
            errorText &= Environment.NewLine & Environment.NewLine &
                         "WebView2 data folder:" & Environment.NewLine & webViewDataPath
            MessageBox.Show(errorText, "WebView2 Initialization Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' This handler runs for every navigation, including redirects, so the address bar updates
    ''' before any content loads. e.Cancel is set before the first Await because the event args are
    ''' acted on once the handler yields.
    ''' </summary>
    Private Async Sub Browser_NavigationStarting(sender As Object, e As CoreWebView2NavigationStartingEventArgs) Handles browser.NavigationStarting
        Dim uri As String = e.Uri
        UpdateAddressBar(uri)

        If uri.StartsWith(ReturnTo, StringComparison.OrdinalIgnoreCase) Then
            e.Cancel = True

            Try
                Dim parsed = New Uri(uri)
                Dim verifiedId As String = Await VerifyAndExtractSteamId(parsed.Query)

                If verifiedId IsNot Nothing Then
                    VerifiedSteamId64 = verifiedId
                    Me.DialogResult = DialogResult.OK
                Else
                    MessageBox.Show("Steam login could not be verified.", "Steam Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.DialogResult = DialogResult.Cancel
                End If
            Catch ex As Exception
                MessageBox.Show("Steam login verification failed." & Environment.NewLine & Environment.NewLine & ex.Message, "Steam Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DialogResult = DialogResult.Cancel
            End Try

            ' Close runs in every callback outcome after DialogResult is set, so the caller always
            ' sees OK or Cancel.
            Me.Close()
            Return
        End If

        Dim isTrusted = TrustedHosts.Any(Function(h) New Uri(uri).Host.Equals(h, StringComparison.OrdinalIgnoreCase))
    End Sub
    ''' <summary>
    ''' Returns the SteamID64 only after Steam confirms the assertion. It returns Nothing when
    ''' claimed_id is missing, when it does not end in 17 digits, or when the reply lacks
    ''' is_valid:true. HTTP errors throw from EnsureSuccessStatusCode into the caller's Catch.
    ''' </summary>
    Private Async Function VerifyAndExtractSteamId(queryString As String) As Task(Of String)
        Dim queryParams = ParseQueryString(queryString)

        Dim claimedIdUrl As String = Nothing
        queryParams.TryGetValue("openid.claimed_id", claimedIdUrl)
        If claimedIdUrl Is Nothing Then Return Nothing

        'Extract SteamID64
        Dim steamIdMatch = Regex.Match(claimedIdUrl, "\d{17}$")
        If Not steamIdMatch.Success Then Return Nothing
        Dim steamId64 = steamIdMatch.Value

        'Build verification form from raw parameters
        Dim verificationParams As New List(Of KeyValuePair(Of String, String))
        ' Every returned parameter, including the signature and the signed fields, is sent back
        ' unchanged except openid.mode, which is re-added as check_authentication.
        For Each pair In queryParams
            'Replace mode with check_authentication
            If pair.Key.Equals("openid.mode", StringComparison.OrdinalIgnoreCase) Then Continue For
            verificationParams.Add(New KeyValuePair(Of String, String)(pair.Key, pair.Value))
        Next
        verificationParams.Add(New KeyValuePair(Of String, String)("openid.mode", "check_authentication"))

        'Send to Steam
        Using client As New HttpClient()
            ' FormUrlEncodedContent re-encodes the values that ParseQueryString unescaped, so
            ' Steam receives them in their original form.
            Dim form As New FormUrlEncodedContent(verificationParams)
            Dim response = Await client.PostAsync("https://steamcommunity.com/openid/login", form)
            response.EnsureSuccessStatusCode()

            Dim content = Await response.Content.ReadAsStringAsync()

            'Confirm valid login
            If content.Contains("is_valid:true") Then Return steamId64
        End Using

        'Steam returns "is_valid:false" or bad steamid64, reject login
        Return Nothing
    End Function
End Class
