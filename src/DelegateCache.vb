Friend NotInheritable Class DelegateCache
    Friend Shared ReadOnly Instance As New DelegateCache()

    Friend Function GetTagText() As String
        Throw New NotImplementedException()
    End Function
End Class
