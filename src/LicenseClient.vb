Namespace Global
''' <summary>
''' The HTTP client of the licence server.
''' </summary>
Friend Module LicenseClient
    Friend ReadOnly Property ExpiryDate As DateTime
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Friend Function ActivateAsync(ByVal key As String, ByVal machineId As String) As Task(Of App.SetupOptions)
        Throw New NotImplementedException()
    End Function

    Friend Function DeactivateAsync(ByVal key As String, ByVal machineId As String) As Task(Of App.SetupOptions)
        Throw New NotImplementedException()
    End Function

    Friend Function GetErrorMessage(ByVal result As App.SetupOptions) As String
        Throw New NotImplementedException()
    End Function

    Friend Function GetOfflineHelp() As String
        Throw New NotImplementedException()
    End Function

    Friend Function GetPrimaryMessage() As String
        Throw New NotImplementedException()
    End Function

    Friend Function GetSecondaryMessage() As String
        Throw New NotImplementedException()
    End Function

    Friend Function GetPlaceholderMessage() As String
        Throw New NotImplementedException()
    End Function
End Module
End Namespace
