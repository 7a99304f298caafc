Friend Module LicenseKeys
    Friend Function NormalizeLicenseKey(ByVal text As String) As String
        Throw New NotImplementedException()
    End Function

    Friend Function SignPayload(ByVal key As String, ByVal machineId As String) As String
        Throw New NotImplementedException()
    End Function
End Module
