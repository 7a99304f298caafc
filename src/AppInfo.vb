Friend Module AppInfo
    Friend Function GetVersionText() As String
        Return GetType(AppInfo).Assembly.GetName().Version.ToString()
    End Function
End Module
