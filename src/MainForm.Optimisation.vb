' Runs the optimisation from the input grid. It turns each valid grid row into one length entry
' per piece in a SearchState, validates the total and each length against settings, and optionally
' loads stock items from the chosen list file. It then runs ProcessingRequest.Build on a worker
' thread while a timer and a Progress callback update the UI. Afterwards it records the settings
' used, works out the minimum bar count and yield, fills the result grid, and keeps the result for
' saving where allowed. The _isBusy flag and the cancellation source stop runs from overlapping.
Imports System.IO
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' One handler serves both the toolbar button and the menu item. The flags are passed by
    ''' position as (isPreview, isCompact, isMax).
    ''' </summary>
    Private Async Sub OnMaxOptimisationClick(ByVal sender As Object, ByVal e As EventArgs) Handles MaxToolButton.Click, OptimizeMaxMenuItem.Click
        Await RunOptimisationAsync(False, False, True)
    End Sub

    Private Async Sub OnOptimisationClick(ByVal sender As Object, ByVal e As EventArgs) Handles OptToolButton.Click
        Await RunOptimisationAsync(False, False, False)
    End Sub

    Private Async Sub OnCompactOptimisationClick(ByVal sender As Object, ByVal e As EventArgs) Handles AI2ToolButton.Click
        Await RunOptimisationAsync(False, True, False)
    End Sub

    ''' <summary>
    ''' When several flags are set, Max takes precedence, then Compact, then Preview. The button
    ''' text, the mode number and the subtitle all follow that same order.
    ''' </summary>
    Public Async Function RunOptimisationAsync(ByVal isPreview As Boolean, ByVal isCompact As Boolean, ByVal isMax As Boolean) As Task

        Dim state As New SearchState()
        state.IsPreview = isPreview
        state.IsCompact = isCompact
        state.IsMax = isMax

        ' The state object is built before this check, but a busy form or a failed edit commit
        ' returns silently with nothing changed.
        If _isBusy OrElse Not TryCommitEdit() Then Return

        state.SelectedIds = New List(Of Integer)
        For Each row As DataGridViewRow In GridInput.Rows
            If row.IsNewRow Then Continue For
            Dim length As Integer, quantity As Integer
            ' Rows whose length or quantity cell does not parse as an integer are skipped without
            ' a message.
            If Not Integer.TryParse(Convert.ToString(row.Cells(StringTable.GetCachedString287()).Value), length) Then Continue For
            If Not Integer.TryParse(Convert.ToString(row.Cells(StringTable.GetCachedString4196()).Value), quantity) Then Continue For
            If length <= 0 OrElse quantity <= 0 Then Continue For

            ' The limit is checked before the pieces are added, against the count so far plus this
            ' row's quantity. CLng keeps the sum from overflowing Integer. Going over the limit
            ' aborts the whole run, not just this row.
            If CLng(state.SelectedIds.Count) + quantity > 200000 Then
                MessageBox.Show(String.Format(Translation.Translate(StringTable.GetCachedString613()), 200000), StringTable.GetCachedString55(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return
            ElseIf length >= RegistrySettings.GetAvailableSize() Then
                MessageBox.Show(Translation.Translate(StringTable.GetCachedString287()) & StringTable.GetCachedString21() & length & StringTable.GetCachedString4468() & Translation.Translate(StringTable.GetCachedString468()), StringTable.GetCachedString55(),
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Continue For
            End If

            ' Each row becomes one entry per piece, so length 1200 with quantity 3 adds 1200 three
            ' times.
            For i = 1 To quantity : state.SelectedIds.Add(length) : Next
        Next
        If state.SelectedIds.Count = 0 Then
            MessageBox.Show(Translation.Translate(StringTable.GetCachedString446()), StringTable.GetCachedString55(), MessageBoxButtons.OK, MessageBoxIcon.Information) : Return
        End If

        ' A list path is set but its folder is unavailable, so the user chooses whether to go on.
        ' Any answer other than Yes cancels the run before any busy state is set.
        If Not String.IsNullOrWhiteSpace(RegistrySettings.ChosenListPath) AndAlso Not PlaylistStore.IsFolderAvailable() Then
            Dim message = Translation.Translate(StringTable.GetCachedString751()) & Environment.NewLine & PlaylistStore.Folder() & Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.GetCachedString771())
            If MessageBox.Show(message, StringTable.GetCachedString55(), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Return
        End If

        ' Busy state is entered only after all validation passes. The Finally block below is what
        ' undoes it.
        _isBusy = True : SetControlsBusy(True) : _cancelRequested = False : ClearKeptResult()
        _writtenRequests = Nothing
        ' Both values keep this initial string unless a matching stock list is found. The
        ' kept-result check later tests sourceKey for emptiness.
        Dim sourceKey = StringTable.GetCachedString41(), sourceName = StringTable.GetCachedString41()

        state.Offset = RegistrySettings.Kerf
        state.TotalCount = RegistrySettings.BarLength
        Dim endTrim = RegistrySettings.EndTrim
        state.SkippedCount = RegistrySettings.GetReservedSize()

        Dim isLive = LicenseManager2.NeedsActivation()
        ' A live run replaces the bar length with a value derived from the configured length, the
        ' reserved size and the largest selected length. Every later figure uses that adjusted
        ' length.
        If isLive Then state.TotalCount = JitterCalculator.PickJitteredCount(state.TotalCount, state.SkippedCount, state.SelectedIds.Max)

        ' Any source left from an earlier run is disposed before a fresh one is attached to the
        ' state.
        If _cancellationSource IsNot Nothing Then _cancellationSource.Dispose()
        _cancellationSource = New System.Threading.CancellationTokenSource
        state.CancelSource = _cancellationSource

        If BtnCancelOptimization IsNot Nothing Then BtnCancelOptimization.Enabled = True
        BtnOptimize.Text = If(state.IsMax, Translation.Translate(StringTable.GetCachedString621()), If(state.IsCompact, Translation.Translate(StringTable.GetCachedString430()), If(state.IsPreview, Translation.Translate(StringTable.GetCachedString428()), Translation.Translate(StringTable.GetCachedString426()))))
        BtnOptimize.Enabled = False
        ProgressBar.Value = 0 : LblPercent.Text = StringTable.GetCachedString4148() : ElapsedLabel.Text = StringTable.GetCachedString4146()
        SetTextProvider(AddressOf state.GetStatusMessage)

        _stopwatch = Stopwatch.StartNew
        ' The timer and its Tick handler are created only once and reused on later runs, so the
        ' handler is never attached twice.
        If _elapsedTimer Is Nothing Then _elapsedTimer = New Timer With {.Interval = 250} : AddHandler _elapsedTimer.Tick, AddressOf OnProgressTick
        _elapsedTimer.Start()
        ' Progress is constructed on the UI thread, so ShowProgress runs there even though Build
        ' reports from a worker thread.
        state.Progress = New Progress(Of Integer)(Sub(value) ShowProgress(value))

        Dim result As Node = Nothing
        Try

            Try
                Dim request As New ProcessingRequest()
                request.State = state
                request.Stock = New List(Of StockItem)

                If Not String.IsNullOrWhiteSpace(RegistrySettings.ChosenListPath) AndAlso File.Exists(RegistrySettings.ChosenListPath) Then
                    Dim playlist = PlaylistStore.LoadAll().FirstOrDefault(Function(entry) entry.FilePath = RegistrySettings.ChosenListPath)
                    If playlist IsNot Nothing Then
                        request.Stock = playlist.Items.Select(Function(item) New StockItem With {.Length = item.Length, .Quantity = item.Quantity, .Label = item.Label}).ToList()
                        sourceKey = playlist.FilePath
                        sourceName = playlist.DisplayName
                    End If
                End If

                request.Mode = If(request.State.IsMax, 3, If(request.State.IsCompact, 2, If(request.State.IsPreview, 1, 0)))

                ' Build runs on the thread pool. The await resumes on the UI thread, so everything
                ' after it may touch controls.
                result = Await Task.Run(Of Node)(AddressOf request.Build)
            Catch ex As OperationCanceledException
                _cancelRequested = True
            Catch ex As OutOfMemoryException
                ' Running out of memory shows a warning in the normal modes but an error in
                ' compact mode.
                If Not state.IsCompact Then MessageBox.Show(Translation.Translate(StringTable.GetCachedString470()) & Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.GetCachedString472()), Translation.Translate(StringTable.GetCachedString448()), MessageBoxButtons.OK, MessageBoxIcon.Warning) Else MessageBox.Show(Translation.Translate(StringTable.GetCachedString474()), Translation.Translate(StringTable.GetCachedString450()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Translation.Translate(StringTable.GetCachedString450()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Finally
            ' These steps run after success, cancellation or any exception, so the form always
            ' leaves the busy state.
            If _elapsedTimer IsNot Nothing Then _elapsedTimer.Stop()
            If _stopwatch IsNot Nothing Then _stopwatch.Stop()
            _isBusy = False : SetControlsBusy(False)
            If _cancellationSource IsNot Nothing Then _cancellationSource.Dispose() : _cancellationSource = Nothing
            BtnOptimize.Enabled = True : BtnOptimize.Text = Translation.Translate(StringTable.GetCachedString191())
            If BtnCancelOptimization IsNot Nothing Then BtnCancelOptimization.Enabled = False
        End Try

        If _cancelRequested Then
            ClearResults() : SetTextProvider(Function() String.Empty)
        ElseIf result IsNot Nothing Then
            Dim subtitle = If(state.IsMax, StringTable.GetCachedString619(), If(state.IsCompact, StringTable.GetCachedString197(), If(state.IsPreview, StringTable.GetCachedString195(), StringTable.GetCachedString297())))

            ' These are the settings actually used, including any adjusted bar length, so later
            ' displays match this result.
            _resultKerf = state.Offset
            _resultBarLength = state.TotalCount
            _resultReservedLength = state.SkippedCount
            _resultEndTrim = endTrim
            _hasOptimisationResult = True
            _hasResults = isLive

            ' Only non-remnant bars count towards the used units.
            Dim weightedTotal = result.GetBars().Where(Function(record) Not record.IsRemnant()).Sum(Function(record) state.ComputeUsedUnits(record))
            Dim capacity = CLng(state.TotalCount - state.SkippedCount) + state.Offset
            ' Example: with bar length 6000, reserved size 100 and kerf 3, capacity is 5903. A
            ' weighted total of 12000 gives Ceiling(2.03) = 3 bars. Zero capacity or zero usage
            ' gives 0, which avoids dividing by zero.
            _minimumBarCount = If(capacity <= 0 OrElse weightedTotal = 0, 0, CInt(Math.Ceiling(weightedTotal / capacity)))

            If state.SkippedCount > 0 Then
                Dim selectedTotal = state.SelectedIds.Sum(Function(id) CLng(id))
                Dim valueTotal = result.GetBars().Sum(Function(record) state.ComputeStockLength(record))
                ' Example: pieces totalling 9000 over stock lengths of 12000 give a yield of 75.0.
                ' The yield is only overwritten when a reserved size is set.
                result.SetYield(If(valueTotal = 0, 0.0, 100.0 * selectedTotal / valueTotal))
            End If

            _stockListName = sourceName

            PopulateGrid(result, subtitle)

            ' A live result shows the count through a formatter and a red status. Otherwise the
            ' status turns grey.
            If isLive Then
                Dim formatter As New CountLabelFormatter()
                formatter.Count = state.TotalCount
                SetTextProvider(AddressOf formatter.FormatCount)
                _lastColor = StatusLabel.Text
                StatusLabel.ForeColor = Color.Firebrick
            Else
                StatusLabel.ForeColor = Color.DimGray
            End If

            ' The result is kept for saving only when it is not live, came from a named source and
            ' has bars.
            If Not isLive AndAlso Not String.IsNullOrEmpty(sourceKey) AndAlso result.GetBars().Count > 0 Then _keptResult = result : _keptStockListPath = sourceKey : _keptKerf = state.Offset : _keptBarLength = state.TotalCount : UpdateSaveEnabled()
        End If

    End Function

    ''' <summary>
    ''' Passes True to SubmitReportAsync. Being an Async Sub, any exception it raises surfaces on
    ''' the UI thread.
    ''' </summary>
    Private Async Sub OnRefreshStateClick(sender As Object, e As EventArgs)
        Await SubmitReportAsync(True)
    End Sub

    Private Async Sub OnShowMessageClick(sender As Object, e As EventArgs)
        Await ValidateKeyAsync(StringTable.GetCachedString4469())
    End Sub

End Class
