' A stand-in for the WebView2 engine's Windows Forms control, which runs only on Windows.
' It renders no HTML: its CoreWebView2 fetches pages and keeps their cookies.
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits System.Windows.Forms.Control

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        Public ReadOnly Property CoreWebView2 As CoreWebView2

        ''' <summary>The address of the last page loaded, or of the last load that failed.</summary>
        Public ReadOnly Property Source As Uri

        Public Function EnsureCoreWebView2Async() As Task
            If _CoreWebView2 Is Nothing Then
                _CoreWebView2 = New CoreWebView2(Me)
            End If
            Return Task.CompletedTask
        End Function

        Friend Sub OnNavigationCompleted(address As Uri)
            _Source = address
            RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs())
        End Sub
    End Class
End Namespace
