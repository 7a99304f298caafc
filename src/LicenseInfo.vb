Imports System.Globalization
Imports System.Text.Json.Serialization
Imports App.Text

''' <summary>
''' The JSON payload that LicenseFile signs and parses. Dates are kept as text in
''' StringTable.LicenseDateFormat; an empty Expires means the licence does not expire.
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

    ''' <summary>Date.MaxValue when there is no expiry; an unreadable date counts as past.</summary>
    Public Function GetExpiryDate() As DateTime
        If String.IsNullOrEmpty(Expires) Then Return Date.MaxValue
        Return ParseDate(Expires)
    End Function

    Public Function GetUpdatesUntil() As DateTime
        If String.IsNullOrEmpty(UpdatesUntil) Then Return Date.MaxValue
        Return ParseDate(UpdatesUntil)
    End Function

    Friend Shared Function FormatDate(value As DateTime) As String
        Return value.ToString(StringTable.LicenseDateFormat(), CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ParseDate(text As String) As DateTime
        Dim value As DateTime
        If DateTime.TryParseExact(text.Trim(), StringTable.LicenseDateFormat(), CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then Return value
        Return Date.MinValue
    End Function
End Class
