''' <summary>
''' The offcuts of a plan split into those kept as leftover stock (Fulfilled, requests with IsKept)
''' and waste (Unfulfilled), each as (length, count) pairs, longest first. IsPartial marks requests
''' already written to the stock list. A new instance is empty.
''' </summary>
Friend NotInheritable Class AllocationResult
    Public Property IsPartial As Boolean
    Public Property FulfilledTotal As Integer
    Public Property UnfulfilledTotal As Integer

    Private _fulfilled As New List(Of KeyValuePair(Of Integer, Integer))
    Private _unfulfilled As New List(Of KeyValuePair(Of Integer, Integer))

    Public Shared Function Allocate(ByVal requests As List(Of Options), ByVal saved As Boolean) As AllocationResult
        Dim result As New AllocationResult With {.IsPartial = saved}
        result._fulfilled = GroupPairs(requests.Where(Function(request) request.IsKept))
        result._unfulfilled = GroupPairs(requests.Where(Function(request) Not request.IsKept))
        result.FulfilledTotal = result._fulfilled.Sum(Function(pair) pair.Value)
        result.UnfulfilledTotal = result._unfulfilled.Sum(Function(pair) pair.Value)
        Return result
    End Function

    Private Shared Function GroupPairs(ByVal requests As IEnumerable(Of Options)) As List(Of KeyValuePair(Of Integer, Integer))
        Return (From request In requests
                Group By request.Length Into Total = Sum(request.Count)
                Order By Length Descending
                Select New KeyValuePair(Of Integer, Integer)(Length, Total)).ToList()
    End Function

    Public Function Fulfilled() As List(Of KeyValuePair(Of Integer, Integer))
        Return _fulfilled
    End Function

    Public Function Unfulfilled() As List(Of KeyValuePair(Of Integer, Integer))
        Return _unfulfilled
    End Function

    ''' <summary>
    ''' The workbook's kept-offcuts table.
    ''' </summary>
    Public Function GetPrimaryPairs() As List(Of KeyValuePair(Of Integer, Integer))
        Return _fulfilled
    End Function

    ''' <summary>
    ''' The workbook's waste table.
    ''' </summary>
    Public Function GetSecondaryPairs() As List(Of KeyValuePair(Of Integer, Integer))
        Return _unfulfilled
    End Function
End Class
