Friend Module ControlTranslations
    Friend Function Translate(ByVal language As String, ByVal text As String) As String
        Throw New NotImplementedException()
    End Function
End Module
