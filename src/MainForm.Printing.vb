' Prints a cutting report from the form's grids over as many pages as the content needs.
' PrepareTotals resets the paging cursors kept in form fields and totals the input quantities per
' length. PrintPage is then called once per page and resumes from those cursors, drawing in turn a
' header, the result table, a summary block, a precomputed section layout and the bar diagrams.
' Each section checks the remaining space, and when the page already has content it sets
' HasMorePages, draws the footer and returns, so the next call continues from the saved cursor.
' The helper functions build column titles and the offcut texts of an AllocationResult.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports App.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs at the start of each print job and resets every paging cursor, so a repeated print or
    ''' preview starts from the first row. It then sums the quantities of the input rows per length
    ''' into _pieceTotals, longest length first.
    ''' </summary>
    Private Sub PrepareTotals(sender As Object, e As System.Drawing.Printing.PrintEventArgs)
        ' In PrintPage, _printRowIndex drives the result table, _footerDrawn the summary block,
        ' _printLayout and _printLayoutPage the section layout, _resultBars and _resultIndex the
        ' diagrams, and _pageNumber the footer number.
        _printRowIndex = 0
        _pageNumber = 0
        _footerDrawn = False
        _groupCount = 0
        _detailLines = Nothing
        ' Setting _printLayout to Nothing makes PrintPage call LayoutPages again, and clearing
        ' _resultBars makes it call ReadRows again, so a new job does not reuse the previous job's
        ' layout or bars.
        _printLayout = Nothing
        _resultBars = Nothing
        _resultIndex = 0
        ' With _diagramsStarted False, the diagram section again moves to a fresh page when it
        ' first meets a page that already has content.
        _diagramsStarted = False
        _rawRowIndex = 0
        _pieceTotals = New List(Of KeyValuePair(Of Integer, Integer))()
        Dim totals As New Dictionary(Of Integer, Integer)()

        ' Totals come from the input grid, not the result grid that PrintPage prints.
        For Each row As DataGridViewRow In Me.GridInput.Rows
            ' The placeholder row for new entries holds no data.
            If row.IsNewRow Then Continue For
            Dim length As Integer = Me.ToInt(row.Cells(StringTable.cn()).Value)
            Dim quantity As Integer = Me.ToInt(row.Cells(StringTable.GetCachedString4196()).Value)

            ' Rows whose length or quantity converts to zero or below are left out of the totals.
            If length > 0 AndAlso quantity > 0 Then
                ' Rows with the same length merge: 2400×3 and 2400×5 give one entry, 2400→8.
                If totals.ContainsKey(length) Then
                    totals(length) += quantity
                Else
                    totals.Add(length, quantity)
                End If
            End If
        Next

        ' Sorted by length descending, so {1200→2, 3000→1, 2400→8} becomes 3000, 2400, 1200; the
        ' Select passes each pair through unchanged.
        _pieceTotals = (From pair In totals Order By pair.Key Descending).Select(Function(pair) pair).ToList()
    End Sub

    ''' <summary>
    ''' Each call draws as much as fits on one page, starting from the cursor fields, and either
    ''' sets HasMorePages to True after drawing the footer or ends the job with HasMorePages False.
    ''' </summary>
    Private Sub PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        ' Without a drawing surface nothing can be drawn, so the job ends here instead of asking
        ' for more pages.
        If e.Graphics Is Nothing Then
            e.HasMorePages = False
            Return
        End If

        PrintHelper.TranslateForHardMargins(sender, e)
        ' _pageNumber counts the pages of this job and is the number DrawPageFooter prints.
        _pageNumber += 1
        ' The paging checks below break to a new page only when _hasContent is True, so the first
        ' item on a page is drawn even when it does not fit; otherwise an oversized item would
        ' request blank pages without end.
        _hasContent = False
        Dim g = e.Graphics
        Dim area = e.MarginBounds
        Dim leftX As Single = area.Left
        Dim y As Single = area.Top
        ' Fonts, pen, brush and formats are created for each page and disposed in the Finally
        ' block, which also runs on every early Return.
        Dim titleFont As Font = New System.Drawing.Font(StringTable.B(), 14, FontStyle.Bold)
        Dim headerFont As Font = New System.Drawing.Font(StringTable.B(), 9, FontStyle.Bold)
        Dim boldFont As Font = New System.Drawing.Font(StringTable.B(), 8.5F, FontStyle.Bold)
        Dim textFont As Font = New System.Drawing.Font(StringTable.B(), 8, FontStyle.Regular)
        Dim smallFont As Font = New System.Drawing.Font(StringTable.B(), 7.5F, FontStyle.Regular)
        Dim gridPen As Pen = New System.Drawing.Pen(Color.Gray, 0.6F)
        Dim headerBrush As New SolidBrush(Color.FromArgb(235, 235, 240))
        ' Brushes.Black is a shared system brush, so it is not disposed with the others.
        Dim textBrush = Brushes.Black

        Dim centerFormat As StringFormat = New System.Drawing.StringFormat() With {
            .Alignment = StringAlignment.Center,
            .LineAlignment = StringAlignment.Center,
            .Trimming = StringTrimming.EllipsisCharacter,
            .FormatFlags = StringFormatFlags.NoClip
        }

        Dim leftFormat As StringFormat = New System.Drawing.StringFormat() With {
            .Alignment = StringAlignment.Near,
            .LineAlignment = StringAlignment.Center,
            .Trimming = StringTrimming.EllipsisCharacter,
            .FormatFlags = StringFormatFlags.NoClip
        }

        Try
            ' The title, order line and limit lines are drawn at the top of every page, before any
            ' paged section.
            g.DrawString(StringTable.GetCachedString4243() & Translation.Translate(StringTable.CO()), titleFont, textBrush, leftX, y)
            y += 28

            ' When _hasResults is set, a notice line in Firebrick is added under the title.
            If _hasResults Then
                g.DrawString(Translation.Translate(StringTable.[as]()), headerFont, Brushes.Firebrick, New RectangleF(leftX, y, area.Width, 16), leftFormat)
                y += 18
            End If

            Dim orderLine = Translation.Translate(StringTable.Cd()) & StringTable.au() & Me.TxtOrderNumber.Text.Trim() & StringTable.av() & Translation.Translate(StringTable.Ce()) & StringTable.au() & Me.TxtName.Text.Trim() & StringTable.av() & Translation.Translate(StringTable.Cf()) & StringTable.au() & Me.TxtColor.Text.Trim()
            g.DrawString(orderLine, textFont, textBrush, New RectangleF(leftX, y, area.Width, 18), leftFormat)
            y += 20
            ' The limits line shows the bar length from GetBarLength and the kerf from GetKerf.
            Dim limitsLine = Translation.Translate(StringTable.BU()) & StringTable.au() & GetBarLength() & StringTable.aX() & Translation.Translate(StringTable.ay()) & StringTable.au() & GetKerf() & StringTable.aZ()

            ' The stock list name is appended only when it differs from the value StringTable.u
            ' returns.
            If _stockListName <> StringTable.u() Then
                limitsLine &= StringTable.av() & Translation.Translate(StringTable.eE()) & StringTable.au() & _stockListName
            End If

            Dim chunkLine = Translation.Translate(StringTable.fg()) & StringTable.k() & RegistrySettings.MinimumRemnant & StringTable.GetCachedString4244() & Translation.Translate(StringTable.fi()) & StringTable.CachedString1067
            g.DrawString(limitsLine, textFont, textBrush, New RectangleF(leftX, y, area.Width, 16), leftFormat)
            y += 17
            g.DrawString(chunkLine, textFont, textBrush, New RectangleF(leftX, y, area.Width, 16), leftFormat)
            y += 20
            ' tableTop keeps the y where the result table begins, and LayoutPages receives it.
            Dim tableTop = y
            ' Hidden columns and those IsOverflowColumn flags are left out of the printed table,
            ' and the new-row placeholder is left out of the rows.
            Dim columns = (From col In Me.GridResult.Columns.Cast(Of DataGridViewColumn)() Where col.Visible AndAlso Not Me.IsOverflowColumn(col)).ToList()
            Dim rows = Me.GridResult.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()

            ' Once every row has been printed on earlier pages, the table and its header are
            ' skipped.
            If _printRowIndex < rows.Count Then
                Dim baseWidths As New List(Of Single)()

                For Each column In columns
                    ' Piece columns get a fixed base width of 44; others get at least 35.
                    If Me.IsPieceColumn(column) Then
                        baseWidths.Add(44)
                    Else
                        baseWidths.Add(Math.Max(35, column.Width))
                    End If
                Next

                ' For example, base widths 44+44+120 = 208 on a 650-wide area give availableWidth
                ' 614 and scale 1, so the columns keep their width; a base total of 900 gives
                ' scale 614/900 ≈ 0.68, and every column shrinks by that factor.
                Dim totalWidth = baseWidths.Sum()
                Dim availableWidth = Math.Max(1, area.Width - 36)
                Dim scale = Math.Min(1, availableWidth / totalWidth)
                Dim widths As New List(Of Single)()

                For Each baseWidth In baseWidths
                    widths.Add(baseWidth * scale)
                Next

                Dim startX = leftX
                Dim headerHeight As Single = 28
                Dim rowHeight As Single = 22
                Dim x = startX

                ' The header row is drawn again on each page that still has rows, so a continued
                ' table keeps its column titles.
                For headerIndex As Integer = 0 To columns.Count - 1
                    Dim cell = New RectangleF(x, y, widths(headerIndex), headerHeight)
                    g.FillRectangle(headerBrush, cell)
                    g.DrawRectangle(gridPen, cell.X, cell.Y, cell.Width, cell.Height)
                    g.DrawString(Me.GetColumnTitle(columns(headerIndex)), boldFont, textBrush, cell, centerFormat)
                    x += widths(headerIndex)
                Next

                y += headerHeight

                While _printRowIndex < rows.Count
                    ' The 18 points above the bottom are kept free for the footer, which
                    ' DrawPageFooter places from area.Bottom - 15 down.
                    If (y + rowHeight) > area.Bottom - 18 AndAlso _hasContent Then
                        e.HasMorePages = True
                        Me.DrawPageFooter(g, area, smallFont, gridPen)
                        Return
                    End If

                    Dim row = rows(_printRowIndex)
                    x = startX

                    For cellIndex As Integer = 0 To columns.Count - 1
                        Dim col = columns(cellIndex)
                        Dim cellRect = New RectangleF(x, y, widths(cellIndex), rowHeight)
                        g.DrawRectangle(gridPen, cellRect.X, cellRect.Y, cellRect.Width, cellRect.Height)
                        ' A null cell prints as empty text; other values go through
                        ' Convert.ToString.
                        Dim cellText = If(row.Cells(col.Index).Value Is Nothing, String.Empty, Convert.ToString(row.Cells(col.Index).Value))
                        g.DrawString(cellText, textFont, textBrush, cellRect, centerFormat)
                        x += widths(cellIndex)
                    Next

                    y += rowHeight
                    ' The cursor advances only after a row is drawn, so the row that failed the
                    ' space test is the first one on the next page.
                    _printRowIndex += 1
                    _hasContent = True
                End While
            End If

            ' _footerDrawn makes the summary block print once per job; the 120 points reserved
            ' cover its 10 + 19 + 4×17 = 97 points of height.
            If Not _footerDrawn Then
                If (y + 120) > area.Bottom - 18 AndAlso _hasContent Then
                    e.HasMorePages = True
                    Me.DrawPageFooter(g, area, smallFont, gridPen)
                    Return
                End If

                _footerDrawn = True
                _hasContent = True
                y += 10
                g.DrawString(Translation.Translate(StringTable.Cz()), headerFont, textBrush, leftX, y)
                y += 19
                ' The four lines are: the bar count with the remaining text, waste with waste
                ' count, yield with the calculations label, and the FormatTotalSummary text.
                Dim summaryLines As String() = {GetBarCountCaption() & StringTable.au() & Me.LblBarCount.Text & StringTable.k() & Translation.Translate(StringTable.aV2()) & GetRemainingText(), Translation.Translate(StringTable.cb()) & StringTable.au() & Me.LblWaste.Text & StringTable.aX() & Translation.Translate(StringTable.cc()) & StringTable.au() & Me.LblWasteCount.Text & StringTable.k() & Translation.Translate(StringTable.aV2()), Translation.Translate(StringTable.cd2()) & StringTable.au() & Me.LblYield.Text & StringTable.aY2() & Translation.Translate(StringTable.Cc2()) & StringTable.au() & Me.GetCalculationsLabel().Text, FormatTotalSummary()}

                For Each line In summaryLines
                    g.DrawString(line, textFont, textBrush, New RectangleF(leftX, y, area.Width, 16), leftFormat)
                    y += 17
                Next
            End If

            ' PrepareTotals clears _printLayout, so this layout step runs only on the first page of a
            ' print job that reaches here. It gets the current y, the table top and _hasContent,
            ' and _printLayoutPage restarts at 0 afterwards.
            If _printLayout Is Nothing Then
                Me.LayoutPages(g, area, y + 14, tableTop, _hasContent, headerFont)
                _printLayoutPage = 0
            End If

            ' Entries are grouped by Page: each page draws those whose Page equals _printLayoutPage.
            ' Pages 0 through _printLayoutLastPage inclusive are printed this way.
            If _printLayoutPage <= _printLayoutLastPage Then
                For Each entry In (From item In _printLayout Where item.Page = _printLayoutPage)
                    ' Kind chooses the style: two kinds draw a box SectionBoxWidth wide (a shaded
                    ' 20-high one or an outlined 19-high one) with the label at X+4 in 120 points
                    ' and the value centred in 60 points at X+125, one draws label and value
                    ' without a box, and two draw a full-width line. An entry whose Kind matches
                    ' no case draws nothing but still moves y and sets _hasContent.
                    Select Case entry.Kind
                        Case StringTable.GetCachedString4166()
                            g.DrawString(entry.Text, headerFont, textBrush, entry.X, entry.Y)
                        Case StringTable.GetCachedString4167()
                            Dim boxRect = New RectangleF(entry.X, entry.Y, SectionBoxWidth, 20)
                            g.FillRectangle(headerBrush, boxRect)
                            g.DrawRectangle(gridPen, boxRect.X, boxRect.Y, boxRect.Width, boxRect.Height)
                            g.DrawString(entry.Text, boldFont, textBrush, New RectangleF(entry.X + 4, entry.Y, 120, 20), leftFormat)
                            g.DrawString(entry.Value, boldFont, textBrush, New RectangleF(entry.X + 125, entry.Y, 60, 20), centerFormat)
                        Case StringTable.GetCachedString4164()
                            g.DrawRectangle(gridPen, entry.X, entry.Y, SectionBoxWidth, 19)
                            g.DrawString(entry.Text, textFont, textBrush, New RectangleF(entry.X + 4, entry.Y, 120, 19), leftFormat)
                            g.DrawString(entry.Value, textFont, textBrush, New RectangleF(entry.X + 125, entry.Y, 60, 19), centerFormat)
                        Case StringTable.GetCachedString4165()
                            g.DrawString(entry.Text, boldFont, textBrush, New RectangleF(entry.X + 4, entry.Y, 120, 19), leftFormat)
                            g.DrawString(entry.Value, boldFont, textBrush, New RectangleF(entry.X + 125, entry.Y, 60, 19), centerFormat)
                        Case StringTable.fC()
                            g.DrawString(entry.Text, headerFont, textBrush, New RectangleF(entry.X, entry.Y, area.Width, 18), leftFormat)
                        Case StringTable.GetCachedString4162()
                            g.DrawString(entry.Text, textFont, textBrush, New RectangleF(entry.X, entry.Y, area.Width, 17), leftFormat)
                    End Select

                    ' X and Y are the position of each entry. y follows the lowest
                    ' entry plus one line (19), so later sections start below it.
                    y = Math.Max(y, entry.Y + 19.0F)
                    _hasContent = True
                Next

                _printLayoutPage += 1

                ' While layout pages remain, the page ends here, so the diagrams start only after
                ' the last layout page has been drawn.
                If _printLayoutPage <= _printLayoutLastPage Then
                    e.HasMorePages = True
                    Me.DrawPageFooter(g, area, smallFont, gridPen)
                    Return
                End If
            End If

            ' The bars are read once per job and reused on every page that continues the diagrams.
            If _resultBars Is Nothing Then
                _resultBars = Me.ReadRows()
            End If

            If _resultIndex < _resultBars.Count Then
                ' The first time the diagrams are reached, they move to a new page if this page
                ' already has content; the flag is set first so the next call does not break
                ' again.
                If Not _diagramsStarted Then
                    _diagramsStarted = True

                    If _hasContent Then
                        e.HasMorePages = True
                        Me.DrawPageFooter(g, area, smallFont, gridPen)
                        Return
                    End If
                End If

                ' The heading and the grey hint repeat at the top of each page that continues the
                ' diagrams.
                g.DrawString(Translation.Translate(StringTable.aR()), headerFont, textBrush, leftX, y)
                y += 18
                g.DrawString(Translation.Translate(StringTable.GD()), smallFont, Brushes.DimGray, New RectangleF(leftX, y, area.Width, 14), leftFormat)
                y += 20
                Dim kerf = GetKerf()
                Dim fallbackLength = GetBarLength()
                ' Max runs only with at least one bar, which the check above ensures; the longest
                ' bar sets the scale, so it fills the drawing width.
                Dim maxLength As Integer = _resultBars.Max(Function(rec) If(rec.GetLength() > 0, rec.GetLength(), fallbackLength))
                Dim labelWidth As Single = 150

                ' Labels are measured over all bars, not just this page's, so every page uses the
                ' same label column: at least 150, 12 points wider than the widest label, and
                ' capped at 240, so a 200-wide label gives 212 and a 260-wide label gives 240.
                For index As Integer = 0 To _resultBars.Count - 1
                    Dim rec = _resultBars(index)
                    Dim length As Integer = If(rec.GetLength() > 0, rec.GetLength(), fallbackLength)
                    Dim label = String.Concat((index + 1).ToString(), StringTable.GetCachedString4245(), rec.GetCount().ToString(), StringTable.GetCachedString4246(), length.ToString(), StringTable.GetCachedString4247(), Translation.Translate(If(rec.IsRemnant(), StringTable.Bg(), StringTable.BG2())))
                    labelWidth = Math.Max(labelWidth, g.MeasureString(label, boldFont).Width + 12.0F)
                Next

                labelWidth = Math.Min(labelWidth, 240.0F)
                Dim legendWidth As Single = 105
                Dim barLeft = leftX + labelWidth
                ' unit is points per length unit: with width 650, labels 212 and legend 105, 333
                ' points over a 6000 bar gives about 0.0555, so a 2400 piece is about 133 points
                ' wide.
                Dim unit = (area.Width - labelWidth - legendWidth) / maxLength
                Dim barHeight As Single = 22

                ' The Using block disposes these brushes and the pen when the loop ends, including
                ' on the early Return inside it.
                Using evenBrush = New SolidBrush(Color.FromArgb(220, 233, 247)), oddBrush = New SolidBrush(Color.FromArgb(191, 213, 238)), wasteBrush = New HatchBrush(HatchStyle.BackwardDiagonal, Color.Gray, Color.White), outlinePen = New Pen(Color.FromArgb(64, 64, 64), 0.8F)
                    While _resultIndex < _resultBars.Count
                        ' Each bar needs 22 points plus 8 points of spacing.
                        If (y + barHeight + 8) > area.Bottom - 18 AndAlso _hasContent Then
                            e.HasMorePages = True
                            Me.DrawPageFooter(g, area, smallFont, gridPen)
                            Return
                        End If

                        Dim bar = _resultBars(_resultIndex)
                        ' A length of zero or less falls back to the bar length, the same rule
                        ' used for the scale and labels.
                        Dim barLength As Integer = If(bar.GetLength() > 0, bar.GetLength(), fallbackLength)
                        Dim kindText = Translation.Translate(If(bar.IsRemnant(), StringTable.Bg(), StringTable.BG2()))
                        Dim caption = String.Concat((_resultIndex + 1).ToString(), StringTable.GetCachedString4245(), bar.GetCount().ToString(), StringTable.GetCachedString4246(), barLength.ToString(), StringTable.GetCachedString4247(), kindText)
                        ' Remnant bars get a bold caption so they stand out from full bars.
                        g.DrawString(caption, If(bar.IsRemnant(), boldFont, textFont), textBrush, New RectangleF(leftX, y, labelWidth - 6, barHeight), leftFormat)

                        Dim offsetX = barLeft

                        ' Bars that are not remnants start with a grey block _resultReservedLength units
                        ' long, and their pieces are drawn after it.
                        If Not bar.IsRemnant() AndAlso _resultReservedLength > 0 Then
                            ' The grey block is scaled by unit like the pieces, so at unit 0.0555
                            ' a reserved length of 20 is about 1.1 points.
                            Dim reservedWidth = _resultReservedLength * unit
                            g.FillRectangle(Brushes.DimGray, barLeft, y + 4, reservedWidth, barHeight - 8)
                            offsetX += reservedWidth
                        End If

                        For pieceIndex As Integer = 0 To bar.GetPieces().Count - 1
                            Dim piece = bar.GetPieces()(pieceIndex)
                            Dim pieceWidth = piece * unit
                            Dim pieceRect = New RectangleF(offsetX, y, pieceWidth, barHeight)
                            ' Brushes alternate by piece index so that neighbouring pieces are
                            ' easy to tell apart.
                            g.FillRectangle(If(pieceIndex Mod 2 = 0, evenBrush, oddBrush), pieceRect)
                            g.DrawRectangle(outlinePen, pieceRect.X, pieceRect.Y, pieceRect.Width, pieceRect.Height)

                            Dim pieceText = piece.ToString()

                            ' A piece label is drawn only if it fits with 2 points to spare;
                            ' narrow pieces stay unlabelled.
                            If g.MeasureString(pieceText, smallFont).Width + 2 <= pieceWidth Then
                                g.DrawString(pieceText, smallFont, textBrush, pieceRect, centerFormat)
                            End If

                            offsetX += pieceWidth

                            ' A cut gap of one kerf is added after every piece except the last.
                            ' When GetLeftover() is above 0, a gap follows the last piece too,
                            ' which separates it from the hatched remainder. The cut line is drawn
                            ' in the middle of the gap.
                            If pieceIndex < bar.GetPieces().Count - 1 OrElse bar.GetLeftover() > 0 Then
                                Dim gap = kerf * unit
                                g.DrawLine(Pens.Black, offsetX + (gap / 2), y, offsetX + (gap / 2), y + barHeight)
                                offsetX += gap
                            End If
                        Next

                        ' The end point comes from this bar's own length, so shorter bars end
                        ' before the longest one.
                        Dim barEnd = (barLeft + (barLength * unit))

                        ' The hatched remainder is drawn only when there is leftover and more than
                        ' half a point remains between the last cut and the bar end.
                        If bar.GetLeftover() > 0 AndAlso (barEnd - offsetX) > 0.5 Then
                            Dim wasteRect = New RectangleF(offsetX, y, barEnd - offsetX, barHeight)
                            g.FillRectangle(wasteBrush, wasteRect)
                            g.DrawRectangle(outlinePen, wasteRect.X, wasteRect.Y, wasteRect.Width, wasteRect.Height)
                            Dim wasteText = bar.GetLeftover().ToString()

                            If g.MeasureString(wasteText, smallFont).Width + 4 <= wasteRect.Width Then
                                Dim textSize = g.MeasureString(wasteText, smallFont)
                                ' The label box is centred in the waste area and filled white so
                                ' the hatch does not run through the text.
                                Dim labelRect = New RectangleF((wasteRect.X + ((wasteRect.Width - textSize.Width) / 2)), (wasteRect.Y + ((wasteRect.Height - textSize.Height) / 2)), textSize.Width, textSize.Height)
                                g.FillRectangle(Brushes.White, labelRect)
                                g.DrawString(wasteText, smallFont, textBrush, labelRect, centerFormat)
                            End If
                        End If

                        ' The legend shows the GetLeftover() value and an empty 14×14 box at the
                        ' right edge of each bar.
                        Dim legendLeft = area.Right - legendWidth + 8
                        g.DrawString(Translation.Translate(StringTable.Bc()) & StringTable.au() & bar.GetLeftover().ToString(), smallFont, textBrush, New RectangleF(legendLeft, y, legendWidth - 30, barHeight), leftFormat)
                        g.DrawRectangle(outlinePen, area.Right - 16, y + 4, 14, 14)
                        y += barHeight + 8
                        _resultIndex += 1
                        _hasContent = True
                    End While
                End Using
            End If

            ' Execution reaches here only after every section has finished, so this page is the
            ' last.
            Me.DrawPageFooter(g, area, smallFont, gridPen)
            e.HasMorePages = False
        Finally
            titleFont.Dispose()
            headerFont.Dispose()
            boldFont.Dispose()
            textFont.Dispose()
            smallFont.Dispose()
            gridPen.Dispose()
            headerBrush.Dispose()
            centerFormat.Dispose()
            leftFormat.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Null or unnamed columns never count as piece columns; any other name is matched against a
    ''' pattern, ignoring case.
    ''' </summary>
    Private Function IsPieceColumn(column As System.Windows.Forms.DataGridViewColumn) As Boolean
        If column Is Nothing OrElse String.IsNullOrEmpty(column.Name) Then
            Return False
        End If

        Return Regex.IsMatch(column.Name, StringTable.GetCachedString4248(), RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' Non-piece columns, or names the pattern does not match, keep their header text. Otherwise
    ''' the title is a language-dependent prefix plus the matched part of the name.
    ''' </summary>
    Private Function GetColumnTitle(column As System.Windows.Forms.DataGridViewColumn) As String
        If Not Me.IsPieceColumn(column) Then
            Return column.HeaderText
        End If

        ' This match uses a different pattern from IsPieceColumn and is case-sensitive, so a piece
        ' column can still fail it and keep its header text.
        Dim match = Regex.Match(column.Name, StringTable.GetCachedString4170())

        If Not match.Success Then
            Return column.HeaderText
        End If

        Dim prefix As String

        ' A missing language code is replaced by StringTable.aG before it is lowercased; two codes
        ' share one case, two cases give the same prefix, and unknown codes take the Else prefix.
        Select Case If(RegistrySettings.LanguageCode, StringTable.aG()).ToLowerInvariant()
            Case StringTable.aH()
                prefix = StringTable.GetCachedString4249()
            Case StringTable.ah2(), StringTable.aI()
                prefix = StringTable.GetCachedString4250()
            Case StringTable.ai2()
                prefix = StringTable.GetCachedString4251()
            Case StringTable.aJ()
                prefix = StringTable.GetCachedString4252()
            Case StringTable.aj2()
                prefix = StringTable.GetCachedString4251()
            Case Else
                prefix = StringTable.GetCachedString4253()
        End Select

        Return prefix & match.Value
    End Function

    ''' <summary>
    ''' The rule is drawn at area.Bottom - 15 across the margin width, and the page number is
    ''' right-aligned in a 14-high band starting at area.Bottom - 12.
    ''' </summary>
    Private Sub DrawPageFooter(g As Graphics, area As Rectangle, footerFont As Font, linePen As Pen)
        Dim footerY As Single = area.Bottom - 12
        g.DrawLine(linePen, area.Left, footerY - 3, area.Right, footerY - 3)
        Dim rightFormat As New StringFormat() With {
            .Alignment = StringAlignment.Far,
            .LineAlignment = StringAlignment.Center
        }

        Try
            g.DrawString(Translation.Translate(StringTable.BJ2()) & StringTable.k() & _pageNumber.ToString(), footerFont, Brushes.DimGray, New RectangleF(area.Left, footerY, area.Width, 14), rightFormat)
        Finally
            ' Only the StringFormat made here is disposed; the font and pen belong to the caller.
            rightFormat.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loaded records take precedence over the grid. Otherwise the rows are read again and requests
    ''' are built with the bar length and the configured chunk size.
    ''' </summary>
    Private Function BuildOffcutAllocation() As AllocationResult
        ' When _writtenRequests is set, the grid is not read; that path passes True as the second
        ' argument to Allocate, and the other passes False.
        If _writtenRequests IsNot Nothing Then
            Return AllocationResult.Allocate(_writtenRequests, True)
        End If

        ' A new Node holds only the bars from ReadRows; BuildRequests gets 0, the bar length, the
        ' minimum remnant and the value StringTable.u returns.
        Dim root As New Node()
        root.GetBars().AddRange(Me.ReadRows())
        Return AllocationResult.Allocate(StockPlanner.BuildRequests(root, 0, GetBarLength(), RegistrySettings.MinimumRemnant, StringTable.u()), False)
    End Function

    ''' <summary>
    ''' A report is plain only when it is not saved, no result flag is set, and no result is kept
    ''' from a stock list.
    ''' </summary>
    Private Function IsPlainReport(result As AllocationResult) As Boolean
        Return Not result.IsSaved AndAlso Not _hasResults AndAlso String.IsNullOrEmpty(_keptStockListPath)
    End Function

    Private Function GetOffcutNote(result As AllocationResult) As String
        ' The note appears only on a plain report that keeps some offcuts.
        If Not Me.IsPlainReport(result) OrElse result.KeptTotal = 0 Then
            Return StringTable.u()
        End If

        Return Translation.Translate(StringTable.DT())
    End Function

    ''' <summary>
    ''' Returns one of three subtitles; the plain-report text and the last fallback both include
    ''' RegistrySettings.MinimumRemnant.
    ''' </summary>
    Private Function GetKeptOffcutsTitle(result As AllocationResult) As String
        ' A saved result is checked first, so its subtitle wins even when the other conditions
        ' also hold.
        If result.IsSaved Then
            Return Translation.Translate(StringTable.Fu()) & StringTable.GetCachedString4168() & Translation.Translate(StringTable.Fz()) & StringTable.CachedString1067
        End If

        If Me.IsPlainReport(result) Then
            ' The minimum remnant is placed into the translated text through String.Format, so
            ' that text must hold a {0} placeholder.
            Return String.Format(Translation.Translate(StringTable.DS()), RegistrySettings.MinimumRemnant)
        End If

        Return Translation.Translate(StringTable.Fu()) & StringTable.GetCachedString4168() & Translation.Translate(StringTable.fa()) & StringTable.GetCachedString4254() & RegistrySettings.MinimumRemnant.ToString() & StringTable.GetCachedString4220()
    End Function

    Private Function GetOffcutSummaryLine(result As AllocationResult) As String
        ' The first total is the sum of kept and waste, so the three figures always add
        ' up.
        Return Translation.Translate(StringTable.Fw()) & StringTable.au() & (result.KeptTotal + result.WasteTotal).ToString() & StringTable.k() & Translation.Translate(StringTable.aV2()) & StringTable.CachedString1066 & Translation.Translate(StringTable.Fx()) & StringTable.k() & result.KeptTotal.ToString() & StringTable.k() & Translation.Translate(StringTable.aV2()) & StringTable.GetCachedString4255() & Translation.Translate(StringTable.Fy()) & StringTable.k() & result.WasteTotal.ToString() & StringTable.k() & Translation.Translate(StringTable.aV2()) & StringTable.CachedString1067
    End Function
End Class
