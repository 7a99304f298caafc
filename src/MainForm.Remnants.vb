Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' The leftover-stock remnants a plan cut (remnant bars), as (length, count) pairs, longest
    ''' first: read from the result grid, or from root when one is given.
    ''' </summary>
    Private Function GetUsedRemnants(Optional ByVal root As Node = Nothing) As List(Of KeyValuePair(Of Integer, Integer))
        Dim bars As List(Of Record) = If(root Is Nothing, ReadRows(), root.GetBars())
        Return (From bar In bars
                Where bar.IsRemnant()
                Group By Length = bar.GetLength() Into Total = Sum(bar.GetCount())
                Order By Length Descending
                Select New KeyValuePair(Of Integer, Integer)(Length, Total)).ToList()
    End Function

    ''' <summary>
    ''' Writes the kept result back to the stock list it was cut from: the remnants it used leave
    ''' the list and its usable offcuts join it. The result is then forgotten, so it cannot be
    ''' written twice, and the reports show the offcuts as written (_writtenRequests).
    ''' </summary>
    Private Sub SaveToStockList(ByVal sender As Object, ByVal e As EventArgs)
        If _keptResult Is Nothing Then Return
        Dim requests As List(Of Options) = StockPlanner.BuildRequests(_keptResult, _keptKerf, _keptBarLength, RegistrySettings.MinimumRemnant, TxtOrderNumber.Text.Trim())
        Dim used As List(Of KeyValuePair(Of Integer, Integer)) = GetUsedRemnants(_keptResult)
        Dim stock As Playlist = PlaylistStore.LoadAll().FirstOrDefault(AddressOf IsResultSourceList)
        Dim message As String
        Dim icon As MessageBoxIcon = MessageBoxIcon.Warning

        If stock Is Nothing Then
            message = Translation.Translate(StringTable.RemnantsListMissingText())
        Else
            Dim conflict As HistoryEntry = Nothing
            Try
                If StockPlanner.UpdateStock(stock.FilePath, used, requests, conflict) Then
                    ClearKeptResult()
                    _writtenRequests = requests
                    Dim kept As AllocationResult = AllocationResult.Allocate(requests, True)
                    message = Translation.Translate(StringTable.RemnantsSavedText()) & Environment.NewLine & stock.DisplayName & Environment.NewLine & Environment.NewLine &
                              Translation.Translate(StringTable.RemnantsRemovedText()) & StringTable.Separator() & used.Sum(Function(pair) pair.Value).ToString() & Environment.NewLine &
                              Translation.Translate(StringTable.RemnantsAddedText()) & StringTable.Separator() & kept.KeptTotal.ToString()
                    icon = MessageBoxIcon.Information
                ElseIf conflict IsNot Nothing Then
                    message = Translation.Translate(StringTable.RemnantsLockedText()) & Environment.NewLine & conflict.Describe()
                Else
                    message = Translation.Translate(StringTable.RemnantsChangedText())
                End If
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is AppException
                message = ex.Message
            End Try
        End If

        MessageBox.Show(Me, message, StringTable.GetCachedString55(), MessageBoxButtons.OK, icon)
    End Sub
End Class
