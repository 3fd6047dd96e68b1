''' <summary>
''' Records one visited page's address, title and visit time, all three set together by the
''' constructor.
''' </summary>
Public Class HistoryEntry
    Public Property URL As String
    Public Property Title As String
    Public Property Timestamp As DateTime

    Public Sub New(url As String, title As String, timestamp As DateTime)
        Me.URL = url
        Me.Title = title
        Me.Timestamp = timestamp
    End Sub
End Class
