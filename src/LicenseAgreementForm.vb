Friend Class LicenseAgreementForm
    Inherits Form

    Public Sub New()
        Throw New NotImplementedException()
    End Sub
End Class
