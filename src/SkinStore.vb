' Hosts a WebView2 control, Store, that shows an online skin store page. On load,
' InitializeStoreView picks a per-user WebView2 data folder and builds the environment. It then
' attaches the title-change handler and navigates with the saved account key, after which Load
' turns off dev tools, context menus and accelerator keys. The page signals its status through its
' title, and certain markers make the form tell the user and close. Any initialization error
' closes the form with Cancel.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl

Imports Microsoft.Web.WebView2.Core

Public Class SkinStore
    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        Me.Close() 'Close form
    End Sub

    'Check document title changes in the webview
    Private _documentTitle As String = String.Empty
    ''' <summary>
    ''' WebView2 raises this on every page title change; it is only hooked up once the control is
    ''' ready.
    ''' </summary>
    Private Sub CoreWebView2_DocumentTitleChanged(sender As Object, e As Object)
        _documentTitle = Store.CoreWebView2.DocumentTitle 'Get the new document title
        'Handle special titles that indicate store status
        Dim title As String = _documentTitle
        ' Contains matches the marker anywhere in the title, and a title holding both markers
        ' takes this branch. Hiding first keeps the empty store window out of sight behind the
        ' message box, and Close runs after the user dismisses it.
        If title.Contains("Store:Disabled") Then
            Call Me.Hide()
            Dim StoreMsgBox = MsgBox("Skin Store is coming soon.", MsgBoxStyle.Information, "Check back soon!")
            Me.Close()
        ElseIf title.Contains("Store:Closed") Then
            Call Me.Hide()
            Dim StoreMsgBox = MsgBox("Skin Store is currently closed. Please check back later.", MsgBoxStyle.Information, "Store Closed")
            Me.Close()
        End If
    End Sub

    Private Async Function InitializeStoreView() As Task
        'Create data folder for the skin store
        Dim dataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Apocalypse Revived", "Launcher", "WebView2", "Skin Store")
        'Attempt async code
        Try
            'Try to find data folder
            Try
                'Create folder there if it's missing
                Directory.CreateDirectory(dataFolder)
                ' If creating the folder or reading its access control throws, the Catch switches
                ' to a folder under roaming AppData.
                Dim appDirectoryInfo As New DirectoryInfo(dataFolder)
                'Get current permissions
                Dim directorySecurity As DirectorySecurity = appDirectoryInfo.GetAccessControl()
            Catch ex As Exception
                'try another directory
                dataFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Apocalypse Revived", "WebView2", "Skin Store")
                ' A failure here falls through to the outer Catch, whose message then shows this
                ' fallback path.
                Directory.CreateDirectory(dataFolder)
            End Try
            'Create webview environment if it's missing
            Dim webViewEnvironment = Await CoreWebView2Environment.CreateAsync(Nothing, dataFolder)

            'Get Store ready
            Await Store.EnsureCoreWebView2Async(webViewEnvironment)
            'Add Custom Events
            AddHandler Store.CoreWebView2.DocumentTitleChanged, AddressOf CoreWebView2_DocumentTitleChanged
            'Launch the Webview
            Store.CoreWebView2.Navigate("https://launcher-host.example/rewards/store/login.to.store.php?akeycode=" & My.Settings.accountkey)
        Catch ex As Exception
            Dim msg = "Apocalypse Revived Skin Store failed to initialize." & Environment.NewLine & Environment.NewLine & ex.Message
            If TypeOf (ex) Is COMException Then
                Dim exception = TryCast(ex, COMException)
                ' ErrorCode is formatted as eight uppercase hex digits, so 255 becomes 0x000000FF.
                msg &= Environment.NewLine & Environment.NewLine & "HRESULT: 0x" & exception.ErrorCode.ToString("X8")
            End If
            msg &= Environment.NewLine & Environment.NewLine & "Apocalypse Revived Skin Store data folder:" & Environment.NewLine & dataFolder
            MessageBox.Show(msg, "Apocalypse Revived Skin Store Initialization Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Cancel lets a caller that opened the form with ShowDialog detect the failure.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Function

    Private Async Sub SkinStore_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Await InitializeStoreView()
        ' The failure path may already have closed the form, or the control may have no
        ' CoreWebView2, so settings are only touched when both are usable.
        If Me.IsDisposed OrElse Store.CoreWebView2 Is Nothing Then Exit Sub
        'Assign WebView2 settings
        With Store.CoreWebView2.Settings
            .AreDevToolsEnabled = False
            .AreDefaultContextMenusEnabled = False
            .AreBrowserAcceleratorKeysEnabled = False
        End With
    End Sub
End Class
