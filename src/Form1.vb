' Holds the launcher form's shared state: one HTTP client, a Discord rich presence client,
' anti-cheat objects, the local game version string, a toolbar host panel, and constants for an
' update endpoint and launcher file name.
Imports System
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports System.Diagnostics.Eventing.Reader
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Security.Cryptography
Imports System.Threading
Imports DiscordRPC
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReadOnly fixes this reference for the form's lifetime, so every request from the form goes
    ''' through one client instance.
    ''' </summary>
    Private ReadOnly httpClient As New HttpClient()

    Private rpc As DiscordRpcClient

    Private activeSplash As AntiCheatSplash

    Dim localGameVersion As String

    Dim populationRequestStarted As Date


    Private Const ApiEndpoint As String = "https://updates.example/download/Z1Patch/application.update.php"

    Private Const LauncherFileName As String = "ApocalypseRevivedLauncher.exe"


    Dim activeAntiCheat As AntiCheat
    Private gameToolbarHost As Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
