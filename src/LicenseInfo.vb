Friend NotInheritable Class LicenseInfo
End Class
