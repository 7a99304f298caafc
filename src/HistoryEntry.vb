Imports App.Text

Friend NotInheritable Class HistoryEntry
    Public Property Title As String
    Public Property Author As String
    Public Property Version As Int32
    Public Property Created As DateTime
    Friend _notes As String

    Public Sub New()
        Title = StringTable.GetEmptyString()
        Author = StringTable.GetEmptyString()
        ' MinValue means "no date". Describe shows the placeholder string instead of formatting
        ' it.
        Created = DateTime.MinValue
        _notes = StringTable.GetEmptyString()
    End Sub

    Friend Function Describe() As String
        Dim text As String
        ' The invariant culture keeps the output of the fixed format string the same on every
        ' machine. ToLocalTime shifts the time to the local zone first.
        If Created <> DateTime.MinValue Then
            text = Created.ToLocalTime().ToString(StringTable.GetCachedString4308(), Globalization.CultureInfo.InvariantCulture)
        Else
            text = StringTable.GetCachedString4309()
        End If

        Dim text2 As String = text
        ' An empty title or author is shown with the same placeholder as a missing date.
        Return String.Format(Translation.Translate(StringTable.GetCachedString733()), If(Title = StringTable.GetEmptyString(),
            StringTable.GetCachedString4309(),
            Title), If(Author = StringTable.GetEmptyString(), StringTable.GetCachedString4309(), Author), text2)
    End Function
End Class
