Friend NotInheritable Class AllocationResult
    Public Property IsPartial As Boolean
    Public Property FulfilledTotal As Integer
    Public Property UnfulfilledTotal As Integer

    Public Shared Function Allocate(ByVal requests As List(Of Options), ByVal saved As Boolean) As AllocationResult
        Throw New NotImplementedException()
    End Function

    Public Function Fulfilled() As List(Of KeyValuePair(Of Integer, Integer))
        Throw New NotImplementedException()
    End Function

    Public Function Unfulfilled() As List(Of KeyValuePair(Of Integer, Integer))
        Throw New NotImplementedException()
    End Function

    Public Function GetPrimaryPairs() As List(Of KeyValuePair(Of Integer, Integer))
        Throw New NotImplementedException()
    End Function

    Public Function GetSecondaryPairs() As List(Of KeyValuePair(Of Integer, Integer))
        Throw New NotImplementedException()
    End Function
End Class
