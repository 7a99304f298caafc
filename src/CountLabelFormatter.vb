Friend NotInheritable Class CountLabelFormatter
    Public Property Count As Integer

    Public Function FormatCount() As String
        Throw New NotImplementedException()
    End Function
End Class
