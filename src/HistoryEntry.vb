' Holds who created something and when, and formats that into a translated one-line description
' with a placeholder for each missing part.
Imports App.Text

Friend NotInheritable Class HistoryEntry
    Public Property MachineName As String
    Public Property UserName As String
    Public Property ProcessId As Int32
    Public Property Created As DateTime
    Friend _token As String

    Public Sub New()
        MachineName = StringTable.GetEmptyString()
        UserName = StringTable.GetEmptyString()
        ' DateTime.MinValue marks an unknown date, and Describe tests for it.
        Created = DateTime.MinValue
        _token = StringTable.GetEmptyString()
    End Sub

    Friend Function Describe() As String
        Dim text As String
        ' ToLocalTime treats an Unspecified kind as UTC; invariant culture keeps the formatted
        ' date the same whatever the user's locale.
        If Created <> DateTime.MinValue Then
            text = Created.ToLocalTime().ToString(StringTable.GetCachedString4308(), Globalization.CultureInfo.InvariantCulture)
        Else
            text = StringTable.GetCachedString4309()
        End If

        ' An empty machine or user name is shown with the same placeholder as a missing date.
        Return String.Format(Translation.Translate(StringTable.GetCachedString733()), If(MachineName = StringTable.GetEmptyString(),
            StringTable.GetCachedString4309(),
            MachineName), If(UserName = StringTable.GetEmptyString(), StringTable.GetCachedString4309(), UserName), text)
    End Function
End Class
