Imports System.Threading

Public Class OptimisationTests
    ' The state as RunOptimisationAsync builds it: one entry per piece, kerf, bar length, end trim.
    Private Shared Function NewRequest(level As Integer, skipped As Integer) As App.ProcessingRequest
        Dim state As New App.SearchState With {.SelectedIds = New List(Of Integer), .Offset = 6, .TotalCount = 6000, .SkippedCount = skipped,
            .CancelSource = New CancellationTokenSource, .IsPreview = level = 1, .IsCompact = level = 2, .IsMax = level = 3}
        For Each entry In {(2000, 3), (1500, 4), (700, 6)}
            state.SelectedIds.AddRange(Enumerable.Repeat(entry.Item1, entry.Item2))
        Next
        Return New App.ProcessingRequest With {.State = state, .Stock = New List(Of App.StockItem), .Mode = level}
    End Function

    Private Shared Function Placed(result As App.Node) As List(Of Integer)
        Return result.GetBars().SelectMany(Function(bar) Enumerable.Repeat(bar.GetPieces(), bar.GetCount()).SelectMany(Function(m) m)).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub EachModeGivesBarsWhosePiecesKerfsAndOffcutsMakeTheBarLength()
        For Each skipped In {0, 16}
            For level = 0 To 3
                Dim request = NewRequest(level, skipped)
                Dim result = request.Build()
                Assert.Equal(request.State.SelectedIds.OrderBy(Function(x) x), Placed(result))
                For Each bar In result.GetBars()
                    Assert.False(bar.IsRemnant())
                    Assert.Equal(6000, bar.GetPieces().Sum() + 6 * (bar.GetPieces().Count - 1) + bar.GetLeftover() + skipped)
                Next
                ' 16200 of pieces and 13 kerfs need at least 3 bars; the list packs into 3.
                Assert.Equal(3, result.GetBars().Sum(Function(bar) bar.GetCount()))
            Next
        Next
    End Sub

    <Fact>
    Public Sub LeftoverStockIsCutFirstAndMarkedActive()
        For Each level In {0, 3}
            Dim request = NewRequest(level, 0)
            request.Stock.Add(New App.StockItem With {.Length = 4100, .Quantity = 1})
            Dim result = request.Build()
            Dim stock = result.GetBars().Where(Function(bar) bar.IsRemnant()).ToList()
            Assert.Single(stock)
            Assert.Equal(4100, stock(0).GetLength())
            Assert.Equal(4100, stock(0).GetPieces().Sum() + 6 * (stock(0).GetPieces().Count - 1) + stock(0).GetLeftover())
            Assert.True(stock(0).GetLeftover() < 700)
            Assert.Equal(request.State.SelectedIds.OrderBy(Function(x) x), Placed(result))
        Next
    End Sub

    <Fact>
    Public Sub ACancelledRunThrows()
        Dim request = NewRequest(0, 0)
        request.State.CancelSource.Cancel()
        Assert.Throws(Of OperationCanceledException)(Function() request.Build())
    End Sub

    <Fact>
    Public Sub UsedUnitsAndStockLengthOfAKnownResult()
        Dim state As New App.SearchState With {.Offset = 5, .TotalCount = 6000, .SkippedCount = 20}
        Dim bars As New App.Record()
        bars.SetCount(2) : bars.SetPieces(New List(Of Integer) From {2000, 2000, 1500})
        Dim remnant As New App.Record()
        remnant.SetCount(1) : remnant.SetLength(4000) : remnant.SetRemnant(True) : remnant.SetPieces(New List(Of Integer) From {1500, 1500})
        ' Pieces with one kerf each, times the count of bars.
        Assert.Equal(11030L, state.ComputeUsedUnits(bars))
        ' Stock taken: a standard bar its whole length with the trim, a leftover bar its own.
        Assert.Equal(12000L, state.ComputeStockLength(bars))
        Assert.Equal(4000L, state.ComputeStockLength(remnant))
    End Sub
End Class
