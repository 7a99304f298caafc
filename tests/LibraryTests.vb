Imports System.IO
Imports App

' The library dialog's file paths, run on a temp folder set as PlaylistStore's folder; the settings
' are restored afterwards (only the in-memory values are changed).
Public Class LibraryTests
    Implements IDisposable

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly _oldFolder As String = RegistrySettings.LibraryFolder
    Private ReadOnly _oldChoice As String = RegistrySettings.ChosenListPath

    Public Sub New()
        Directory.CreateDirectory(_folder)
        RegistrySettings.LibraryFolder = _folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RegistrySettings.LibraryFolder = _oldFolder
        RegistrySettings.ChosenListPath = _oldChoice
        Directory.Delete(_folder, True)
    End Sub

    Private Shared Function NewList(title As String, ParamArray lengths As Integer()) As Playlist
        Dim stock As New Playlist With {.Title = title, .Subtitle = "supplier"}
        PlaylistStore.SavePlaylist(stock)
        Dim holder As HistoryEntry = Nothing
        For Each length In lengths
            Assert.True(WindowPlacement.ChangeList(stock, Function(saved)
                                                              saved.Items.Add(New StockItem With {.Length = length, .Quantity = 2, .Label = "rest"})
                                                              Return True
                                                          End Function, holder))
        Next
        Return stock
    End Function

    <Fact>
    Public Sub ListCreatedItemAddedAndEditedThenDeletedLeavesTheFiles()
        Dim stock = NewList("list", 1500)
        Assert.Equal({stock.FilePath}, Directory.GetFiles(_folder))
        Assert.EndsWith(".xml", stock.FilePath)

        Dim holder As HistoryEntry = Nothing
        Assert.True(WindowPlacement.ChangeList(stock, Function(saved)
                                                          saved.Items(0).Length = 1600
                                                          saved.Items(0).Quantity = 5
                                                          Return True
                                                      End Function, holder))
        Dim loaded = PlaylistStore.LoadAll().Single()
        Assert.Equal(stock.FilePath, loaded.FilePath)
        Assert.Equal("list", loaded.Title)
        Dim item = loaded.Items.Single()
        Assert.Equal({1600, 5}, {item.Length, item.Quantity})
        Assert.Equal("rest", item.Label)
        Assert.Empty(PlaylistStore.TakeNewInvalidFiles())

        ' A change that asks for no save leaves the file as it is.
        Dim before = File.ReadAllText(stock.FilePath)
        Assert.True(WindowPlacement.ChangeList(stock, Function(saved) saved.Items.Remove(Nothing), holder))
        Assert.Equal(before, File.ReadAllText(stock.FilePath))

        Assert.True(WindowPlacement.DeleteList(loaded, holder))
        Assert.Empty(Directory.GetFiles(_folder))
    End Sub

    <Fact>
    Public Sub ListLockedByAnotherLockCannotBeChanged()
        Dim stock = NewList("locked", 2000)
        Dim before = File.ReadAllText(stock.FilePath)
        Dim holder As HistoryEntry = Nothing
        Using other = FileLock.Acquire(Path.GetFullPath(stock.FilePath), holder)
            Assert.NotNull(other)
            Assert.False(WindowPlacement.ChangeList(stock, Function(saved) saved.Items.Remove(saved.Items(0)), holder))
            Assert.Equal(Environment.MachineName, holder.MachineName)
            Assert.False(WindowPlacement.DeleteList(stock, holder))
            Assert.NotNull(holder)
            ' Writing with a lock taken for another path is refused as well.
            Assert.Throws(Of AppException)(Sub() PlaylistStore.UpdatePlaylist(stock.FilePath & "x", other, Function(saved) True))
        End Using
        Assert.Equal(before, File.ReadAllText(stock.FilePath))
        Assert.True(WindowPlacement.ChangeList(stock, Function(saved) saved.Items.Remove(saved.Items(0)), holder))
        Assert.Empty(PlaylistStore.LoadAll().Single().Items)
    End Sub

    <Fact>
    Public Sub ChosenListIsTheOneTheOptimiserCutsFrom()
        NewList("first", 1000)
        NewList("second", 2500, 3100)
        WindowPlacement.ChooseList(PlaylistStore.LoadAll().Single(Function(p) p.Title = "second"))

        ' The look-up RunOptimisationAsync makes to fill ProcessingRequest.Stock.
        Assert.True(File.Exists(RegistrySettings.ChosenListPath))
        Dim chosen = PlaylistStore.LoadAll().FirstOrDefault(Function(entry) entry.FilePath = RegistrySettings.ChosenListPath)
        Assert.Equal({2500, 3100}, chosen.Items.Select(Function(i) i.Length))

        ' Deleting the chosen list chooses none.
        Dim holder As HistoryEntry = Nothing
        Assert.True(WindowPlacement.DeleteList(chosen, holder))
        Assert.True(String.IsNullOrWhiteSpace(RegistrySettings.ChosenListPath))
    End Sub

    <Fact>
    Public Sub UsualBarLengthNeedsNoQuestion()
        Assert.True(UiHelpers.ConfirmLongLength(Nothing, 6000))
    End Sub
End Class
