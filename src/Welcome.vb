''' <summary>
''' Dialog whose only button handler closes the window.
''' </summary>
Public Class Welcome
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
