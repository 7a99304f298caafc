''' <summary>
''' The licence server's reply to a request.
''' </summary>
Friend NotInheritable Class SetupOptions
    Public Property IsAccepted As Boolean
    Public Property IsVisible As Boolean
    Public Property Title As String
    Public Property Footer As String
End Class
