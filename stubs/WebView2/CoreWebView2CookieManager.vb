' A stand-in for the WebView2 engine's cookie store, which runs only on Windows.
' It keeps the cookies that responses set and sends them back as a browser does.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2CookieManager
        ' Set-Cookie headers come joined by commas; an Expires date holds a comma too, but no "=" after it.
        Private Shared ReadOnly CookieSeparator As New Regex(",(?=\s*[^;,=\s]+=)")
        Private ReadOnly _cookies As New List(Of CoreWebView2Cookie)

        ''' <summary>The cookies for the address, or every cookie kept when it is Nothing.</summary>
        Public Function GetCookiesAsync(uri As String) As Task(Of List(Of CoreWebView2Cookie))
            ' This stub finishes the task before returning, so CookieHeader can block on Result;
            ' the real manager finishes its task later.
            _cookies.RemoveAll(Function(c) c.Expires <= DateTime.Now)
            Return Task.FromResult(_cookies.Where(Function(c) uri Is Nothing OrElse Matches(c, New Uri(uri))).ToList())
        End Function

        Public Sub DeleteAllCookies()
            _cookies.Clear()
        End Sub

        Friend Function CookieHeader(address As Uri) As String
            Return String.Join("; ", GetCookiesAsync(address.ToString()).Result.Select(Function(c) c.Name & "=" & c.Value))
        End Function

        Friend Sub Keep(address As Uri, setCookie As String)
            If String.IsNullOrEmpty(setCookie) Then Return
            For Each line In CookieSeparator.Split(setCookie)
                Dim parts = line.Split(";"c)
                Dim pair = parts(0).Split(New Char() {"="c}, 2)
                Dim cookie As New CoreWebView2Cookie With {
                    .Name = pair(0).Trim(), .Value = If(pair.Length > 1, pair(1).Trim(), ""), .Domain = address.Host,
                    .Path = address.AbsolutePath.Substring(0, Math.Max(1, address.AbsolutePath.LastIndexOf("/"c))),
                    .Expires = DateTime.MaxValue, .IsSession = True, .SameSite = CoreWebView2CookieSameSiteKind.Lax}
                For Each attribute In parts.Skip(1)
                    Dim nameValue = attribute.Split(New Char() {"="c}, 2)
                    Dim value = If(nameValue.Length > 1, nameValue(1).Trim(), "")
                    Select Case nameValue(0).Trim().ToLowerInvariant()
                        Case "domain" : cookie.Domain = "." & value.TrimStart("."c)
                        Case "path" : cookie.Path = value
                        Case "expires" : cookie.Expires = DateTime.Parse(value, CultureInfo.InvariantCulture) : cookie.IsSession = False
                        Case "max-age" : cookie.Expires = DateTime.Now.AddSeconds(Double.Parse(value, CultureInfo.InvariantCulture)) : cookie.IsSession = False
                        Case "httponly" : cookie.IsHttpOnly = True
                        Case "secure" : cookie.IsSecure = True
                        Case "samesite" : [Enum].TryParse(value, True, cookie.SameSite)
                    End Select
                Next
                _cookies.RemoveAll(Function(c) c.Name = cookie.Name AndAlso c.Domain = cookie.Domain AndAlso c.Path = cookie.Path)
                _cookies.Add(cookie)
            Next
        End Sub

        Private Shared Function Matches(cookie As CoreWebView2Cookie, address As Uri) As Boolean
            Dim host = address.Host
            Return (host = cookie.Domain OrElse (cookie.Domain.StartsWith(".") AndAlso ("." & host).EndsWith(cookie.Domain))) AndAlso
                address.AbsolutePath.StartsWith(cookie.Path) AndAlso (Not cookie.IsSecure OrElse address.Scheme = "https")
        End Function
    End Class

    ''' <summary>
    ''' Every property here has a public setter and the class can be built with New. In the real
    ''' library, cookies come from the manager's CreateCookie and Name, Domain, Path and IsSession
    ''' cannot be set.
    ''' </summary>
    Public Class CoreWebView2Cookie
        Public Property Name As String
        Public Property Value As String
        Public Property Domain As String
        Public Property Path As String
        ''' <summary>DateTime.MaxValue for a cookie that lives until the session ends.</summary>
        Public Property Expires As DateTime
        Public Property IsSession As Boolean
        Public Property IsHttpOnly As Boolean
        Public Property IsSecure As Boolean
        Public Property SameSite As CoreWebView2CookieSameSiteKind
    End Class

    Public Enum CoreWebView2CookieSameSiteKind
        None
        Lax
        Strict
    End Enum
End Namespace
