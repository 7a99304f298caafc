Friend Module AppInfo
    Friend Function GetVersionText() As String
        Throw New NotImplementedException()
    End Function
End Module
