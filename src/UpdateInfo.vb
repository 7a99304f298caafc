''' <summary>
''' An available update as the licence server describes it.
''' </summary>
Friend NotInheritable Class UpdateInfo
    Public Property Version As String
    Public Property Notes As String
    Public Property DownloadUrl As String
    Public Property ReleaseDate As DateTime
End Class
