Imports Microsoft.Web.WebView2.Core

''' <summary>
''' The main window: an address bar over the browser engine, and the history of its visits.
''' </summary>
Public Class Browser
    Friend ReadOnly History As New List(Of HistoryEntry)

    Private Async Sub Browser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Menu and PrivacyForm navigate through this engine, so it is made ready first.
        Await BrowserWindow.EnsureCoreWebView2Async()
        If My.Settings.IsFirstRun Then
            Welcome.Show()
            My.Settings.IsFirstRun = False
        End If
    End Sub

    Private Sub AddressBox_KeyDown(sender As Object, e As KeyEventArgs) Handles AddressBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            BrowserWindow.CoreWebView2.Navigate(AddressBox.Text)
        End If
    End Sub

    Private Sub MenuButton_Click(sender As Object, e As EventArgs) Handles MenuButton.Click
        Global.J_Secure.Menu.Show()
    End Sub

    Private Sub PrivacyButton_Click(sender As Object, e As EventArgs) Handles PrivacyButton.Click
        Dim privacy As New PrivacyForm(BrowserWindow.CoreWebView2)
        privacy.Show()
    End Sub

    Private Sub BrowserWindow_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) Handles BrowserWindow.NavigationCompleted
        AddressBox.Text = BrowserWindow.Source.ToString()
        History.Add(New HistoryEntry(AddressBox.Text, BrowserWindow.CoreWebView2.DocumentTitle, DateTime.Now))
    End Sub
End Class
