' Stand-in for the WinForms control of the Microsoft.Web.WebView2 package, since Microsoft Edge's
' WebView2 runtime can't run here. It has only the members the launcher uses; the page is shown as
' plain text in a read-only TextBox (see CoreWebView2.vb for the loading).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.WinForms

    ' Only set to Nothing by the designers.
    Public Class CoreWebView2CreationProperties
    End Class

    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical,
                                                     .BorderStyle = BorderStyle.None, .Dock = DockStyle.Fill, .BackColor = Color.White}
        Private _core As Core.CoreWebView2

        Public Event NavigationStarting As EventHandler(Of CoreWebView2NavigationStartingEventArgs)
        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        Public Property AllowExternalDrop As Boolean = True
        Public Property CreationProperties As CoreWebView2CreationProperties
        Public Property ZoomFactor As Double = 1.0R

        Public Sub New()
            Controls.Add(_page)
        End Sub

        ' Nothing until EnsureCoreWebView2Async has completed.
        Public ReadOnly Property CoreWebView2 As Core.CoreWebView2
            Get
                Return _core
            End Get
        End Property

        Public Property DefaultBackgroundColor As Color
            Get
                Return _page.BackColor
            End Get
            Set(value As Color)
                _page.BackColor = value
            End Set
        End Property

        ' Setting it navigates (creating the CoreWebView2 first if needed).
        Public Property Source As Uri
            Get
                If _core Is Nothing Then Return Nothing
                Return New Uri(_core.Source)
            End Get
            Set(value As Uri)
                EnsureCoreWebView2Async()
                _core.Navigate(value.AbsoluteUri)
            End Set
        End Property

        Public Function EnsureCoreWebView2Async(Optional environment As CoreWebView2Environment = Nothing) As Task
            If _core Is Nothing Then
                _core = New Core.CoreWebView2(Me)
                AddHandler _core.NavigationStarting, AddressOf Core_NavigationStarting
                AddHandler _core.NavigationCompleted, AddressOf Core_NavigationCompleted
            End If
            Return Task.CompletedTask
        End Function

        Private Sub Core_NavigationStarting(sender As Object, e As CoreWebView2NavigationStartingEventArgs)
            RaiseEvent NavigationStarting(Me, e)
        End Sub

        Private Sub Core_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs)
            RaiseEvent NavigationCompleted(Me, e)
        End Sub

        Friend Sub ShowPage(text As String)
            _page.Text = text
            ' Under Mono the docked page can keep a one-line height after the form is scaled: fill again.
            PerformLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
