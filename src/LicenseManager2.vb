Friend Module LicenseManager2
    Friend Sub UpdateTrialWindow()
        Throw New NotImplementedException()
    End Sub

    Friend Function GetCurrentLicense() As LicenseState
        Throw New NotImplementedException()
    End Function

    Friend Sub AddStateChanged(ByVal handler As Action)
        Throw New NotImplementedException()
    End Sub

    Friend Function GetMachineId() As String
        Throw New NotImplementedException()
    End Function

    Friend Function ActivateLicense(ByVal content As String, ByRef message As String) As Boolean
        Throw New NotImplementedException()
    End Function

    Friend Function GetActivationKey() As String
        Throw New NotImplementedException()
    End Function

    Friend Sub RemoveLicenseFiles()
        Throw New NotImplementedException()
    End Sub

    Friend Function NeedsActivation() As Boolean
        Throw New NotImplementedException()
    End Function

    Friend Function GetIsActivated() As Boolean
        Throw New NotImplementedException()
    End Function

    Friend Function IsDateValid(ByVal value As DateTime) As Boolean
        Throw New NotImplementedException()
    End Function

    Friend Function GetLastKnownKey() As String
        Throw New NotImplementedException()
    End Function

    Friend Function ValidateKeyAsync(ByVal target As String) As Task(Of Boolean)
        Throw New NotImplementedException()
    End Function

    Friend Function RefreshServerDateAsync() As Task
        Throw New NotImplementedException()
    End Function

    Friend Function GetTrialMessageAsync(ByVal interactive As Boolean, ByVal fromServer As Boolean) As Task(Of String)
        Throw New NotImplementedException()
    End Function

    Friend Function GetUpdateInfoAsync(ByVal interactive As Boolean) As Task(Of UpdateInfo)
        Throw New NotImplementedException()
    End Function
End Module
