Imports App

Public Class RemnantsTests
    Implements IDisposable

    Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "remnants-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _savedFolder As String = RegistrySettings.LibraryFolder
    Private ReadOnly _list As String

    Public Sub New()
        IO.Directory.CreateDirectory(_folder)
        RegistrySettings.LibraryFolder = _folder
        _list = IO.Path.Combine(_folder, "stock.xml")
        PlaylistStore.SavePlaylist(New Playlist With {.FilePath = _list, .Title = "t", .Items = New List(Of StockItem) From {
            New StockItem With {.Length = 2500, .Quantity = 1}, New StockItem With {.Length = 1800, .Quantity = 1}}})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RegistrySettings.LibraryFolder = _savedFolder
        IO.Directory.Delete(_folder, True)
    End Sub

    ' A plan with kerf 6: one 2500 remnant leaves 500 (+ kerf), two new bars leave 150, one leaves a
    ' sliver under a kerf and one nothing.
    Private Shared Function Plan() As Node
        Dim root As New Node()
        For Each bar In {(2500, 1, 506, True), (0, 2, 156, False), (0, 1, 4, False), (0, 1, 0, False)}
            Dim r As New Record()
            r.SetLength(bar.Item1) : r.SetCount(bar.Item2) : r.SetLeftover(bar.Item3) : r.SetRemnant(bar.Item4)
            r.GetPieces().Add(1994)
            root.GetBars().Add(r)
        Next
        Return root
    End Function

    Private Shared ReadOnly UsedRemnants As New List(Of KeyValuePair(Of Integer, Integer)) From {New KeyValuePair(Of Integer, Integer)(2500, 1)}

    <Fact>
    Public Sub KeptAndWasteFollowChunkSize()
        Dim atDefault = AllocationResult.Allocate(StockPlanner.BuildRequests(Plan(), 6, 6000, 200, ""), False)
        Assert.Equal({New KeyValuePair(Of Integer, Integer)(500, 1)}, atDefault.Kept())
        Assert.Equal({New KeyValuePair(Of Integer, Integer)(150, 2)}, atDefault.GetSecondaryPairs())
        Assert.Equal((1, 2, False), (atDefault.KeptTotal, atDefault.WasteTotal, atDefault.IsSaved))

        ' An offcut as long as the minimum is waste; one longer is kept.
        Dim equal = AllocationResult.Allocate(StockPlanner.BuildRequests(Plan(), 6, 6000, 150, ""), False)
        Assert.Equal({New KeyValuePair(Of Integer, Integer)(150, 2)}, equal.GetSecondaryPairs())
        Dim lower = AllocationResult.Allocate(StockPlanner.BuildRequests(Plan(), 6, 6000, 149, ""), True)
        Assert.Equal({New KeyValuePair(Of Integer, Integer)(500, 1), New KeyValuePair(Of Integer, Integer)(150, 2)}, lower.GetPrimaryPairs())
        Assert.Empty(lower.Waste())
        Assert.True(lower.IsSaved)
    End Sub

    <Fact>
    Public Sub SaveRemovesUsedRemnantsAndAddsKeptOffcuts()
        Dim conflict As HistoryEntry = Nothing
        Assert.True(StockPlanner.UpdateStock(_list, UsedRemnants, StockPlanner.BuildRequests(Plan(), 6, 6000, 200, "A-17"), conflict))

        Dim items = PlaylistStore.TryReadPlaylist(_list).Items
        Assert.Equal({(1800, 1), (500, 1)}, items.Select(Function(i) (i.Length, i.Quantity)))
        Assert.Equal("A-17", items(1).Label)
        Assert.False(IO.File.Exists(FileLock.BuildLockPath(IO.Path.GetFullPath(_list))))
    End Sub

    <Fact>
    Public Sub SecondSaveOfTheSameResultIsRefused()
        Dim conflict As HistoryEntry = Nothing
        Dim requests = StockPlanner.BuildRequests(Plan(), 6, 6000, 200, "")
        Assert.True(StockPlanner.UpdateStock(_list, UsedRemnants, requests, conflict))
        Dim written = IO.File.ReadAllText(_list)

        Assert.False(StockPlanner.UpdateStock(_list, UsedRemnants, requests, conflict))
        Assert.Null(conflict)
        Assert.Equal(written, IO.File.ReadAllText(_list))
    End Sub

    <Fact>
    Public Sub ListLockedElsewhereIsLeftUntouched()
        Dim before = IO.File.ReadAllText(_list)
        Dim holder As HistoryEntry = Nothing
        Using other = FileLock.Acquire(IO.Path.GetFullPath(_list), holder)
            Assert.NotNull(other)
            Dim conflict As HistoryEntry = Nothing
            Assert.False(StockPlanner.UpdateStock(_list, UsedRemnants, StockPlanner.BuildRequests(Plan(), 6, 6000, 200, ""), conflict))
            Assert.NotNull(conflict)
            Assert.True(other.IsOwnedByUs())
        End Using
        Assert.Equal(before, IO.File.ReadAllText(_list))
    End Sub
End Class
