Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Security
Imports System.Text
Imports App.Text

Friend Module WorkbookBuilder
    Private Const AccentColor As String = "4D7C0F"
    Private Const AccentDarkColor As String = "3F6212"
    Private Const TextColor As String = "0F1A24"
    Private Const MutedTextColor As String = "5A6774"
    Private Const PanelColor As String = "F4F6F8"
    Private Const PanelAltColor As String = "EBEFF3"
    Private Const StripeColor As String = "F8FAFB"
    Private Const AccentLightColor As String = "EEF5E3"
    Private Const BorderColor As String = "DCE2E8"
    Private Const WarningLightColor As String = "FBE9E6"
    Private Const BarColumns As Integer = 100
    Private ReadOnly SpreadsheetNamespace As XNamespace = StringTable.GetCachedString987()
    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Palette As String() = {StringTable.GetCachedString988(), StringTable.GetCachedString989(), StringTable.GetCachedString990(), StringTable.GetCachedString991(), StringTable.GetCachedString992(), StringTable.GetCachedString993(), StringTable.GetCachedString994(), StringTable.GetCachedString995(), StringTable.GetCachedString996(), StringTable.GetCachedString997(), StringTable.GetCachedString998(), StringTable.GetCachedString999()}

    ''' <summary>
    ''' Converts a 1-based column number to letters in bijective base 26, so 1 is A, 26 is Z and
    ''' 27 is AA. Zero or a negative number gives an empty result.
    ''' </summary>
    Private Function ColumnName(ByVal n As Integer) As String
        Dim result As String = StringTable.EmptyText()

        Do While n > 0
            ' Subtracting 1 first makes 26 map to Z instead of carrying. Example: 28 gives
            ' remainder 1 (B) and n becomes 1, then remainder 0 (A), so the result is AB.
            Dim remainder As Integer = (n - 1) Mod 26
            result = ChrW(65 + remainder) & result
            n = (n - remainder - 1) \ 26
        Loop

        Return result
    End Function
    Private Function CellRef(ByVal column As Integer, ByVal row As Integer) As String
        Return ColumnName(column) & row.ToString(Invariant)
    End Function
    Private Function Localize(ByVal key As String) As String
        Return Translation.Translate(key)
    End Function
    ''' <summary>
    ''' Shown figures use the current culture, unlike numeric cell values, which are stored in
    ''' the invariant culture.
    ''' </summary>
    Private Function FormatAmount(ByVal value As Long) As String
        Return value.ToString(StringTable.GetCachedString1000(), CultureInfo.CurrentCulture) & StringTable.AmountSuffix()
    End Function

    ''' <summary>
    ''' Both sheets are built before the file is touched, so an exception while building leaves
    ''' any existing file unchanged.
    ''' </summary>
    Friend Sub SaveWorkbook(ByVal path As String, ByVal entry As RecordEntry)
        Dim styles As New StyleSheet()
        Dim summary As SheetBuilder = BuildSummarySheet(entry, styles)
        ' The sheets share one StyleSheet, so every style number they store points into the
        ' same list. The styles part must therefore be produced after both sheets are built.
        Dim chart As SheetBuilder = BuildChartSheet(entry, styles)

        ' ZipFile.Open in Create mode does not overwrite an existing file, so an old workbook
        ' is deleted first.
        If File.Exists(path) Then
            File.Delete(path)
        End If

        Using archive As ZipArchive = ZipFile.Open(path, ZipArchiveMode.Create)
            WriteEntry(archive, StringTable.GetCachedString1001(), StringTable.GetCachedString1002())
            WriteEntry(archive, StringTable.GetCachedString1003(), StringTable.GetCachedString1004())

            ' The print area runs to LastColumn + 1 to take in the narrow right margin column,
            ' and down to the last row any cell touched.
            Dim printArea As String =
                StringTable.GetCachedString1005() &
                summary.SheetName.Replace(StringTable.GetCachedString1005(), StringTable.GetCachedString1006()) &
                StringTable.GetCachedString1007() &
                ColumnName(summary.LastColumn + 1) &
                StringTable.GetCachedString1008() &
                summary.LastRow.ToString(Invariant)

            ' The names are concatenated straight into markup, so they are escaped first.
            WriteEntry(archive, StringTable.GetCachedString1009(), StringTable.GetCachedString1010() & EscapeSheetName(summary.SheetName) & StringTable.GetCachedString1011() & EscapeSheetName(chart.SheetName) & StringTable.GetCachedString1012() & EscapeDefinedName(printArea) & StringTable.GetCachedString1013())
            WriteEntry(archive, StringTable.GetCachedString1014(), StringTable.GetCachedString1015())
            WriteEntry(archive, StringTable.GetCachedString1016(), summary.ToWorksheetXml(True, True))
            WriteEntry(archive, StringTable.GetCachedString1017(), chart.ToWorksheetXml(True, False))
            WriteEntry(archive, StringTable.GetCachedString1018(), styles.ToStylesXml())
        End Using
    End Sub
    ''' <summary>
    ''' Content is written without a byte order mark. Disposing the writer closes the entry
    ''' stream, which must happen before the next CreateEntry because a Create-mode archive
    ''' allows only one open entry.
    ''' </summary>
    Private Sub WriteEntry(ByVal archive As ZipArchive, ByVal name As String, ByVal content As String)
        Dim zipEntry As ZipArchiveEntry = archive.CreateEntry(name, CompressionLevel.Optimal)

        Using writer As StreamWriter = New StreamWriter(zipEntry.Open(), New UTF8Encoding(False))
            writer.Write(content)
        End Using
    End Sub

    Private Function EscapeSheetName(ByVal text As String) As String
        Return SecurityElement.Escape(If(text, StringTable.EmptyText()))
    End Function
    Private Function EscapeDefinedName(ByVal text As String) As String
        Return SecurityElement.Escape(If(text, StringTable.EmptyText()))
    End Function
    Private Function SanitizeSheetName(ByVal name As String) As String
        Dim result As String = name

        For Each invalid As Char In StringTable.GetCachedString1019()
            result = result.Replace(invalid, "-"c)
        Next

        ' Sheet names are limited to 31 characters, so longer names are cut.
        Return If(result.Length <= 31, result, result.Substring(0, 31))
    End Function

    Private Function BuildSummarySheet(ByVal entry As RecordEntry, ByVal styles As StyleSheet) As SheetBuilder
        Dim sheet As New SheetBuilder(SanitizeSheetName(Localize(StringTable.SummarySheetKey())))
        sheet.FooterText = entry.OrderNumber

        Dim records As List(Of Record) = entry.Bars
        Dim minimumPieceColumns As Integer = 1
        ' Enumerable.Max throws on an empty list, so an empty record list counts as width 1.
        Dim mostPieces As Integer = If(records.Count = 0, 1, records.Max(Function(rec) rec.GetPieces().Count))
        Dim pieceColumns As Integer = Math.Max(minimumPieceColumns, mostPieces)
        ' A minimum of 18 columns keeps the header, cards and tables from overlapping.
        ' Example: 3 pieces give 18 columns and 15 pieces give 22. Piece columns run from 7
        ' to lastColumn - 1, which is never fewer than pieceColumns.
        Dim lastColumn As Integer = Math.Max(7 + pieceColumns, 18)
        Dim totalColumn As Integer = lastColumn
        sheet.ColumnWidths(1) = 2.0
        sheet.ColumnWidths(2) = 8.0
        sheet.ColumnWidths(3) = 8.0
        sheet.ColumnWidths(4) = 11.0
        sheet.ColumnWidths(5) = 9.0
        sheet.ColumnWidths(6) = 11.5

        For column As Integer = 7 To lastColumn
            sheet.ColumnWidths(column) = 8.6
        Next

        sheet.ColumnWidths(lastColumn + 1) = 2.0
        Dim cellBorder As String = StringTable.GetCachedString1020()
        Dim captionStyle As Integer = styles.GetStyleIndex(9.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023())
        sheet.SetRowHeight(1, 8.0)
        sheet.SetRowHeight(2, 30.0)
        sheet.SetText(2, 2, StringTable.ReportTitle(), styles.GetStyleIndex(16.0, True, StringTable.GetCachedString1024(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetText(2, 5, Localize(StringTable.GetCachedString800()), styles.GetStyleIndex(12.0, False, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetText(2, lastColumn, entry.Date.ToString(StringTable.GetCachedString1026(), CultureInfo.CurrentCulture), styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1027(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetRowHeight(3, 2.0)
        sheet.SetStyleRange(3, 2, lastColumn, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1028(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))

        Dim infoRows() As (String, String) = {
            (Localize(StringTable.NameCaptionKey()), entry.OrderNumber),
            (Localize(StringTable.TitleCaptionKey()), entry.OrderName),
            (Localize(StringTable.LabelCaptionKey()), entry.OrderColor)
        }

        Dim figureRows() As (String, String) = {
            (Localize(StringTable.CountCaptionKey()), FormatAmount(entry.BarLength)),
            (Localize(StringTable.IndexCaptionKey()), FormatAmount(entry.Kerf)),
            (Localize(StringTable.TotalCaptionKey()), StringTable.GetCachedString1029() & FormatAmount(entry.MinimumRemnant))
        }

        ' Rows 5 to 7 pair an info line on the left with a figure on the right. With 18
        ' columns the text merges over 4 to 13, the caption sits in 14 and the value in 16.
        For line As Integer = 0 To 2
            sheet.SetText(5 + line, 2, infoRows(line).Item1, captionStyle)
            sheet.SetText(5 + line, 4, infoRows(line).Item2, styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, True, StringTable.GetCachedString1023()))
            sheet.AddMergeRange(5 + line, 4, 5 + line, lastColumn - 5)
            sheet.SetText(5 + line, lastColumn - 4, figureRows(line).Item1, captionStyle)
            sheet.SetText(5 + line, lastColumn - 2, figureRows(line).Item2, styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        Next

        Dim row As Integer = 8

        If entry.Active Then
            sheet.SetText(row, 2, Localize(StringTable.ActiveNoticeKey()), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1030(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        End If

        If entry.StockListName <> StringTable.EmptyText() Then
            ' The path moves down to row 9 only when the active notice takes row 8.
            Dim pathRow As Integer = If(entry.Active, 9, 8)
            sheet.SetText(pathRow, 2, Localize(StringTable.PathCaptionKey()), captionStyle)
            sheet.SetText(pathRow, 4, entry.StockListName, styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, True, StringTable.GetCachedString1023()))
            sheet.AddMergeRange(pathRow, 4, pathRow, lastColumn - 5)
        End If

        Dim newBarCount As Integer = records.Where(Function(rec) Not rec.IsRemnant()).Sum(Function(rec) rec.GetCount())
        Dim remnantBarCount As Integer = records.Where(Function(rec) rec.IsRemnant()).Sum(Function(rec) rec.GetCount())
        Dim cards As New List(Of (String, String, Boolean)) From {
            (Localize(StringTable.OpenSumCaptionKey()), newBarCount.ToString(Invariant) & StringTable.SpaceText() & Localize(StringTable.UnitKey()), True),
            (Localize(StringTable.ActiveSumCaptionKey()), remnantBarCount.ToString(Invariant) & StringTable.SpaceText() & Localize(StringTable.UnitKey()), False),
            (Localize(StringTable.RatioCaptionKey()), entry.Yield.ToString(StringTable.GetCachedString1031(), CultureInfo.CurrentCulture) & StringTable.RatioSuffix(), False),
            (Localize(StringTable.SizeCaptionKey()), FormatAmount(entry.Waste), False),
            (Localize(StringTable.StepCaptionKey()), If(entry.MinimumBarCount <= 0, StringTable.GetCachedString1032(), entry.MinimumBarCount.ToString(Invariant) & StringTable.SpaceText() & Localize(StringTable.UnitKey())), False)
        }

        Dim cardRow As Integer = 10
        sheet.SetRowHeight(cardRow, 18.0)
        sheet.SetRowHeight(cardRow + 1, 26.0)
        Dim cardColumn As Integer = 2

        ' There are five cards of three columns each, starting at column 2: 2-4, 5-7, 8-10,
        ' 11-13 and 14-16. Only a card with Item3 set gets the highlight colours.
        For Each card As (String, String, Boolean) In cards
            Dim cardEnd As Integer = cardColumn + 2
            Dim cardFill As String = If(card.Item3, StringTable.GetCachedString1034(), StringTable.GetCachedString1033())
            Dim cardBorder As String = StringTable.GetCachedString1035()
            sheet.SetStyleRange(cardRow, cardColumn, cardEnd - 1, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, cardFill, StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            sheet.SetStyleRange(cardRow + 1, cardColumn, cardEnd - 1, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, cardFill, StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            ' Only the last column of each card gets the border style.
            sheet.SetStyle(cardRow, cardEnd, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, cardFill, cardBorder, StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            sheet.SetStyle(cardRow + 1, cardEnd, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, cardFill, cardBorder, StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            sheet.SetText(cardRow, cardColumn, card.Item1, styles.GetStyleIndex(9.0, False, If(card.Item3, StringTable.GetCachedString1024(), StringTable.GetCachedString1021()), False, cardFill, StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, True, StringTable.GetCachedString1023()))
            sheet.SetText(cardRow + 1, cardColumn, card.Item2, styles.GetStyleIndex(16.0, True, If(card.Item3, StringTable.GetCachedString1024(), StringTable.GetCachedString1025()), False, cardFill, StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, True, StringTable.GetCachedString1023()))
            sheet.AddMergeRange(cardRow, cardColumn, cardRow, cardEnd)
            sheet.AddMergeRange(cardRow + 1, cardColumn, cardRow + 1, cardEnd)
            cardColumn = cardEnd + 1
        Next

        row = cardRow + 3
        sheet.SetText(row, 2, Localize(StringTable.DetailsHeadingKey()), styles.GetStyleIndex(13.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetText(row, 6, Localize(StringTable.GetCachedString790()), styles.GetStyleIndex(9.0, False, StringTable.GetCachedString1021(), True, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        row += 1
        Dim headerBorder As String = StringTable.GetCachedString1036()
        Dim headerStyle As Integer = styles.GetStyleIndex(9.0, True, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1037(), headerBorder, StringTable.GetCachedString1038(), 0, True, StringTable.GetCachedString1023())
        Dim headers As New List(Of String) From {
            StringTable.GetCachedString1039(),
            Localize(StringTable.GetCachedString785()),
            Localize(StringTable.CountCaptionKey()),
            Localize(StringTable.GetCachedString802()),
            Localize(StringTable.GetCachedString804())
        }

        For pieceNumber As Integer = 1 To pieceColumns
            headers.Add(Localize(StringTable.GetCachedString775()) & StringTable.SpaceText() & pieceNumber.ToString(Invariant))
        Next

        For index As Integer = 0 To headers.Count - 1
            sheet.SetText(row, 2 + index, headers(index), headerStyle)
        Next

        sheet.SetStyleRange(row, 2 + headers.Count, totalColumn - 1, headerStyle)
        sheet.SetText(row, totalColumn, Localize(StringTable.GetCachedString779()), headerStyle)
        sheet.SetRowHeight(row, 20.0)

        For index As Integer = 0 To records.Count - 1
            row += 1
            Dim current As Record = records(index)
            ' Odd indexes, which are the 2nd, 4th and later rows, get the stripe fill.
            Dim stripe As String = If(index Mod 2 = 1, StringTable.GetCachedString1040(), StringTable.EmptyText())
            Dim cellStyle As Integer = styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, stripe, cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023())
            Dim amountStyle As Integer = styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, stripe, cellBorder, StringTable.GetCachedString1038(), 3, False, StringTable.GetCachedString1023())
            sheet.SetDecimal(row, 2, index + 1, cellStyle)
            sheet.SetDecimal(row, 3, current.GetCount(), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1025(), False, stripe, cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))
            ' Records without a length show entry.BarLength, the same fallback the chart uses.
            sheet.SetDecimal(row, 4, If(current.GetLength() > 0, current.GetLength(), entry.BarLength), amountStyle)

            If current.IsRemnant() Then
                sheet.SetText(row, 5, Localize(StringTable.GetCachedString814()), styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1024(), False, stripe, cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))
            Else
                sheet.SetText(row, 5, Localize(StringTable.GetCachedString812()), cellStyle)
            End If

            ' The colour test uses the remainder clamped at zero, while the cell shows
            ' GetLeftover unchanged. The chart uses the same comparison with entry.MinimumRemnant
            ' for its remainder kind and caption colour.
            Dim remainder As Integer = Math.Max(0, current.GetLeftover())
            sheet.SetDecimal(row, 6, current.GetLeftover(), styles.GetStyleIndex(10.0, False, If(remainder > entry.MinimumRemnant, StringTable.GetCachedString1024(), StringTable.GetCachedString1021()), False, stripe, cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))

            For column As Integer = 7 To totalColumn - 1
                Dim pieceIndex As Integer = column - 7

                If pieceIndex < current.GetPieces().Count Then
                    sheet.SetDecimal(row, column, current.GetPieces()(pieceIndex), cellStyle)
                Else
                    ' Unused piece columns are still styled so the borders and stripes run
                    ' across the whole row.
                    sheet.SetStyle(row, column, cellStyle)
                End If
            Next

            sheet.SetText(row, totalColumn, StringTable.GetCachedString1041(), cellStyle)
            sheet.SetRowHeight(row, 18.0)
        Next

        row += 1
        Dim totalStyle As Integer = styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1037(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023())
        sheet.SetStyleRange(row, 2, lastColumn, totalStyle)
        sheet.SetText(row, 2, Localize(StringTable.GetCachedString794()), totalStyle)
        sheet.SetDecimal(row, 3, records.Sum(Function(rec) rec.GetCount()), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1037(), StringTable.EmptyText(), StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))
        Dim requiredTotal As Integer = entry.PieceTotals.Sum(Function(range) range.Value)
        sheet.SetText(row, 7, requiredTotal.ToString(Invariant) & StringTable.SpaceText() & Localize(StringTable.GetCachedString808()) & StringTable.GetCachedString1042() & entry.TotalSummary, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1021(), False, StringTable.GetCachedString1037(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetRowHeight(row, 18.0)
        ' Two blank rows come before the tables heading. The row just above it goes into
        ' RowBreaks, which ToWorksheetXml writes as a break entry.
        row += 3
        sheet.RowBreaks.Add(row - 1)
        sheet.SetText(row, 2, Localize(StringTable.GetCachedString786()), styles.GetStyleIndex(13.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        row += 1
        Dim tables() As (String, List(Of KeyValuePair(Of Integer, Integer)), Boolean) = {
            (Localize(StringTable.PairsHeadingKey()), entry.UsedRemnants, True),
            (entry.KeptOffcutsTitle, entry.Offcuts.GetPrimaryPairs(), True),
            (Localize(StringTable.SecondaryPairsHeadingKey()), entry.Offcuts.GetSecondaryPairs(), False)
        }

        ' The three tables sit side by side, each five columns wide with one gap column
        ' between. The last spans columns 14 to 18, inside the 18-column minimum.
        Dim tableColumns() As Integer = {2, 8, 14}
        ' Sum rows go below the longest table so all three line up. The minimum of 1 keeps
        ' room for the placeholder an empty table shows.
        Dim tableRows As Integer = Math.Max(1, tables.Max(Function(table) table.Item2.Count))

        For tableIndex As Integer = 0 To 2
            Dim tableColumn As Integer = tableColumns(tableIndex)
            Dim highlighted As Boolean = tables(tableIndex).Item3
            styles.GetStyleIndex(10.0, True, If(highlighted, StringTable.GetCachedString1024(), StringTable.GetCachedString1021()), False, If(highlighted, StringTable.GetCachedString1034(), StringTable.GetCachedString1037()), StringTable.GetCachedString1043() & If(highlighted, StringTable.GetCachedString1028(), StringTable.GetCachedString1021()), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023())
            Dim titleStyle As Integer = styles.GetStyleIndex(10.0, True, If(highlighted, StringTable.GetCachedString1024(), StringTable.GetCachedString1021()), False, If(highlighted, StringTable.GetCachedString1034(), StringTable.GetCachedString1037()), StringTable.GetCachedString1043() & If(highlighted, StringTable.GetCachedString1028(), StringTable.GetCachedString1021()), StringTable.GetCachedString1022(), 0, True, StringTable.GetCachedString1023())
            sheet.SetStyleRange(row, tableColumn, tableColumn + 4, titleStyle)
            sheet.SetText(row, tableColumn, tables(tableIndex).Item1, titleStyle)
            sheet.AddMergeRange(row, tableColumn, row, tableColumn + 4)
            Dim subHeaderStyle As Integer = styles.GetStyleIndex(9.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.GetCachedString1044(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023())
            sheet.SetStyleRange(row + 1, tableColumn, tableColumn + 4, subHeaderStyle)
            sheet.SetText(row + 1, tableColumn, Localize(StringTable.GetCachedString810()), subHeaderStyle)
            sheet.SetText(row + 1, tableColumn + 4, Localize(StringTable.UnitKey()), styles.GetStyleIndex(9.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.GetCachedString1044(), StringTable.GetCachedString1027(), 0, False, StringTable.GetCachedString1023()))
            Dim pairs As List(Of KeyValuePair(Of Integer, Integer)) = tables(tableIndex).Item2

            If pairs.Count = 0 Then
                sheet.SetText(row + 2, tableColumn, StringTable.GetCachedString1032(), styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            End If

            For pairIndex As Integer = 0 To pairs.Count - 1
                Dim pairRow As Integer = row + 2 + pairIndex
                sheet.SetStyleRange(pairRow, tableColumn, tableColumn + 4, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
                sheet.SetDecimal(pairRow, tableColumn, pairs(pairIndex).Key, styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1022(), 3, False, StringTable.GetCachedString1023()))
                sheet.AddMergeRange(pairRow, tableColumn, pairRow, tableColumn + 1)
                sheet.SetDecimal(pairRow, tableColumn + 4, pairs(pairIndex).Value, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1027(), 0, False, StringTable.GetCachedString1023()))
            Next

            Dim sumRow As Integer = row + 2 + tableRows
            Dim sumStyle As Integer = styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.GetCachedString1045(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023())
            sheet.SetStyleRange(sumRow, tableColumn, tableColumn + 4, sumStyle)
            sheet.SetText(sumRow, tableColumn, Localize(StringTable.SumCaptionKey()), sumStyle)
            sheet.SetDecimal(sumRow, tableColumn + 4, pairs.Sum(Function(pair) pair.Value), styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.GetCachedString1045(), StringTable.GetCachedString1027(), 0, False, StringTable.GetCachedString1023()))
        Next

        ' Skips the title and subheader rows, the table rows, the sum row and two blank rows.
        row += 2 + tableRows + 1 + 2
        sheet.SetText(row, 2, Localize(StringTable.GetCachedString781()), styles.GetStyleIndex(13.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        row += 1
        Dim coverageHeaders() As String = {Localize(StringTable.GetCachedString792()), Localize(StringTable.GetCachedString783()), Localize(StringTable.GetCachedString796())}
        Dim headerIndex As Integer = 0

        ' Three headers are written, two columns each: 2-3, 4-5 and 6-7.
        Do
            sheet.SetStyleRange(row, 2 + headerIndex * 2, 3 + headerIndex * 2, headerStyle)
            sheet.SetText(row, 2 + headerIndex * 2, coverageHeaders(headerIndex), headerStyle)
            sheet.AddMergeRange(row, 2 + headerIndex * 2, row, 3 + headerIndex * 2)
            headerIndex += 1
        Loop While headerIndex <= 2

        ' For each piece length, this adds up the counts of the records containing it, once per
        ' occurrence. Example: a record of count 3 containing 1200 twice adds 6 to
        ' produced(1200).
        Dim produced As New Dictionary(Of Integer, Integer)

        For Each current As Record In records
            For Each piece As Integer In current.GetPieces()
                If produced.ContainsKey(piece) Then
                    produced(piece) += current.GetCount()
                Else
                    produced(piece) = current.GetCount()
                End If
            Next
        Next

        ' Keys are listed largest first. A key that no record produces counts as 0 covered.
        For Each range As KeyValuePair(Of Integer, Integer) In entry.PieceTotals.OrderByDescending(Function(pair) pair.Key)
            row += 1
            Dim covered As Integer = 0
            produced.TryGetValue(range.Key, covered)
            sheet.SetStyleRange(row, 2, 7, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            sheet.SetDecimal(row, 2, range.Key, styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1038(), 3, False, StringTable.GetCachedString1023()))
            sheet.AddMergeRange(row, 2, row, 3)
            sheet.SetDecimal(row, 4, range.Value, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))
            sheet.AddMergeRange(row, 4, row, 5)

            ' Full coverage shows a fixed mark, and a shortfall shows the produced count in
            ' the notice colour.
            If covered >= range.Value Then
                sheet.SetText(row, 6, StringTable.GetCachedString1046(), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1028(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))
            Else
                sheet.SetText(row, 6, covered.ToString(Invariant), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1030(), False, StringTable.EmptyText(), cellBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023()))
            End If

            sheet.AddMergeRange(row, 6, row, 7)
        Next

        row += 2
        Dim remarks As New List(Of String)

        ' The format receives Step as argument 0 and newBarCount as argument 1.
        If entry.MinimumBarCount > 0 Then
            remarks.Add(String.Format(Localize(StringTable.GetCachedString711()), entry.MinimumBarCount, newBarCount))
        End If

        If entry.OffcutNote <> StringTable.EmptyText() Then
            remarks.Add(entry.OffcutNote)
        End If

        remarks.Add(Localize(StringTable.FooterNoteKey()))

        For Each remark As String In remarks
            sheet.SetText(row, 2, StringTable.GetCachedString1047() & remark, styles.GetStyleIndex(9.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            row += 1
        Next

        If entry.EndTrimText <> StringTable.EmptyText() Then
            sheet.SetText(row, 2, StringTable.GetCachedString1047() & entry.EndTrimText, styles.GetStyleIndex(10.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            row += 1
        End If

        row += 1
        sheet.SetRowHeight(row, 2.0)
        sheet.SetStyleRange(row, 2, lastColumn, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1048(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetText(row + 1, 2, Localize(StringTable.GetCachedString798()) & StringTable.GetCachedString1049(), styles.GetStyleIndex(8.0, False, StringTable.GetCachedString1021(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        ' LastColumn is pinned to the layout width, so the print area ends one column past it.
        sheet.LastColumn = lastColumn
        Return sheet
    End Function
    Private Function BuildChartSheet(ByVal entry As RecordEntry, ByVal styles As StyleSheet) As SheetBuilder
        Dim sheet As New SheetBuilder(SanitizeSheetName(Localize(StringTable.GetCachedString788())))
        sheet.FooterText = entry.OrderNumber

        Dim records As List(Of Record) = entry.Bars
        Dim firstBarColumn As Integer = 3
        ' There are 100 bar columns, each 1.4 wide, followed by one narrow gap column and then
        ' the caption column.
        Dim lastBarColumn As Integer = firstBarColumn + BarColumns - 1
        Dim labelColumn As Integer = lastBarColumn + 2
        Dim lastColumn As Integer = labelColumn + 6
        sheet.ColumnWidths(1) = 2.0
        sheet.ColumnWidths(2) = 7.0

        For column As Integer = firstBarColumn To lastBarColumn
            sheet.ColumnWidths(column) = 1.4
        Next

        sheet.ColumnWidths(lastBarColumn + 1) = 2.0
        sheet.ColumnWidths(labelColumn) = 10.0
        sheet.SetRowHeight(2, 28.0)
        sheet.SetText(2, 2, StringTable.ReportTitle(), styles.GetStyleIndex(16.0, True, StringTable.GetCachedString1024(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetText(2, 14, Localize(StringTable.GetCachedString777()) & StringTable.GetCachedString1042() & entry.OrderNumber & StringTable.GetCachedString1042() & Localize(StringTable.TotalCountCaptionKey()) & StringTable.SpaceText() & FormatAmount(entry.BarLength), styles.GetStyleIndex(11.0, False, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.SetRowHeight(3, 2.0)
        sheet.SetStyleRange(3, 2, lastColumn, styles.GetStyleIndex(10.0, False, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1028(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))

        If entry.Active Then
            sheet.SetText(4, 2, Localize(StringTable.ActiveNoticeKey()), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1030(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        End If

        ' Enumerable.Max throws on an empty list, so the scale step below must not run without
        ' records.
        If records.Count = 0 Then
            Return sheet
        End If

        ' The longest length maps to 100 columns. Records without a length use entry.BarLength, the
        ' same fallback as the bar loop and the summary table. Example: a longest length of
        ' 6000 gives scale 60, so a 3000 bar gets 50 columns.
        Dim scale As Double = records.Max(Function(rec) If(rec.GetLength() > 0, rec.GetLength(), entry.BarLength)) / BarColumns
        ' Colours follow the distinct piece lengths sorted largest first, so a value has the
        ' same colour on every bar. After 12 values the palette repeats, and the 13th value
        ' shares the first colour.
        Dim pieceLengths As List(Of Integer) = records.SelectMany(Function(rec) rec.GetPieces()).Distinct().OrderByDescending(Function(value) value).ToList()
        Dim pieceColors As New Dictionary(Of Integer, String)

        For index As Integer = 0 To pieceLengths.Count - 1
            pieceColors(pieceLengths(index)) = Palette(index Mod Palette.Length)
        Next

        Dim barBorder As String = StringTable.GetCachedString1050()
        Dim row As Integer = 6

        For Each current As Record In records
            Dim length As Integer = If(current.GetLength() > 0, current.GetLength(), entry.BarLength)
            ' CInt rounds to nearest with ties to even. Clamping to 1..100 gives every record
            ' a visible bar that stays within the bar columns.
            Dim barWidth As Integer = Math.Min(BarColumns, Math.Max(1, CInt(length / scale)))
            Dim remainder As Integer = Math.Max(0, current.GetLeftover())
            Dim weights As New List(Of Double)
            Dim minimums As New List(Of Integer)
            Dim labels As New List(Of String)
            Dim kinds As New List(Of String)

            ' The leading entry.ReservedLength segment is added only for records that are not
            ' remnants, and only when ReservedLength is positive.
            If Not current.IsRemnant() AndAlso entry.ReservedLength > 0 Then
                weights.Add(entry.ReservedLength)
                minimums.Add(0)
                labels.Add(StringTable.EmptyText())
                kinds.Add(StringTable.GetCachedString1051())
            End If

            For pieceIndex As Integer = 0 To current.GetPieces().Count - 1
                ' entry.Kerf is added to each piece's weight except the last, and to the
                ' last as well when a remainder segment follows. This puts the gap between
                ' neighbouring segments. Example: pieces 1000 and 1000 with Index 3 and
                ' remainder 500 weigh 1003, 1003 and 500.
                Dim withGap As Boolean = pieceIndex < current.GetPieces().Count - 1 OrElse remainder > 0
                weights.Add(current.GetPieces()(pieceIndex) + If(withGap, entry.Kerf, 0))
                ' The minimum is the label length plus one column, so 1250 asks for 5 columns.
                minimums.Add(current.GetPieces()(pieceIndex).ToString(Invariant).Length + 1)
                labels.Add(current.GetPieces()(pieceIndex).ToString(Invariant))
                kinds.Add(StringTable.GetCachedString1052() & current.GetPieces()(pieceIndex).ToString(Invariant))
            Next

            ' When the labels cannot fit, runs of equal pieces collapse into one segment with
            ' their summed weight and the run length appended to the label. Example: three
            ' pieces of 1250 become one segment of triple weight, labelled 1250 followed by
            ' the repeat suffix and 3.
            If minimums.Sum() > barWidth Then
                Dim mergedWeights As New List(Of Double)
                Dim mergedMinimums As New List(Of Integer)
                Dim mergedLabels As New List(Of String)
                Dim mergedKinds As New List(Of String)
                Dim position As Integer = 0

                Do While position < weights.Count
                    ' Only piece kinds are merged, and the leading segment keeps its place.
                    ' Runs match on the whole kind string, so only identical values join.
                    If Not kinds(position).StartsWith(StringTable.GetCachedString1052(), StringComparison.Ordinal) Then
                        mergedWeights.Add(weights(position))
                        mergedMinimums.Add(minimums(position))
                        mergedLabels.Add(labels(position))
                        mergedKinds.Add(kinds(position))
                        position += 1
                    Else
                        Dim runEnd As Integer = position
                        Dim runWeight As Double = 0

                        Do While runEnd < weights.Count AndAlso kinds(runEnd) = kinds(position)
                            runWeight += weights(runEnd)
                            runEnd += 1
                        Loop

                        Dim firstLabel As String = labels(position)
                        Dim repeatSuffix As String = If(runEnd - position <= 1, StringTable.EmptyText(), StringTable.GetCachedString1053() & (runEnd - position).ToString(Invariant))
                        Dim runLabel As String = firstLabel & repeatSuffix
                        mergedWeights.Add(runWeight)
                        mergedMinimums.Add(runLabel.Length + 1)
                        mergedLabels.Add(runLabel)
                        mergedKinds.Add(kinds(position))
                        position = runEnd
                    End If
                Loop

                weights = mergedWeights
                minimums = mergedMinimums
                labels = mergedLabels
                kinds = mergedKinds
            End If

            ' The remainder segment is added after merging, so it is never folded into a run.
            ' It has no minimum and no label.
            If remainder > 0 Then
                weights.Add(remainder)
                minimums.Add(0)
                labels.Add(StringTable.EmptyText())
                kinds.Add(If(remainder > entry.MinimumRemnant, StringTable.GetCachedString1055(), StringTable.GetCachedString1054()))
            End If

            ' widths has one entry per kind, in the same order, so widths(segment) and
            ' kinds(segment) describe the same segment.
            Dim widths As Integer() = DistributeWidths(weights, minimums, barWidth)
            sheet.SetRowHeight(row, 22.0)
            sheet.SetText(row, 2, current.GetCount().ToString(Invariant) & StringTable.RankSuffix(), styles.GetStyleIndex(11.0, True, StringTable.GetCachedString1025(), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1027(), 0, False, StringTable.GetCachedString1023()))
            Dim nextColumn As Integer = firstBarColumn

            For segment As Integer = 0 To widths.Length - 1
                If widths(segment) > 0 AndAlso nextColumn <= lastBarColumn Then
                    ' The widths can sum above barWidth, which is at most 100. Each segment is
                    ' therefore clipped at lastBarColumn, and segments that start past it are
                    ' dropped.
                    Dim segmentEnd As Integer = Math.Min(nextColumn + widths(segment) - 1, lastBarColumn)
                    Dim kind As String = kinds(segment)
                    Dim segmentStyle As Integer

                    Select Case kind
                        Case StringTable.GetCachedString1051()
                            segmentStyle = styles.GetStyleIndex(8.0, False, StringTable.GetCachedString1025(), False, StringTable.GetCachedString1056(), barBorder, StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1057())
                        Case StringTable.GetCachedString1054()
                            segmentStyle = styles.GetStyleIndex(8.0, False, StringTable.GetCachedString1021(), False, StringTable.GetCachedString1058(), barBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023())
                        Case StringTable.GetCachedString1055()
                            segmentStyle = styles.GetStyleIndex(8.0, False, StringTable.GetCachedString1021(), False, StringTable.GetCachedString1037(), barBorder, StringTable.GetCachedString1038(), 0, False, StringTable.GetCachedString1023())
                        Case Else
                            ' Substring(1) drops exactly one character, so the piece-kind
                            ' prefix must stay one character long. The other three kinds must
                            ' never equal a piece kind. pieceColors holds every piece length
                            ' because it was built from the same records.
                            Dim pieceLength As Integer = Integer.Parse(kind.Substring(1), Invariant)
                            segmentStyle = styles.GetStyleIndex(9.0, True, StringTable.GetCachedString1025(), False, pieceColors(pieceLength), barBorder & StringTable.CachedString1059, StringTable.GetCachedString1038(), 0, True, StringTable.GetCachedString1023())
                    End Select

                    For cell As Integer = nextColumn To segmentEnd
                        sheet.SetStyle(row, cell, segmentStyle)
                    Next

                    If labels(segment) <> StringTable.EmptyText() Then
                        ' The label goes in the first cell because a merged range shows its
                        ' top-left value.
                        sheet.SetText(row, nextColumn, labels(segment), segmentStyle)
                    End If

                    sheet.AddMergeRange(row, nextColumn, row, segmentEnd)
                    nextColumn = segmentEnd + 1
                End If
            Next

            Dim caption As String

            If remainder > 0 Then
                caption = Localize(StringTable.GetCachedString818()) & StringTable.SpaceText() & FormatAmount(remainder)
            Else
                caption = Localize(StringTable.GetCachedString806())
            End If

            If current.IsRemnant() Then
                caption &= StringTable.GetCachedString1042() & Localize(StringTable.GetCachedString816())
            End If

            sheet.SetText(row, labelColumn, caption, styles.GetStyleIndex(9.0, False, If(remainder > entry.MinimumRemnant, StringTable.GetCachedString1024(), StringTable.GetCachedString1021()), False, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
            ' Bars are two rows apart, which leaves a blank row between them.
            row += 2
        Next

        sheet.SetText(row, 2, Localize(StringTable.GetCachedString820()), styles.GetStyleIndex(9.0, False, StringTable.GetCachedString1021(), True, StringTable.EmptyText(), StringTable.EmptyText(), StringTable.GetCachedString1022(), 0, False, StringTable.GetCachedString1023()))
        sheet.LastColumn = lastColumn
        Return sheet
    End Function
    ''' <summary>
    ''' Splits total columns among the segments in proportion to their weights, giving each at
    ''' least its minimum when the minimums fit. Example: weights 1 and 9 with minimums 4 and 0
    ''' over 10 columns have exact shares 1 and 9. Widths start at 4 and 9, and the trim loop
    ''' takes three columns from the second, ending at 4 and 6.
    ''' </summary>
    Private Function DistributeWidths(ByVal weights As List(Of Double), ByVal minimums As List(Of Integer), ByVal total As Integer) As Integer()
        Dim count As Integer = weights.Count
        ' With no weights this is still a one-element array holding 0. Callers skip zero
        ' widths, so nothing is drawn.
        Dim widths As Integer() = New Integer(Math.Max(0, count - 1)) {}

        If count = 0 OrElse total <= 0 Then
            Return widths
        End If

        Dim weightSum As Double = weights.Sum()

        If weightSum <= 0 Then
            Return widths
        End If

        Dim floors As Integer() = New Integer(count - 1) {}

        For index As Integer = 0 To count - 1
            floors(index) = minimums(index)
        Next

        ' When the minimums alone exceed total, every floor drops to at most 1 so each segment
        ' can still shrink to one column. With more segments than columns the result can still
        ' sum above total, and the chart clips it at lastBarColumn.
        If floors.Sum() > total Then
            For index As Integer = 0 To count - 1
                floors(index) = Math.Min(floors(index), 1)
            Next
        End If

        Dim exact As Double() = New Double(count - 1) {}

        For index As Integer = 0 To count - 1
            exact(index) = weights(index) / weightSum * total
            ' Each width starts from its rounded-down share, raised to its floor. Only the
            ' floors can push the sum above total.
            widths(index) = Math.Max(floors(index), CInt(Math.Floor(exact(index))))
        Next

        ' One counter caps both adjustment loops together at 10000 steps.
        Dim steps As Integer = 0

        ' Takes one column at a time from the segment furthest above its exact share, never
        ' going below its floor. The loop stops early once every segment sits at its floor.
        Do While widths.Sum() > total AndAlso steps < 10000
            steps += 1
            Dim best As Integer = -1
            Dim bestExcess As Double = Double.MinValue

            For index As Integer = 0 To count - 1
                If widths(index) > floors(index) AndAlso widths(index) - exact(index) > bestExcess Then
                    bestExcess = widths(index) - exact(index)
                    best = index
                End If
            Next

            If best < 0 Then
                Exit Do
            End If

            widths(best) -= 1
        Loop

        ' Adds one column at a time to the segment furthest below its exact share, with ties
        ' going to the lowest index. Example: three equal weights over 10 columns start at 3,
        ' 3, 3 and end at 4, 3, 3.
        Do While widths.Sum() < total AndAlso steps < 10000
            steps += 1
            Dim best As Integer = 0
            Dim bestShortfall As Double = Double.MinValue

            For index As Integer = 0 To count - 1
                If exact(index) - widths(index) > bestShortfall Then
                    bestShortfall = exact(index) - widths(index)
                    best = index
                End If
            Next

            widths(best) += 1
        Loop

        Return widths
    End Function

#Region "Classes"
    ''' <summary>
    ''' Collects the fonts, fills, borders and cell formats for the styles part. A cell's style
    ''' number is its position in CellFormats, so entries are only ever appended.
    ''' </summary>
    Private NotInheritable Class StyleSheet
        Private ReadOnly Fonts As New List(Of String)
        Private ReadOnly Fills As New List(Of String)
        Private ReadOnly Borders As New List(Of String)
        Private ReadOnly CellFormats As New List(Of String)
        Private ReadOnly Cache As New Dictionary(Of String, Integer)

        ''' <summary>
        ''' Index 0 of each list is a default, so fillIndex and borderIndex 0 mean no fill and
        ''' no border. Two fills are seeded, so added fills start at index 2.
        ''' </summary>
        Public Sub New()
            Fonts.Add(FontXml(10, False, False, StringTable.GetCachedString1025()))
            Fills.Add(StringTable.GetCachedString4349())
            Fills.Add(StringTable.GetCachedString4350())
            Borders.Add(StringTable.GetCachedString4351())
            CellFormats.Add(StringTable.GetCachedString4352())
        End Sub

        Private Shared Function FontXml(ByVal size As Double, ByVal bold As Boolean, ByVal italic As Boolean, ByVal color As String) As String
            Return StringTable.GetCachedString4353() & If(bold, StringTable.GetCachedString4354(), StringTable.EmptyText()) & If(italic, StringTable.GetCachedString4355(), StringTable.EmptyText()) & StringTable.GetCachedString4356() & size.ToString(Invariant) & StringTable.GetCachedString4357() & color & StringTable.GetCachedString4358()
        End Function
        Private Shared Function AddUnique(ByVal items As List(Of String), ByVal value As String) As Integer
            Dim existing As Integer = items.IndexOf(value)

            If existing >= 0 Then
                Return existing
            End If

            items.Add(value)
            Return items.Count - 1
        End Function

        Public Function GetStyleIndex(Optional ByVal size As Double = 10.0, Optional ByVal bold As Boolean = False, Optional ByVal color As String = TextColor, Optional ByVal italic As Boolean = False,
                     Optional ByVal fill As String = "", Optional ByVal border As String = "", Optional ByVal alignment As String = "left", Optional ByVal numberFormat As Integer = 0, Optional ByVal wrap As Boolean = False,
                     Optional ByVal pattern As String = "solid") As Integer

            ' Every argument goes into the key, so equal arguments always return the same
            ' index. A new key always adds a cell format; only fonts, fills and borders are
            ' shared by content.
            Dim key As String = String.Join(StringTable.CachedString1130, size.ToString(Invariant), bold, color, italic, fill, border, alignment, numberFormat, wrap, pattern)
            Dim cached As Integer
            If Cache.TryGetValue(key, cached) Then
                Return cached
            End If

            Dim fontIndex As Integer = AddUnique(Fonts, FontXml(size, bold, italic, color))
            Dim fillIndex As Integer = 0

            If fill <> StringTable.EmptyText() Then
                If pattern = StringTable.GetCachedString1023() Then
                    fillIndex = AddUnique(Fills, StringTable.GetCachedString4359() & fill & StringTable.GetCachedString4360())
                Else
                    fillIndex = AddUnique(Fills, StringTable.GetCachedString4361() & pattern & StringTable.GetCachedString4362() & fill & StringTable.GetCachedString4363())
                End If
            End If

            Dim borderIndex As Integer = 0

            If border <> StringTable.EmptyText() Then
                Dim sides As New Dictionary(Of String, String)
                ' The spec is made of side:style:color parts separated by semicolons, and
                ' parts that do not split into three are ignored. A later part for the same
                ' side replaces an earlier one, which is how the piece segments extend
                ' barBorder.
                Dim parts As String() = border.Split(";"c)

                For Each part As String In parts
                    Dim bits As String() = part.Split(":"c)

                    If bits.Length = 3 Then
                        sides(bits(0)) = StringTable.GetCachedString4364() & SideName(bits(0)) & StringTable.GetCachedString4365() & bits(1) & StringTable.GetCachedString4366() & bits(2) & StringTable.GetCachedString4367() & SideName(bits(0)) & StringTable.GetCachedString4368()
                    End If
                Next

                Dim borderXml As New StringBuilder(StringTable.GetCachedString4369())
                ' Sides are always written in this fixed order, whatever order the spec uses.
                ' A side missing from the spec gets an empty element.
                Dim sideOrder As String() = {StringTable.GetCachedString4370(), StringTable.GetCachedString4371(), StringTable.GetCachedString4338(), StringTable.GetCachedString4372()}

                For Each side As String In sideOrder
                    borderXml.Append(If(sides.ContainsKey(side), sides(side), StringTable.GetCachedString4364() & SideName(side) & StringTable.GetCachedString4373()))
                Next

                borderXml.Append(StringTable.GetCachedString4374())
                borderIndex = AddUnique(Borders, borderXml.ToString())
            End If

            Dim format As String = StringTable.GetCachedString4375() & numberFormat.ToString(Invariant) & StringTable.GetCachedString4376() & fontIndex.ToString(Invariant) & StringTable.GetCachedString4377() & fillIndex.ToString(Invariant) & StringTable.GetCachedString4378() & borderIndex.ToString(Invariant) & StringTable.GetCachedString4379() & alignment & StringTable.GetCachedString4380() & If(wrap, StringTable.GetCachedString4381(), StringTable.EmptyText()) & StringTable.GetCachedString4382()
            CellFormats.Add(format)
            Cache(key) = CellFormats.Count - 1
            Return CellFormats.Count - 1
        End Function
        Private Shared Function SideName(ByVal side As String) As String
            Select Case side
                Case StringTable.GetCachedString4370()
                    Return StringTable.GetCachedString1022()
                Case StringTable.GetCachedString4371()
                    Return StringTable.GetCachedString1027()
                Case StringTable.GetCachedString4338()
                    Return StringTable.GetCachedString4383()
                Case Else
                    Return StringTable.GetCachedString4384()
            End Select
        End Function
        ''' <summary>
        ''' Each count is taken from the list written right after it, so the counts always
        ''' match.
        ''' </summary>
        Public Function ToStylesXml() As String
            Dim xml As New StringBuilder()
            xml.Append(StringTable.GetCachedString4385())
            xml.Append(StringTable.GetCachedString4386())
            xml.Append(StringTable.GetCachedString4387())
            xml.Append(StringTable.GetCachedString4388() & Fonts.Count.ToString(Invariant) & StringTable.GetCachedString4389() & String.Concat(Fonts) & StringTable.GetCachedString4390())
            xml.Append(StringTable.GetCachedString4391() & Fills.Count.ToString(Invariant) & StringTable.GetCachedString4389() & String.Concat(Fills) & StringTable.GetCachedString4392())
            xml.Append(StringTable.GetCachedString4393() & Borders.Count.ToString(Invariant) & StringTable.GetCachedString4389() & String.Concat(Borders) & StringTable.GetCachedString4394())
            xml.Append(StringTable.GetCachedString4395())
            xml.Append(StringTable.GetCachedString4396() & CellFormats.Count.ToString(Invariant) & StringTable.GetCachedString4389() & String.Concat(CellFormats) & StringTable.GetCachedString4397())
            xml.Append(StringTable.GetCachedString4398())
            xml.Append(StringTable.GetCachedString4399())
            Return xml.ToString()
        End Function
    End Class
    Private NotInheritable Class SheetBuilder
        Public ReadOnly SheetName As String
        ''' <summary>
        ''' Rows and cells are kept in sorted dictionaries so they come out in ascending order,
        ''' whatever order the builders fill them.
        ''' </summary>
        Private ReadOnly Cells As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, XElement))
        Private ReadOnly RowHeights As New Dictionary(Of Integer, Double)
        Public ReadOnly ColumnWidths As New SortedDictionary(Of Integer, Double)
        Public ReadOnly MergeRanges As New List(Of String)
        Public ReadOnly RowBreaks As New List(Of Integer)
        Public FooterText As String = StringTable.EmptyText()
        Public LastColumn As Integer = 1
        Public LastRow As Integer = 1

        Public Sub New(ByVal name As String)
            SheetName = name
        End Sub

        ''' <summary>
        ''' Creates the cell on first use. Every touched cell, even one that is only styled,
        ''' widens LastRow and LastColumn.
        ''' </summary>
        Private Function GetCell(ByVal row As Integer, ByVal column As Integer) As XElement
            Dim rowCells As SortedDictionary(Of Integer, XElement) = Nothing

            If Not Cells.TryGetValue(row, rowCells) Then
                rowCells = New SortedDictionary(Of Integer, XElement)
                Cells(row) = rowCells
            End If

            Dim cell As XElement = Nothing

            If Not rowCells.TryGetValue(column, cell) Then
                cell = New XElement(SpreadsheetNamespace + StringTable.GetCachedString4400(), New XAttribute(StringTable.GetCachedString4371(), CellRef(column, row)))
                rowCells(column) = cell
            End If

            LastColumn = Math.Max(LastColumn, column)
            LastRow = Math.Max(LastRow, row)
            Return cell
        End Function
        ''' <summary>
        ''' Only sets the style, so any value already in the cell stays. Callers style a range
        ''' before writing text, because a later call would replace the text cell's style.
        ''' </summary>
        Public Sub SetStyle(ByVal row As Integer, ByVal column As Integer, ByVal style As Integer)
            GetCell(row, column).SetAttributeValue(StringTable.GetCachedString4401(), style.ToString(Invariant))
        End Sub
        Public Sub SetText(ByVal row As Integer, ByVal column As Integer, ByVal text As String, ByVal style As Integer)
            Dim cell As XElement = GetCell(row, column)
            ' Clearing the nodes lets a text or number written earlier be replaced.
            cell.RemoveNodes()
            cell.SetAttributeValue(StringTable.GetCachedString4338(), StringTable.GetCachedString4402())
            cell.SetAttributeValue(StringTable.GetCachedString4401(), style.ToString(Invariant))
            Dim textElement As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4338(), If(text, StringTable.EmptyText()))
            textElement.SetAttributeValue(XNamespace.Xml + StringTable.GetCachedString4256(), StringTable.GetCachedString4403())
            cell.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4404(), textElement))
        End Sub
        Public Sub SetDecimal(ByVal row As Integer, ByVal column As Integer, ByVal value As Double, ByVal style As Integer)
            Dim cell As XElement = GetCell(row, column)
            cell.RemoveNodes()
            ' Setting the attribute to Nothing removes it, so a cell that held text becomes
            ' numeric.
            cell.SetAttributeValue(StringTable.GetCachedString4338(), Nothing)
            cell.SetAttributeValue(StringTable.GetCachedString4401(), style.ToString(Invariant))
            ' Invariant formatting keeps the decimal separator independent of the user's
            ' culture.
            cell.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4405(), value.ToString(StringTable.GetCachedString4253(), Invariant)))
        End Sub
        Public Sub SetStyleRange(ByVal row As Integer, ByVal fromColumn As Integer, ByVal toColumn As Integer, ByVal style As Integer)
            For column As Integer = fromColumn To toColumn

                ' Columns below 1 are skipped, and a range that ends before it starts writes
                ' nothing.
                If column >= 1 Then
                    SetStyle(row, column, style)
                End If
            Next
        End Sub
        Public Sub AddMergeRange(ByVal fromRow As Integer, ByVal fromColumn As Integer, ByVal toRow As Integer, ByVal toColumn As Integer)
            ' Single-cell ranges are not recorded.
            If toColumn > fromColumn OrElse toRow > fromRow Then
                MergeRanges.Add(CellRef(fromColumn, fromRow) & StringTable.RangeSeparator() & CellRef(toColumn, toRow))
            End If
        End Sub

        Public Sub SetRowHeight(ByVal row As Integer, ByVal height As Double)
            RowHeights(row) = height
        End Sub
        Public Function ToWorksheetXml(ByVal landscape As Boolean, ByVal fitToWidth As Boolean) As String
            Dim root As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4406())
            root.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4407(), New XElement(SpreadsheetNamespace + StringTable.GetCachedString4408(), New XAttribute(StringTable.GetCachedString4409(), StringTable.CachedString1068))))
            root.Add(New XElement(SpreadsheetNamespace + StringTable.CachedString2323, New XAttribute(StringTable.GetCachedString4410(), StringTable.GetCachedString4411() & CellRef(LastColumn, LastRow))))
            root.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4412(), New XElement(SpreadsheetNamespace + StringTable.GetCachedString4413(), New XAttribute(StringTable.GetCachedString4414(), StringTable.GetCachedString4155()), New XAttribute(StringTable.GetCachedString4415(), StringTable.GetCachedString4155()))))
            root.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4416(), New XAttribute(StringTable.GetCachedString4417(), StringTable.GetCachedString4418())))

            If ColumnWidths.Count > 0 Then
                Dim columns As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4419())

                For Each width As KeyValuePair(Of Integer, Double) In ColumnWidths
                    columns.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4420(), New XAttribute(StringTable.GetCachedString4421(), width.Key), New XAttribute(StringTable.GetCachedString4182(), width.Key), New XAttribute(StringTable.GetCachedString4422(), width.Value.ToString(Invariant)), New XAttribute(StringTable.GetCachedString4423(), StringTable.CachedString1068)))
                Next

                root.Add(columns)
            End If

            Dim sheetData As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4424())

            ' Rows that have a height but no cells still get a row element, so spacer rows
            ' keep their height.
            For Each rowIndex As Integer In Cells.Keys.Union(RowHeights.Keys).OrderBy(Function(r) r).ToList()
                Dim rowElement As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4164(), New XAttribute(StringTable.GetCachedString4371(), rowIndex))
                Dim height As Double

                If RowHeights.TryGetValue(rowIndex, height) Then
                    rowElement.Add(New XAttribute(StringTable.GetCachedString4425(), height.ToString(Invariant)), New XAttribute(StringTable.GetCachedString4426(), StringTable.CachedString1068))
                End If

                Dim rowCells As SortedDictionary(Of Integer, XElement) = Nothing

                If Cells.TryGetValue(rowIndex, rowCells) Then
                    For Each cell As XElement In rowCells.Values
                        rowElement.Add(cell)
                    Next
                End If

                sheetData.Add(rowElement)
            Next

            root.Add(sheetData)

            If MergeRanges.Count > 0 Then
                Dim merges As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4427(), New XAttribute(StringTable.CachedString2318, MergeRanges.Count))

                For Each range As String In MergeRanges.Distinct()
                    merges.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4428(), New XAttribute(StringTable.GetCachedString4410(), range)))
                Next

                root.Add(merges)
            End If

            root.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4429(), New XAttribute(StringTable.GetCachedString1022(), StringTable.GetCachedString4430()), New XAttribute(StringTable.GetCachedString1027(), StringTable.GetCachedString4430()), New XAttribute(StringTable.GetCachedString4383(), StringTable.GetCachedString4431()), New XAttribute(StringTable.GetCachedString4384(), StringTable.GetCachedString4431()), New XAttribute(StringTable.GetCachedString4167(), StringTable.GetCachedString4432()), New XAttribute(StringTable.GetCachedString4433(), StringTable.GetCachedString4432())))
            root.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4434(), New XAttribute(StringTable.GetCachedString4435(), StringTable.GetCachedString4436()), New XAttribute(StringTable.GetCachedString4437(), If(landscape, StringTable.GetCachedString4439(), StringTable.GetCachedString4438())), New XAttribute(StringTable.GetCachedString4440(), StringTable.CachedString1068), New XAttribute(StringTable.GetCachedString4441(), StringTable.GetCachedString4155())))
            root.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4442(), New XElement(SpreadsheetNamespace + StringTable.GetCachedString4443(), StringTable.GetCachedString4444() & FooterText.Replace(StringTable.GetCachedString4260(), StringTable.GetCachedString4445()) & StringTable.GetCachedString4446())))

            If RowBreaks.Count > 0 Then
                Dim breaks As New XElement(SpreadsheetNamespace + StringTable.GetCachedString4447(), New XAttribute(StringTable.CachedString2318, RowBreaks.Count), New XAttribute(StringTable.GetCachedString4448(), RowBreaks.Count))

                For Each breakRow As Integer In RowBreaks
                    breaks.Add(New XElement(SpreadsheetNamespace + StringTable.GetCachedString4449(), New XAttribute(StringTable.GetCachedString4450(), breakRow), New XAttribute(StringTable.GetCachedString4182(), StringTable.GetCachedString4451()), New XAttribute(StringTable.GetCachedString4452(), StringTable.CachedString1068)))
                Next

                root.Add(breaks)
            End If

            Return StringTable.GetCachedString4385() & root.ToString(SaveOptions.DisableFormatting)
        End Function
    End Class
#End Region
End Module
