Namespace Text
Partial Friend Class StringTable
    Public Shared Function RemnantsAddedText() As String
        Return NameOf(RemnantsAddedText)
    End Function

    Public Shared Function RemnantsChangedText() As String
        Return NameOf(RemnantsChangedText)
    End Function

    Public Shared Function RemnantsListMissingText() As String
        Return NameOf(RemnantsListMissingText)
    End Function

    Public Shared Function RemnantsLockedText() As String
        Return NameOf(RemnantsLockedText)
    End Function

    Public Shared Function RemnantsLockFailedText() As String
        Return NameOf(RemnantsLockFailedText)
    End Function

    Public Shared Function RemnantsRemovedText() As String
        Return NameOf(RemnantsRemovedText)
    End Function

    Public Shared Function RemnantsSavedText() As String
        Return NameOf(RemnantsSavedText)
    End Function
End Class
End Namespace
