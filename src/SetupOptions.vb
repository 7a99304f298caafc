''' <summary>
''' The licence server's reply to a request. IsVisible marks a reply the client made up itself
''' because the server could not be reached (the offline way is then offered); Title is the
''' server's reason code and Footer, on an accepted activation, the licence text.
''' </summary>
Friend NotInheritable Class SetupOptions
    Public Property IsAccepted As Boolean
    Public Property IsVisible As Boolean
    Public Property Title As String
    Public Property Footer As String
End Class
