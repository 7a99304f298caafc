Public Class PackSolverTests
    <Fact>
    Public Sub EveryPieceLandsOnABarThatHoldsIt()
        Dim lengths As New List(Of Integer)
        For Each entry In {(2000, 3), (1500, 4), (700, 6)}
            lengths.AddRange(Enumerable.Repeat(entry.Item1, entry.Item2))
        Next
        Dim result As App.Node = App.PackSolver.Solve(lengths, 6000, 0, 0, True, New List(Of App.StockItem), Nothing, Nothing)

        Dim placed As New List(Of Integer)
        For Each bar As App.Record In result.GetBars()
            Assert.True(bar.GetPieces().Sum() <= 6000)
            For i = 1 To bar.GetCount()
                placed.AddRange(bar.GetPieces())
            Next
        Next
        Assert.Equal(lengths.OrderBy(Function(x) x), placed.OrderBy(Function(x) x))
    End Sub
End Class
