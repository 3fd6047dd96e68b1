Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Threading.Tasks
Imports J_Secure

''' <summary>
''' One test for each thing the program does, through its forms as My.Application and My.Forms join them.
''' </summary>
Public Class JSecureTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test captures the saved flag here and
    ''' Dispose puts it back. Otherwise the program's own settings would keep the value a test left.
    ''' </summary>
    Private ReadOnly _isFirstRun As Boolean = J_Secure.My.MySettings.Default.IsFirstRun
    Private _messageBoxCaption As String

    ''' <summary>
    ''' Clearing the flag stops Browser_Load from opening Welcome, so OpenForms in other tests finds
    ''' no extra Welcome form.
    ''' </summary>
    Public Sub New()
        J_Secure.My.MySettings.Default.IsFirstRun = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        J_Secure.My.MySettings.Default.IsFirstRun = _isFirstRun
    End Sub

    <Fact>
    Public Sub StartOpensTheMainWindowWithTheEngineReady()
        ' Run blocks until every form is closed. The timer's Tick runs on that same message loop
        ' after 200 ms and closes the forms, which lets Run return. Saving on exit is switched off
        ' so the test's settings are not written back.
        Dim application = J_Secure.My.MyProject.Application
        application.SaveMySettingsOnExit = False
        Dim engineReady As Boolean
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim browser = J_Secure.My.MyProject.Forms.Browser
                                   engineReady = browser.Visible AndAlso browser.BrowserWindow.CoreWebView2 IsNot Nothing
                                   ' The list is copied first because each Close removes a form
                                   ' from OpenForms while the loop walks it.
                                   For Each form In application.OpenForms.Cast(Of Form)().ToList()
                                       form.Close()
                                   Next
                               End Sub
        timer.Start()
        application.Run(New String() {})
        Assert.True(engineReady)
    End Sub

    <Fact>
    Public Sub FirstRunShowsWelcomeOnce()
        ' With the flag set, Load shows Welcome and clears the flag. The stub's engine call
        ' finishes at once, so both happen before OpenBrowser returns.
        J_Secure.My.MySettings.Default.IsFirstRun = True
        Dim browser = OpenBrowser()
        Dim welcome = OpenForms(Of Welcome)().Single()
        Assert.False(J_Secure.My.MySettings.Default.IsFirstRun)
        welcome.Button1.PerformClick()
        Assert.True(welcome.IsDisposed)
        browser.Close()

        ' The closed Browser was disposed, so My.Forms builds a new one. Its Load sees the flag as
        ' False and must not open Welcome again.
        OpenBrowser().Close()
        Assert.Empty(OpenForms(Of Welcome)())
    End Sub

    <Fact>
    Public Sub BrowseLoadsTheAddressAndKeepsTheVisit()
        Using server = Serve()
            Dim browser = OpenBrowser()
            For Each page In {"first", "second"}
                browser.AddressBox.Text = server.Prefixes.Single().ToUpper() & page
                ' In the stub, Navigate runs synchronously and raises NavigationCompleted, so
                ' AddressBox and History are already updated when this returns.
                Raise(browser.AddressBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal(server.Prefixes.Single() & page, browser.AddressBox.Text)
            Next
            Assert.Equal({server.Prefixes.Single() & "first", server.Prefixes.Single() & "second"}, browser.History.Select(Function(h) h.URL))
            Assert.Equal({"Page /first", "Page /second"}, browser.History.Select(Function(h) h.Title))
            browser.Close()
        End Using
    End Sub

    <Theory>
    <InlineData(True, "https://www.product-site.example/")>
    <InlineData(False, "https://www.developer-site.example/")>
    Public Sub MenuVisitsItsSiteInTheMainWindow(ourWebsite As Boolean, address As String)
        Dim browser = OpenBrowser()
        browser.MenuButton.PerformClick()
        Dim menu = OpenForms(Of J_Secure.Menu)().Single()
        ' Source is set even when a load fails, so the assertion below needs no network.
        If ourWebsite Then menu.Button1.PerformClick() Else menu.Button2.PerformClick()
        Assert.True(menu.IsDisposed)
        Assert.Equal(address, browser.BrowserWindow.Source.ToString())
        browser.Close()
    End Sub

    <Fact>
    Public Sub ResetSetupFlagsTheFirstRun()
        Dim browser = OpenBrowser()
        browser.MenuButton.PerformClick()
        Dim menu = OpenForms(Of J_Secure.Menu)().Single()
        ' The box is modal and blocks Raise until it closes, so the closer is armed before the
        ' click.
        CloseNextMessageBox()
        ' A Label has no PerformClick, so OnClick is invoked directly.
        Raise(menu.Label4, "OnClick", EventArgs.Empty)
        Assert.NotNull(_messageBoxCaption)
        Assert.True(J_Secure.My.MySettings.Default.IsFirstRun)
        menu.Close()
        browser.Close()
    End Sub

    <Fact>
    Public Sub PrivacyListsTheCookiesAndDeletesThem()
        Dim expires = New DateTime(2031, 5, 6, 7, 8, 0, DateTimeKind.Utc)
        ' Expires uses the R format, which contains a comma. The stub's cookie splitter must not
        ' cut there, or dated would lose its date.
        Using server = Serve("plain=1; Path=/", "dated=2; Expires=" & expires.ToString("R") & "; SameSite=Strict")
            Dim browser = OpenBrowser()
            browser.BrowserWindow.CoreWebView2.Navigate(server.Prefixes.Single())
            browser.PrivacyButton.PerformClick()
            Dim privacy = OpenForms(Of PrivacyForm)().Single()
            Dim listed = Rows(privacy.dgvCookies)
            ' Nine matches the count of the stub cookie's properties.
            Assert.Equal(9, privacy.dgvCookies.ColumnCount)
            Assert.Equal({"plain", "dated"}, listed.Select(Function(r) r.Cells("Name").Value))
            Assert.Equal("Nie", listed(0).Cells("Expires").Value)
            ' The stub parses the GMT date into local time. For example, 07:08 UTC shows as 09:08
            ' in a zone two hours ahead, so the test expects ToLocalTime.
            Assert.Equal(expires.ToLocalTime().ToString("dd.MM.yyyy HH:mm"), listed(1).Cells("Expires").Value)
            Assert.Equal("Strict", listed(1).Cells("SameSite").Value)

            privacy.Button1.PerformClick()
            Assert.Empty(Rows(privacy.dgvCookies))
            ' Nothing asks the manager for every cookie it keeps, whatever its address.
            Assert.Empty(browser.BrowserWindow.CoreWebView2.CookieManager.GetCookiesAsync(Nothing).Result)
            privacy.Close()

            ' Loading again refills the main engine with its two cookies. The second control gets
            ' its own CoreWebView2 and cookie store, so deleting there must leave these two in
            ' place.
            browser.BrowserWindow.CoreWebView2.Navigate(server.Prefixes.Single())
            Dim other As New Microsoft.Web.WebView2.WinForms.WebView2()
            other.EnsureCoreWebView2Async().Wait()
            other.CoreWebView2.Navigate(server.Prefixes.Single())
            privacy = New PrivacyForm(other.CoreWebView2)
            privacy.Show()
            privacy.Button1.PerformClick()
            Assert.Empty(Rows(privacy.dgvCookies))
            Assert.Equal(2, browser.BrowserWindow.CoreWebView2.CookieManager.GetCookiesAsync(Nothing).Result.Count)
            privacy.Close()
            browser.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DownloadProOpensTheVendorPageInTheMainWindow()
        Dim browser = OpenBrowser()
        browser.PrivacyButton.PerformClick()
        Dim privacy = OpenForms(Of PrivacyForm)().Single()
        privacy.Button2.PerformClick()
        Assert.True(privacy.IsDisposed)
        Assert.Equal("https://vendor.example/upgrade", browser.BrowserWindow.Source.ToString())
        browser.Close()
    End Sub

    <Fact>
    Public Sub PrivacyWithoutAnEngineShowsAnErrorAndCloses()
        ' The box appears during Show, so the closer is armed first. Zero columns shows the grid
        ' was never filled.
        Dim privacy As New PrivacyForm(Nothing)
        CloseNextMessageBox()
        privacy.Show()
        Assert.Equal("Fehler", _messageBoxCaption)
        Assert.True(privacy.IsDisposed)
        Assert.Equal(0, privacy.dgvCookies.ColumnCount)
    End Sub

    Private Shared Function OpenBrowser() As Browser
        ' This is the My.Forms default instance, the one Browser's own code and other forms reach
        ' by name. DoEvents runs the messages that Show queued before the test goes on.
        Dim browser = J_Secure.My.MyProject.Forms.Browser
        browser.Show()
        Application.DoEvents()
        Return browser
    End Function

    Private Shared Function OpenForms(Of T As Form)() As List(Of T)
        ' Hidden forms are skipped, so Single checks that exactly one such form is shown.
        Return Application.OpenForms.OfType(Of T)().Where(Function(f) f.Visible).ToList()
    End Function

    Private Shared Function Rows(grid As DataGridView) As List(Of DataGridViewRow)
        ' The grid's placeholder row for new input is not a cookie, so it is dropped.
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    ''' <summary>Raises a control's event as its key or click would, through its protected On method.</summary>
    Private Shared Sub Raise(control As Control, onMethod As String, e As EventArgs)
        ' GetMethod on Control finds the protected On method. Invoking it fires the event to the
        ' Handles methods as real input would.
        GetType(Control).GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    ''' <summary>Closes the next modal message box, keeping its caption, so that no test waits on it.</summary>
    Private Sub CloseNextMessageBox()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' This runs inside the modal box's own message loop and polls
                                   ' every 100 ms until a modal form is open. It then stops,
                                   ' keeping that form's caption for the assertions.
                                   Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If box IsNot Nothing Then
                                       timer.Stop()
                                       _messageBoxCaption = box.Text
                                       box.Close()
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Serves on 127.0.0.1 pages titled by their path, each setting the cookies given.</summary>
    Private Shared Function Serve(ParamArray setCookies As String()) As HttpListener
        ' Port 0 lets the system pick a free port. The TcpListener is stopped so that HttpListener
        ' can take that port.
        Dim port = New Sockets.TcpListener(IPAddress.Loopback, 0)
        port.Start()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & CType(port.LocalEndpoint, IPEndPoint).Port & "/")
        port.Stop()
        listener.Start()
        Task.Run(Sub()
                     While listener.IsListening
                         ' Each request gets every given Set-Cookie header and a page titled after
                         ' its path; for example, /first gives the title Page /first.
                         Dim context = listener.GetContext()
                         For Each cookie In setCookies
                             context.Response.Headers.Add("Set-Cookie", cookie)
                         Next
                         Dim page = Encoding.UTF8.GetBytes("<html><head><title>Page " & context.Request.Url.AbsolutePath & "</title></head></html>")
                         context.Response.OutputStream.Write(page, 0, page.Length)
                         context.Response.Close()
                     End While
                 End Sub)
        Return listener
    End Function
End Class
