Friend NotInheritable Class ProcessingRequest
    Public Property State As SearchState
    Public Property Items As List(Of StockItem)
    Public Property Level As Integer

    Public Function Build() As Node
        Throw New NotImplementedException()
    End Function
End Class
