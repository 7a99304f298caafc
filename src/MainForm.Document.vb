Imports System.IO
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    Friend Property PendingFilePath As String

    Private Sub MarkDirty()
        _isDirty = True
    End Sub

    Private Sub OnGridRowsChanged()
        ' Same follow-up as the delete button: mark the list changed, drop a stale result and
        ' update the delete buttons for the new selection.
        MarkListChanged()
        UpdateDeleteButtonState(Nothing, EventArgs.Empty)
    End Sub

    Private Sub OnCellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
        ' Only a cell being edited is checked, against the bounds of manual entry. A refused value
        ' keeps the cell in edit mode.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not GridInput.IsCurrentCellInEditMode Then Exit Sub
        Dim columnName As String = GridInput.Columns(e.ColumnIndex).Name
        Dim text As String = Convert.ToString(e.FormattedValue).Trim()
        Dim value As Integer
        Dim message As String = Nothing
        If columnName = StringTable.LengthColumnName() Then
            If Not Integer.TryParse(text, value) OrElse value <= 0 Then
                message = Translation.Translate(StringTable.InvalidLengthMessage())
            ElseIf value >= RegistrySettings.GetAvailableSize() Then
                message = Translation.Translate(StringTable.LengthTooLargeMessage())
            End If
        ElseIf columnName = StringTable.GetCachedString4196() Then
            If Not Integer.TryParse(text, value) OrElse value <= 0 OrElse value > 99999 Then
                message = String.Format(Translation.Translate(StringTable.InvalidQuantityMessage()), 99999)
            End If
        End If
        If message IsNot Nothing Then
            e.Cancel = True
            MessageBox.Show(Me, message, StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' True lets the caller go on: the list was unchanged, saved, or the user chose to discard it.
    ''' </summary>
    Private Function ConfirmSaveChanges() As Boolean
        If Not _isDirty Then Return True
        Select Case MessageBox.Show(Me, Translation.Translate(StringTable.SaveChangesPrompt()), StringTable.MessageCaption(), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes
                Return SaveFile(False)
            Case DialogResult.No
                Return True
            Case Else
                Return False
        End Select
    End Function

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If Not TryCommitEdit() OrElse Not ConfirmSaveChanges() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Adds one row per clipboard line holding a length and a quantity, within the bounds LoadFile
    ''' accepts. Other non-blank lines are listed as skipped.
    ''' </summary>
    Private Sub PasteFromClipboard()
        If _isBusy OrElse Not Clipboard.ContainsText() Then Exit Sub
        Dim lines As String() = Clipboard.GetText().Replace(StringTable.CachedString1196(), StringTable.CachedString1132()).Replace(StringTable.CachedString1060(), StringTable.CachedString1132()).Split(New String() {StringTable.CachedString1132()}, StringSplitOptions.RemoveEmptyEntries)
        Dim skipped As New List(Of String)
        Dim added As Integer = 0
        For Each line As String In lines
            If String.IsNullOrWhiteSpace(line) Then Continue For
            Dim cells As String() = line.Split(StringTable.PasteCellSeparators().ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            Dim length As Integer
            Dim quantity As Integer
            If cells.Length = 2 AndAlso Integer.TryParse(cells(0), length) AndAlso Integer.TryParse(cells(1), quantity) AndAlso length >= 1 AndAlso length <= 100000 AndAlso quantity >= 1 AndAlso quantity <= 99999 Then
                AddRow(length, quantity)
                added += 1
            Else
                skipped.Add(line.Trim())
            End If
        Next
        If added > 0 Then MarkListChanged()
        If skipped.Count > 0 Then
            Dim shown As List(Of String) = skipped.Take(12).ToList()
            MessageBox.Show(Me, Translation.Translate(StringTable.SkippedLinesMessage()) & Environment.NewLine & Environment.NewLine & String.Join(Environment.NewLine, shown) & If(skipped.Count > shown.Count, Environment.NewLine & StringTable.GetCachedString4226(), StringTable.EmptyText()), StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CreatePasteButton()
        If PasteButton IsNot Nothing Then Exit Sub
        ' HandleResize places it under the move-down button; TranslateControl translates its text.
        PasteButton = New Button With {.Text = StringTable.PasteButtonText(), .FlatStyle = BtnDown.FlatStyle, .Anchor = BtnDown.Anchor}
        AddHandler PasteButton.Click, Sub(sender As Object, e As EventArgs) PasteFromClipboard()
        GetInputGroup().Controls.Add(PasteButton)
        HandleResize(Nothing, EventArgs.Empty)
    End Sub

    Private Sub EnsureRecentFilesMenu()
        If _recentFilesMenuItem IsNot Nothing Then Exit Sub
        _recentFilesMenuItem = New ToolStripMenuItem(Translation.Translate(StringTable.RecentFilesMenuText()))
        ' Goes right after Open; without Open in the menu, IndexOf gives -1 and it goes first.
        GetFileMenuItem().DropDownItems.Insert(GetFileMenuItem().DropDownItems.IndexOf(GetOpenMenuItem()) + 1, _recentFilesMenuItem)
        RebuildRecentFilesMenu()
    End Sub

    Private Sub RebuildRecentFilesMenu()
        If _recentFilesMenuItem Is Nothing Then Exit Sub
        _recentFilesMenuItem.DropDownItems.Clear()
        For Each filePath As String In RegistrySettings.RecentItems
            Dim recentItem As New ToolStripMenuItem(filePath)
            AddHandler recentItem.Click, Sub(sender As Object, e As EventArgs) OpenRecentFile(filePath)
            _recentFilesMenuItem.DropDownItems.Add(recentItem)
        Next
        If RegistrySettings.RecentItems.Count > 0 Then _recentFilesMenuItem.DropDownItems.Add(New ToolStripSeparator())
        _recentFilesMenuItem.DropDownItems.Add(New ToolStripMenuItem(Translation.Translate(StringTable.ClearRecentFilesText()), Nothing, AddressOf ClearRecentFiles) With {.Enabled = RegistrySettings.RecentItems.Count > 0})
    End Sub

    Private Sub OpenRecentFile(ByVal filePath As String)
        If _isBusy Then Exit Sub
        ' A file that is gone is dropped from the list before anything else is asked.
        If Not File.Exists(filePath) Then
            RegistrySettings.RemoveRecentItem(filePath)
            RebuildRecentFilesMenu()
            MessageBox.Show(Me, Translation.Translate(StringTable.RecentFileMissingMessage()) & Environment.NewLine & filePath, StringTable.MessageCaption(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf TryCommitEdit() AndAlso ConfirmSaveChanges() Then
            LoadFile(filePath)
        End If
    End Sub

    ''' <summary>
    ''' Called after a file was opened or saved: it goes to the top of the recent files.
    ''' </summary>
    Private Sub AddRecentFile(ByVal path As String)
        RegistrySettings.AddRecentItem(path)
        RebuildRecentFilesMenu()
    End Sub

    Private Sub InitializeStartupOption()
        Dim startupItem As New ToolStripMenuItem(Translation.Translate(StringTable.StartupOptionText())) With {.CheckOnClick = True, .Checked = RegistrySettings.SkipAgreementAtStart}
        AddHandler startupItem.CheckedChanged, Sub(sender As Object, e As EventArgs)
                                                   RegistrySettings.SkipAgreementAtStart = startupItem.Checked
                                                   RegistrySettings.SaveSettings()
                                               End Sub
        GetSettingsMenuItem().DropDownItems.Add(New ToolStripSeparator())
        GetSettingsMenuItem().DropDownItems.Add(startupItem)
    End Sub

    Private Sub ConfigureWindow()
        ' The minimum goes first so the start size is not raised to the constructor's larger one.
        MinimumSize = MinimumFormSize
        Size = DefaultFormSize
        ' Fits the window to the screen's working area and centres it when it loads.
        App2.WindowPlacement.AttachCenteringOnLoad(Me)
        ' The toolbar switches between full and compact mode as its width changes.
        AddHandler Resize, Sub(sender As Object, e As EventArgs) UpdateWrapLayout()
        AddHandler ToolStrip.SizeChanged, Sub(sender As Object, e As EventArgs) UpdateWrapLayout()
    End Sub

    ''' <summary>
    ''' Completes once no other modal window and no tour balloon is open, checking twice a second.
    ''' </summary>
    Private Async Function WaitForDismissAsync() As Task
        Do While _balloon IsNot Nothing OrElse Application.OpenForms.Cast(Of Form)().Any(Function(openForm) openForm IsNot Me AndAlso openForm.Visible AndAlso openForm.Modal)
            Await Task.Delay(500)
        Loop
    End Function

    ''' <summary>
    ''' Forgets a result kept for writing back to a stock list.
    ''' </summary>
    Private Sub ClearKeptResult()
        _keptResult = Nothing
        _keptStockListPath = Nothing
        _keptKerf = 0
        _keptBarLength = 0
        UpdateSaveEnabled()
    End Sub

    Private Sub UpdateSaveEnabled()
        ' The button and its menu twin do not exist yet when the constructor first clears.
        Dim enabled As Boolean = _keptResult IsNot Nothing
        If _saveToStockButton IsNot Nothing Then _saveToStockButton.Enabled = enabled
        If _saveToStockMenuItem IsNot Nothing Then _saveToStockMenuItem.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Shows the notes of this version once the window is up, until the user ticks "do not show
    ''' again" for this version. Its option button starts the guided tour.
    ''' </summary>
    Private Sub ShowReleaseNotes(ByVal sender As Object, ByVal e As EventArgs)
        Dim seenFlag As String = StringTable.ReleaseNotesSeenFlag() & ReleaseVersion
        If IsRegistryFlagSet(seenFlag) Then Exit Sub
        BeginInvoke(New MethodInvoker(Sub()
                                          Using dialog As New ConfirmDialog2(Me, True)
                                              dialog.ShowDialog(Me)
                                              If dialog.DoNotShowAgain Then SetRegistryFlag(seenFlag)
                                              If dialog.TourRequested Then StartTutorial(True)
                                          End Using
                                      End Sub))
    End Sub
End Class
