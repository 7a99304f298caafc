' Saves the order fields and input grid to a text file, exports the result grid as a workbook
' report, prints it through dialogs or to PDF, and computes used-length totals for captions and
' exports. ReadRows turns the result grid into Record objects; WriteReport, ComputeTotals,
' OpenDetailsDialog and the caption helpers all read from it, and WriteReport also reads the input
' grid to total pieces by length. Most entry points call TryCommitEdit first so that an open cell
' edit reaches the grid before it is read. Settings come from RegistrySettings, and state fields
' such as _resultEndTrim, _minimumBarCount and _hasResults feed the report and the chart dialog.
' The caption sizing loops shrink fonts until the text fits or 7 points is reached.
Imports System.Drawing.Printing
Imports System.IO
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>บันทึกทุกอย่างในหน้านี้</summary>
    Private Function SaveFile(ByVal forceDialog As Boolean) As Boolean
        ' If the pending cell edit cannot be committed, saving stops. Return Nothing in a Boolean
        ' function gives False, so callers see the same result as a cancelled dialog or a failed
        ' write.
        If Not TryCommitEdit() Then Return Nothing

        ' The stored path is reused, so a plain save overwrites that file without asking. The
        ' dialog appears only when forced or when no path is stored yet.
        Dim fileName As String = RegistrySettings.CurrentFilePath

        ' ถ้าจะบังคับถาม หรือ ยังไม่ตั้งชื่อ
        If forceDialog OrElse String.IsNullOrWhiteSpace(fileName) Then
            Using dialog = New SaveFileDialog()
                dialog.Filter = Translation.Translate(StringTable.FileFilterKey())
                dialog.FilterIndex = 1
                dialog.DefaultExt = StringTable.GetCachedString4227()
                ' Cancelling returns False and leaves the stored path, the window title and the
                ' dirty flag untouched.
                If dialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return Nothing
                fileName = dialog.FileName
            End Using
        End If

        Try
            ' The file holds a fixed header line, then the order number, name and colour on one
            ' line each, followed by two lines for each input row.
            Dim lines As New List(Of String) From {
                StringTable.GetCachedString4225(),
                TxtOrderNumber.Text,
                TxtName.Text,
                TxtColor.Text
            }

            ' The grid's placeholder new row is skipped. Each real row writes the prefix-named
            ' column and then the other column, so a reader must take the lines in pairs.
            ' Convert.ToString turns a null cell into an empty string, so blank cells keep the
            ' pairing intact.
            For Each row As DataGridViewRow In GridInput.Rows
                If row.IsNewRow Then Continue For
                lines.Add(Convert.ToString(row.Cells(StringTable.ColumnNamePrefix()).Value))
                lines.Add(Convert.ToString(row.Cells(StringTable.GetCachedString4196()).Value))
            Next

            ' DetectEncoding chooses the encoding from the lines being written. WriteAllLines
            ' replaces any existing file.
            File.WriteAllLines(fileName, lines, DetectEncoding(lines))
            ' The path, title and dirty flag change only after the write succeeds, so a failed
            ' write leaves the form marked as changed.
            RegistrySettings.CurrentFilePath = fileName
            Text = StringTable.CachedString1952() & fileName

            ' The status provider is a lambda that captures the final file name.
            SetTextProvider(Function() "Writing: " & fileName)
            _isDirty = False
            AddRecentFile(fileName)
            Return True
        Catch ex As Exception
            ' Any exception from building or writing the lines is shown with its message, and the
            ' method returns False.
            MessageBox.Show(ex.Message, Translation.Translate(StringTable.SaveErrorTitleKey()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    Private Sub OpenSettings()
        ' Settings cannot be opened while _isBusy is set.
        If _isBusy Then Return

        ' The three layout values are captured before the dialog so they can be compared after it
        ' closes.
        Dim previousBarLength As Integer = RegistrySettings.BarLength
        Dim previousKerf As Integer = RegistrySettings.Kerf
        Dim previousEndTrim As Integer = RegistrySettings.EndTrim

        Using dialog As New OptionsForm()
            ' Cancelling skips saving, the caption refresh and the results check.
            If dialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
            RegistrySettings.SaveSettings()
            RefreshCaptions()
            ' DiscardResults runs only when bar length, kerf or end trim changed. Caption-only
            ' changes just refresh the text.
            If previousBarLength <> RegistrySettings.BarLength OrElse previousKerf <> RegistrySettings.Kerf OrElse previousEndTrim <> RegistrySettings.EndTrim Then
                DiscardResults()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Picks one bold size shared by the bar-length and kerf captions. It starts at 11 points and
    ''' steps down by 0.5 until both captions fit on a single line.
    ''' </summary>
    Private Sub FitTitleFonts()
        ' Both labels must exist and have a positive width. Otherwise nothing is measured, for
        ' example before layout has run.
        If GetBarLengthLabel() Is Nothing OrElse GetKerfLabel() Is Nothing Then Exit Sub
        If GetBarLengthLabel().ClientSize.Width <= 0 OrElse GetKerfLabel().ClientSize.Width <= 0 Then Exit Sub

        Dim fontSize As Single = 11
        Do
            Dim candidate As New Font(StringTable.FontFamilyName(), fontSize, FontStyle.Bold)

            Dim fits = True
            For Each caption As Label In {GetBarLengthLabel(), GetKerfLabel()}

                ' Text is measured with unbounded size and SingleLine, so wrapping cannot hide an
                ' overflow.
                Dim textWidth As Integer = TextRenderer.MeasureText(caption.Text, candidate, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.SingleLine).Width
                Dim textHeight As Integer = TextRenderer.MeasureText(caption.Text, candidate, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.SingleLine).Height

                ' The width allows for padding plus an 8-pixel margin, and the height allows a
                ' 2-pixel margin. For example, a caption 200 pixels wide with 4 pixels of
                ' horizontal padding accepts text up to 188 pixels wide.
                If textWidth > caption.ClientSize.Width - caption.Padding.Horizontal - 8 _
                    OrElse textHeight > caption.ClientSize.Height - 2 Then

                    fits = False

                End If

            Next
            ' At 7 points the candidate is applied even if it does not fit, which ends the loop.
            ' Starting from 11, at most nine sizes are tried: 11, 10.5 and so on down to 7.
            If fits OrElse fontSize <= 7 Then

                GetBarLengthLabel().Font = candidate
                ' The kerf caption gets its own Font copy, so the two labels do not share one font
                ' object.
                GetKerfLabel().Font = New Font(candidate, candidate.Style)
                Return
            End If

            ' A rejected candidate is disposed before the next size is tried.
            candidate.Dispose()
            fontSize -= 0.5F
        Loop
    End Sub

    ''' <summary>
    ''' Shrinks each of the three captions in 0.25-point steps until its right edge stays at least 2
    ''' pixels left of TxtOrderNumber, or until it reaches 7 points.
    ''' </summary>
    Private Sub FitLabelFonts()
        Dim captions As Label() = {GetOrderCaptionLabel(), GetNameCaptionLabel(), GetColorCaptionLabel()}
        For Each caption As Label In captions
            If caption Is Nothing OrElse TxtOrderNumber Is Nothing Then Continue For

            Dim limit As Integer = TxtOrderNumber.Left - 2
            ' The first size seen for each label is stored in _labelBaseSizes. Later calls restart
            ' from that base size rather than from the already shrunk font, so a label can grow
            ' back when its text gets shorter.
            If Not _labelBaseSizes.ContainsKey(caption) Then _labelBaseSizes(caption) = caption.Font.Size
            Dim fontSize = _labelBaseSizes(caption)
            caption.AutoSize = True

            Do
                ' A new Font is created only when the size actually changes. The 0.01 tolerance
                ' absorbs float rounding.
                If Math.Abs(caption.Font.Size - fontSize) > 0.01F Then
                    caption.Font = New Font(caption.Font.FontFamily, fontSize, caption.Font.Style)
                End If

                ' PreferredWidth depends on the AutoSize setting above. For example, with Left 10,
                ' a limit of 98 and a preferred width of 95 at 9 points, the label overflows (105
                ' > 98), so 8.75 is tried next.
                If caption.Left + caption.PreferredWidth <= limit OrElse fontSize <= 7 Then Exit Do
                fontSize -= 0.25F
            Loop

        Next
    End Sub

    ''' <summary>วาดข้อความในหน้า ใหม่</summary>
    Private Sub RefreshCaptions()
        ' Each caption is built from its translated text, a separator, the current setting value
        ' and a unit suffix. Labels that do not exist are skipped.
        If GetBarLengthLabel() IsNot Nothing Then GetBarLengthLabel().Text = Translation.Translate(StringTable.TotalCapacityCaptionKey()) & StringTable.Separator() & RegistrySettings.BarLength & StringTable.UnitSuffix()
        If GetKerfLabel() IsNot Nothing Then GetKerfLabel().Text = Translation.Translate(StringTable.MinimumGapCaptionKey()) & StringTable.Separator() & RegistrySettings.Kerf & StringTable.UnitSuffix()
        ' Fitting measures the current text, so it must run after the title texts are set. The
        ' minimum-remnant caption is set afterwards and is not refitted here.
        FitTitleFonts()
        FitLabelFonts()
        If GetMinRemnantLabel() IsNot Nothing Then GetMinRemnantLabel().Text = Translation.Translate(StringTable.ChunkSizeCaptionKey()) & StringTable.Separator() & RegistrySettings.MinimumRemnant & StringTable.UnitSuffix()
    End Sub

    ''' <summary>เรียกใช้งาน แอพ ที่ติดตั้งในเครื่อง เพื่อเปิดไฟล์.</summary>
    Private Sub OpenInViewer()
        ' filePath is declared outside the Try so that the launch step and the status lambda below
        ' can use it.
        Dim filePath As String = Nothing
        If Not TryCommitEdit() Then Return

        If GridResult.Rows.Count = 0 Then
            MessageBox.Show(Translation.Translate(StringTable.NoDataMessageKey()), Translation.Translate(StringTable.InfoTitleKey()), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' A blank order number uses a fixed base name. Otherwise the order number is cleaned by
        ' SanitizeFileName.
        Dim baseName As String = If(String.IsNullOrWhiteSpace(TxtOrderNumber.Text), StringTable.GetCachedString4228(), SanitizeFileName(TxtOrderNumber.Text))
        Try
            ' Reports go into a subfolder of the temp path. Files older than seven days are
            ' removed there before each new report is written.
            Dim folder As String = Path.Combine(Path.GetTempPath(), StringTable.GetCachedString4229())
            Directory.CreateDirectory(folder)
            DeleteOldTempFiles(folder)
            filePath = Path.Combine(folder, baseName & StringTable.GetCachedString4230())
            ' An existing report with the same name is deleted first. If it cannot be deleted, for
            ' example because another program has it open, a time-stamped name is used instead.
            If File.Exists(filePath) Then
                Try
                    File.Delete(filePath)
                Catch
                    filePath = Path.Combine(folder, baseName & StringTable.GetCachedString4231() & Date.Now.ToString(StringTable.GetCachedString4232()) & StringTable.GetCachedString4230())
                End Try
            End If
            ' A failure while creating the folder or writing the report shows the error and stops
            ' before anything is launched.
            WriteReport(filePath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Translation.Translate(StringTable.ExportErrorTitleKey()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        Try
            ' The shell opens the file with the program registered for its type. If launching
            ' fails, SaveAsCopy lets the user pick a location instead.
            Process.Start(New ProcessStartInfo(filePath) With {
                .UseShellExecute = True
            })
            SetTextProvider(Function() filePath)
        Catch
            SaveAsCopy()
        End Try
    End Sub

    ''' <summary>ถามว่าจะบันทึกไฟล์ที่ไหน.</summary>
    Private Sub SaveAsCopy()
        ' The suggested name is the sanitized order number plus the report extension, or a fixed
        ' default name when the order number is blank.
        Using dialog As New SaveFileDialog()
            dialog.Filter = Translation.Translate(StringTable.CsvFilterKey())
            dialog.FilterIndex = 1
            dialog.DefaultExt = StringTable.GetCachedString4233()
            dialog.AddExtension = True
            dialog.FileName = If(String.IsNullOrWhiteSpace(TxtOrderNumber.Text), StringTable.GetCachedString4234(), SanitizeFileName(TxtOrderNumber.Text) & StringTable.GetCachedString4230())
            ' Cancelling writes nothing and shows no message.
            If dialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
            Try
                Dim savedName As String
                ' WriteReport throws when the result grid yields no rows, and its translated
                ' message is shown by the Catch below.
                WriteReport(dialog.FileName)
                ' Only the file name, without its folder, is kept for the status text.
                savedName = Path.GetFileName(dialog.FileName)
                SetTextProvider(Function() savedName)

                MessageBox.Show(Translation.Translate(StringTable.ExportDoneMessageKey()), Translation.Translate(StringTable.InfoTitleKey()), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Translation.Translate(StringTable.ExportErrorTitleKey()), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

    ''' <summary>ลบไฟล์เก่า ๆ.</summary>
    ''' <param name="folder">เส้นทางไปยังโฟลเดอร์</param>
    Private Shared Sub DeleteOldTempFiles(ByVal folder As String)
        ' Cleanup is best-effort. A failure to list the folder or to delete any one file is
        ' swallowed, so it never blocks the export.
        Try
            For Each oldFile As String In Directory.GetFiles(folder, StringTable.GetCachedString4235())
                Try
                    ' A file is deleted only when its last write time is more than seven days
                    ' before the current time.
                    If File.GetLastWriteTime(oldFile) < Date.Now.AddDays(-7) Then File.Delete(oldFile)
                Catch
                End Try
            Next
        Catch
        End Try
    End Sub

    ''' <summary>แปลงข้อความเป็นชื่อไฟล์ที่ใช้ได้.</summary>
    Private Function SanitizeFileName(ByVal value As String) As String
        ' Trims the value, then replaces each character the platform forbids in file names with an
        ' underscore. For example, on Windows "A/12:3" becomes "A_12_3".
        Dim result As String = value.Trim()
        Dim invalidChars As Char() = Path.GetInvalidFileNameChars()

        Dim index As Integer = 0
        Dim count As Integer = invalidChars.Length
        While index < count
            Dim invalidChar As Char = invalidChars(index)

            result = result.Replace(invalidChar, "_"c)
            index += 1
        End While

        ' A value that is blank after cleaning falls back to the same fixed base name that
        ' OpenInViewer uses.
        If String.IsNullOrWhiteSpace(result) Then result = StringTable.GetCachedString4228()

        Return result
    End Function

    ''' <summary>
    ''' Collects form fields, result rows, label values and result state into a RecordEntry, then
    ''' passes it to WorkbookBuilder.SaveWorkbook. The callers catch the exceptions it raises.
    ''' </summary>
    Private Sub WriteReport(ByVal filePath As String)
        Dim rows As List(Of Record) = ReadRows()
        ' The exception carries the translated no-rows message, which the callers display.
        If rows.Count = 0 Then Throw New InvalidDataException(Translation.Translate(StringTable.NoRowsMessageKey()))

        ' Input rows with the same length are merged by summing their quantities. Rows whose length
        ' or quantity is zero, negative or not a number are left out.
        Dim counts As New Dictionary(Of Integer, Integer)()
        ' For example, input rows (1200, 2), (800, 1) and (1200, 3) give 1200 mapped to 5 and 800
        ' mapped to 1.
        For Each row As DataGridViewRow In GridInput.Rows
            If row.IsNewRow Then Continue For
            Dim length As Integer = ToInt(row.Cells(StringTable.ColumnNamePrefix()).Value)
            Dim quantity As Integer = ToInt(row.Cells(StringTable.GetCachedString4196()).Value)
            If length <= 0 OrElse quantity <= 0 Then Continue For
            If counts.ContainsKey(length) Then
                counts(length) += quantity
            Else
                counts.Add(length, quantity)
            End If
        Next

        ' One allocation is built and reused for the offcut list, its title and its note, so all
        ' three agree.
        Dim allocation As AllocationResult = BuildOffcutAllocation()
        Dim entry As New RecordEntry()
        entry.OrderNumber = TxtOrderNumber.Text.Trim()
        entry.OrderName = TxtName.Text.Trim()
        entry.OrderColor = TxtColor.Text.Trim()
        entry.Date = Date.Today
        entry.BarLength = GetBarLength()
        entry.Kerf = GetKerf()
        entry.ReservedLength = _resultReservedLength
        ' The end-trim text is included only when the result used a positive end trim.
        entry.EndTrimText = If(_resultEndTrim > 0, FormatEndTrimText(), StringTable.EmptyValue())
        entry.MinimumRemnant = RegistrySettings.MinimumRemnant
        entry.Bars = rows
        ' Yield and waste are read back from the shown label text through the lenient parsers, so
        ' label text that cannot be parsed becomes 0.
        entry.Yield = ParseDouble(LblYield.Text)
        entry.Waste = ParseLong(LblWaste.Text)
        entry.MinimumBarCount = _minimumBarCount
        entry.UsedRemnants = GetUsedRemnants()
        entry.Offcuts = allocation
        entry.KeptOffcutsTitle = GetKeptOffcutsTitle(allocation)
        entry.OffcutNote = GetOffcutNote(allocation)
        entry.StockListName = _stockListName
        entry.PieceTotals = counts.ToList()
        entry.Active = _hasResults
        entry.TotalSummary = FormatTotalSummary()

        WorkbookBuilder.SaveWorkbook(filePath, entry)
    End Sub

    Private Sub EnsureSummaryLabels()
        ' _minimumBarCountLabel is created last, so it marks that the labels already exist. This keeps
        ' repeated calls from adding duplicates.
        If _minimumBarCountLabel IsNot Nothing Then Exit Sub

        ' The summary captions are left-aligned and given LblBarCount's height so they line up
        ' with their values.
        For Each caption As Label In {GetEvalBarsCaptionLabel(), GetEvalWasteCaptionLabel(), GetEvalWasteCountCaptionLabel(), GetEvalYieldCaptionLabel(), GetEvalCalcCaptionLabel()}
            caption.TextAlign = ContentAlignment.MiddleLeft
            caption.Height = LblBarCount.Height
        Next
        ' The value labels show results, so a language switch leaves their text as it is.
        For Each value As Label In {LblBarCount, LblWaste, LblWasteCount, LblYield, GetCalculationsLabel()}
            value.Tag = StringTable.GetCachedString4119()
        Next

        ' The new caption and value pair sits 38 scaled pixels below the calculation row and
        ' copies that row's size, font, colour and alignment.
        _minimumBarCaptionLabel = New Label() With {
            .Text = Translation.Translate(StringTable.GetCachedString708()),
            .Location = New Point(GetEvalCalcCaptionLabel().Left, GetEvalCalcCaptionLabel().Top + ScaleValue(38)),
            .Size = GetEvalCalcCaptionLabel().Size,
            .Tag = StringTable.GetCachedString4236(),
            .Font = GetEvalCalcCaptionLabel().Font,
            .ForeColor = GetEvalCalcCaptionLabel().ForeColor,
            .TextAlign = GetEvalCalcCaptionLabel().TextAlign,
            .AutoSize = False
        }

        _minimumBarCountLabel = New Label() With {
            .Text = StringTable.GetCachedString1032(),
            .Location = New Point(GetCalculationsLabel().Left, GetCalculationsLabel().Top + ScaleValue(38)),
            .Size = GetCalculationsLabel().Size,
            .TextAlign = GetCalculationsLabel().TextAlign,
            .Tag = StringTable.GetCachedString4119(),
            .Font = GetCalculationsLabel().Font,
            .ForeColor = GetCalculationsLabel().ForeColor,
            .AutoSize = False
        }

        ' The tooltip explains the new caption when the mouse rests on it.
        _minimumBarToolTip = New ToolTip()
        _minimumBarToolTip.SetToolTip(_minimumBarCaptionLabel, Translation.Translate(StringTable.GetCachedString713()))

        ' Both new labels go into the evaluation group, next to the existing summary rows.
        GetEvaluationGroup().Controls.Add(_minimumBarCaptionLabel)
        GetEvaluationGroup().Controls.Add(_minimumBarCountLabel)
    End Sub

    Private Function ComputeTotals() As (UsedLength As Long, StartedMetres As Long)
        Dim barLength As Integer = GetBarLength()
        Dim usedLength As Long = 0
        Dim startedMetres As Long = 0

        For Each bar As Record In ReadRows()
            ' A row's own length is used if positive, otherwise the bar length. Negative leftovers
            ' count as 0. For example, length 0, bar length 6000, leftover 1200, count 3 gives used
            ' 4800, usedLength += 14400 and startedMetres += ceil(4.8)·3 = 15.
            Dim used As Long = If(bar.GetLength() > 0, bar.GetLength(), barLength) - Math.Max(0, bar.GetLeftover())
            ' Rows with nothing used add to neither total.
            If used > 0 Then
                usedLength += used * bar.GetCount()
                ' In VB, "/" always divides as Double, so Ceiling rounds any partial metre up. For
                ' example, 1001 gives 2.
                startedMetres += CLng(Math.Ceiling(used / 1000)) * bar.GetCount()
            End If
        Next

        Return (usedLength, startedMetres)
    End Function

    ''' <summary>นำ ComputeTotals() มาใส่ข้อความ.</summary>
    Private Function FormatTotalText() As String
        Dim totals = ComputeTotals()

        ' The used length is divided by 1000 for display, so 14400 shows as 14.4 in the given format.
        Dim result As String = (totals.UsedLength / 1000).ToString(StringTable.GetCachedString4221()) & StringTable.GetCachedString4237()
        ' The started metres are added only when ShowStartedMetres is set.
        If RegistrySettings.ShowStartedMetres Then result &= StringTable.GetCachedString4168() & totals.StartedMetres.ToString() & StringTable.GetCachedString4238()

        Return result
    End Function

    ''' <summary>นำ ComputeTotals() มาใส่สําหรับ ไฟล์ส่งออก.</summary>
    Private Function FormatTotalSummary() As String
        ' Uses the same totals as FormatTotalText, but formats them with translated strings whose
        ' first placeholder is the used length and second is the started metres.
        Dim totals = ComputeTotals()

        Dim usedLengthText As String = (totals.UsedLength / 1000).ToString(StringTable.GetCachedString4221())
        If RegistrySettings.ShowStartedMetres Then Return String.Format(Translation.Translate(StringTable.TotalWithTimeFormatKey()), usedLengthText, totals.StartedMetres)
        Return String.Format(Translation.Translate(StringTable.TotalFormatKey()), usedLengthText)
    End Function

    Private Function FormatCountText() As String
        ' The minimum bar count fills the first placeholder and the shown bar-count text fills the
        ' second.
        Return String.Format(Translation.Translate(StringTable.GetCachedString711()), _minimumBarCount, LblBarCount.Text)
    End Function

    Private Function FormatEndTrimText() As String
        ' Combines the translated discount caption, _resultEndTrim, the translated limit caption
        ' and the current kerf. Callers use it only when _resultEndTrim is positive.
        Return Translation.Translate(StringTable.DiscountCaptionKey()) & StringTable.DiscountSeparator() & _resultEndTrim.ToString() & StringTable.GetCachedString4239() & Translation.Translate(StringTable.LimitCaptionKey()) & StringTable.Separator() & GetKerf().ToString() & StringTable.GetCachedString4220()
    End Function

    Private Sub UpdateActionButtons(ByVal usesLeftovers As Boolean)
        ' Does nothing until the evaluation caption exists.
        If GetEvalBarsCaptionLabel() Is Nothing Then Exit Sub

        Dim key As String = If(usesLeftovers, StringTable.FilterOnKey(), StringTable.FilterOffKey())
        ' The Tag stores a prefix plus the key, and the caption shows the translated key.
        GetEvalBarsCaptionLabel().Tag = StringTable.GetCachedString4120() & key
        GetEvalBarsCaptionLabel().Text = Translation.Translate(key)

        ' Buttons are enabled when the grid holds a result row (tagged with its kind);
        ' usesLeftovers only chooses the caption.
        Dim hasResult As Boolean = GridResult.Rows.Cast(Of DataGridViewRow).Any(Function(row As DataGridViewRow) row.Tag IsNot Nothing)

        ' Items that are not created yet are skipped.
        For Each item As ToolStripItem In New ToolStripItem() {_chartButton, _chartMenuItem, GetExcelToolButton(), GetExcelMenuItem(), GetPrintButton(), GetPrintMenuItem()}
            If item Is Nothing Then Continue For
            item.Enabled = hasResult
        Next
    End Sub

    Private Sub OpenDetailsDialog(ByVal sender As Object, ByVal e As EventArgs)
        If Not TryCommitEdit() Then Exit Sub

        Dim rows As List(Of Record) = ReadRows()
        ' With no result rows, the method returns without a message, unlike OpenInViewer.
        If rows.Count = 0 Then Return

        ' The dialog gets the sum of leftovers over remnant rows only.
        Dim leftoverRemainder As Integer = rows.Where(Function(item As Record) item.IsRemnant()).Sum(Function(item As Record) item.GetLeftover())
        ' The dialog receives the bar count, waste and yield as their shown label text rather than
        ' recomputed values.
        Using dialog As New ChartForm(rows, GetKerf(), GetBarLength(), LblBarCount.Text, leftoverRemainder, LblWaste.Text, LblYield.Text, TxtOrderNumber.Text, _resultReservedLength, If(_resultEndTrim > 0, FormatEndTrimText(), StringTable.EmptyValue()), _minimumBarCount, FormatTotalSummary(), FormatTotalText(), _hasResults)

            dialog.ShowDialog(Me)

        End Using
    End Sub

    Private Function GetBarCountCaption() As String
        Dim rows = ReadRows()
        ' If any row is a remnant row, the selected-status caption is used.
        If rows.Any(Function(item As Record) item.IsRemnant()) Then Return Translation.Translate(StringTable.SelectedStatusKey())
        Return Translation.Translate(StringTable.DefaultStatusKey())
    End Function

    Private Function GetRemainingText() As String
        Dim leftoverRemainder As Integer = ReadRows().Where(Function(item As Record) item.IsRemnant()).Sum(Function(item As Record) item.GetLeftover())
        ' Nothing is shown when no remnant row has a positive leftover.
        If leftoverRemainder <= 0 Then Return StringTable.EmptyValue()
        ' For example, remnant leftovers of 300 and 450 give 750 in the text.
        Return StringTable.GetCachedString4240() & leftoverRemainder.ToString() & StringTable.Separator() & Translation.Translate(StringTable.GetCachedString715()) & StringTable.CachedString1067()
    End Function

    ''' <summary>อ่าน Datagridview Row แล้ว กลายมาเป็น List.</summary>
    Private Function ReadRows() As List(Of Record)
        ' Each row other than the new row becomes one Record with count, length and leftover.
        ' Piece lengths are read from the prefix-named columns numbered 1 through the row's member
        ' count.
        Dim items As New List(Of Record)()

        For Each row As DataGridViewRow In GridResult.Rows
            If row.IsNewRow Then Continue For
            Dim item As New Record()
            item.SetCount(ToInt(row.Cells(StringTable.RankColumnName()).Value))
            item.SetLength(ToInt(row.Cells(StringTable.GetCachedString4208()).Value))
            item.SetLeftover(ToInt(row.Cells(StringTable.OrdinalColumnName()).Value))
            ' A row counts as a remnant only when its Tag equals the active tag exactly (ordinal
            ' comparison).
            item.SetRemnant(String.Equals(CType(row.Tag, String), StringTable.ActiveTag(), StringComparison.Ordinal))
            ' A member count that is blank or not a number becomes 0, so that row gets no pieces.
            ' Pieces of zero or less are skipped, so the list holds only positive lengths.
            Dim memberCount As Integer = ToInt(row.Cells(StringTable.GetCachedString4169()).Value)
            For index As Integer = 1 To memberCount
                Dim cellValue As Object = row.Cells(StringTable.ColumnNamePrefix() & index).Value
                Dim memberValue As Integer = ToInt(cellValue)
                If memberValue > 0 Then item.GetPieces().Add(memberValue)
            Next
            items.Add(item)
        Next

        Return items
    End Function

    Private Function ToInt(ByVal value As Object) As Integer
        Dim result As Integer
        ' Convert.ToString turns Nothing and DBNull into an empty string, which fails to parse and
        ' gives 0. Integer.TryParse uses integer style in the current culture, so "1,200" also
        ' gives 0.
        If Integer.TryParse(Convert.ToString(value), result) Then Return result
        Return 0
    End Function

    Private Function ParseLong(ByVal value As String) As Long
        ' The separator is removed first. The current culture is tried with NumberStyles.Any, then
        ' the invariant culture, and 0 is returned if both fail.
        Dim result As Long
        ' กรอกว่างเปล่าเป็น 0
        If Long.TryParse(value.Replace(StringTable.Separator(), StringTable.EmptyValue()), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, result) Then Return result
        If Long.TryParse(value.Replace(StringTable.Separator(), StringTable.EmptyValue()), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, result) Then Return result

        Return 0
    End Function

    Private Function ParseDouble(ByVal value As String) As Double
        ' Parsing works as in ParseLong: the separator is removed, the current culture is tried
        ' before the invariant culture, and 0 is returned if both fail.
        Dim result As Double
        ' กรอกว่างเปล่าเป็น 0
        If Double.TryParse(value.Replace(StringTable.Separator(), StringTable.EmptyValue()), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, result) Then Return result
        If Double.TryParse(value.Replace(StringTable.Separator(), StringTable.EmptyValue()), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, result) Then Return result

        Return 0
    End Function

    Private Sub Print(Optional ByVal toPdf As Boolean = False)
        If Not TryCommitEdit() Then Exit Sub
        ' All returns True for an empty collection, so a grid with no rows at all also counts as
        ' having nothing to print.
        If GridResult.Rows.Cast(Of DataGridViewRow).All(Function(row As DataGridViewRow) row.IsNewRow) Then
            MessageBox.Show(Translation.Translate(StringTable.NothingToPrintKey()), Translation.Translate(StringTable.PrintTitleKey()), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Using document As New PrintDocument()
            ' _printDocument exposes the document while printing is in progress and is set back to
            ' Nothing on each return path below.
            _printDocument = document
            document.DocumentName = StringTable.GetCachedString4241() & If(String.IsNullOrWhiteSpace(TxtOrderNumber.Text), Translation.Translate(StringTable.UntitledKey()), TxtOrderNumber.Text.Trim())
            ' Margins are in hundredths of an inch, so 45 is just under half an inch on each side.
            document.DefaultPageSettings.Margins = New Margins(45, 45, 45, 45)
            ' Landscape is chosen when more than seven visible columns are not overflow columns.
            document.DefaultPageSettings.Landscape = GridResult.Columns.Cast(Of DataGridViewColumn)().Count(Function(column As DataGridViewColumn) column.Visible AndAlso Not IsOverflowColumn(column)) > 7
            ' PrepareTotals runs once at BeginPrint, before PrintPage draws each page.
            AddHandler document.BeginPrint, AddressOf PrepareTotals
            AddHandler document.PrintPage, AddressOf PrintPage

            If toPdf Then
                ' In the PDF path, Finally detaches the handlers even when ExportToPdf throws, and
                ' the Return skips all the dialogs.
                Try
                    PdfPrinting.ExportToPdf(Me, document, If(String.IsNullOrWhiteSpace(TxtOrderNumber.Text), Translation.Translate(StringTable.UntitledKey()), TxtOrderNumber.Text.Trim()))
                    Return
                Finally
                    RemoveHandler document.BeginPrint, AddressOf PrepareTotals
                    RemoveHandler document.PrintPage, AddressOf PrintPage
                    _printDocument = Nothing
                End Try
            End If

            ' The order is printer choice, then page setup, then a maximised preview. Cancelling
            ' either of the first two ends printing and clears _printDocument.
            Using printDialog As New PrintDialog()
                printDialog.Document = document
                ' Selection and page ranges are turned off, so the whole report is always printed.
                printDialog.AllowSelection = False
                printDialog.AllowSomePages = False
                printDialog.UseEXDialog = True
                If printDialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then _printDocument = Nothing : Exit Sub
            End Using
            ' Mono's print dialog leaves its own print controller on the document, which keeps the
            ' preview blank; the default controller lets the preview draw the pages.
            document.PrintController = Nothing

            Using setupDialog As New PageSetupDialog()
                setupDialog.Document = document
                setupDialog.AllowMargins = True
                setupDialog.AllowOrientation = True
                setupDialog.AllowPaper = True
                setupDialog.AllowPrinter = True
                If setupDialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then _printDocument = Nothing : Exit Sub
            End Using

            Using previewDialog As New PrintPreviewDialog()
                previewDialog.Document = document
                previewDialog.WindowState = FormWindowState.Maximized
                previewDialog.Text = Translation.Translate(StringTable.PrintPreviewTitleKey()) & StringTable.GetCachedString4242()
                ' The preview renders pages through the same BeginPrint and PrintPage handlers
                ' attached above.
                previewDialog.ShowDialog(Me)
            End Using

            ' After the preview closes, the handlers are detached before the Using block disposes
            ' the document.
            RemoveHandler document.BeginPrint, AddressOf PrepareTotals
            RemoveHandler document.PrintPage, AddressOf PrintPage
            _printDocument = Nothing
        End Using
    End Sub

End Class
