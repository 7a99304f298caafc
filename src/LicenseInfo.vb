Imports System.Text.Json.Serialization

''' <summary>
''' The JSON payload that LicenseFile signs and parses.
''' </summary>
Friend NotInheritable Class LicenseInfo
    Public Property Product As String
    Public Property Customer As String
    Public Property LicenseKey As String
    Public Property MachineId As String
    Public Property UpdatesUntil As String
    Public Property Expires As String
    Public Property Issued As String

    <JsonIgnore>
    Public ReadOnly Property OwnerName As String
        Get
            Return Customer
        End Get
    End Property

    <JsonIgnore>
    Public ReadOnly Property Key As String
        Get
            Return LicenseKey
        End Get
    End Property

    Public Function GetExpiryDate() As DateTime
        Throw New NotImplementedException()
    End Function

    Public Function GetUpdatesUntil() As DateTime
        Throw New NotImplementedException()
    End Function
End Class
