Friend NotInheritable Class ProcessingRequest
    Public Property State As SearchState
    Public Property Stock As List(Of StockItem)
    Public Property Mode As Integer

    ''' <summary>
    ''' Runs the solver on the expanded pieces. The solver's capacity is the bar length less the
    ''' reserved end trim (6000 - 20 = 5980; it adds one kerf itself, giving 5985 units), the kerf
    ''' is its overhead and Mode the solver's mode. The order strategy of the options (largest dimensions
    ''' first) is its descending flag. A cancel on CancelSource makes it throw
    ''' OperationCanceledException.
    ''' </summary>
    Public Function Build() As Node
        Return PackSolver.Solve(State.SelectedIds, State.TotalCount - State.SkippedCount, State.Offset, Mode, RegistrySettings.LargestDimensionsFirst, Stock, State.Progress,
                                Function() State.CancelSource IsNot Nothing AndAlso State.CancelSource.IsCancellationRequested)
    End Function
End Class
