Friend Module StockPlanner
    ''' <summary>
    ''' One request per bar pattern with an offcut: Length is the offcut length (the bar's leftover
    ''' less kerf, the kerf of the cut that frees it, or 0 where the leftover already has it taken
    ''' off, as in the result grid), Count the number of such bars, IsKept whether the offcut is
    ''' long enough to keep (longer than minimumRemnant) and Name the label it gets in a stock list.
    ''' An offcut of 0 or less is none, and one as long as a whole bar (barLength) is no offcut.
    ''' </summary>
    Friend Function BuildRequests(ByVal plan As Node, ByVal kerf As Integer, ByVal barLength As Integer, ByVal minimumRemnant As Integer, ByVal name As String) As List(Of Options)
        Dim requests As New List(Of Options)
        For Each bar As Record In plan.GetBars()
            Dim length As Integer = bar.GetLeftover() - kerf
            If length > 0 AndAlso length < barLength Then
                requests.Add(New Options With {.Length = length, .Count = bar.GetCount(), .IsKept = length > minimumRemnant, .Name = name})
            End If
        Next
        Return requests
    End Function

    ''' <summary>
    ''' Under the list's FileLock, removes from the stock list at path the remnants a plan cut
    ''' (used: length, count) and adds its kept offcuts (requests with IsKept). Returns False and
    ''' leaves the file untouched when another holder has the lock (conflict names it) or when the
    ''' list no longer holds the remnants the plan cut, which is also what a second save of the
    ''' same plan meets. Throws when the lock cannot be made at all.
    ''' </summary>
    Friend Function UpdateStock(ByVal path As String, ByVal used As List(Of KeyValuePair(Of Integer, Integer)), ByVal requests As List(Of Options), ByRef conflict As HistoryEntry) As Boolean
        Dim fullPath As String = IO.Path.GetFullPath(path)
        Dim changed As Boolean = False
        Using listLock As FileLock = FileLock.Acquire(fullPath, conflict)
            If listLock Is Nothing Then
                ' Without a holder to name the lock could not be made at all (missing folder,
                ' denied access).
                If conflict Is Nothing Then Throw New IO.IOException(Translation.Translate(Text.StringTable.RemnantsLockFailedText()))
                Return False
            End If
            PlaylistStore.UpdatePlaylist(fullPath, listLock,
                Function(stock As Playlist) As Boolean
                    If used.Any(Function(pair) stock.Items.Where(Function(item) item.Length = pair.Key).Sum(Function(item) item.Quantity) < pair.Value) Then Return False
                    For Each pair In used
                        Dim left As Integer = pair.Value
                        For Each item In stock.Items.Where(Function(entry) entry.Length = pair.Key).ToList()
                            Dim taken As Integer = Math.Min(left, item.Quantity)
                            item.Quantity -= taken
                            left -= taken
                            If item.Quantity = 0 Then stock.Items.Remove(item)
                        Next
                    Next
                    For Each kept In From request In requests Where request.IsKept Group By request.Length, request.Name Into Total = Sum(request.Count)
                        stock.Items.Add(New StockItem With {.Length = kept.Length, .Quantity = kept.Total, .Label = kept.Name})
                    Next
                    changed = True
                    Return True
                End Function)
        End Using
        Return changed
    End Function
End Module
