Namespace Text
Partial Friend Class StringTable
    Public Shared Function GetOptimisationRunningText() As String
        Return NameOf(GetOptimisationRunningText)
    End Function

    Public Shared Function GetDemoBarLengthText() As String
        Return NameOf(GetDemoBarLengthText)
    End Function
End Class
End Namespace
