Imports App.Text

''' <summary>
''' The status text of a demo run, which names the jittered bar length the run used.
''' </summary>
Friend NotInheritable Class CountLabelFormatter
    Public Property Count As Integer

    Public Function FormatCount() As String
        Return Translation.Translate(StringTable.GetDemoBarLengthText()) & StringTable.GetCachedString21() & Count.ToString()
    End Function
End Class
