' Lays out a printable report as positioned entries tagged with page numbers, and keeps the result
' grid's numbered piece columns and the toolbar sized to their content and to the window.
' LayoutPages builds the section columns and detail rows, runs LayoutPage once and sometimes a
' second time, then stores the chosen entries and last page number in the _printLayout fields.
' Grid events queue AutoSizeColumns, which either matches the numbered columns to the highest
' piece count in the rows or, when there is none, fills the visible width with empty numbered
' columns. ApplyToolbarStyle fills _itemIconKeys and sets _toolbarStyled, which ApplyLabelLayout
' and UpdateWrapLayout both require. ApplyLabelLayout records the full toolbar width that
' UpdateWrapLayout compares against when it switches between compact and full padding.
Imports System.Text.RegularExpressions
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Each row is a two-element array of kind tag and text; LayoutPage uses the tag as the entry
    ''' Kind and to pick the line height, 18 for GetCachedString576 rows and 17 for the rest.
    ''' </summary>
    Private Function BuildDetailRows() As List(Of String())
        ' The allocation is built once here and read by both the summary line and the note checks.
        Dim report As AllocationResult = BuildOffcutAllocation()
        Dim result As New List(Of String())
        result.Add({StringTable.GetCachedString576(), GetOffcutSummaryLine(report)})
        ' The note line is added only when its text differs from the default string; the count
        ' and discount lines only when positive.
        If GetOffcutNote(report) <> StringTable.GetCachedString41() Then
            result.Add({StringTable.GetCachedString4162(), GetOffcutNote(report)})
        End If
        result.Add({StringTable.GetCachedString4162(), Translation.Translate(StringTable.GetCachedString581())})
        If _minimumBarCount > 0 Then
            result.Add({StringTable.GetCachedString4162(), FormatCountText()})
        End If
        If _resultEndTrim > 0 Then
            result.Add({StringTable.GetCachedString576(), FormatEndTrimText()})
        End If
        Return result
    End Function

    Private Sub LayoutPages(graphics As Graphics, bounds As Rectangle, firstTop As Single, pageTop As Single, tryCompact As Boolean, listFont As Font)
        Dim sections = BuildReportSections()
        Dim detailRows = BuildDetailRows()
        ' An 18-pixel band at the bottom of the bounds is kept free of entries.
        Dim pageBottom As Single = bounds.Bottom - 18
        Dim pageCount As Integer
        ' First pass: numbering starts at page 0 and the first page begins at firstTop, with later
        ' pages at pageTop.
        Dim entries As List(Of MenuEntry) = LayoutPage(graphics, sections, detailRows, bounds, 0, firstTop, pageTop, pageBottom, listFont, pageCount)

        ' A pageCount of 0 means the last entry landed on page 0, so everything already fits on
        ' the first page and no second pass is tried.
        If Not tryCompact OrElse pageCount = 0 Then
            _printLayout = entries
            _printLayoutLastPage = pageCount
            Exit Sub
        End If

        ' Lay out again with every page starting at the regular page top.
        Dim secondCount As Integer
        ' This pass starts numbering at 1, so page 0 is left empty and the content begins on a
        ' fresh page.
        Dim secondEntries As List(Of MenuEntry) = LayoutPage(graphics, sections, detailRows, bounds, 1, pageTop, pageTop, pageBottom, listFont, secondCount)
        ' The fresh-page layout wins if it fits on one page or if the first page offers little
        ' room; e.g. pageBottom 1082 with firstTop 950 leaves 132, under 180, so the second layout
        ' is kept.
        If secondCount = 1 OrElse pageBottom - firstTop < 180 Then
            _printLayout = secondEntries
            _printLayoutLastPage = secondCount
        Else
            _printLayout = entries
            _printLayoutLastPage = pageCount
        End If
    End Sub

    ''' <summary>
    ''' Lays group columns out left to right and wraps them under the tallest column. pageNumber is
    ''' the page number stored in Page, and X and Y hold the position. pageCount returns the
    ''' page number of the last entry.
    ''' </summary>
    Private Function LayoutPage(
            canvas As Graphics,
            sections As List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer)))),
            detailRows As List(Of String()),
            bounds As Rectangle,
            pageNumber As Integer,
            lineTop As Single,
            startY As Single,
            pageBottom As Single,
            textFont As Font,
            ByRef pageCount As Integer
            ) As List(Of MenuEntry)
        Const RowHeight As Single = 19, SubheaderHeight As Single = 20
        ' The closures below share cursorX, lastWidth, lineTop, lineBaseY, maxY and the local copy
        ' of pageNumber. lineTop is the top of the current row of columns, lineBaseY is the next
        ' free y in the current column, and maxY is the lowest bottom reached on the page.
        Dim entries As New List(Of MenuEntry)
        Dim cursorX As Single = bounds.Left
        ' -1 marks that no column has been placed yet on this row or page, so the next
        ' advanceColumn leaves cursorX at the left edge.
        Dim lastWidth As Single = -1
        Dim lineBaseY As Single = lineTop
        Dim maxY As Single = lineTop

        ' Only the column title is measured, and no column is narrower than SectionBoxWidth.
        Dim measureWidth As Func(Of String, Single) = Function(text As String) Math.Max(SectionBoxWidth, canvas.MeasureString(text, textFont).Width)
        ' Starts a new page: every position returns to startY and the left edge.
        Dim onOverflow As Action =
            Sub()
                pageNumber += 1
                cursorX = bounds.Left
                lastWidth = -1
                lineTop = startY
                lineBaseY = startY
                maxY = startY
            End Sub
        ' Steps right by the previous column's width plus a 12-pixel gap and wraps under the
        ' tallest column if the new one would pass bounds.Right. E.g. Left 50, Right 500, previous
        ' width 200 at x 50, new width 250: x becomes 262, and 512 > 500, so x goes back to 50
        ' with lineTop = maxY + 12.
        Dim advanceColumn As Action(Of Single) =
            Sub(width As Single)
                If lastWidth >= 0 Then
                    cursorX += lastWidth + 12
                    If cursorX + width > bounds.Right Then
                        cursorX = bounds.Left
                        lineTop = maxY + 12
                    End If
                End If
                lineBaseY = lineTop
                lastWidth = width
            End Sub
        ' Records the entry at the current column position, then moves down by height and raises
        ' maxY when needed.
        Dim addEntry As Action(Of String, String, String, Single) =
            Sub(kind As String, text As String, extra As String, height As Single)
                entries.Add(New MenuEntry() With {.Page = pageNumber, .Kind = kind, .X = cursorX, .Y = lineBaseY, .Text = text, .Value = extra})
                lineBaseY += height
                If lineBaseY > maxY Then maxY = lineBaseY
            End Sub

        Dim subtitle As String = Translation.Translate(StringTable.GetCachedString253()) & StringTable.GetCachedString4163()
        Dim subtitleHint As String = Translation.Translate(StringTable.GetCachedString94())

        ' Each section becomes one column: the key is its title, each pair becomes a row, and a
        ' total row ends it.
        For Each group In sections
            Dim groupRows As New List(Of String())
            ' An empty section still gets one placeholder row, so its header never stands alone.
            If group.Value.Count = 0 Then
                groupRows.Add({StringTable.GetCachedString4164(), StringTable.GetCachedString1032(), StringTable.GetCachedString4155()})
            Else
                For Each pos In group.Value
                    groupRows.Add({StringTable.GetCachedString4164(), pos.Key.ToString(), pos.Value.ToString()})
                Next
            End If
            ' The total row sums the pair values; values 2 and 3 give "5".
            groupRows.Add({StringTable.GetCachedString4165(), Translation.Translate(StringTable.GetCachedString575()), group.Value.Sum(Function(p) p.Value).ToString()})
            advanceColumn(measureWidth(group.Key))

            ' Header, subtitle and up to three rows must fit together.
            Dim minimumPartHeight As Single = 39 + RowHeight * Math.Min(3, groupRows.Count)
            ' The entries check keeps the very first column on the current page even when it
            ' cannot fit there, so no blank page is produced.
            If (lineBaseY + minimumPartHeight) > pageBottom AndAlso entries.Count > 0 Then
                onOverflow()
                ' onOverflow reset lastWidth to -1; restoring the width makes the next
                ' advanceColumn step past this column instead of overlapping it.
                lastWidth = measureWidth(group.Key)
            End If
            addEntry(StringTable.GetCachedString4166(), group.Key, StringTable.GetCachedString41(), RowHeight)
            addEntry(StringTable.GetCachedString4167(), subtitle, subtitleHint, SubheaderHeight)

            For Each groupRow In groupRows
                ' A row that no longer fits opens a continuation column with a repeated header and
                ' subheader. It moves to a new page only if the header, subheader and one row
                ' cannot fit together.
                If (lineBaseY + RowHeight) > pageBottom Then
                    Dim continuedTitle As String = group.Key & StringTable.GetCachedString4168() & Translation.Translate(StringTable.GetCachedString845()) & StringTable.CachedString1067()
                    advanceColumn(measureWidth(continuedTitle))
                    If (lineBaseY + RowHeight + SubheaderHeight + RowHeight) > pageBottom Then
                        onOverflow()
                        lastWidth = measureWidth(continuedTitle)
                    End If
                    addEntry(StringTable.GetCachedString4166(), continuedTitle, StringTable.GetCachedString41(), RowHeight)
                    addEntry(StringTable.GetCachedString4167(), subtitle, subtitleHint, SubheaderHeight)
                End If
                addEntry(groupRow(0), groupRow(1), groupRow(2), RowHeight)
            Next
        Next

        ' The detail block is measured as a whole so it is moved intact, never split across pages.
        Dim remainingHeight As Single = 0
        For Each detailRow In detailRows
            remainingHeight += If(detailRow(0) = StringTable.GetCachedString576(), 18, 17)
        Next
        ' The detail rows start 12 pixels below the lowest column on the page, or at startY when
        ' they move to the next page.
        lineBaseY = maxY + 12
        If lineBaseY + remainingHeight > pageBottom Then
            pageNumber += 1
            lineBaseY = startY
        End If

        For Each detailRow In detailRows
            ' Detail rows always sit at the left edge and carry no Value.
            entries.Add(New MenuEntry() With {.Page = pageNumber, .Kind = detailRow(0), .X = bounds.Left, .Y = lineBaseY, .Text = detailRow(1)})
            lineBaseY += If(detailRow(0) = StringTable.GetCachedString576(), 18, 17)
        Next
        ' This is the page number of the last entry placed, so a layout that starts at page 0 and
        ' stays on one page returns 0.
        pageCount = pageNumber
        Return entries
    End Function
#Region "formatting & scrolling"

    ' Hook resize and row add/remove events once.
    Private Sub HookGridEvents()
        ' The flag keeps repeated calls from attaching each handler more than once.
        If Not _eventsHooked Then
            _eventsHooked = True
            AddHandler GridResult.SizeChanged, Sub(s, e) AutoSizeColumns()
            ' Row changes defer the width check to BeginInvoke so the grid's mutation is complete first.
            AddHandler GridResult.RowsAdded, Sub(s, e) QueueAutoSize()
            AddHandler GridResult.RowsRemoved, Sub(s, e) QueueAutoSize()
        End If
    End Sub

    Private Sub QueueAutoSize()
        ' The flag merges a burst of row events into one pass, and BeginInvoke requires the window
        ' handle to exist.
        If _autoSizeQueued OrElse Not IsHandleCreated Then Exit Sub
        _autoSizeQueued = True
        BeginInvoke(New MethodInvoker(Sub()
                                          ' The flag is cleared before sizing runs, so row changes
                                          ' from now on can queue another pass.
                                          _autoSizeQueued = False
                                          AutoSizeColumns()
                                      End Sub))
    End Sub

    ''' <summary>
    ''' Highest piece count over all bar rows; 0 when the count column is missing or there
    ''' are no rows.
    ''' </summary>
    Private Function GetMaxPieceCount() As Integer
        Dim maxPieceCount As Integer = 0
        ' Without the count column there is nothing to read, so the result is 0.
        If Not GridResult.Columns.Contains(StringTable.GetCachedString4169()) Then Return 0
        For Each row As DataGridViewRow In GridResult.Rows
            ' The grid's new-row placeholder holds no data and is skipped.
            If row.IsNewRow Then Continue For
            maxPieceCount = Math.Max(maxPieceCount, ToInt(row.Cells(StringTable.GetCachedString4169()).Value))
        Next
        Return maxPieceCount
    End Function

    Private Function ParsePieceColumnNumber(col As DataGridViewColumn) As Integer
        Dim number As Integer
        If Not IsPieceColumn(col) Then Return 0
        ' TryParse leaves number at 0 when the text matched in the column name is not an integer.
        Integer.TryParse(Regex.Match(col.Name, StringTable.GetCachedString4170()).Value, number)
        Return number
    End Function

    Friend Function IsOverflowColumn(col As DataGridViewColumn) As Boolean
        Dim columnNumber As Integer = ParsePieceColumnNumber(col)
        ' E.g. with a highest count of 4, column 6 counts as overflow and column 3 does not; a
        ' column that is not a piece column returns 0 and never does.
        Return columnNumber > 0 AndAlso columnNumber > GetMaxPieceCount()
    End Function

    Private Function CountPieceColumns() As Integer
        Return GridResult.Columns.Cast(Of DataGridViewColumn)().Count(Function(c) IsPieceColumn(c))
    End Function

    Private Function MeasureColumnWidth(col As DataGridViewColumn) As Integer
        Dim headerFont As Font = If(col.HeaderCell.Style.Font, GridResult.ColumnHeadersDefaultCellStyle.Font)
        ' The header text gets 18 pixels of padding with a floor of 85; a header 40 pixels wide
        ' gives 58, so the width is 85.
        Return Math.Max(85, TextRenderer.MeasureText(col.HeaderText, headerFont).Width + 18)
    End Function

    Private Sub AutoSizeColumns()
        ' _isAutoSizing blocks re-entry while the pass is adding and removing columns.
        If _isAutoSizing OrElse GridResult Is Nothing OrElse Not GridResult.Columns.Contains(StringTable.GetCachedString4169()) Then Exit Sub
        ' A zero-width or minimized grid gives no useful width to fill.
        If GridResult.ClientSize.Width <= 0 OrElse WindowState = FormWindowState.Minimized Then Exit Sub
        _isAutoSizing = True
        Try
            Dim n As Integer
            Dim maxPieceCount As Integer = GetMaxPieceCount()
            ' With piece counts present, the column count is made to match the highest count
            ' exactly; otherwise the fill mode below runs.
            If maxPieceCount > 0 Then
                For Each col As DataGridViewColumn In GridResult.Columns
                    If IsPieceColumn(col) Then col.Width = MeasureColumnWidth(col)
                Next
                ' Remove the numbered columns beyond the highest number in use, then add the missing ones.
                For n = CountPieceColumns() To maxPieceCount + 1 Step -1
                    Dim stale As String = StringTable.GetCachedString287() & n
                    If GridResult.Columns.Contains(stale) Then GridResult.Columns.Remove(stale)
                Next
                For n = CountPieceColumns() + 1 To maxPieceCount
                    AddTextColumn(StringTable.GetCachedString287() & n, StringTable.GetCachedString4171() & n, 85)
                Next
                ' Headers are translated before the second width pass so that widths follow the
                ' displayed text.
                Translation.TranslateControl(GridResult)
                For Each col As DataGridViewColumn In GridResult.Columns
                    If IsPieceColumn(col) Then col.Width = MeasureColumnWidth(col)
                Next
                Exit Sub
            End If
            ' Fill mode adds empty numbered columns until the grid is full, keeping a 2-pixel
            ' margin and the vertical scrollbar's width when it is visible.
            Dim minColumns As Integer = 3
            Dim availableWidth As Integer = GridResult.ClientSize.Width - 2
            availableWidth -= If(GridResult.Controls.OfType(Of VScrollBar)().Any(Function(v) v.Visible), SystemInformation.VerticalScrollBarWidth, 0)
            For Each col As DataGridViewColumn In GridResult.Columns
                If IsPieceColumn(col) Then col.Width = MeasureColumnWidth(col)
            Next
            Dim calcVisibleWidth As Func(Of Integer) = Function() GridResult.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Sum(Function(c) c.Width)
            Const maxColumnCount As Integer = 200
            ' Each new column is translated and measured at once, and the first one that pushes
            ' the visible width past the available width is removed again. After the loop n equals
            ' the number of numbered columns left.
            For n = CountPieceColumns() To maxColumnCount - 1
                AddTextColumn(StringTable.GetCachedString287() & (n + 1), StringTable.GetCachedString4171() & (n + 1), 85)
                Translation.TranslateControl(GridResult)
                Dim addedColumn As DataGridViewColumn = GridResult.Columns(StringTable.GetCachedString287() & (n + 1))
                addedColumn.Width = MeasureColumnWidth(addedColumn)
                If calcVisibleWidth() > availableWidth Then
                    GridResult.Columns.Remove(addedColumn)
                    Exit For
                End If
            Next
            ' With no rows, columns that are still too wide are removed from the highest number
            ' down, but at least three are kept.
            Do While n > minColumns AndAlso GridResult.Rows.Count = 0 AndAlso calcVisibleWidth() > availableWidth
                Dim removeColumn As DataGridViewColumn = GridResult.Columns(StringTable.GetCachedString287() & n)
                If removeColumn Is Nothing Then Exit Do
                GridResult.Columns.Remove(removeColumn)
                n -= 1
            Loop
        Catch
        Finally
            ' Clearing the flag in Finally keeps a failed pass from blocking later ones.
            _isAutoSizing = False
        End Try
    End Sub

    Private Function GetBottomPadding() As Integer
        Return ScaleValue(17)
    End Function

    Private Function FindFirstStripItem() As ToolStripItem
        Return ToolStrip.Items.Cast(Of ToolStripItem)().FirstOrDefault(Function(item) item.Text = StringTable.GetCachedString3967())
    End Function

    Private Sub ApplyToolbarStyle()
        If ToolStrip Is Nothing Then Exit Sub
        ' Suspending layout batches the many property changes below into one layout in Finally.
        ToolStrip.SuspendLayout()
        Try
            ToolStrip.AutoSize = True
            ToolStrip.GripStyle = ToolStripGripStyle.Hidden
            ToolStrip.BackColor = ActiveBackColor
            ' The bottom padding is GetBottomPadding plus 2, both scaled.
            ToolStrip.Padding = New Padding(ScaleValue(8), ScaleValue(3), ScaleValue(8), GetBottomPadding() + ScaleValue(2))
            ToolStrip.ImageScalingSize = New Size(ScaleValue(24), ScaleValue(24))
            ToolStrip.ShowItemToolTips = True
            ToolStrip.Renderer = New MenuRenderer(Me)

            GetAI2ToolButton().Tag = StringTable.GetCachedString4172()
            GetAI2ToolButton().Text = StringTable.GetCachedString4173()
            GetMaxToolButton().Tag = StringTable.GetCachedString4174()
            GetMaxToolButton().Text = StringTable.GetCachedString4175()
            ' The active item is drawn bold and in AcceptColor; every other item is regular weight
            ' in HeaderColor.
            _activeItem = GetMaxToolButton()

            ' The keys of _itemIconKeys are exactly the items styled below and later padded by
            ' ApplyLabelLayout and UpdateWrapLayout.
            _itemIconKeys.Clear()
            _itemIconKeys(GetNewToolButton()) = StringTable.GetCachedString3967()
            _itemIconKeys(GetOpenToolButton()) = StringTable.GetCachedString4176()
            _itemIconKeys(GetSaveToolButton()) = StringTable.GetCachedString4177()
            _itemIconKeys(GetExcelToolButton()) = StringTable.GetCachedString4178()
            _itemIconKeys(GetPrintButton()) = StringTable.GetCachedString4179()
            _itemIconKeys(GetOptToolButton()) = StringTable.GetCachedString4180()
            _itemIconKeys(GetAI2ToolButton()) = StringTable.GetCachedString4181()
            _itemIconKeys(GetMaxToolButton()) = StringTable.GetCachedString4182()
            If _chartButton IsNot Nothing Then _itemIconKeys(_chartButton) = StringTable.GetCachedString4183()
            ' The item is found by its text and is optional, as are the chart and stock buttons.
            Dim firstItem = FindFirstStripItem()
            If firstItem IsNot Nothing Then _itemIconKeys(firstItem) = StringTable.GetCachedString1055()
            If _saveToStockButton IsNot Nothing Then _itemIconKeys(_saveToStockButton) = StringTable.GetCachedString4184()
            _itemIconKeys(GetParamsButton()) = StringTable.GetCachedString4185()

            _groupCaptionKeys.Clear()
            _groupCaptionKeys(GetNewToolButton()) = StringTable.GetCachedString215()
            _groupCaptionKeys(GetExcelToolButton()) = StringTable.GetCachedString300()
            _groupCaptionKeys(GetOptToolButton()) = StringTable.GetCachedString297()
            If firstItem IsNot Nothing Then _groupCaptionKeys(firstItem) = StringTable.GetCachedString476()
            _groupCaptionKeys(GetParamsButton()) = StringTable.GetCachedString185()

            ' Non-active items share this one font; the active item gets a bold copy of it.
            Dim itemFont As New Font(StringTable.GetCachedString2(), 9, FontStyle.Regular)
            For Each kvp In _itemIconKeys
                With kvp.Key
                    .Font = If(kvp.Key Is _activeItem, New Font(itemFont, FontStyle.Bold), itemFont)
                    .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    .TextImageRelation = TextImageRelation.ImageAboveText
                    .ImageScaling = ToolStripItemImageScaling.None
                    .ImageAlign = ContentAlignment.MiddleCenter
                    .TextAlign = ContentAlignment.MiddleCenter
                    .AutoSize = True
                    .Margin = New Padding(ScaleValue(1), ScaleValue(1), ScaleValue(1), ScaleValue(1))
                    Dim newColor As Color = If(kvp.Key Is _activeItem, AcceptColor, HeaderColor)
                    ' The previous icon is disposed only after its replacement is assigned, so
                    ' repeated styling does not keep old bitmaps alive.
                    Dim oldImage As Image = .Image
                    .Image = IconRenderer.RenderIcon(kvp.Value, ScaleValue(24), newColor)
                    oldImage?.Dispose()
                End With
            Next
            For Each sep In ToolStrip.Items.OfType(Of ToolStripSeparator)()
                sep.Margin = New Padding(ScaleValue(6), ScaleValue(2), ScaleValue(6), ScaleValue(2))
            Next

            If _fileLabel IsNot Nothing Then _fileLabel.Margin = New Padding(ScaleValue(8), 0, ScaleValue(8), 0)

            ' The flag is set before ApplyLabelLayout, which exits while it is still False.
            _toolbarStyled = True
            ApplyLabelLayout()
        Finally
            ToolStrip.ResumeLayout(True)
        End Try
    End Sub

    ' Sets button texts and tooltips, then widens item groups whose caption needs more room.
    Private Sub ApplyLabelLayout()
        ' Runs only after ApplyToolbarStyle has filled _itemIconKeys and set the flag.
        If _toolbarStyled = False Then Exit Sub
        GetAI2ToolButton().Text = StringTable.GetCachedString4173()
        GetMaxToolButton().Text = StringTable.GetCachedString4175()
        GetOptToolButton().ToolTipText = Translation.Translate(StringTable.GetCachedString297())
        GetAI2ToolButton().ToolTipText = Translation.Translate(StringTable.GetCachedString197())
        GetMaxToolButton().ToolTipText = Translation.Translate(StringTable.GetCachedString619()) & StringTable.GetCachedString4186()
        ' Padding is reset here on every call, so the widening below never adds to the widening of
        ' an earlier call.
        For Each button In _itemIconKeys.Keys
            button.Padding = New Padding(ScaleValue(6), ScaleValue(2), ScaleValue(6), ScaleValue(1))
        Next

        Using buttonFont = CreateToolbarFont()
            For Each itemGroup In GetItemGroups()
                Dim sectionText As String = GetGroupCaption(itemGroup)
                If Not String.IsNullOrEmpty(sectionText) Then
                    ' The caption needs its text width plus 12 scaled pixels, while the group
                    ' offers the combined width of its buttons.
                    Dim spaceNeeded As Integer = TextRenderer.MeasureText(sectionText, buttonFont).Width + ScaleValue(12)
                    Dim spaceAvailable As Integer = itemGroup.Sum(Function(b) b.Width)
                    If spaceNeeded > spaceAvailable Then
                        ' The shortfall is shared over both sides of every button in the group.
                        ' E.g. 130 needed, 100 available and 2 buttons gives Ceiling(30 / 4) = 8
                        ' per side, 32 pixels in all.
                        Dim sharedPadding As Integer = Math.Ceiling((spaceNeeded - spaceAvailable) / (2 * itemGroup.Count))
                        For Each b In itemGroup
                            b.Padding = New Padding(b.Padding.Left + sharedPadding, b.Padding.Top, b.Padding.Right + sharedPadding, b.Padding.Bottom)
                        Next
                    End If
                End If
            Next
        End Using

        ' The padding is now the full layout, so the compact flag is reset, and PerformLayout runs
        ' first so the measurement sees the new widths.
        _isToolbarCompact = False
        ToolStrip.PerformLayout()
        _toolbarFullWidth = MeasureToolbarWidth()
        ToolStrip.Invalidate()
    End Sub

    ' Natural width of all visible items in the toolbar—used by UpdateWrapLayout to decide collapse/expand.
    Private Function MeasureToolbarWidth() As Integer
        ' Starts from the toolbar's own horizontal padding plus 4 scaled pixels; hidden items add
        ' nothing.
        Dim w As Integer = ToolStrip.Padding.Horizontal + ScaleValue(4)
        For Each item As ToolStripItem In ToolStrip.Items
            If item.Available = False Then Continue For
            w += item.GetPreferredSize(Size.Empty).Width + item.Margin.Horizontal
        Next
        Return w
    End Function
    Private Sub UpdateWrapLayout()
        If Not _toolbarStyled OrElse ToolStrip Is Nothing Then Exit Sub
        ' _toolbarFullWidth is measured only in full mode, so compact mode returns to full only once
        ' the full width fits again.
        Dim needsCollapse As Boolean = _toolbarFullWidth > ToolStrip.Width
        ' Nothing changes when the mode already matches; e.g. a full width of 900 on an 850-pixel
        ' toolbar collapses it once.
        If needsCollapse = _isToolbarCompact Then Exit Sub
        _isToolbarCompact = needsCollapse

        If needsCollapse Then
            ' Compact mode only trims the side padding to 2 per side and the separator gaps to 3.
            For Each item In _itemIconKeys.Keys
                item.Padding = New Padding(ScaleValue(2), item.Padding.Top, ScaleValue(2), item.Padding.Bottom)
            Next
            For Each sep In ToolStrip.Items.OfType(Of ToolStripSeparator)()
                sep.Margin = New Padding(ScaleValue(3), ScaleValue(2), ScaleValue(3), ScaleValue(2))
            Next
            ToolStrip.PerformLayout()
            ToolStrip.Invalidate()
            Exit Sub
        End If
        For Each sep In ToolStrip.Items.OfType(Of ToolStripSeparator)()
            sep.Margin = New Padding(ScaleValue(6), ScaleValue(2), ScaleValue(6), ScaleValue(2))
        Next
        ' Returning to full mode restores the separators, and ApplyLabelLayout resets the padding
        ' and measures the full width again.
        ApplyLabelLayout()
    End Sub

    Friend Function CreateToolbarFont() As Font
        ' A new Font is returned on each call and the caller must dispose it, as ApplyLabelLayout
        ' does with Using.
        Return New Font(StringTable.GetCachedString2(), 7.5F, FontStyle.Regular)
    End Function

#End Region
End Class
