Friend Module StockPlanner
    Friend Function BuildRequests(ByVal root As Node, ByVal start As Integer, ByVal limit As Integer, ByVal chunkSize As Integer, ByVal name As String) As List(Of Options)
        Throw New NotImplementedException()
    End Function
End Module
