''' <summary>
''' The offcuts of a plan split into those kept as leftover stock (Kept, requests with IsKept)
''' and waste (Waste), each as (length, count) pairs, longest first. IsSaved marks requests
''' already written to the stock list. A new instance is empty.
''' </summary>
Friend NotInheritable Class AllocationResult
    Public Property IsSaved As Boolean
    Public Property KeptTotal As Integer
    Public Property WasteTotal As Integer

    Private _kept As New List(Of KeyValuePair(Of Integer, Integer))
    Private _waste As New List(Of KeyValuePair(Of Integer, Integer))

    Public Shared Function Allocate(ByVal requests As List(Of Options), ByVal saved As Boolean) As AllocationResult
        Dim result As New AllocationResult With {.IsSaved = saved}
        result._kept = GroupPairs(requests.Where(Function(request) request.IsKept))
        result._waste = GroupPairs(requests.Where(Function(request) Not request.IsKept))
        result.KeptTotal = result._kept.Sum(Function(pair) pair.Value)
        result.WasteTotal = result._waste.Sum(Function(pair) pair.Value)
        Return result
    End Function

    Private Shared Function GroupPairs(ByVal requests As IEnumerable(Of Options)) As List(Of KeyValuePair(Of Integer, Integer))
        Return (From request In requests
                Group By request.Length Into Total = Sum(request.Count)
                Order By Length Descending
                Select New KeyValuePair(Of Integer, Integer)(Length, Total)).ToList()
    End Function

    Public Function Kept() As List(Of KeyValuePair(Of Integer, Integer))
        Return _kept
    End Function

    Public Function Waste() As List(Of KeyValuePair(Of Integer, Integer))
        Return _waste
    End Function

    ''' <summary>
    ''' The workbook's kept-offcuts table.
    ''' </summary>
    Public Function GetPrimaryPairs() As List(Of KeyValuePair(Of Integer, Integer))
        Return _kept
    End Function

    ''' <summary>
    ''' The workbook's waste table.
    ''' </summary>
    Public Function GetSecondaryPairs() As List(Of KeyValuePair(Of Integer, Integer))
        Return _waste
    End Function
End Class
