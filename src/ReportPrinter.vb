' Builds a print document that lays out a list of groups, each as a heading, a summary line and a
' table of its rows. It can add a check column, a grand total and a signature block.
' CreateDocument hooks BeginPrint to reset the cursor fields and hooks PrintPage to OnPrintPage.
' Each OnPrintPage call draws one page starting where the previous call stopped, using groupIndex,
' itemIndex and inGroupHeader, and sets HasMorePages to request another page. The cursor lives in
' instance fields, so one instance drives one print run at a time, and BeginPrint lets the same
' document be previewed and then printed again from the start.
Imports App.Text

''' <summary>
''' Формує документ для друку звіту за групами записів
''' </summary>
Friend NotInheritable Class ReportPrinter
    ''' <summary>
    ''' Signature of the drawHeader lambda in OnPrintPage, which takes no arguments and draws
    ''' through captured locals.
    ''' </summary>
    Private Delegate Sub Callback()
    ''' <summary>
    ''' Used for row separators, check boxes, signature lines and the footer rule.
    ''' </summary>
    Private Shared ReadOnly gridColor As Color = Color.FromArgb(210, 214, 220)
    Private Shared ReadOnly headerFillColor As Color = Color.FromArgb(243, 245, 247)
    ''' <summary>
    ''' Used for the rule under the page title and the rule under each table header.
    ''' </summary>
    Private Shared ReadOnly accentColor As Color = Color.FromArgb(77, 124, 15)

    ''' <summary>
    ''' Holds the list passed to the constructor by reference, so changes made to it before or
    ''' during printing show up in the output.
    ''' </summary>
    Private ReadOnly playlists As List(Of Playlist)
    ''' <summary>
    ''' When True, each row gets an empty box in an extra right-hand column, and a block of three
    ''' captioned signature lines follows the totals.
    ''' </summary>
    Private ReadOnly showCheckColumn As Boolean
    ''' <summary>
    ''' When True, every group except the first one on a page starts on a new page, whatever space
    ''' is left.
    ''' </summary>
    Private ReadOnly newPageForEachGroup As Boolean
    ''' <summary>
    ''' Index into playlists of the group being printed. It keeps its value between PrintPage calls
    ''' so the next page resumes here.
    ''' </summary>
    Private groupIndex As Integer
    ''' <summary>
    ''' Index into the list returned by GetSortedItems for the current group, pointing at the next
    ''' row to print.
    ''' </summary>
    Private itemIndex As Integer
    ''' <summary>
    ''' True once the current group's heading and summary have been drawn. A page that resumes a
    ''' split group then draws a short continuation line instead of the full heading.
    ''' </summary>
    Private inGroupHeader As Boolean
    ''' <summary>
    ''' Set after the totals and signature block are drawn, which ends the print run.
    ''' </summary>
    Private SummaryPrinted As Boolean
    ''' <summary>
    ''' Incremented at the start of each drawn page and reset to 0 in BeginPrint, so the first page
    ''' shows 1.
    ''' </summary>
    Private pageNumber As Integer
    ''' <summary>
    ''' Taken once in the constructor, so every page and every print run of this instance shows the
    ''' same time.
    ''' </summary>
    Private ReadOnly createdAt As Date

    ''' <summary>
    ''' Stores only the data and options. The cursor fields are initialised by the BeginPrint
    ''' handler that CreateDocument attaches.
    ''' </summary>
    Friend Sub New(ByVal source As List(Of Playlist), ByVal showCheckColumn As Boolean, ByVal newPageForEachGroup As Boolean)
        createdAt = DateTime.Now
        playlists = source
        Me.showCheckColumn = showCheckColumn
        Me.newPageForEachGroup = newPageForEachGroup
    End Sub

    ''' <summary>
    ''' Переклад рядка інтерфейсу
    ''' </summary>
    ''' <param name="text">Вихідний рядок</param>
    ''' <returns>Перекладений рядок</returns>
    Private Shared Function Localize(ByVal text As String) As String
        ' Single point through which every user-visible caption in this class is passed to
        ' Translation.Translate.
        Return Translation.Translate(text)
    End Function

    ''' <summary>
    ''' Сформувати PrintDocument, готовий до показу або друку
    ''' </summary>
    ''' <returns>PrintDocument для PrintPreviewDialog або PrintDocument</returns>
    Friend Function CreateDocument() As Printing.PrintDocument
        ' The document name joins two string-table entries, and only the second is localised.
        Dim doc As New Printing.PrintDocument() With {
            .DocumentName = StringTable.GetCachedString4241() & Localize(StringTable.GetCachedString826())
        }
        doc.DefaultPageSettings.Landscape = False
        ' Margin values are in hundredths of an inch, as PrintDocument expects, and they define
        ' MarginBounds used by OnPrintPage.
        doc.DefaultPageSettings.Margins = New Printing.Margins(50, 50, 45, 45)

        ' Without this reset, a second run on the same document, such as printing after a preview,
        ' would start with every group already consumed and would not redraw the tables.
        AddHandler doc.BeginPrint, Sub(sender, args)
                                       groupIndex = 0
                                       itemIndex = 0
                                       inGroupHeader = False
                                       SummaryPrinted = False
                                       pageNumber = 0
                                   End Sub

        ' The document is returned unprinted. Every document made by this method shares this
        ' instance's cursor fields.
        AddHandler doc.PrintPage, AddressOf OnPrintPage
        Return doc
    End Function

    ''' <summary>
    ''' Форматування суми, поділеної на 1000, відповідно до поточної культури.
    ''' </summary>
    ''' <param name="amount">Сума в тисячних частках</param>
    ''' <returns>Відформатоване значення</returns>
    Private Shared Function FormatAmount(ByVal amount As Long) As String
        ' Division of a Long by an Integer with / yields a Double, so the fraction is kept: 12345
        ' becomes 12.345 before the string-table format and the current culture are applied.
        Return (amount / 1000).ToString(StringTable.GetCachedString4320(), Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Визначення форми слова для кількості записів залежно від мови інтерфейсу.
    ''' </summary>
    ''' <param name="count">Кількість записів</param>
    ''' <returns>Слово у потрібній формі</returns>
    Private Shared Function ItemWord(ByVal count As Integer) As String
        ' Chooses the word form that follows a row count, using the interface language read from
        ' RegistrySettings. A null language falls back to FallbackText, and the value is trimmed
        ' and lower-cased before matching.
        Dim word As String

        Dim lang As String = (If(RegistrySettings.LanguageCode, StringTable.FallbackText())).Trim().ToLowerInvariant()

        ' Визначення потрібного варіанту закінчення: одне / два-чотири / багато
        Dim isFew As Boolean = count Mod 10 >= 2 AndAlso count Mod 10 <= 4 AndAlso (count Mod 100 < 12 OrElse count Mod 100 > 14)

        ' Визначення поточної мови
        Select Case lang
            ' Three forms: exactly 1, exactly 2 to 4, and everything else. The range test is on
            ' the whole count, so 22 takes the third form here.
            Case StringTable.LanguageKey1(), StringTable.CachedString1072()
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4323(),
                        If(
                            count >= 2 AndAlso count <= 4,
                            StringTable.GetCachedString4322(),
                            StringTable.GetCachedString4321()
                        )
                    )
                )

            ' Two forms: exactly 1, and any other count including 0.
            Case StringTable.LanguageKey2(), StringTable.CachedString1075()
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4325(),
                        StringTable.GetCachedString4324()
                    )
                )

            Case StringTable.LanguageKey3(), StringTable.CachedString1069()
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4327(),
                        StringTable.GetCachedString4326()
                    )
                )

            Case StringTable.LanguageKey4(), StringTable.CachedString1073()
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4329(),
                        StringTable.GetCachedString4328()
                    )
                )

            ' One word whatever the count.
            Case StringTable.LanguageKey5(), StringTable.CachedString1071()
                word = StringTable.GetCachedString4330()

            ' Uses isFew, which looks at the last digits. 22 and 34 are few because the last digit
            ' is 2 to 4 and the last two digits are not 12 to 14. 12 and 5 take the last form. 21
            ' also takes the last form, because only a count of exactly 1 takes the first.
            Case StringTable.LanguageKey6(), StringTable.CachedString1070()
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4333(),
                        If(
                            isFew,
                            StringTable.GetCachedString4332(),
                            StringTable.GetCachedString4331()
                        )
                    )
                )

            Case StringTable.LanguageKey7(), StringTable.CachedString1074()
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4335(),
                        StringTable.GetCachedString4334()
                    )
                )

            ' Any unrecognised language gets the same 1 / 2–4 / other split as the first case, but
            ' with a different third string.
            Case Else
                word = (
                    If(
                        count = 1,
                        StringTable.GetCachedString4323(),
                        If(
                            count >= 2 AndAlso count <= 4,
                            StringTable.GetCachedString4322(),
                            StringTable.GetCachedString4336()
                        )
                    )
                )

        End Select

        ' word is assigned in every branch, so a string-table value is always returned.
        Return word
    End Function

    ''' <summary>
    ''' Рядки групи, впорядковані за номером за спаданням, потім за назвою
    ''' </summary>
    ''' <param name="playlist">Група записів</param>
    ''' <returns>Впорядкована колекція рядків</returns>
    Private Shared Function GetSortedItems(ByVal playlist As Playlist) As List(Of StockItem)
        ' Each page sorts the group again, and itemIndex points into this sorted list. The
        ' order must therefore be the same on every page. OrderBy and ThenBy are stable, so
        ' rows that tie on both Length and Label keep their source order. A null Label sorts
        ' as the fallback text, which is also what gets printed for it.
        Return playlist.Items.OrderByDescending(Function(entry As StockItem) entry.Length).ThenBy(Function(entry As StockItem) If(entry.Label, StringTable.FallbackText())).ToList()
    End Function

    ''' <summary>
    ''' Друк чергової сторінки
    ''' </summary>
    ''' <param name="sender">Джерело події</param>
    ''' <param name="e">Параметри сторінки, яка друкується</param>
    Private Sub OnPrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        ' Draws one page: the page header, then as many groups and rows as fit, then the totals
        ' once all groups are done, then the footer. It returns with HasMorePages True whenever it
        ' stopped early. With no Graphics it ends the run without moving the cursor.
        Dim g As Graphics = e.Graphics
        If g Is Nothing Then
            e.HasMorePages = False
            Exit Sub
        End If

        ' Фіксуємо, що нова сторінка розпочата
        PrintHelper.TranslateForHardMargins(sender, e)
        ' Counted before any drawing, so the footer of this page shows the new value.
        pageNumber += 1

        ' Максимальна площа для друку
        Dim bounds As Rectangle = e.MarginBounds

        ' Пера, пензлі, шрифти створюються один раз на сторінку
        Using titleFont As New Font(StringTable.FontFamilyName(), 14, FontStyle.Bold)
            ' All fonts, pens and brushes are created per page and released by the nested Using
            ' blocks when the page is finished.
            Using groupFont As New Font(StringTable.FontFamilyName(), 11, FontStyle.Bold)
                Using normalFont As New Font(StringTable.FontFamilyName(), 9)
                    Using headerFont As New Font(StringTable.FontFamilyName(), 9, FontStyle.Bold)
                        Using fontSmall As New Font(StringTable.FontFamilyName(), 8)
                            Using gridPen As New Pen(gridColor, 0.8F)
                                Using accentPen As New Pen(accentColor, 1.5F)
                                    ' Grey brush for secondary text: the creation time, summaries,
                                    ' the continuation line, captions and the footer.
                                    Using textBrush As New SolidBrush(Color.FromArgb(95, 105, 115))
                                        Using fillBrush As New SolidBrush(headerFillColor)
                                            'Робимо шапку
                                            Dim rowHeight As Single = normalFont.GetHeight(g) + 7
                                            ' rowHeight is the normal font line height plus 7.
                                            ' rowTop is the running vertical cursor: each element
                                            ' is drawn at rowTop and then pushes it down, and fit
                                            ' checks compare it with bottomLimit.
                                            Dim rowTop As Single = bounds.Top

                                            'Заголовок зліва, дата створення праворуч
                                            g.DrawString(Localize(StringTable.GetCachedString826()), titleFont, Brushes.Black, bounds.Left, rowTop)
                                            ' The creation time is built from two formats of
                                            ' createdAt joined by a string-table separator.
                                            Dim createdText As String = createdAt.ToString(StringTable.GetCachedString1026(), Globalization.CultureInfo.CurrentCulture) & StringTable.GetCachedString4337() & createdAt.ToString(StringTable.GetCachedString4338(), Globalization.CultureInfo.CurrentCulture)
                                            Dim createdWidth As Single = g.MeasureString(createdText, normalFont).Width
                                            ' Right-aligned by subtracting its measured width from
                                            ' the right margin. It is lowered by 6 to sit against
                                            ' the larger title font.
                                            g.DrawString(createdText, normalFont, textBrush, bounds.Right - createdWidth, rowTop + 6)
                                            ' The title height plus 4 places the accent rule under
                                            ' the title, and 12 more leaves a gap before the
                                            ' content.
                                            rowTop += titleFont.GetHeight(g) + 4
                                            g.DrawLine(accentPen, bounds.Left, rowTop, bounds.Right, rowTop)
                                            rowTop += 12

                                            ' Content stops 22 units above the bottom margin,
                                            ' leaving room for the footer rule at Bottom - 14 and
                                            ' the footer text at Bottom - 11.
                                            Dim bottomLimit As Single = bounds.Bottom - 22
                                            ' Базові ширини колонок
                                            Dim col1Width As Single = 95.0F
                                            ' Minimum widths for the three numeric columns,
                                            ' widened below to fit their header text.
                                            Dim col2Width As Single = 75.0F
                                            Dim col3Width As Single = 85.0F
                                            ' A width of 0 when the check column is hidden makes
                                            ' checkLeft equal the right margin, so the label
                                            ' column extends to it.
                                            Dim checkWidth As Single = If(showCheckColumn, 110, 0)

                                            ' Додатково враховуємо розміри заголовків таблиць
                                            col1Width = Math.Max(col1Width, g.MeasureString(Translation.AdjustInitialCase(Localize(StringTable.NumberColumnText())), headerFont).Width + 14)
                                            ' Each header's measured width plus 14 of padding
                                            ' becomes the column width if that is larger: a header
                                            ' 120 wide gives a column of 134. The same sums run on
                                            ' every page, so columns line up across pages.
                                            col2Width = Math.Max(col2Width, g.MeasureString(Translation.AdjustInitialCase(Localize(StringTable.QuantityColumnText())), headerFont).Width + 14)
                                            col3Width = Math.Max(col3Width, g.MeasureString(Translation.AdjustInitialCase(Localize(StringTable.GetCachedString837())), headerFont).Width + 14)
                                            If showCheckColumn Then
                                                ' The check header gets 16 of padding instead of 14.
                                                checkWidth = Math.Max(checkWidth, g.MeasureString(Translation.AdjustInitialCase(Localize(StringTable.GetCachedString835())), headerFont).Width + 16)
                                            End If

                                            ' Координати для колонок
                                            Dim col1Left As Single = bounds.Left
                                            ' The three numeric columns are laid left to right
                                            ' from the left margin. The label column, col4, takes
                                            ' whatever is left between col3 and the check column.
                                            Dim col2Left As Single = col1Left + col1Width
                                            Dim col3Left As Single = col2Left + col2Width
                                            Dim col4Left As Single = col3Left + col3Width
                                            Dim checkLeft As Single = bounds.Right - checkWidth
                                            Dim col4Width As Single = checkLeft - col4Left

                                            ' Формати виведення рядків таблиці
                                            Dim rightFormat As New StringFormat() With {
                                                .Alignment = StringAlignment.Far,
                                                .LineAlignment = StringAlignment.Center,
                                                .Trimming = StringTrimming.EllipsisCharacter
                                            }
                                            ' Labels trim with an ellipsis and use NoClip. Both
                                            ' formats centre text vertically in the row rectangle.
                                            Dim leftFormat As New StringFormat() With {
                                                .Alignment = StringAlignment.Near,
                                                .LineAlignment = StringAlignment.Center,
                                                .Trimming = StringTrimming.EllipsisCharacter,
                                                .FormatFlags = StringFormatFlags.NoClip
                                            }
                                            ' Try/Finally ensures the two StringFormat objects are
                                            ' disposed even if drawing throws. Everything else is
                                            ' covered by the Using blocks.
                                            Try
                                                ' Заголовок таблиці
                                                Dim drawHeader As Callback = Sub()
                                                                                 ' The lambda captures the local rowTop, so calling
                                                                                 ' it advances the same cursor that the loops use.
                                                                                 ' The header cells use the same rectangles and
                                                                                 ' insets as the data cells, so text aligns column by
                                                                                 ' column.
                                                                                 g.FillRectangle(fillBrush, bounds.Left, rowTop, bounds.Width, rowHeight)
                                                                                 g.DrawString(Translation.AdjustInitialCase(Localize(StringTable.NumberColumnText())), headerFont, Brushes.Black, New RectangleF(col1Left, rowTop, col1Width - 8, rowHeight), rightFormat)
                                                                                 g.DrawString(Translation.AdjustInitialCase(Localize(StringTable.QuantityColumnText())), headerFont, Brushes.Black, New RectangleF(col2Left, rowTop, col2Width - 8, rowHeight), rightFormat)
                                                                                 g.DrawString(Translation.AdjustInitialCase(Localize(StringTable.GetCachedString837())), headerFont, Brushes.Black, New RectangleF(col3Left, rowTop, col3Width - 8, rowHeight), rightFormat)
                                                                                 g.DrawString(Translation.AdjustInitialCase(Localize(StringTable.LabelColumnText())), headerFont, Brushes.Black, New RectangleF(col4Left + 8, rowTop, col4Width - 12, rowHeight), leftFormat)
                                                                                 If Me.showCheckColumn Then
                                                                                     g.DrawString(Translation.AdjustInitialCase(Localize(StringTable.GetCachedString835())), headerFont, Brushes.Black, New RectangleF(checkLeft + 6, rowTop, checkWidth - 8, rowHeight), leftFormat)
                                                                                 End If

                                                                                 rowTop += rowHeight
                                                                                 g.DrawLine(accentPen, bounds.Left, rowTop, bounds.Right, rowTop)
                                                                             End Sub

                                                ' True until something from a group has been drawn
                                                ' on this page. It blocks a page break before the
                                                ' page's first group, so no page is left empty, and
                                                ' it selects the continuation line for a resumed
                                                ' group.
                                                Dim isFirst As Boolean = True

                                                ' groupIndex counts groups, not pages. A single page
                                                ' can finish several groups, and a single group can
                                                ' span several pages.
                                                Do While groupIndex < playlists.Count

                                                    ' Основний цикл виведення
                                                    ' Беремо поточну групу та її впорядковані рядки
                                                    Dim playlist As Playlist = playlists(groupIndex)
                                                    Dim items As List(Of StockItem) = GetSortedItems(playlist)

                                                    ' Вставляємо заголовок для чергової групи
                                                    If Not inGroupHeader Then
                                                        ' A new group moves to the next page when it is not
                                                        ' the page's first group and either the option asks
                                                        ' for it or there is no room for about 70 plus three
                                                        ' rows. With rowTop 900, rowHeight 20 and
                                                        ' bottomLimit 1000: 900 + 70 + 60 = 1030 > 1000, so
                                                        ' the group breaks.
                                                        If Not isFirst AndAlso (newPageForEachGroup OrElse rowTop + 70 + rowHeight * 3 > bottomLimit) Then
                                                            e.HasMorePages = True
                                                            Exit Do
                                                        End If

                                                        ' A gap of 16 separates consecutive groups on the
                                                        ' same page.
                                                        If Not isFirst Then rowTop += 16

                                                        g.DrawString(playlist.DisplayName, groupFont, Brushes.Black, bounds.Left, rowTop)
                                                        rowTop += groupFont.GetHeight(g) + 1
                                                        ' Total of the Quantity values in the group, held as
                                                        ' an Integer.
                                                        Dim unitCount As Integer = items.Sum(Function(entry As StockItem) entry.Quantity)
                                                        ' Multiplies in Long so that Length times Quantity
                                                        ' cannot overflow Integer. The result is in
                                                        ' thousandths and is scaled by FormatAmount.
                                                        Dim amountSum As Long = items.Sum(Function(entry As StockItem) CLng(entry.Length) * CLng(entry.Quantity))
                                                        ' The summary reads as: row count with its ItemWord
                                                        ' form, unit total with the localised unit text, and
                                                        ' the FormatAmount of amountSum, joined by
                                                        ' string-table separators.
                                                        Dim summary As String = items.Count.ToString(Globalization.CultureInfo.CurrentCulture) _
                                                            & StringTable.SpaceText() & ItemWord(items.Count) _
                                                            & StringTable.GetCachedString1042() _
                                                            & unitCount.ToString(Globalization.CultureInfo.CurrentCulture) _
                                                            & StringTable.SpaceText() & Localize(StringTable.UnitsText()) _
                                                            & StringTable.GetCachedString1042() & FormatAmount(amountSum) _
                                                            & StringTable.GetCachedString4237()

                                                        ' Notes are appended trimmed, and only when they
                                                        ' contain non-whitespace text.
                                                        If Not String.IsNullOrWhiteSpace(playlist.Notes) Then
                                                            summary &= StringTable.GetCachedString4339() & playlist.Notes.Trim()
                                                        End If

                                                        ' Drawn into a single full-width row with ellipsis
                                                        ' trimming, so long notes are cut rather than
                                                        ' wrapped.
                                                        g.DrawString(summary, normalFont, textBrush, New RectangleF(bounds.Left, rowTop, bounds.Width, rowHeight), leftFormat)
                                                        rowTop += rowHeight + 2
                                                        ' The heading is now done for this group, and rows
                                                        ' start from the first sorted row. If the rows
                                                        ' overflow, the next page keeps itemIndex and prints
                                                        ' a continuation line.
                                                        inGroupHeader = True
                                                        itemIndex = 0

                                                        ' An empty group prints a localised placeholder in
                                                        ' place of a table, has no header row, and moves on
                                                        ' to the next group straight away.
                                                        If items.Count = 0 Then
                                                            g.DrawString(Localize(StringTable.GetCachedString843()), normalFont, textBrush, bounds.Left, rowTop)
                                                            rowTop += rowHeight
                                                            groupIndex += 1
                                                            inGroupHeader = False
                                                            isFirst = False
                                                            Continue Do
                                                        End If

                                                        ' Вставляємо заголовок таблиці
                                                        drawHeader()
                                                    ElseIf isFirst Then
                                                        ' При продовженні друку із нової сторінки вставляємо заголовок наявної групи
                                                        g.DrawString(playlist.DisplayName & StringTable.GetCachedString4168() & Localize(StringTable.GetCachedString845()) & StringTable.CachedString1067(), headerFont, textBrush, bounds.Left, rowTop)
                                                        ' Reached only on a page that resumes a group split
                                                        ' by the previous page. The continuation line is
                                                        ' drawn in the header font but advances by one
                                                        ' rowHeight, and the table header is then repeated.
                                                        rowTop += rowHeight

                                                        ' Вставляємо заголовок таблиці
                                                        drawHeader()
                                                    End If

                                                    ' Cleared after the first group or continuation on
                                                    ' the page, so later groups are subject to the
                                                    ' page-break test.
                                                    isFirst = False

                                                    ' Друкуємо рядки таблиці
                                                    Do While itemIndex < items.Count

                                                        ' Переходимо до нової сторінки, коли рядок не поміщається
                                                        If rowTop + rowHeight > bottomLimit Then
                                                            ' A row that would cross bottomLimit ends the page.
                                                            ' itemIndex still points at that row, so it becomes
                                                            ' the first row on the next page. With rowTop 985,
                                                            ' rowHeight 20 and bottomLimit 1000, 1005 > 1000
                                                            ' breaks.
                                                            e.HasMorePages = True
                                                            Exit Do
                                                        End If

                                                        ' Друкуємо рядок
                                                        Dim item As StockItem = items(itemIndex)
                                                        ' The Length is shown through a string-table format.
                                                        ' The amount cell multiplies in Long and scales
                                                        ' through FormatAmount: a Length of 2500 and a
                                                        ' Quantity of 4 give 10000, shown as 10.
                                                        g.DrawString(item.Length.ToString(StringTable.GetCachedString4222(), Globalization.CultureInfo.CurrentCulture), normalFont, Brushes.Black, New RectangleF(col1Left, rowTop, col1Width - 8, rowHeight), rightFormat)
                                                        g.DrawString(item.Quantity.ToString(Globalization.CultureInfo.CurrentCulture), normalFont, Brushes.Black, New RectangleF(col2Left, rowTop, col2Width - 8, rowHeight), rightFormat)
                                                        g.DrawString(FormatAmount(CLng(item.Length) * CLng(item.Quantity)), normalFont, Brushes.Black, New RectangleF(col3Left, rowTop, col3Width - 8, rowHeight), rightFormat)
                                                        ' A null label prints as FallbackText, matching the
                                                        ' key GetSortedItems sorts it by.
                                                        g.DrawString(If(item.Label, StringTable.FallbackText()), normalFont, Brushes.Black, New RectangleF(col4Left + 8, rowTop, col4Width - 12, rowHeight), leftFormat)

                                                        ' Рамка для позначки
                                                        If showCheckColumn Then
                                                            ' An empty box inset 6 from the column sides and 3
                                                            ' from the row edges, left blank for marking by
                                                            ' hand.
                                                            g.DrawRectangle(gridPen, checkLeft + 6, rowTop + 3, checkWidth - 12, rowHeight - 6)
                                                        End If

                                                        rowTop += rowHeight
                                                        ' A separator under every printed row.
                                                        g.DrawLine(gridPen, bounds.Left, rowTop, bounds.Right, rowTop)

                                                        ' Advanced only after the row is fully drawn, so an
                                                        ' early exit never skips a row.
                                                        itemIndex += 1
                                                    Loop

                                                    ' Група не вмістилася — продовжимо на наступній сторінці
                                                    If itemIndex < items.Count Then
                                                        ' The group is unfinished. Leaving without advancing
                                                        ' groupIndex, and with inGroupHeader still True,
                                                        ' makes the next page resume this group.
                                                        Exit Do
                                                    End If

                                                    ' The group is complete. Clearing inGroupHeader
                                                    ' makes the next group draw its full heading.
                                                    groupIndex += 1
                                                    inGroupHeader = False
                                                Loop

                                                'Перевіряємо, чи всі групи надруковано
                                                If groupIndex >= playlists.Count Then
                                                    ' При нестачі місця, блок із сумами переносимо на наступну сторінку
                                                    Dim needed As Single = 0

                                                    ' Лише якщо груп більше однієї, виводимо підсумок
                                                    If playlists.Count > 1 Then
                                                        ' Reserves the space that drawing the total line
                                                        ' uses later: rowHeight plus 10.
                                                        needed += rowHeight + 10
                                                    End If

                                                    ' Блок ліній із підписами
                                                    If showCheckColumn Then
                                                        ' Reserves two rows plus 30 for the captions and the
                                                        ' lines drawn under them.
                                                        needed += rowHeight * 2 + 30
                                                    End If

                                                    ' The block moves to a new page only if it does not
                                                    ' fit and something else is already on this page. On
                                                    ' the next page the group loop does not run and
                                                    ' isFirst stays True, so the block is drawn there.
                                                    ' With nothing to draw (needed = 0), the run ends at
                                                    ' once.
                                                    If Not SummaryPrinted AndAlso needed > 0 AndAlso rowTop + needed > bottomLimit AndAlso Not isFirst Then
                                                        e.HasMorePages = True
                                                    Else
                                                        ' A gap of 14 after the last group.
                                                        rowTop += 14

                                                        ' Друкуємо підсумки
                                                        ' Загальний підсумок за всіма групами
                                                        If playlists.Count > 1 Then
                                                            ' Totals are computed over every group's unsorted
                                                            ' Items, because sum order does not affect the
                                                            ' result. The amount uses Long products, like the
                                                            ' per-group sums.
                                                            Dim totalUnits As Integer = playlists.Sum(Function(list As Playlist) list.Items.Sum(Function(entry As StockItem) entry.Quantity))
                                                            Dim totalAmount As Long = playlists.Sum(Function(list As Playlist) list.Items.Sum(Function(entry As StockItem) CLng(entry.Length) * CLng(entry.Quantity)))
                                                            ' The localised format string gets the unit total
                                                            ' and the formatted amount as arguments 0 and 1.
                                                            g.DrawString(String.Format(Globalization.CultureInfo.CurrentCulture, Localize(StringTable.GetCachedString841()), totalUnits, FormatAmount(totalAmount)), headerFont, Brushes.Black, bounds.Left, rowTop)
                                                            rowTop += rowHeight + 10
                                                        End If

                                                        ' Блок ліній із підписами
                                                        If showCheckColumn Then
                                                            rowTop += 16
                                                            ' The page width is split into three equal parts,
                                                            ' one per caption. Each line runs from the part's
                                                            ' left edge to 20 short of the next part, rowHeight
                                                            ' plus 10 below the caption.
                                                            Dim partWidth As Single = bounds.Width / 3.0F
                                                            'Друкуємо підписи
                                                            Dim captions() As String = {Localize(StringTable.GetCachedString847()), Localize(StringTable.GetCachedString849()), Localize(StringTable.GetCachedString851())}
                                                            ' Exactly three captions, matching the three entries
                                                            ' in captions.
                                                            For i As Integer = 0 To 2
                                                                Dim partLeft As Single = bounds.Left + partWidth * i
                                                                g.DrawString(captions(i), normalFont, textBrush, partLeft, rowTop)
                                                                g.DrawLine(gridPen, partLeft, rowTop + rowHeight + 10, partLeft + partWidth - 20, rowTop + rowHeight + 10)
                                                            Next
                                                        End If

                                                        ' Together with HasMorePages False, this ends the
                                                        ' run. Apart from a missing Graphics, this is the
                                                        ' only place a run is ended.
                                                        SummaryPrinted = True
                                                        e.HasMorePages = False
                                                    End If
                                                End If

                                                ' Нижній колонтитул із номером сторінки
                                                Dim footer As String = StringTable.GetCachedString4340() & Localize(StringTable.PageText()) & StringTable.SpaceText() & pageNumber.ToString(Globalization.CultureInfo.CurrentCulture)
                                                ' The footer carries only the current page number.
                                                ' It is measured so it can be right-aligned.
                                                Dim footerWidth As Single = g.MeasureString(footer, fontSmall).Width

                                                ' The footer rule and text sit inside the 22 units
                                                ' that bottomLimit keeps clear, so they never
                                                ' overlap table rows.
                                                g.DrawLine(gridPen, bounds.Left, bounds.Bottom - 14, bounds.Right, bounds.Bottom - 14)
                                                g.DrawString(footer, fontSmall, textBrush, bounds.Right - footerWidth, bounds.Bottom - 11)
                                            Finally
                                                ' Disposed here rather than by Using because they
                                                ' were created inside the Try.
                                                rightFormat.Dispose()
                                                leftFormat.Dispose()
                                            End Try
                                        End Using
                                    End Using
                                End Using
                            End Using
                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Sub
End Class
