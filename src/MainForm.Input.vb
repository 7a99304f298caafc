Imports System.Text
Imports App.Text

Partial Public Class MainForm
    Inherits Form

#Region " pomocne funkcie a eventy tvorcu"
    Private Sub AddTextColumn(be As String, bf As String, bg As Integer)
        Dim bh As New DataGridViewTextBoxColumn With {
                .Name = be,
                .HeaderText = bf,
                .Width = bg,
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None,
                .FillWeight = 1
                }
        bh.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        bh.HeaderCell.Style.Padding = New Padding(0)
        GridResult.Columns.Add(bh)
    End Sub

    Private Sub OnGridKeyDown(be As Object, bf As KeyEventArgs)

        If bf.KeyCode = Keys.Delete Then
            DeleteSelectedRows(Nothing, EventArgs.Empty)
            bf.Handled = True

        ElseIf bf.Control AndAlso bf.KeyCode = Keys.V AndAlso Not GridInput.IsCurrentCellInEditMode AndAlso Not _isBusy Then
            PasteFromClipboard()
            bf.Handled = True

        End If
    End Sub

    Private Sub UpdateDeleteButtonState(be As Object, bf As EventArgs)
        If SaveButton IsNot Nothing Then
            SaveButton.Enabled = GridInput.SelectedRows.Count > 0 AndAlso Not GridInput.SelectedRows(0).IsNewRow
        End If
    End Sub

    Private Sub DeleteSelectedRows(be As Object, bf As EventArgs) Handles BtnRemove.Click
        If _isBusy OrElse GridInput.SelectedRows.Count = 0 Then Exit Sub
        For Each bh As DataGridViewRow In GridInput.SelectedRows
            ' The uncommitted new row cannot be removed from a DataGridView, so it is skipped.
            If Not bh.IsNewRow Then GridInput.Rows.Remove(bh)
        Next
        RefreshStatus()
        UpdateDeleteButtonState(Nothing, EventArgs.Empty)
    End Sub

    Private Sub MoveRowUp(be As Object, bf As EventArgs) Handles BtnUp.Click
        If _isBusy OrElse GridInput.SelectedRows.Count = 0 Then Exit Sub

        Dim bg = GridInput.SelectedRows(0)
        If bg.Index <= 0 Then Exit Sub

        ' The row is rebuilt from its length and quantity cells only, so other cell values, styles
        ' and Tag are not carried over.
        Dim bh = New Object() {bg.Cells(StringTable.LengthColumnName()).Value, bg.Cells(StringTable.GetCachedString4196()).Value}
        Dim bi = bg.Index
        GridInput.Rows.RemoveAt(bi)
        ' After RemoveAt, index bi - 1 is the slot above the row's old position.
        GridInput.Rows.Insert(bi - 1, bh)
        GridInput.ClearSelection()
        GridInput.Rows(bi - 1).Selected = True
        GridInput.CurrentCell = GridInput.Rows(bi - 1).Cells(0)
        GridInput.FirstDisplayedScrollingRowIndex = bi - 1
        GridInput.Focus()
        MarkDirty()
    End Sub

    Private Sub MoveRowDown(be As Object, bf As EventArgs) Handles BtnDown.Click
        If _isBusy OrElse GridInput.SelectedRows.Count = 0 Then Exit Sub

        Dim bg = GridInput.SelectedRows(0)
        ' The last row cannot move further down.
        If bg.Index >= GridInput.Rows.Count - 1 Then Exit Sub

        Dim bh = New Object() {bg.Cells(StringTable.LengthColumnName()).Value, bg.Cells(StringTable.GetCachedString4196()).Value}
        Dim bi = bg.Index
        GridInput.Rows.RemoveAt(bi)
        GridInput.Rows.Insert(bi + 1, bh)
        GridInput.ClearSelection()
        GridInput.Rows(bi + 1).Selected = True
        GridInput.CurrentCell = GridInput.Rows(bi + 1).Cells(0)
        GridInput.FirstDisplayedScrollingRowIndex = bi + 1
        GridInput.Focus()
        MarkDirty()
    End Sub

    Private Sub OnInputEnterPressed(be As Object, bf As KeyEventArgs)
        ' Only plain Enter is handled. Suppressing the key press stops the default beep.
        If bf.KeyCode <> Keys.Enter OrElse bf.Modifiers <> Keys.None Then Exit Sub

        bf.Handled = True
        bf.SuppressKeyPress = True

        Dim bg As Boolean = TxtDimension.Text.Trim <> StringTable.EmptyText()
        Dim bh As Boolean = TxtQuantity.Text.Trim <> StringTable.EmptyText()

        ' Enter in the length box moves to an empty quantity box, and an entry is added only when
        ' both boxes are filled.
        If be Is TxtDimension Then
            If Not bg Then Exit Sub
            If Not bh Then
                TxtQuantity.Focus()
                TxtQuantity.SelectAll()
                Exit Sub
            End If
        Else
            If Not bh Then Exit Sub
            If Not bg Then
                TxtDimension.Focus()
                Exit Sub
            End If
        End If

        Me.AddEntryFromInputs(Me.BtnAdd, EventArgs.Empty)
    End Sub

    Private Sub AddEntryFromInputs(be As Object, bf As EventArgs) Handles BtnAdd.Click
        If _isBusy Then Exit Sub

        Dim bg As Integer
        If Not Integer.TryParse(TxtDimension.Text.Trim, bg) OrElse bg <= 0 Then
            MessageBox.Show(Translation.Translate(StringTable.InvalidLengthMessage()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtDimension.Focus()
            Exit Sub
        End If

        Dim bh As Integer
        ' 99999 matches the quantity bound used when loading files.
        If Not Integer.TryParse(TxtQuantity.Text.Trim, bh) OrElse bh <= 0 OrElse bh > 99999 Then
            MessageBox.Show(String.Format(Translation.Translate(StringTable.InvalidQuantityMessage()), 99999), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtQuantity.Focus()
            Exit Sub
        End If

        ' A piece must be strictly shorter than the available size.
        If bg >= RegistrySettings.GetAvailableSize() Then
            MessageBox.Show(Translation.Translate(StringTable.LengthTooLargeMessage()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        AddRow(bg, bh)
        TxtDimension.Clear()
        TxtQuantity.Clear()
        TxtDimension.Focus()

        RefreshStatus()
    End Sub

    Private Sub CheckCellChanged(be As Object, bf As DataGridViewCellEventArgs)
        MarkDirty()
        ' The document is marked dirty before the bounds check, so header-cell events also count
        ' as edits.
        If bf.RowIndex < 0 OrElse bf.ColumnIndex < 0 OrElse bf.RowIndex >= GridInput.Rows.Count Then Exit Sub

        Dim bg As String = Convert.ToString(GridInput.Rows(bf.RowIndex).Cells(bf.ColumnIndex).Value)
        ' Results are discarded only when the text actually differs from the remembered cell
        ' value, by ordinal comparison.
        If Not String.Equals(bg, _lastCellValue, StringComparison.Ordinal) Then
            ResetIfEmpty()
        End If
    End Sub

    Private Sub RefreshStatus()
        MarkDirty()
        ResetIfEmpty()
    End Sub

    Private Sub ResetIfEmpty()
        ' And binds tighter than Or, so this exits when busy, or when there is neither an answer
        ' nor any result rows to discard.
        If _isBusy OrElse Not _hasAnswer AndAlso GridResult.Rows.Count = 0 Then Exit Sub
        ResetState()
        GetElapsedLabel().Text = StringTable.GetCachedString4146()
    End Sub

    Private Function TryCommitEdit() As Boolean
        If GridInput Is Nothing OrElse Not GridInput.IsCurrentCellInEditMode Then Return True
        Try
            If Not GridInput.EndEdit() Then Return False
        Catch
            Return False
        End Try
        ' EndEdit can return True while the cell stays in edit mode, so the mode is checked again.
        Return Not GridInput.IsCurrentCellInEditMode
    End Function

    ''' <summary>
    ''' True means busy: editing and file controls are disabled, and the grid becomes read-only.
    ''' </summary>
    Private Sub SetControlsEnabled(be As Boolean)
        Dim bf As Boolean = Not be
        Dim bg As ToolStripItem() = {GetNewMenuItem(), GetNewToolButton(), GetOpenMenuItem(), GetOpenToolButton(), GetParametersMenuItem(), GetParamsButton(), _mnuLastItem}
        For Each bh As ToolStripItem In bg
            If bh IsNot Nothing Then bh.Enabled = bf
        Next

        For Each bh As ToolStripItem In CType(GetSettingsMenuItem(), ToolStripDropDownItem).DropDownItems
            If TypeOf bh.Tag Is String AndAlso CType(bh.Tag, String) = StringTable.GetCachedString4198() Then bh.Enabled = bf
        Next

        For Each bh As ToolStripItem In Me.ToolStrip.Items
            If TypeOf bh.Tag Is String AndAlso CType(bh.Tag, String) = StringTable.GetCachedString4199() Then bh.Enabled = bf
        Next

        Dim bi As Control() = {BtnAdd, BtnRemove, BtnUp, BtnDown, SaveButton, ResetButton, TxtDimension, TxtQuantity}
        For Each bh As Control In bi
            If bh IsNot Nothing Then bh.Enabled = bf
        Next

        GridInput.ReadOnly = be
        If GridInput.ContextMenuStrip IsNot Nothing Then GridInput.ContextMenuStrip.Enabled = bf

        ' Delete availability depends on the current selection, so it is recomputed only on
        ' re-enable, not forced on.
        If Not be Then UpdateDeleteButtonState(Nothing, EventArgs.Empty)
    End Sub

    Private Function GetFirstLimit() As Integer
        ' While a result is shown, the limits stored with it are used instead of the current
        ' settings.
        If _hasAnswer Then Return _overrideFirstLimit
        Return RegistrySettings.MinimumGap
    End Function

    Private Function GetSecondLimit() As Integer
        If _hasAnswer Then Return _overrideSecondLimit
        Return RegistrySettings.TotalCapacity
    End Function

    Private Sub AddRow(be As Integer, bf As Integer)
        Dim bg As Integer = GridInput.Rows.Add
        GridInput.Rows(bg).Cells(StringTable.LengthColumnName()).Value = be
        GridInput.Rows(bg).Cells(StringTable.GetCachedString4196()).Value = bf
    End Sub

    Private Sub AddRangeSection(be As List(Of Object))
        Dim bf As Integer = GridResult.Rows.Add
        ' Values beyond the column count are dropped, and a shorter list leaves the remaining
        ' cells unset.
        Dim bg As Integer = Math.Min(be.Count, GridResult.Columns.Count) - 1
        For bh As Integer = 0 To bg
            GridResult.Rows(bf).Cells(bh).Value = be(bh)
        Next
    End Sub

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
        _bottomCount = 0
        If _lblHoverTarget IsNot Nothing Then _lblHoverTarget.Text = StringTable.GetCachedString1032()
        Me.ProgressBar.Value = 0
        LblPercent.Text = StringTable.GetCachedString4148()
        RegistrySettings.DefaultTextValue = StringTable.EmptyText()
        Text = Translation.Translate(StringTable.DefaultTitle())
        Me.SetTextProvider(Function() "")
        GetStatusLabel().ForeColor = Color.DimGray
        _hasAnswer = False
        _hasResults = False
        _customFilter = StringTable.EmptyText()
        RefreshCaptions()
        ClearDocument()
        _loadedRecords = Nothing
        UpdateActionButtons(False)
        _isDirty = False
    End Sub
#End Region

#Region " Update UI pre BG thread"
    Private Sub OnCancelRequested(be As Object, bf As EventArgs) Handles BtnCancelOptimization.Click

        If Not _isBusy Then Exit Sub

        _cancelRequested = True
        ' The flag and the token are both set, since the worker may check either. The button is
        ' disabled so cancel is requested only once.
        If _cancellationSource IsNot Nothing Then _cancellationSource.Cancel()
        If BtnCancelOptimization IsNot Nothing Then BtnCancelOptimization.Enabled = False
        Me.SetTextProvider(Function() "...")

    End Sub
#End Region

    ''' <summary>
    ''' Unlike ClearAll, this keeps the input rows and order fields and discards only results.
    ''' </summary>
    Private Sub ResetState()

        ClearDocument()

        _loadedRecords = Nothing
        _hasAnswer = False
        _hasResults = False
        _customFilter = StringTable.EmptyText()

        GetStatusLabel().ForeColor = Color.DimGray
        GridResult.Rows.Clear()
        UpdateActionButtons(False)
        LblBarCount.Text = StringTable.GetCachedString1032()
        LblWaste.Text = StringTable.GetCachedString1032()
        LblWasteCount.Text = StringTable.GetCachedString1032()
        LblYield.Text = StringTable.GetCachedString1032()
        GetCalculationsLabel().Text = StringTable.GetCachedString1032()
        _bottomCount = 0
        If _lblHoverTarget IsNot Nothing Then _lblHoverTarget.Text = StringTable.GetCachedString1032()
        Me.ProgressBar.Value = 0
        LblPercent.Text = StringTable.GetCachedString4148()
        If _stopwatch IsNot Nothing Then GetElapsedLabel().Text = FormatElapsed(_stopwatch.Elapsed)

    End Sub

    Private Sub PopulateGrid(be As Node, bf As String)

        GridResult.Rows.Clear()

        Dim bg As Integer = If(be.GetChildren().Count = 0, 0, be.GetChildren().Max(Function(by) by.GetMembers().Count))
        EnsureColumns(bg)

        Dim bh As Integer = 0
        For Each bi As Record In be.GetChildren()
            Dim bj As Integer = If(bi.IsActive(), bi.GetDepth(), GetSecondLimit())
            ' Row layout is rank, length (the second limit for standard bars), kind, difference,
            ' member count, then one member value per column.
            Dim bk As New List(Of Object) From {bi.GetRank(), bj, If(bi.IsActive(), StringTable.ActiveKindText(), StringTable.StandardKindText()), Me.ComputeDifference(bi.GetOrdinal()), bi.GetMembers().Count}

            For Each bl As Integer In bi.GetMembers()
                bk.Add(bl)
            Next

            ' Padding to the full column count overwrites every cell, so no value is left over
            ' from a wider layout.
            While bk.Count < GridResult.Columns.Count
                bk.Add(StringTable.EmptyText())
            End While


            ' Only the displayed kind is translated. The row Tag keeps the untranslated kind, so
            ' comparisons do not depend on the interface language.
            bk(2) = Translation.Translate(CStr(bk(2)))
            AddRangeSection(bk)
            Dim bm As DataGridViewRow = GridResult.Rows(GridResult.Rows.Count - 1)
            bm.Tag = If(bi.IsActive(), StringTable.ActiveKindText(), StringTable.StandardKindText())

            If bi.IsActive() Then

                Dim bn As Color = Color.FromArgb(210, 232, 255)
                bm.DefaultCellStyle.BackColor = bn
                bm.DefaultCellStyle.ForeColor = Color.FromArgb(20, 55, 95)
                For Each bo As DataGridViewCell In bm.Cells
                    bo.Style.BackColor = bn
                    bo.Style.ForeColor = Color.FromArgb(20, 55, 95)
                Next
                bm.Cells(StringTable.GetCachedString802()).Style.Font = New Font(GridResult.Font, FontStyle.Bold)
                bm.Cells(StringTable.FirstTipColumnName()).ToolTipText = Translation.Translate(StringTable.ActiveBarTip()) & StringTable.GetCachedString4168() & bi.GetDepth().ToString & StringTable.GetCachedString4220()
                bm.Cells(StringTable.GetCachedString4208()).ToolTipText = Translation.Translate(StringTable.ActiveBarTip())
                bm.Cells(StringTable.GetCachedString802()).ToolTipText = Translation.Translate(StringTable.ActiveBarTip()) & StringTable.GetCachedString4168() & bi.GetDepth().ToString & StringTable.GetCachedString4220()
                bm.Cells(StringTable.SecondTipColumnName()).ToolTipText = Translation.Translate(StringTable.ActiveLengthTip()) & StringTable.TipInfix() & bi.GetDepth().ToString & StringTable.TipSuffix()
            End If

            ' The bar count sums ranks of standard bars only. Active bars are listed but not
            ' counted here.
            If Not bi.IsActive() Then bh += bi.GetRank()
        Next
        LblBarCount.Text = bh.ToString

        UpdateActionButtons(be.GetChildren().Any(Function(by) by.IsActive()))

        ' Negative differences are clamped to 0, so short pieces never reduce the waste total.
        ' CLng before multiplying by the rank keeps large totals from overflowing Integer.
        LblWaste.Text = (From bo In be.GetChildren() Select CLng(Math.Max(0, Me.ComputeDifference(bo.GetOrdinal()))) * bo.GetRank()).Sum.ToString
        ' Only bars with a positive difference count toward the waste count.
        LblWasteCount.Text = (From bo In be.GetChildren() Where Me.ComputeDifference(bo.GetOrdinal()) > 0 Select bo.GetRank()).Sum.ToString

        LblYield.Text = be.GetWeight().ToString(StringTable.GetCachedString4221())
        GetCalculationsLabel().Text = be.GetTimestamp().ToString(StringTable.GetCachedString4222())
        If _lblHoverTarget IsNot Nothing Then _lblHoverTarget.Text = If(_bottomCount > 0, _bottomCount.ToString, StringTable.GetCachedString1032())

        Me.ProgressBar.Value = 100
        LblPercent.Text = StringTable.GetCachedString4223()
        If _stopwatch IsNot Nothing Then GetElapsedLabel().Text = FormatElapsed(_stopwatch.Elapsed)

        Me.SetTextProvider(Function() bf)
    End Sub

    Private Function ComputeDifference(be As Integer) As Integer
        Dim bf As Integer = GetFirstLimit()
        ' Positive result is the excess over the first limit, and negative marks a nonzero piece
        ' below it. With a limit of 5, 12 gives 7, 3 gives -3, and 0 or 5 give 0.
        If be > bf Then
            Return be - bf
        ElseIf be > 0 AndAlso be < bf Then
            Return -be
        End If
        Return 0
    End Function

    Private Sub OnProgressTick(be As Object, bf As EventArgs)

        If Not _isBusy OrElse _stopwatch Is Nothing Then Exit Sub

        Dim bg As Double = _stopwatch.Elapsed.TotalSeconds
        ' The progress bar follows a curve with a 45 s time constant, capped at 95 so it never
        ' looks finished early. At 45 s it shows about 60, and at 135 s about 90. PopulateGrid
        ' sets 100.
        Dim bh As Integer = CInt(Math.Min(95, 95 * (1 - Math.Exp(-bg / 45.0))))
        ' Math.Max keeps the bar from moving backwards between ticks.
        Me.ProgressBar.Value = Math.Max(Me.ProgressBar.Value, Math.Min(95, bh))
        LblPercent.Text = Me.ProgressBar.Value.ToString & StringTable.PercentSuffix()
        GetElapsedLabel().Text = FormatElapsed(_stopwatch.Elapsed)

    End Sub

    Private Function FormatElapsed(be As TimeSpan) As String
        ' Hours come from TotalHours, so runs over a day keep counting instead of wrapping. Below
        ' an hour, minutes come from TotalMinutes.
        If be.TotalHours >= 1 Then
            Return CInt(Math.Floor(be.TotalHours)).ToString(StringTable.GetCachedString4224()) & StringTable.TimeSeparator() & be.Minutes.ToString(StringTable.GetCachedString4224()) & StringTable.TimeSeparator() & be.Seconds.ToString(StringTable.GetCachedString4224())
        End If
        Return CInt(Math.Floor(be.TotalMinutes)).ToString(StringTable.GetCachedString4224()) & StringTable.TimeSeparator() & be.Seconds.ToString(StringTable.GetCachedString4224())
    End Function

    Private Sub EnsureColumns(be As Integer)

        ' The grid always keeps at least 3 member columns after the 5 fixed leading ones.
        Dim bf As Integer = Math.Max(3, be)
        ' Number of member columns currently present. With 12 columns and a need for 4, this is 7,
        ' so columns 7 down to 5 are removed.
        Dim bg As Integer = GridResult.Columns.Count - 5

        For bh As Integer = bg + 1 To bf
            AddTextColumn(StringTable.LengthColumnName() & bh.ToString, (StringTable.GetCachedString4171()) & bh.ToString, 85)
        Next

        For bh As Integer = bg To bf + 1 Step -1
            Dim bj As DataGridViewColumn = If(GridResult.Columns.Contains((StringTable.LengthColumnName() & bh.ToString)), GridResult.Columns(StringTable.LengthColumnName() & bh.ToString), Nothing)
            If bj IsNot Nothing Then
                GridResult.Columns.Remove(bj)
            End If
        Next

        Translation.TranslateControl(GridResult)
    End Sub

    Private Sub OpenFile()
        If _isBusy Then Exit Sub
        Dim bf As New OpenFileDialog With {.Filter = Translation.Translate(StringTable.OpenFileFilter()), .FilterIndex = 1, .CheckFileExists = True}
        Using be As OpenFileDialog = bf
            If be.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            LoadFile(be.FileName)
        End Using
    End Sub

    Private Function LoadFile(be As String) As Boolean
        Try
            Dim bg As String() = ReadLines(be)
            ' A file needs the header line plus order number, name and colour lines. On failure,
            ' nothing is cleared, so the current document stays.
            If bg.Length < 4 OrElse Not String.Equals(bg(0).Trim, StringTable.GetCachedString4225(), StringComparison.OrdinalIgnoreCase) Then
                MessageBox.Show(Translation.Translate(StringTable.InvalidFileMessage()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ClearAll()
            TxtOrderNumber.Text = bg(1)
            TxtName.Text = bg(2)
            TxtColor.Text = bg(3)
            Dim bi As New List(Of String)
            ' Blank lines are ignored before pairing, so a length and its quantity may be
            ' separated by blank lines.
            For bk As Integer = 4 To bg.Length - 1
                If Not String.IsNullOrWhiteSpace(bg(bk)) Then bi.Add(bg(bk).Trim)
            Next
            Dim bj As New List(Of String)
            For bk As Integer = 0 To bi.Count - 1 Step 2
                ' A lone trailing value has no quantity, so it is reported as skipped.
                If bk + 1 >= bi.Count Then
                    bj.Add(bi(bk))
                    Exit For
                End If

                Dim bl As Integer
                Dim bm As Integer
                ' File rows accept lengths of 1 to 100000 and quantities of 1 to 99999. The
                ' available-size check used for manual entry is not applied here.
                If Integer.TryParse(bi(bk), bl) AndAlso Integer.TryParse(bi(bk + 1), bm) AndAlso bl >= 1 AndAlso bl <= 100000 AndAlso bm >= 1 AndAlso bm <= 99999 Then
                    AddRow(bl, bm)
                Else
                    bj.Add(bi(bk) & StringTable.GetCachedString4157() & bi(bk + 1))
                End If
            Next
            RegistrySettings.DefaultTextValue = be
            Text = StringTable.CachedString1952() & be
            Me.SetTextProvider(Function() "")
            ' Reset after the rows are added, so a freshly loaded file starts as unmodified.
            _isDirty = False
            RemoveRecentFile(be)
            If bj.Count > 0 Then
                ' At most 12 skipped lines are listed, with a trailing marker when there are more.
                Dim bk As List(Of String) = bj.Take(12).ToList
                MessageBox.Show(Me, Translation.Translate(StringTable.SkippedLinesMessage()) & Environment.NewLine & Environment.NewLine & String.Join(Environment.NewLine, bk) & If(bj.Count > bk.Count, Environment.NewLine & StringTable.GetCachedString4226(), StringTable.EmptyText()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Translation.Translate(StringTable.LoadErrorCaption()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Function ReadLines(be As String) As String()

        Dim bf As Byte() = IO.File.ReadAllBytes(be)
        Dim bg As String

        ' A UTF-8 byte order mark (EF BB BF) is skipped by byte offset, so the mark never reaches
        ' the first line, which must match the file header exactly.
        If bf.Length >= 3 AndAlso bf(0) = &HEF AndAlso bf(1) = &HBB AndAlso bf(2) = &HBF Then
            bg = New UTF8Encoding(False).GetString(bf, 3, bf.Length - 3)
        Else
            Try
                ' Without a mark, the file is decoded as strict UTF-8, which throws on invalid
                ' byte sequences; only then is the file treated as a legacy ANSI file.
                bg = New UTF8Encoding(False, True).GetString(bf)
            Catch ex As DecoderFallbackException
                ' The bytes are read once and decoded a second time, so a failed UTF-8 attempt
                ' costs no extra file access.
                bg = GetFallbackEncoding().GetString(bf)
            End Try
        End If

        ' The text is split into lines after CRLF and the other separator are turned into a single
        ' separator; empty lines are kept here and filtered by the caller.
        Return bg.TrimStart(ChrW(&HFEFF)).Replace(StringTable.CachedString1196(), StringTable.CachedString1132()).Replace(StringTable.CachedString1060(), StringTable.CachedString1132()).Split(New String() {StringTable.CachedString1132()}, StringSplitOptions.None)
    End Function

    Private Shared Function GetFallbackEncoding() As Encoding

        Try
            Dim bf As Integer = Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage
            ' Code page 65001 is UTF-8, which has already failed, so it is not tried again. Zero
            ' means the culture has no ANSI code page.
            If bf > 0 AndAlso bf <> 65001 Then Return Encoding.GetEncoding(bf)
        Catch
        End Try
        ' Used when the culture offers no usable ANSI code page or the lookup throws.
        Return Encoding.GetEncoding(1250)

    End Function

    Private Shared Function DetectEncoding(be As IEnumerable(Of String)) As Encoding

        ' Exception fallbacks make code page 1250 throw on any character it cannot represent,
        ' instead of writing a replacement character.
        Dim bf As Encoding = Encoding.GetEncoding(1250, EncoderFallback.ExceptionFallback, DecoderFallback.ExceptionFallback)
        Try
            bf.GetBytes(String.Join(StringTable.CachedString1196(), be))
            Return bf
        Catch ex As EncoderFallbackException
            ' Some text needs characters outside 1250, so UTF-8 with a byte order mark is
            ' returned, letting ReadLines recognise it by the mark.
            Return New UTF8Encoding(True)
        End Try
    End Function

End Class
