''' <summary>
''' Menu form whose two buttons close it and send the browser form's web view to a fixed page, and
''' whose label sets the stored first-run flag back to true.
''' </summary>
Public Class Menu
    Private Sub Menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Close does not end this handler, so the navigation below still runs.
        Me.Close()
        Browser.BrowserWindow.CoreWebView2.Navigate("https://www.product-site.example")

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
        Browser.BrowserWindow.CoreWebView2.Navigate("https://www.developer-site.example")

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        My.Settings.IsFirstRun = True
        MsgBox("The setup has been successfully reset.")
    End Sub

End Class
