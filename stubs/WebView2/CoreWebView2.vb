' Stand-in for the Core part of the Microsoft.Web.WebView2 package, since Microsoft Edge's WebView2
' runtime can't run here. It has only the members the launcher uses. Navigate fetches the page with
' HttpClient (following redirects itself, raising NavigationStarting for each), takes the title from
' <title> and shows the page's text without tags; there is no script engine.
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

Namespace Microsoft.Web.WebView2.Core

    Public Class CoreWebView2EnvironmentOptions
        Public Property AdditionalBrowserArguments As String
    End Class

    Public Class CoreWebView2Environment
        ''' <summary>
        ''' All three arguments are ignored and each call returns a new environment, unlike
        ''' WebView2, which uses the browser folder, user data folder and browser arguments to
        ''' create it.
        ''' </summary>
        Public Shared Function CreateAsync(Optional browserExecutableFolder As String = Nothing, Optional userDataFolder As String = Nothing,
                                           Optional options As CoreWebView2EnvironmentOptions = Nothing) As Task(Of CoreWebView2Environment)
            Return Task.FromResult(New CoreWebView2Environment())
        End Function
    End Class

    ''' <summary>
    ''' This stub never reads these settings, so changing them has no effect, while WebView2 applies
    ''' them to the page.
    ''' </summary>
    Public Class CoreWebView2Settings
        Public Property AreDevToolsEnabled As Boolean = True
        Public Property AreDefaultContextMenusEnabled As Boolean = True
        Public Property AreBrowserAcceleratorKeysEnabled As Boolean = True
    End Class

    Public Class CoreWebView2NavigationStartingEventArgs
        Inherits EventArgs
        Public Property Uri As String
        Public Property Cancel As Boolean
    End Class

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs
        Public Property IsSuccess As Boolean
    End Class

    Public Class CoreWebView2LaunchingExternalUriSchemeEventArgs
        Inherits EventArgs
        Public Property Uri As String
        Public Property Cancel As Boolean
    End Class

    Public Class CoreWebView2
        Private ReadOnly _view As WinForms.WebView2
        Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
        Private _navigation As Integer

        Public Event NavigationStarting As EventHandler(Of CoreWebView2NavigationStartingEventArgs)
        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)
        Public Event DocumentTitleChanged As EventHandler(Of Object)
        Public Event LaunchingExternalUriScheme As EventHandler(Of CoreWebView2LaunchingExternalUriSchemeEventArgs)

        Public ReadOnly Property Settings As New CoreWebView2Settings
        Public ReadOnly Property DocumentTitle As String = "about:blank"
        Friend Property Source As String = "about:blank"

        Friend Sub New(view As WinForms.WebView2)
            _view = view
        End Sub

        ' Starts loading on the UI thread; events follow on it, ending with NavigationCompleted.
        ' A newer Navigate supersedes one still loading.
        Public Sub Navigate(uri As String)
            Dim target As New Uri(uri)
            _navigation += 1
            Load(target, _navigation)
        End Sub

        Public Sub Reload()
            Navigate(Source)
        End Sub

        ' No script engine: nothing runs, and the result is JSON null.
        Public Function ExecuteScriptAsync(javaScript As String) As Task(Of String)
            Return Task.FromResult("null")
        End Function

        Private Function IsCurrent(navigation As Integer) As Boolean
            Return navigation = _navigation AndAlso Not _view.IsDisposed
        End Function

        Private Async Sub Load(target As Uri, navigation As Integer)
            Dim isSuccess As Boolean = False
            Await Task.Yield() ' Like WebView2, no event is raised before Navigate returns.
            If Not IsCurrent(navigation) Then Return
            Try
                For redirects = 0 To 20
                    Dim starting As New CoreWebView2NavigationStartingEventArgs With {.Uri = target.AbsoluteUri}
                    RaiseEvent NavigationStarting(Me, starting)
                    If starting.Cancel OrElse Not IsCurrent(navigation) Then Exit For

                    If target.Scheme = "about" Then
                        ShowPage(target, target.AbsoluteUri, "")
                        isSuccess = True
                        Exit For
                    ElseIf target.Scheme <> Uri.UriSchemeHttp AndAlso target.Scheme <> Uri.UriSchemeHttps Then
                        ' discord:// and the like are handed to the app, not fetched.
                        RaiseEvent LaunchingExternalUriScheme(Me, New CoreWebView2LaunchingExternalUriSchemeEventArgs With {.Uri = target.AbsoluteUri})
                        ' The handler's Cancel is never read here and nothing is launched either
                        ' way, whereas in WebView2 setting Cancel stops the launch.
                        Exit For
                    End If

                    Using response = Await _client.GetAsync(target)
                        Dim html As String = Await response.Content.ReadAsStringAsync()
                        If Not IsCurrent(navigation) Then Exit For
                        Dim status As Integer = response.StatusCode
                        If status >= 300 AndAlso status < 400 AndAlso response.Headers.Location IsNot Nothing Then
                            target = New Uri(target, response.Headers.Location)
                            Continue For
                        End If
                        ShowPage(target, TitleOf(html, target), TextOf(html))
                        isSuccess = response.IsSuccessStatusCode
                        Exit For
                    End Using
                Next
            Catch ex As Exception
                If IsCurrent(navigation) Then ShowPage(target, target.Host, "This page couldn't be loaded." & vbCrLf & vbCrLf & target.AbsoluteUri & vbCrLf & ex.Message)
            End Try
            If _view.IsDisposed Then Return
            RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs With {.IsSuccess = isSuccess})
        End Sub

        Private Sub ShowPage(address As Uri, title As String, text As String)
            Source = address.AbsoluteUri
            _view.ShowPage(text)
            If title <> DocumentTitle Then
                _DocumentTitle = title
                RaiseEvent DocumentTitleChanged(Me, Nothing)
            End If
        End Sub

        Private Shared Function TitleOf(html As String, address As Uri) As String
            Dim found = Regex.Match(html, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not found.Success Then Return address.AbsoluteUri
            Return Regex.Replace(WebUtility.HtmlDecode(found.Groups(1).Value), "\s+", " ").Trim()
        End Function

        ' The page's text: scripts, styles and the head dropped, block ends as line breaks, other tags removed.
        Private Shared Function TextOf(html As String) As String
            Dim text = Regex.Replace(html, "<(script|style|head)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            text = Regex.Replace(text, "\s+", " ")
            text = Regex.Replace(text, "<(br|/p|/div|/h\d|/li|/tr|/table)\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            text = WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", ""))
            Dim lines = text.Split(ChrW(10)).Select(Function(l) l.Trim()).Where(Function(l) l <> "")
            Return String.Join(vbCrLf, lines)
        End Function
    End Class

End Namespace
