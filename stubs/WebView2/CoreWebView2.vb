' A stand-in for the WebView2 engine's core, which runs only on Windows.
' Navigate makes a plain HTTP GET: it keeps the page's title and cookies and renders nothing.
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2
        Private ReadOnly _view As WinForms.WebView2

        Public ReadOnly Property CookieManager As New CoreWebView2CookieManager()
        Public ReadOnly Property DocumentTitle As String = ""

        Friend Sub New(view As WinForms.WebView2)
            _view = view
        End Sub

        ''' <summary>
        ''' Loads the address; a load that fails still ends at that address, with no title.
        ''' </summary>
        Public Sub Navigate(uri As String)
            Dim address As New Uri(uri)
            _DocumentTitle = ""
            Try
                Dim request = WebRequest.Create(address)
                request.Headers("Cookie") = CookieManager.CookieHeader(address)
                Using response = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
                    CookieManager.Keep(address, response.Headers("Set-Cookie"))
                    Dim title = Regex.Match(reader.ReadToEnd(), "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    _DocumentTitle = WebUtility.HtmlDecode(title.Groups(1).Value.Trim())
                End Using
            Catch ex As WebException
            End Try
            _view.OnNavigationCompleted(address)
        End Sub
    End Class

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs
    End Class
End Namespace
