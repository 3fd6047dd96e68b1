' Lists the cookies from the WebView2 engine passed to the constructor in a grid, one row per
' cookie, and lets the user delete them all. The load handler first checks that the engine and its
' cookie manager exist. It then builds the nine columns once and fills the rows. The refresh
' routine later clears and refills those rows, so it relies on the columns the load handler
' created.
Imports System.Threading.Tasks
Imports Microsoft.Web.WebView2.Core

Public Class PrivacyForm

    ''' <summary>
    ''' Engine given by the caller. Every cookie read and the delete go through its CookieManager,
    ''' which is checked for Nothing before each use.
    ''' </summary>
    Private _webView2Core As CoreWebView2
    Public Sub New(webView2Core As CoreWebView2)
        InitializeComponent()
        _webView2Core = webView2Core
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Without this check, a missing engine would throw a NullReferenceException on the
        ' property access.
        If _webView2Core IsNot Nothing AndAlso _webView2Core.CookieManager IsNot Nothing Then
            _webView2Core.CookieManager.DeleteAllCookies()
            ' Refills the grid after the delete so the emptied list is shown.
            LoadCookiesIntoDataGridView()
        Else
            MessageBox.Show("Browser engine or cookie manager not available.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
        Browser.BrowserWindow.CoreWebView2.Navigate("https://vendor.example/upgrade")
    End Sub

    Private Async Sub PrivacyForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Closes right away when there is nothing to read, so the columns are never built in that
        ' case.
        If _webView2Core Is Nothing OrElse _webView2Core.CookieManager Is Nothing Then
            MessageBox.Show("Browser-Engine nicht bereit oder Cookie-Manager fehlt.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Return
        End If

        ' Columns from the elements of the CoreWebView2Cookie class
        ' https://learn.microsoft.com/de-de/dotnet/api/microsoft.web.webview2.core.corewebview2cookie
        dgvCookies.Columns.Add("Name", "Name")
        dgvCookies.Columns.Add("Domain", "Domain")
        dgvCookies.Columns.Add("Value", "Value")
        dgvCookies.Columns.Add("Path", "Path")
        dgvCookies.Columns.Add("Expires", "Expires")
        dgvCookies.Columns.Add("IsSession", "IsSession")
        dgvCookies.Columns.Add("IsHttpOnly", "IsHttpOnly")
        dgvCookies.Columns.Add("IsSecure", "IsSecure")
        dgvCookies.Columns.Add("SameSite", "SameSite")

        ' Passing Nothing instead of a URI asks for the cookies of all sites, not one address.
        Dim cookies = Await _webView2Core.CookieManager.GetCookiesAsync(Nothing)

        If cookies IsNot Nothing Then
            For Each cookie In cookies
                Dim expiresValue As String

                ' DateTime.MaxValue marks a cookie with no expiry. Any other value shows a
                ' two-digit day and month, a four-digit year and 24-hour time.
                If cookie.Expires = DateTime.MaxValue Then
                    expiresValue = "Nie"
                Else
                    expiresValue = cookie.Expires.ToString("dd.MM.yyyy HH:mm")
                End If

                ' Values follow the order of the columns added above. SameSite is shown as its
                ' enum name.
                dgvCookies.Rows.Add(cookie.Name, cookie.Domain, cookie.Value, cookie.Path, expiresValue, cookie.IsSession, cookie.IsHttpOnly, cookie.IsSecure, cookie.SameSite.ToString())
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same fill as the load handler, but for reuse after changes. It warns instead of closing the
    ''' form when the engine is missing.
    ''' </summary>
    Private Async Function LoadCookiesIntoDataGridView() As Task
        If _webView2Core Is Nothing OrElse _webView2Core.CookieManager Is Nothing Then
            MessageBox.Show("Browser engine or cookie manager not ready to load cookies.", "Hint", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return
        End If

        ' Old rows are removed so deleted cookies do not stay visible. The columns are kept.
        dgvCookies.Rows.Clear()

        Dim cookies = Await _webView2Core.CookieManager.GetCookiesAsync(Nothing)

        If cookies IsNot Nothing Then
            For Each cookie In cookies
                Dim expiresValue As String = If(cookie.Expires = DateTime.MaxValue, "Never", cookie.Expires.ToString("dd.MM.yyyy HH:mm"))
                dgvCookies.Rows.Add(cookie.Name, cookie.Domain, cookie.Value, cookie.Path, expiresValue, cookie.IsSession, cookie.IsHttpOnly, cookie.IsSecure, cookie.SameSite.ToString())
            Next
        End If
    End Function

End Class
