' Input and result handling for the cutting-list form, split across one partial class. Length and
' quantity pairs enter the input grid by typing, by paste or from a file, and each can be deleted
' or moved. Any change that alters the list goes through MarkListChanged, which calls
' DiscardResults so a stale optimisation result is not left on screen. PopulateGrid turns a result
' into result-grid rows, sizing the member columns with EnsureColumns and costing leftovers with
' ComputeWaste. _isBusy gates almost every action, and SetControlsBusy toggles the matching
' controls while a run is active.
Imports System.Text
Imports App.Text

Partial Public Class MainForm
    Inherits Form

#Region " pomocne funkcie a eventy tvorcu"
    ''' <summary>
    ''' Adds a fixed-width text column with a centred, unpadded header to the result grid.
    ''' AutoSizeMode None keeps the given width.
    ''' </summary>
    Private Sub AddTextColumn(name As String, headerText As String, width As Integer)
        Dim column As New DataGridViewTextBoxColumn With {
                .Name = name,
                .HeaderText = headerText,
                .Width = width,
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None,
                .FillWeight = 1
                }
        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        column.HeaderCell.Style.Padding = New Padding(0)
        GridResult.Columns.Add(column)
    End Sub

    ''' <summary>
    ''' The Delete key always goes to DeleteSelectedRows, which does its own busy check. Ctrl+V is
    ''' taken over only when no cell is being edited, so the editing control keeps its own paste.
    ''' </summary>
    Private Sub OnGridKeyDown(sender As Object, e As KeyEventArgs)

        If e.KeyCode = Keys.Delete Then
            DeleteSelectedRows(Nothing, EventArgs.Empty)
            e.Handled = True

        ElseIf e.Control AndAlso e.KeyCode = Keys.V AndAlso Not GridInput.IsCurrentCellInEditMode AndAlso Not _isBusy Then
            PasteFromClipboard()
            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' Only the first selected row is tested. If it is the grid's uncommitted new row, the button
    ''' stays disabled even when other rows are selected.
    ''' </summary>
    Private Sub UpdateDeleteButtonState(sender As Object, e As EventArgs)
        If DeleteRowsButton IsNot Nothing Then
            DeleteRowsButton.Enabled = GridInput.SelectedRows.Count > 0 AndAlso Not GridInput.SelectedRows(0).IsNewRow
        End If
    End Sub

    ''' <summary>
    ''' Removes every selected committed row. The new-row placeholder is skipped because the grid
    ''' does not allow it to be removed. MarkListChanged then drops any shown result.
    ''' </summary>
    Private Sub DeleteSelectedRows(sender As Object, e As EventArgs) Handles BtnRemove.Click
        If _isBusy OrElse GridInput.SelectedRows.Count = 0 Then Exit Sub
        For Each row As DataGridViewRow In GridInput.SelectedRows
            If Not row.IsNewRow Then GridInput.Rows.Remove(row)
        Next
        MarkListChanged()
        UpdateDeleteButtonState(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Moves one row by taking out its two cell values and inserting them one slot higher. The
    ''' selection, current cell and scroll position then follow the row.
    ''' </summary>
    Private Sub MoveRowUp(sender As Object, e As EventArgs) Handles BtnUp.Click
        If _isBusy OrElse GridInput.SelectedRows.Count = 0 Then Exit Sub

        Dim row = GridInput.SelectedRows(0)
        ' Row 0 has nowhere to go.
        If row.Index <= 0 Then Exit Sub

        ' Rows.Insert fills cells in column order, so this array must follow the grid's column
        ' order. Values in any other column are not carried over.
        Dim values = New Object() {row.Cells(StringTable.LengthColumnName()).Value, row.Cells(StringTable.GetCachedString4196()).Value}
        Dim index = row.Index
        GridInput.Rows.RemoveAt(index)
        ' After RemoveAt, index - 1 is the slot above the row's old position.
        GridInput.Rows.Insert(index - 1, values)
        GridInput.ClearSelection()
        GridInput.Rows(index - 1).Selected = True
        GridInput.CurrentCell = GridInput.Rows(index - 1).Cells(0)
        GridInput.FirstDisplayedScrollingRowIndex = index - 1
        GridInput.Focus()
        ' Only MarkDirty is called here, not MarkListChanged, so reordering keeps any shown
        ' result.
        MarkDirty()
    End Sub

    ''' <summary>
    ''' Mirror of MoveRowUp. Example: with 4 rows, moving row 1 removes it, inserts it at index 2
    ''' among the remaining 3 rows, and then selects index 2.
    ''' </summary>
    Private Sub MoveRowDown(sender As Object, e As EventArgs) Handles BtnDown.Click
        If _isBusy OrElse GridInput.SelectedRows.Count = 0 Then Exit Sub

        Dim row = GridInput.SelectedRows(0)
        ' Row.Index must be below Rows.Count - 1, which covers the grid's last row.
        If row.Index >= GridInput.Rows.Count - 1 Then Exit Sub

        Dim values = New Object() {row.Cells(StringTable.LengthColumnName()).Value, row.Cells(StringTable.GetCachedString4196()).Value}
        Dim index = row.Index
        GridInput.Rows.RemoveAt(index)
        GridInput.Rows.Insert(index + 1, values)
        GridInput.ClearSelection()
        GridInput.Rows(index + 1).Selected = True
        GridInput.CurrentCell = GridInput.Rows(index + 1).Cells(0)
        GridInput.FirstDisplayedScrollingRowIndex = index + 1
        GridInput.Focus()
        MarkDirty()
    End Sub

    ''' <summary>
    ''' Makes Enter act as a step through the two fields. Enter in an empty field does nothing.
    ''' Enter in a filled field moves focus to the other field if that one is empty. When both are
    ''' filled, the entry is added.
    ''' </summary>
    Private Sub OnInputEnterPressed(sender As Object, e As KeyEventArgs)
        If e.KeyCode <> Keys.Enter OrElse e.Modifiers <> Keys.None Then Exit Sub

        e.Handled = True
        ' SuppressKeyPress stops the Enter from reaching the text box as a key press.
        e.SuppressKeyPress = True

        ' A field counts as filled when its trimmed text differs from StringTable.EmptyText().
        Dim hasLength As Boolean = TxtDimension.Text.Trim <> StringTable.EmptyText()
        Dim hasQuantity As Boolean = TxtQuantity.Text.Trim <> StringTable.EmptyText()

        If sender Is TxtDimension Then
            If Not hasLength Then Exit Sub
            If Not hasQuantity Then
                TxtQuantity.Focus()
                TxtQuantity.SelectAll()
                Exit Sub
            End If
        Else
            If Not hasQuantity Then Exit Sub
            If Not hasLength Then
                TxtDimension.Focus()
                Exit Sub
            End If
        End If

        Me.AddEntryFromInputs(Me.BtnAdd, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Validates both fields before anything is added. Length must be a positive integer. Quantity
    ''' must be from 1 to 99999. Length must also be strictly below
    ''' RegistrySettings.GetAvailableSize(): with an available size of 6000, 5999 is accepted and
    ''' 6000 is rejected.
    ''' </summary>
    Private Sub AddEntryFromInputs(sender As Object, e As EventArgs) Handles BtnAdd.Click
        If _isBusy Then Exit Sub

        Dim length As Integer
        If Not Integer.TryParse(TxtDimension.Text.Trim, length) OrElse length <= 0 Then
            MessageBox.Show(Translation.Translate(StringTable.InvalidLengthMessage()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtDimension.Focus()
            Exit Sub
        End If

        Dim quantity As Integer
        If Not Integer.TryParse(TxtQuantity.Text.Trim, quantity) OrElse quantity <= 0 OrElse quantity > 99999 Then
            ' The quantity message is a format string, and 99999 fills its placeholder as the
            ' upper bound.
            MessageBox.Show(String.Format(Translation.Translate(StringTable.InvalidQuantityMessage()), 99999), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtQuantity.Focus()
            Exit Sub
        End If

        If length >= RegistrySettings.GetAvailableSize() Then
            MessageBox.Show(Translation.Translate(StringTable.LengthTooLargeMessage()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' After a successful add, both fields are cleared and focus returns to the length field
        ' for the next entry.
        AddRow(length, quantity)
        TxtDimension.Clear()
        TxtQuantity.Clear()
        TxtDimension.Focus()

        MarkListChanged()
    End Sub

    ''' <summary>
    ''' MarkDirty runs before the index guard, so even header or out-of-range events mark the list
    ''' dirty.
    ''' </summary>
    Private Sub CheckCellChanged(sender As Object, e As DataGridViewCellEventArgs)
        MarkDirty()
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= GridInput.Rows.Count Then Exit Sub

        ' Convert.ToString turns a Nothing value into an empty string. Results are discarded only
        ' when the text differs ordinally from _lastCellValue, so an edit that leaves the text
        ' unchanged keeps them.
        Dim cellText As String = Convert.ToString(GridInput.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        If Not String.Equals(cellText, _lastCellValue, StringComparison.Ordinal) Then
            DiscardResults()
        End If
    End Sub

    ''' <summary>
    ''' The single path for changes that make a shown result stale: mark the document dirty, then
    ''' drop the result.
    ''' </summary>
    Private Sub MarkListChanged()
        MarkDirty()
        DiscardResults()
    End Sub

    Private Sub DiscardResults()
        ' Not binds tighter than AndAlso, and AndAlso binds tighter than OrElse. The method
        ' therefore exits while busy, or when there is neither a result flag nor any result row. A
        ' running optimisation's display is never cleared from here.
        If _isBusy OrElse Not _hasOptimisationResult AndAlso GridResult.Rows.Count = 0 Then Exit Sub
        ClearResults()
        GetElapsedLabel().Text = StringTable.GetCachedString4146()
    End Sub

    ''' <summary>
    ''' Returns True when no cell is in edit mode. Returns False when EndEdit refuses, throws, or
    ''' leaves the cell still editing. Callers can use it to stop before reading grid values.
    ''' </summary>
    Private Function TryCommitEdit() As Boolean
        If GridInput Is Nothing OrElse Not GridInput.IsCurrentCellInEditMode Then Return True
        Try
            If Not GridInput.EndEdit() Then Return False
        Catch
            Return False
        End Try
        Return Not GridInput.IsCurrentCellInEditMode
    End Function

    ''' <summary>
    ''' Enables or disables every control that could change the list or the file while work runs.
    ''' Items that may not exist are null-checked.
    ''' </summary>
    Private Sub SetControlsBusy(busy As Boolean)
        Dim enabled As Boolean = Not busy
        Dim fileItems As ToolStripItem() = {GetNewMenuItem(), GetNewToolButton(), GetOpenMenuItem(), GetOpenToolButton(), GetParametersMenuItem(), GetParamsButton(), _recentFilesMenuItem}
        For Each item As ToolStripItem In fileItems
            If item IsNot Nothing Then item.Enabled = enabled
        Next

        For Each item As ToolStripItem In GetSettingsMenuItem().DropDownItems
            ' Settings menu entries are chosen by a string Tag that equals a StringTable value, so
            ' only tagged entries are toggled.
            If TypeOf item.Tag Is String AndAlso CType(item.Tag, String) = StringTable.GetCachedString4198() Then item.Enabled = enabled
        Next

        For Each item As ToolStripItem In Me.ToolStrip.Items
            ' Toolbar items are chosen the same way, with a different tag value.
            If TypeOf item.Tag Is String AndAlso CType(item.Tag, String) = StringTable.GetCachedString4199() Then item.Enabled = enabled
        Next

        Dim inputControls As Control() = {BtnAdd, BtnRemove, BtnUp, BtnDown, DeleteRowsButton, PasteButton, TxtDimension, TxtQuantity}
        For Each item As Control In inputControls
            If item IsNot Nothing Then item.Enabled = enabled
        Next

        ' ReadOnly, rather than disabling the grid, blocks edits during a run.
        GridInput.ReadOnly = busy
        If GridInput.ContextMenuStrip IsNot Nothing Then GridInput.ContextMenuStrip.Enabled = enabled

        ' On re-enabling, the delete button is recomputed from the selection instead of being
        ' turned on unconditionally.
        If Not busy Then UpdateDeleteButtonState(Nothing, EventArgs.Empty)
    End Sub

    Private Function GetKerf() As Integer
        ' While a result is shown, the kerf and bar length stored with it are used instead of the
        ' current settings.
        If _hasOptimisationResult Then Return _resultKerf
        Return RegistrySettings.Kerf
    End Function

    ''' <summary>
    ''' Same rule as GetKerf, but for the bar length, so result rows match the settings stored with
    ''' the result.
    ''' </summary>
    Private Function GetBarLength() As Integer
        If _hasOptimisationResult Then Return _resultBarLength
        Return RegistrySettings.BarLength
    End Function

    Private Sub AddRow(length As Integer, quantity As Integer)
        ' Rows.Add returns the new row's index, and the cells are then set by column name.
        Dim rowIndex As Integer = GridInput.Rows.Add
        GridInput.Rows(rowIndex).Cells(StringTable.LengthColumnName()).Value = length
        GridInput.Rows(rowIndex).Cells(StringTable.GetCachedString4196()).Value = quantity
    End Sub

    Private Sub AddResultRow(values As List(Of Object))
        ' Copies at most as many values as there are columns. Surplus values are dropped, and when
        ' values are fewer, the remaining cells keep their defaults.
        Dim rowIndex As Integer = GridResult.Rows.Add
        Dim lastIndex As Integer = Math.Min(values.Count, GridResult.Columns.Count) - 1
        For i As Integer = 0 To lastIndex
            GridResult.Rows(rowIndex).Cells(i).Value = values(i)
        Next
    End Sub

    ''' <summary>
    ''' Resets the form to an empty, untitled document: both grids, header fields, summary labels,
    ''' progress, file path, title, result flags and kept result. _isDirty is cleared last.
    ''' </summary>
    Private Sub ClearAll()
        GridInput.Rows.Clear()
        GridResult.Rows.Clear()
        TxtOrderNumber.Clear()
        TxtName.Clear()
        TxtColor.Clear()
        TxtDimension.Clear()
        TxtQuantity.Clear()
        LblBarCount.Text = StringTable.GetCachedString1032()
        LblWaste.Text = StringTable.GetCachedString1032()
        LblWasteCount.Text = StringTable.GetCachedString1032()
        LblYield.Text = StringTable.GetCachedString1032()
        GetCalculationsLabel().Text = StringTable.GetCachedString1032()
        _minimumBarCount = 0
        If _minimumBarCountLabel IsNot Nothing Then _minimumBarCountLabel.Text = StringTable.GetCachedString1032()
        Me.ProgressBar.Value = 0
        LblPercent.Text = StringTable.GetCachedString4148()
        RegistrySettings.CurrentFilePath = StringTable.EmptyText()
        Text = Translation.Translate(StringTable.DefaultTitle())
        Me.SetTextProvider(Function() "")
        GetStatusLabel().ForeColor = Color.DimGray
        _hasOptimisationResult = False
        _hasResults = False
        _stockListName = StringTable.EmptyText()
        RefreshCaptions()
        ClearKeptResult()
        _writtenRequests = Nothing
        UpdateActionButtons(False)
        _isDirty = False
    End Sub
#End Region

#Region " Update UI pre BG thread"
    ''' <summary>
    ''' Acts only while busy. It sets the flag and cancels the source if one exists. The button is
    ''' then disabled so the request is made only once, and the subtitle shows "...".
    ''' </summary>
    Private Sub OnCancelRequested(sender As Object, e As EventArgs) Handles BtnCancelOptimization.Click

        If Not _isBusy Then Exit Sub

        _cancelRequested = True
        If _cancellationSource IsNot Nothing Then _cancellationSource.Cancel()
        If BtnCancelOptimization IsNot Nothing Then BtnCancelOptimization.Enabled = False
        Me.SetTextProvider(Function() "...")

    End Sub
#End Region

    ''' <summary>
    ''' Drops the result state and its display but leaves the input list and header fields. The
    ''' elapsed label is refreshed from the stopwatch when one exists, so it is not reset.
    ''' </summary>
    Private Sub ClearResults()

        ClearKeptResult()

        _writtenRequests = Nothing
        _hasOptimisationResult = False
        _hasResults = False
        _stockListName = StringTable.EmptyText()

        GetStatusLabel().ForeColor = Color.DimGray
        GridResult.Rows.Clear()
        UpdateActionButtons(False)
        LblBarCount.Text = StringTable.GetCachedString1032()
        LblWaste.Text = StringTable.GetCachedString1032()
        LblWasteCount.Text = StringTable.GetCachedString1032()
        LblYield.Text = StringTable.GetCachedString1032()
        GetCalculationsLabel().Text = StringTable.GetCachedString1032()
        _minimumBarCount = 0
        If _minimumBarCountLabel IsNot Nothing Then _minimumBarCountLabel.Text = StringTable.GetCachedString1032()
        Me.ProgressBar.Value = 0
        LblPercent.Text = StringTable.GetCachedString4148()
        If _stopwatch IsNot Nothing Then GetElapsedLabel().Text = FormatElapsed(_stopwatch.Elapsed)

    End Sub

    ''' <summary>
    ''' Rebuilds the result grid from a result, one row per bar, then fills the summary labels, sets
    ''' progress to 100 and shows the given subtitle.
    ''' </summary>
    Private Sub PopulateGrid(result As Node, subtitle As String)

        GridResult.Rows.Clear()

        ' With no bars, Max would throw on an empty sequence, so 0 is used. EnsureColumns still
        ' keeps at least 3 member columns.
        Dim maxPieceCount As Integer = If(result.GetBars().Count = 0, 0, result.GetBars().Max(Function(bar) bar.GetPieces().Count))
        EnsureColumns(maxPieceCount)

        Dim barCount As Integer = 0
        For Each bar As Record In result.GetBars()
            ' Remnant bars show their own length. Standard bars show GetBarLength(), which is the
            ' length stored with the result while one is shown.
            Dim length As Integer = If(bar.IsRemnant(), bar.GetLength(), GetBarLength())
            ' Row layout is count, length (the bar length for standard bars), kind, waste,
            ' member count, then one member value per column.
            Dim values As New List(Of Object) From {bar.GetCount(), length, If(bar.IsRemnant(), StringTable.ActiveKindText(), StringTable.StandardKindText()), Me.ComputeWaste(bar.GetLeftover()), bar.GetPieces().Count}

            For Each piece As Integer In bar.GetPieces()
                values.Add(piece)
            Next

            ' Padding to the column count gives every cell an explicit value. This pads with empty
            ' text but never trims, so AddResultRow drops any excess.
            While values.Count < GridResult.Columns.Count
                values.Add(StringTable.EmptyText())
            End While


            ' Index 2 is the kind, translated for display only. The row's Tag keeps the
            ' untranslated kind text.
            values(2) = Translation.Translate(CStr(values(2)))
            AddResultRow(values)
            Dim row As DataGridViewRow = GridResult.Rows(GridResult.Rows.Count - 1)
            row.Tag = If(bar.IsRemnant(), StringTable.ActiveKindText(), StringTable.StandardKindText())

            If bar.IsRemnant() Then

                ' Remnant rows get a distinct colour. Each cell's own Style is set as well,
                ' because a cell style takes precedence over the row's DefaultCellStyle.
                Dim backColor As Color = Color.FromArgb(210, 232, 255)
                row.DefaultCellStyle.BackColor = backColor
                row.DefaultCellStyle.ForeColor = Color.FromArgb(20, 55, 95)
                For Each cell As DataGridViewCell In row.Cells
                    cell.Style.BackColor = backColor
                    cell.Style.ForeColor = Color.FromArgb(20, 55, 95)
                Next
                row.Cells(StringTable.GetCachedString802()).Style.Font = New Font(GridResult.Font, FontStyle.Bold)
                row.Cells(StringTable.FirstTipColumnName()).ToolTipText = Translation.Translate(StringTable.ActiveBarTip()) & StringTable.GetCachedString4168() & bar.GetLength().ToString & StringTable.GetCachedString4220()
                row.Cells(StringTable.GetCachedString4208()).ToolTipText = Translation.Translate(StringTable.ActiveBarTip())
                row.Cells(StringTable.GetCachedString802()).ToolTipText = Translation.Translate(StringTable.ActiveBarTip()) & StringTable.GetCachedString4168() & bar.GetLength().ToString & StringTable.GetCachedString4220()
                row.Cells(StringTable.SecondTipColumnName()).ToolTipText = Translation.Translate(StringTable.ActiveLengthTip()) & StringTable.TipInfix() & bar.GetLength().ToString & StringTable.TipSuffix()
            End If

            ' The bar count adds the counts of standard bars only. Remnant bars are listed but not
            ' counted here.
            If Not bar.IsRemnant() Then barCount += bar.GetCount()
        Next
        ' Set after the loop from the standard-bar counts summed inside it.
        LblBarCount.Text = barCount.ToString

        UpdateActionButtons(result.GetBars().Any(Function(bar) bar.IsRemnant()))

        ' Negative differences are clamped to 0, so short pieces never reduce the waste total.
        ' CLng before multiplying by the count keeps large totals from overflowing Integer.
        LblWaste.Text = (From bar In result.GetBars() Select CLng(Math.Max(0, Me.ComputeWaste(bar.GetLeftover()))) * bar.GetCount()).Sum.ToString
        ' Counts bars, weighted by their count, whose waste is positive. Remainders below the
        ' kerf, which ComputeWaste makes negative, are not counted.
        LblWasteCount.Text = (From bar In result.GetBars() Where Me.ComputeWaste(bar.GetLeftover()) > 0 Select bar.GetCount()).Sum.ToString

        LblYield.Text = result.GetYield().ToString(StringTable.GetCachedString4221())
        GetCalculationsLabel().Text = result.GetStepCount().ToString(StringTable.GetCachedString4222())
        If _minimumBarCountLabel IsNot Nothing Then _minimumBarCountLabel.Text = If(_minimumBarCount > 0, _minimumBarCount.ToString, StringTable.GetCachedString1032())

        ' The bar is set straight to 100 here. During the run OnProgressTick caps it at 95.
        Me.ProgressBar.Value = 100
        LblPercent.Text = StringTable.GetCachedString4223()
        If _stopwatch IsNot Nothing Then GetElapsedLabel().Text = FormatElapsed(_stopwatch.Elapsed)

        Me.SetTextProvider(Function() subtitle)
    End Sub

    ''' <summary>
    ''' The kerf comes from GetKerf, so a shown result is costed with the kerf stored with it.
    ''' </summary>
    Private Function ComputeWaste(remainder As Integer) As Integer
        Dim kerf As Integer = GetKerf()
        ' Positive result is the excess over the kerf, and negative marks a nonzero remainder
        ' below it. With a kerf of 5, 12 gives 7, 3 gives -3, and 0 or 5 give 0.
        If remainder > kerf Then
            Return remainder - kerf
        ElseIf remainder > 0 AndAlso remainder < kerf Then
            Return -remainder
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Estimated progress, not measured. The value is 95 × (1 − e^(−s/45)), capped at 95. At 45 s
    ''' this is 95 × 0.632 ≈ 60. It nears 95 but never reaches it, leaving 100 to PopulateGrid.
    ''' </summary>
    Private Sub OnProgressTick(sender As Object, e As EventArgs)

        If Not _isBusy OrElse _stopwatch Is Nothing Then Exit Sub

        Dim seconds As Double = _stopwatch.Elapsed.TotalSeconds
        Dim percent As Integer = CInt(Math.Min(95, 95 * (1 - Math.Exp(-seconds / 45.0))))
        ' Math.Max against the current value keeps the bar from moving backwards.
        Me.ProgressBar.Value = Math.Max(Me.ProgressBar.Value, Math.Min(95, percent))
        LblPercent.Text = Me.ProgressBar.Value.ToString & StringTable.PercentSuffix()
        GetElapsedLabel().Text = FormatElapsed(_stopwatch.Elapsed)

    End Sub

    ''' <summary>
    ''' The first field is the whole number of hours, or of minutes, by flooring, so it can exceed
    ''' 59. For example, 3725 s gives hours 1, minutes 2, seconds 5, and 125 s gives minutes 2,
    ''' seconds 5.
    ''' </summary>
    Private Function FormatElapsed(elapsed As TimeSpan) As String
        If elapsed.TotalHours >= 1 Then
            Return CInt(Math.Floor(elapsed.TotalHours)).ToString(StringTable.GetCachedString4224()) & StringTable.TimeSeparator() & elapsed.Minutes.ToString(StringTable.GetCachedString4224()) & StringTable.TimeSeparator() & elapsed.Seconds.ToString(StringTable.GetCachedString4224())
        End If
        Return CInt(Math.Floor(elapsed.TotalMinutes)).ToString(StringTable.GetCachedString4224()) & StringTable.TimeSeparator() & elapsed.Seconds.ToString(StringTable.GetCachedString4224())
    End Function

    ''' <summary>
    ''' Makes the number of member columns equal max(3, pieceCount). The first 5 columns are the
    ''' fixed count, length, kind, waste and member-count columns, so present = Columns.Count − 5.
    ''' </summary>
    Private Sub EnsureColumns(pieceCount As Integer)

        Dim needed As Integer = Math.Max(3, pieceCount)
        Dim present As Integer = GridResult.Columns.Count - 5

        ' Adds the missing numbered columns. Example: 8 columns (present 3) and pieceCount 6 adds
        ' columns 4, 5 and 6.
        For number As Integer = present + 1 To needed
            AddTextColumn(StringTable.LengthColumnName() & number.ToString, (StringTable.GetCachedString4171()) & number.ToString, 85)
        Next

        ' Removes surplus numbered columns from the highest number down, looked up by the same
        ' name pattern AddTextColumn used. Example: present 7 and needed 4 removes 7, 6 and 5.
        For number As Integer = present To needed + 1 Step -1
            Dim column As DataGridViewColumn = If(GridResult.Columns.Contains((StringTable.LengthColumnName() & number.ToString)), GridResult.Columns(StringTable.LengthColumnName() & number.ToString), Nothing)
            If column IsNot Nothing Then
                GridResult.Columns.Remove(column)
            End If
        Next

        ' New columns get the same translation pass as the rest of the grid.
        Translation.TranslateControl(GridResult)
    End Sub

    Private Sub OpenFile()
        If _isBusy Then Exit Sub
        ' CheckFileExists makes the dialog reject names of files that do not exist. Cancelling
        ' leaves the current list untouched.
        Using dialog As New OpenFileDialog With {.Filter = Translation.Translate(StringTable.OpenFileFilter()), .FilterIndex = 1, .CheckFileExists = True}
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            LoadFile(dialog.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' Returns True when the file was loaded, even if some pairs were skipped. Any exception is
    ''' shown as a message and gives False.
    ''' </summary>
    Private Function LoadFile(fileName As String) As Boolean
        Try
            Dim lines As String() = ReadLines(fileName)
            ' A file needs at least a header line and three text lines, and the header must match
            ' a StringTable value, case-insensitively. The check runs before ClearAll, so a
            ' rejected file leaves the current list in place.
            If lines.Length < 4 OrElse Not String.Equals(lines(0).Trim, StringTable.GetCachedString4225(), StringComparison.OrdinalIgnoreCase) Then
                MessageBox.Show(Translation.Translate(StringTable.InvalidFileMessage()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ClearAll()
            TxtOrderNumber.Text = lines(1)
            TxtName.Text = lines(2)
            TxtColor.Text = lines(3)
            Dim values As New List(Of String)
            For i As Integer = 4 To lines.Length - 1
                ' The rest is read as a flat list of trimmed, non-blank values, so blank lines
                ' between values do not matter.
                If Not String.IsNullOrWhiteSpace(lines(i)) Then values.Add(lines(i).Trim)
            Next
            Dim skipped As New List(Of String)
            ' Values are taken in pairs of length then quantity. Example: "1200", "3", "abc", "2"
            ' adds one row (1200 × 3) and records "abc" with "2" as skipped.
            For i As Integer = 0 To values.Count - 1 Step 2
                ' An odd value left at the end has no quantity, so it is recorded as skipped and
                ' the loop ends.
                If i + 1 >= values.Count Then
                    skipped.Add(values(i))
                    Exit For
                End If

                Dim length As Integer
                Dim quantity As Integer
                ' Accepted ranges are length 1 to 100000 and quantity 1 to 99999. Pairs outside
                ' them are skipped with their text kept.
                If Integer.TryParse(values(i), length) AndAlso Integer.TryParse(values(i + 1), quantity) AndAlso length >= 1 AndAlso length <= 100000 AndAlso quantity >= 1 AndAlso quantity <= 99999 Then
                    AddRow(length, quantity)
                Else
                    skipped.Add(values(i) & StringTable.GetCachedString4157() & values(i + 1))
                End If
            Next
            RegistrySettings.CurrentFilePath = fileName
            Text = StringTable.CachedString1952() & fileName
            Me.SetTextProvider(Function() "")
            ' Loading rows through AddRow does not mark the document dirty, so the freshly opened
            ' file counts as unchanged.
            _isDirty = False
            AddRecentFile(fileName)
            If skipped.Count > 0 Then
                ' At most 12 skipped entries are listed. When there are more, one extra
                ' StringTable line is appended after them.
                Dim shown As List(Of String) = skipped.Take(12).ToList
                MessageBox.Show(Me, Translation.Translate(StringTable.SkippedLinesMessage()) & Environment.NewLine & Environment.NewLine & String.Join(Environment.NewLine, shown) & If(skipped.Count > shown.Count, Environment.NewLine & StringTable.GetCachedString4226(), StringTable.EmptyText()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Translation.Translate(StringTable.LoadErrorCaption()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Picks the text decoding, then splits into lines.
    ''' </summary>
    Private Function ReadLines(fileName As String) As String()

        Dim bytes As Byte() = IO.File.ReadAllBytes(fileName)
        Dim text As String

        ' If the file starts with a UTF-8 byte order mark, those three bytes are skipped and the
        ' rest is decoded as UTF-8.
        If bytes.Length >= 3 AndAlso bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF Then
            text = New UTF8Encoding(False).GetString(bytes, 3, bytes.Length - 3)
        Else
            Try
                ' The second argument makes UTF-8 decoding throw on invalid bytes. That is how a
                ' non-UTF-8 file is detected and sent to the fallback encoding.
                text = New UTF8Encoding(False, True).GetString(bytes)
            Catch ex As DecoderFallbackException
                text = GetFallbackEncoding().GetString(bytes)
            End Try
        End If

        ' Both replaced strings are mapped to the same separator before the split, so every kind
        ' of line break ends a line. StringSplitOptions.None keeps empty entries, and LoadFile
        ' drops them afterwards.
        Return text.TrimStart(ChrW(&HFEFF)).Replace(StringTable.CachedString1196(), StringTable.CachedString1132()).Replace(StringTable.CachedString1060(), StringTable.CachedString1132()).Split(New String() {StringTable.CachedString1132()}, StringSplitOptions.None)
    End Function

    ''' <summary>
    ''' Uses the current culture's ANSI code page unless it is 0 or 65001. Code page 1250 is used
    ''' when that page is excluded or GetEncoding throws.
    ''' </summary>
    Private Shared Function GetFallbackEncoding() As Encoding

        Try
            Dim codePage As Integer = Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage
            If codePage > 0 AndAlso codePage <> 65001 Then Return Encoding.GetEncoding(codePage)
        Catch
        End Try
        Return Encoding.GetEncoding(1250)

    End Function

    ''' <summary>
    ''' Tries to encode all lines, joined, with code page 1250 using exception fallbacks. Any
    ''' character that page cannot represent throws, and UTF-8 is chosen instead; UTF8Encoding(True)
    ''' writes a byte order mark.
    ''' </summary>
    Private Shared Function DetectEncoding(lines As IEnumerable(Of String)) As Encoding

        Dim encoding As Encoding = Encoding.GetEncoding(1250, EncoderFallback.ExceptionFallback, DecoderFallback.ExceptionFallback)
        Try
            encoding.GetBytes(String.Join(StringTable.CachedString1196(), lines))
            Return encoding
        Catch ex As EncoderFallbackException
            Return New UTF8Encoding(True)
        End Try
    End Function

End Class
