' Builds and wires the main window's menus and toolbar. The constructor sets window size and font,
' hooks grid and text-box events that mark the document dirty, and assigns shortcut keys. It then
' loads registry settings, adds the extra menu and toolbar commands, translates the form and
' refreshes captions and the file label. AddLibraryAndResultCommands and AddLanguageMenu check
' Tags or null fields first, so a repeat call adds no duplicates. Menu and toolbar handlers all
' lead to a few actions (ClearAll, OpenFile, SaveFile, Print, OpenInViewer, OpenSettings and the
' two search runners), and New and Open run only when the form is idle, the pending edit commits
' and unsaved changes are confirmed.
Imports System.ComponentModel
Imports System.IO
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    Private ReadOnly _highlightFrames As New List(Of HighlightFrame)()
    ''' <summary>
    ''' Maps a toolbar item to a translation key; GetGroupCaption looks up only the first item of a
    ''' group, so only group leaders need an entry.
    ''' </summary>
    Private ReadOnly _groupCaptionKeys As New Dictionary(Of ToolStripItem, String)()
    Private ReadOnly _itemIconKeys As New Dictionary(Of ToolStripItem, String)()
    ''' <summary>
    ''' These text fields start at StringTable.DefaultValue() rather than Nothing.
    ''' </summary>
    Private _keptStockListPath As String = StringTable.DefaultValue()
    Private _stockListName As String = StringTable.DefaultValue()
    Private _lastColor As String = StringTable.DefaultValue()
    Private _statusText As String = StringTable.DefaultValue()
    ''' <summary>
    ''' Filled in the CellBeginEdit handler with the cell's text from before the edit began.
    ''' </summary>
    Private _lastCellValue As String = StringTable.DefaultValue()
    Private ReadOnly _labelBaseSizes As New Dictionary(Of Label, Single)()

    ''' <summary>
    ''' Splits the toolbar into runs of items between separators, in toolbar order. Right-aligned
    ''' and unavailable items are ignored, and empty runs are dropped. For example A, separator,
    ''' separator, B, C and a right-aligned label give [[A], [B, C]]: the second separator finds an
    ''' empty run and adds nothing, and the label never enters a group.
    ''' </summary>
    Friend Function GetItemGroups() As List(Of List(Of ToolStripItem))
        Dim groups As New List(Of List(Of ToolStripItem))()
        Dim current As New List(Of ToolStripItem)()
        For Each item As ToolStripItem In ToolStrip.Items
            If item.Alignment <> ToolStripItemAlignment.Right AndAlso item.Available Then
                If TypeOf item Is ToolStripSeparator Then
                    If current.Count > 0 Then
                        groups.Add(current)
                    End If
                    ' A new list is needed rather than Clear, because the finished run is now held
                    ' in groups.
                    current = New List(Of ToolStripItem)()
                Else
                    current.Add(item)
                End If
            End If
        Next
        ' Items after the last separator form the final group; this check also keeps a trailing
        ' separator from adding an empty group.
        If current.Count > 0 Then
            groups.Add(current)
        End If
        Return groups
    End Function

    ''' <summary>
    ''' The first item's caption key stands for the whole group. A null or empty list, or a
    ''' first item without a key, gives the default value.
    ''' </summary>
    Friend Function GetGroupCaption(items As List(Of ToolStripItem)) As String
        Dim result As String
        If items Is Nothing OrElse items.Count = 0 Then
            result = StringTable.DefaultValue()
        Else
            Dim key As String = Nothing
            If _groupCaptionKeys.TryGetValue(items(0), key) Then
                result = Translation.Translate(key)
            Else
                result = StringTable.DefaultValue()
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Compares by reference. Nothing is never reported as active, even when _activeItem is itself
    ''' Nothing.
    ''' </summary>
    Friend Function IsActiveItem(item As ToolStripItem) As Boolean
        Return item IsNot Nothing AndAlso item Is _activeItem
    End Function

    ''' <summary>
    ''' Adds two print commands to the File menu. They go straight after the existing Print entry,
    ''' at index + 1 and index + 2, so the order is Print, print all, print lists. If Print is not
    ''' in the menu, IndexOf returns -1 and both are appended at the end instead.
    ''' </summary>
    Private Sub AddPrintMenuItems()

        Dim printAllMenuItem = New ToolStripMenuItem(Translation.Translate(StringTable.PrintAllText())) With {
            .Tag = StringTable.GetCachedString4187()
        }
        ' Passes True, where the plain Print command passes False.
        AddHandler printAllMenuItem.Click, Sub(sender As Object, e As EventArgs)
                                                         Print(True)
                                                     End Sub
        Dim printListsMenuItem = New ToolStripMenuItem(Translation.Translate(StringTable.GetCachedString824())) With {
            .Tag = StringTable.GetCachedString4188()
        }
        AddHandler printListsMenuItem.Click, Sub(sender As Object, e As EventArgs)
                                                        ' The dialog is shown modally and disposed by Using
                                                        ' once it closes.
                                                        Using f As New PrintSelectionForm(Nothing)
                                                            f.ShowDialog(Me)
                                                        End Using
                                                    End Sub
        Dim index = GetFileMenuItem().DropDownItems.IndexOf(GetPrintMenuItem())

        If index < 0 Then
            GetFileMenuItem().DropDownItems.Add(printAllMenuItem)
            GetFileMenuItem().DropDownItems.Add(printListsMenuItem)
        Else
            GetFileMenuItem().DropDownItems.Insert(index + 1, printAllMenuItem)
            GetFileMenuItem().DropDownItems.Insert(index + 2, printListsMenuItem)
        End If

    End Sub

    ''' <summary>
    ''' Keeps the provider for later status refreshes and calls it once now, so the label shows its
    ''' text at once. A Nothing provider fails on that first call.
    ''' </summary>
    Friend Sub SetTextProvider(provider As Func(Of String))
        _getStatusText = provider
        _statusText = provider()
        GetStatusLabel().Text = _statusText
    End Sub

    ''' <summary>
    ''' AndAlso short-circuits from left to right: nothing runs while busy, the save prompt is
    ''' reached only if the pending edit commits, and ClearAll runs only if that prompt returns
    ''' True.
    ''' </summary>
    Private Sub OnNewClick(sender As Object, e As EventArgs) Handles NewMenuItem.Click, NewToolButton.Click
        If Not _isBusy AndAlso TryCommitEdit() AndAlso ConfirmSaveChanges() Then
            ClearAll()
        End If
    End Sub

    ''' <summary>
    ''' Same guard chain as New, ending in OpenFile instead of ClearAll.
    ''' </summary>
    Private Sub OnOpenClick(sender As Object, e As EventArgs) Handles OpenMenuItem.Click, OpenToolButton.Click
        If Not _isBusy AndAlso TryCommitEdit() AndAlso ConfirmSaveChanges() Then
            OpenFile()
        End If
    End Sub

    ''' <summary>
    ''' The Boolean argument is the only difference between Save and Save As; there is no busy or
    ''' commit check on this path.
    ''' </summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs) Handles SaveMenuItem.Click, SaveToolButton.Click
        SaveFile(False)
    End Sub

    Private Sub OnSaveAsClick(sender As Object, e As EventArgs) Handles SaveAsMenuItem.Click
        SaveFile(True)
    End Sub

    Private Sub OnExcelClick(sender As Object, e As EventArgs) Handles ExcelMenuItem.Click, ExcelToolButton.Click
        OpenInViewer()
    End Sub

    Private Sub OnPrintClick(sender As Object, e As EventArgs) Handles PrintMenuItem.Click, printButton.Click
        Print(False)
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles CloseMenuItem.Click
        Close()
    End Sub

    Private Sub OnParametersClick(sender As Object, e As EventArgs) Handles ParametersMenuItem.Click, paramsButton.Click
        OpenSettings()
    End Sub

    ''' <summary>
    ''' Forwards the clicked item and its event args unchanged to the search handler.
    ''' </summary>
    Private Sub OnOptimizeStartClick(sender As Object, e As EventArgs) Handles OptimizeStartMenuItem.Click
        OnRunPreviewSearchAsync(sender, e)
    End Sub

    Private Sub OnOptimizeAI2Click(sender As Object, e As EventArgs) Handles OptimizeAI2MenuItem.Click
        OnRunCompactSearchAsync(sender, e)
    End Sub

    Private Sub OnAboutClick(sender As Object, e As EventArgs) Handles AboutMenuItem.Click, aboutButton.Click
        ShowAboutMessage()
    End Sub

    Private Sub ShowAboutMessage()
        ' Joins fixed table strings, two translated texts and BuildStatusText with line breaks
        ' into one message. The caption is the translated about text plus a suffix.
        MessageBox.Show(StringTable.GetCachedString4189() & Environment.NewLine & Translation.Translate(StringTable.AboutDetailsText()) & StringTable.GetCachedString4190() & Environment.NewLine & BuildStatusText() & Environment.NewLine & StringTable.GetCachedString4191() & Environment.NewLine & Translation.Translate(StringTable.AboutNoteText()) & Environment.NewLine & StringTable.GetCachedString4192() & Environment.NewLine & StringTable.GetCachedString4193(), Translation.Translate(StringTable.AboutText()) & StringTable.GetCachedString4194(), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Form properties are set before InitializeComponent. Everything after the design-mode check
    ''' runs only at run time.
    ''' </summary>
    Public Sub New()
        Tag = StringTable.GetCachedString4195()
        Text = Translation.Translate(StringTable.MainTitle())

        StartPosition = FormStartPosition.CenterScreen
        ' The window opens centred at 1320×860 and cannot be shrunk below 1260×760.
        MinimumSize = New Size(1260, 760)
        Size = New Size(1320, 860)

        Font = New Font(StringTable.UiFontName(), 9)
        BackColor = Color.FromArgb(245, 245, 247)

        ' Dpi scaling resizes the form for the monitor's DPI rather than the font.
        AutoScaleMode = AutoScaleMode.Dpi

        InitializeComponent()

        'Если режим проектирования, выходим из Sub New, чтобы избежать ошибок и зацикливаний в дизайнере VS
        If IsDesignMode() Then Exit Sub

        ' The grids are configured before the column edit filter and the grid event handlers are
        ' attached to them.
        ConfigureInputGrid()
        ConfigureResultGrid()
        ApplyAnchors()
        ' The numbers 6 and 5 are passed through to UiHelpers.ConfigureTextBox for the two input
        ' boxes.
        UiHelpers.ConfigureTextBox(TxtDimension, 6)
        UiHelpers.ConfigureTextBox(TxtQuantity, 5)

        AddHandler TxtDimension.KeyDown, AddressOf OnInputEnterPressed
        AddHandler TxtQuantity.KeyDown, AddressOf OnInputEnterPressed
        UiHelpers.AttachColumnEditFilter(GridInput, New String() {StringTable.LockedColumnName(), StringTable.GetCachedString4196()})
        AddHandler GridInput.CellValidating, AddressOf OnCellValidating
        ' Any text change in order number, name or colour marks the document dirty.
        AddHandler TxtOrderNumber.TextChanged, Sub() MarkDirty()
        AddHandler TxtName.TextChanged, Sub() MarkDirty()
        AddHandler TxtColor.TextChanged, Sub() MarkDirty()
        AddHandler GridInput.UserDeletedRow, Sub() OnGridRowsChanged()
        ' Records the cell's value before editing starts. Header cells, with a negative row or
        ' column index, are skipped, and Convert.ToString turns a Nothing value into an empty
        ' string.
        AddHandler GridInput.CellBeginEdit, Sub(sender As Object, e As DataGridViewCellCancelEventArgs)
                                                If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                                                    _lastCellValue = Convert.ToString(GridInput.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                                End If
                                            End Sub
        GetNewMenuItem().ShortcutKeys = Keys.Control Or Keys.N
        GetOpenMenuItem().ShortcutKeys = Keys.Control Or Keys.O
        GetSaveMenuItem().ShortcutKeys = Keys.Control Or Keys.S
        GetPrintMenuItem().ShortcutKeys = Keys.Control Or Keys.P
        GetExcelMenuItem().ShortcutKeys = Keys.Control Or Keys.E
        ' On this form only the optimize-max command gets F5; the other shortcuts use Control.
        GetOptimizeMaxMenuItem().ShortcutKeys = Keys.F5
        GetStatusLabel().Tag = StringTable.GetCachedString4197()
        ' The dirty flag is cleared once the handlers are attached; the ClearAll call further down
        ' still runs after this.
        _isDirty = False
        AddHandler GetInputGroup().Resize, AddressOf HandleResize

        ' Shown fires once, after the form is first displayed; its handlers run in the order
        ' added, so the pending file opens before the release notes appear.
        AddHandler FormClosing, AddressOf HandleFormClosing
        AddHandler Shown, AddressOf OpenPendingFile
        AddHandler Shown, AddressOf ShowReleaseNotes

        ' Settings must load first: the language menu reads LanguageCode to set its check mark,
        ' and RefreshFileLabel reads ChosenListPath.
        RegistrySettings.LoadSettings()
        RefreshCaptions()
        ClearAll()
        AddLanguageMenu()
        ' Runs after AddLanguageMenu, so the Settings menu ends with the language submenu and then
        ' the library entry, each after its own separator.
        AddLibraryAndResultCommands()
        EnsureSummaryLabels()
        EnsureRecentFilesMenu()
        CreatePasteButton()
        AddMenuItems()
        AddTutorialMenuItem()
        InitializeStartupOption()
        AddPrintMenuItems()

        ' Runs once all the menu and toolbar items exist. RefreshCaptions runs again afterwards,
        ' so its captions are the last ones applied.
        Translation.TranslateControl(Me)

        RefreshCaptions()
        RefreshFileLabel()
        ApplyToolbarStyle()
        ConfigureWindow()

    End Sub

    ''' <summary>
    ''' Adds the library, chart, save-to-stock and file-name commands. The chart and save-to-stock
    ''' button and menu item start disabled. Each item is added only if it is missing, either by Tag
    ''' or by a Nothing field, so a second call changes nothing.
    ''' </summary>
    Private Sub AddLibraryAndResultCommands()

        If Not GetSettingsMenuItem().DropDownItems.Cast(Of ToolStripItem)().Any(Function(item) Object.Equals(item.Tag, StringTable.GetCachedString4198())) Then
            Dim libraryMenuItem = New ToolStripMenuItem(Translation.Translate(StringTable.OptionsText())) With {
                .Tag = StringTable.GetCachedString4198()
            }
            AddHandler libraryMenuItem.Click, AddressOf OnLibraryClick
            GetSettingsMenuItem().DropDownItems.Add(New ToolStripSeparator())
            GetSettingsMenuItem().DropDownItems.Add(libraryMenuItem)
        End If

        If Not ToolStrip.Items.Cast(Of ToolStripItem)().Any(Function(item) Object.Equals(item.Tag, StringTable.GetCachedString4199())) Then
            Dim libraryButton = New ToolStripButton(Translation.Translate(StringTable.OptionsText()).ToUpperInvariant()) With {
                .Tag = StringTable.GetCachedString4199(),
                .DisplayStyle = ToolStripItemDisplayStyle.Text,
                .Font = New Font(StringTable.UiFontName(), 9, FontStyle.Bold)
            }
            AddHandler libraryButton.Click, AddressOf OnLibraryClick
            ' If the max button sits at index 10, the separator goes to 11 and the library button
            ' to 12. If the max button is missing, IndexOf gives -1 and the insert starts at 0.
            Dim index As Integer = ToolStrip.Items.IndexOf(GetMaxToolButton()) + 1
            ToolStrip.Items.Insert(index, New ToolStripSeparator())
            ToolStrip.Items.Insert(index + 1, libraryButton)
        End If

        ' The chart button starts disabled; it is enabled elsewhere.
        If _chartButton Is Nothing Then
            _chartButton = New ToolStripButton(Translation.Translate(StringTable.NextText())) With {
                .Tag = StringTable.GetCachedString4200(),
                .DisplayStyle = ToolStripItemDisplayStyle.Text,
                .Enabled = False,
                .ToolTipText = Translation.Translate(StringTable.NextToolTip())
            }
            AddHandler _chartButton.Click, AddressOf OpenDetailsDialog
            ' Inserted at the same position as the library separator, so it lands between the max
            ' button and that separator.
            ToolStrip.Items.Insert(ToolStrip.Items.IndexOf(GetMaxToolButton()) + 1, _chartButton)
        End If

        If _chartMenuItem Is Nothing Then
            _chartMenuItem = New ToolStripMenuItem(Translation.Translate(StringTable.NextToolTip())) With {
                .Tag = StringTable.GetCachedString4201(),
                .Enabled = False
            }
            AddHandler _chartMenuItem.Click, AddressOf OpenDetailsDialog
            ' Inserted just below the optimize-max menu entry; if that entry is missing, the index
            ' becomes 0 and the item goes to the top.
            GetOptimizeMenuItem().DropDownItems.Insert(GetOptimizeMenuItem().DropDownItems.IndexOf(GetOptimizeMaxMenuItem()) + 1, _chartMenuItem)
        End If

        If _saveToStockButton Is Nothing Then
            _saveToStockButton = New ToolStripButton(Translation.Translate(StringTable.PrimaryText())) With {
                .Tag = StringTable.GetCachedString4202(),
                .DisplayStyle = ToolStripItemDisplayStyle.Text,
                .Font = New Font(StringTable.UiFontName(), 9, FontStyle.Bold),
                .Enabled = False,
                .ToolTipText = Translation.Translate(StringTable.PrimaryToolTip())
            }
            AddHandler _saveToStockButton.Click, AddressOf SaveToStockList
            ' Placing the save-to-stock button after the chart button gives the order max, chart,
            ' save-to-stock, separator, library. Without the chart button it goes straight after max.
            Dim anchor As ToolStripItem = ToolStrip.Items.Cast(Of ToolStripItem)().FirstOrDefault(Function(item) Object.Equals(item.Tag, StringTable.GetCachedString4200()))
            ToolStrip.Items.Insert(If(anchor Is Nothing, ToolStrip.Items.IndexOf(GetMaxToolButton()) + 1, ToolStrip.Items.IndexOf(anchor) + 1), _saveToStockButton)
        End If

        If _saveToStockMenuItem Is Nothing Then
            _saveToStockMenuItem = New ToolStripMenuItem(Translation.Translate(StringTable.PrimaryText())) With {
                .Tag = StringTable.GetCachedString4203(),
                .Enabled = False
            }
            AddHandler _saveToStockMenuItem.Click, AddressOf SaveToStockList
            ' The save-to-stock menu command is appended at the end of the Optimize menu, after
            ' its own separator.
            GetOptimizeMenuItem().DropDownItems.Add(New ToolStripSeparator())
            GetOptimizeMenuItem().DropDownItems.Add(_saveToStockMenuItem)
        End If

        ' The file label is right-aligned, which also keeps GetItemGroups from putting it in any
        ' group.
        If _fileLabel Is Nothing Then
            _fileLabel = New ToolStripLabel() With {
                .Alignment = ToolStripItemAlignment.Right,
                .AutoSize = True,
                .Font = New Font(StringTable.UiFontName(), 9, FontStyle.Bold),
                .Margin = New Padding(8, 0, 8, 0)
            }
            ToolStrip.Items.Add(_fileLabel)
        End If

    End Sub

    ''' <summary>
    ''' Settings are saved only when the dialog returns OK, but the file label is refreshed after
    ''' any close, including Cancel.
    ''' </summary>
    Private Sub OnLibraryClick(sender As Object, e As EventArgs)
        If Not _isBusy Then
            Using dialog As New WindowPlacement()
                If dialog.ShowDialog(Me) = DialogResult.OK Then
                    RegistrySettings.SaveSettings()
                End If
            End Using
            RefreshFileLabel()
        End If
    End Sub

    ''' <summary>
    ''' Shows which list file is chosen, in one of three states. If a path is set but the list
    ''' folder is unavailable, the warning text is shown in orange. If no path is set or the file is
    ''' missing, the no-file text is shown in grey. Otherwise the prefix is shown in blue, with the
    ''' list's display name when PlaylistStore has a list whose path matches ignoring case, or else
    ''' the file name; for stock.csv with no match that is the prefix plus "stock".
    ''' </summary>
    Private Sub RefreshFileLabel()
        If _fileLabel IsNot Nothing Then
            If Not String.IsNullOrWhiteSpace(RegistrySettings.ChosenListPath) AndAlso Not PlaylistStore.IsFolderAvailable() Then
                _fileLabel.Text = Translation.Translate(StringTable.GetCachedString769())
                _fileLabel.ForeColor = Color.FromArgb(194, 65, 12)
            ElseIf String.IsNullOrWhiteSpace(RegistrySettings.ChosenListPath) OrElse Not File.Exists(RegistrySettings.ChosenListPath) Then
                _fileLabel.Text = Translation.Translate(StringTable.NoFileText())
                _fileLabel.ForeColor = Color.DimGray
                ' A missing file's path is cleared, but a path whose folder is merely unavailable
                ' is kept, because the first branch returns before this one.
                If Not String.IsNullOrWhiteSpace(RegistrySettings.ChosenListPath) AndAlso Not File.Exists(RegistrySettings.ChosenListPath) Then
                    RegistrySettings.ChosenListPath = StringTable.DefaultValue()
                End If
            Else
                ' Loads every stored list just to find the one match; the first match wins.
                Dim current As Playlist = PlaylistStore.LoadAll().FirstOrDefault(Function(p) String.Equals(p.FilePath, RegistrySettings.ChosenListPath, StringComparison.OrdinalIgnoreCase))
                _fileLabel.Text = If(current Is Nothing, Translation.Translate(StringTable.FilePrefixText()) & Path.GetFileNameWithoutExtension(RegistrySettings.ChosenListPath), Translation.Translate(StringTable.FilePrefixText()) & current.DisplayName)
                _fileLabel.ForeColor = Color.FromArgb(37, 99, 235)
            End If
            ' The tooltip repeats the label text, so the full name can still be read if the label
            ' is cut short.
            _fileLabel.ToolTipText = _fileLabel.Text
        End If
    End Sub

    ''' <summary>
    ''' Builds the language submenu once, guarded by its Tag. Each table entry has the form
    ''' "code|caption", split on the first two fields. An entry with no pipe would fail on parts(1).
    ''' The item whose code equals the saved LanguageCode starts checked.
    ''' </summary>
    Private Sub AddLanguageMenu()
        If Not GetSettingsMenuItem().DropDownItems.Cast(Of ToolStripItem)().Any(Function(item) Object.Equals(item.Tag, StringTable.GetCachedString4204())) Then
            Dim languageMenu = New ToolStripMenuItem(Translation.Translate(StringTable.LanguageText())) With {
                .Tag = StringTable.GetCachedString4204()
            }
            For Each entry As String In New String() {StringTable.CachedString1147(), StringTable.CachedString1148(), StringTable.CachedString1149(), StringTable.CachedString1150(), StringTable.CachedString1151(), StringTable.CachedString1152(), StringTable.CachedString1153(), StringTable.CachedString1154()}
                Dim parts As String() = entry.Split(New Char() {"|"c}, StringSplitOptions.None)
                Dim code As String = parts(0)
                Dim caption As String = parts(1)
                Dim languageItem = New ToolStripMenuItem(caption) With {
                    .Checked = (RegistrySettings.LanguageCode = code),
                    .Tag = code
                }
                ' Each pass of the loop declares its own code variable, so every item's handler
                ' keeps its own language code.
                AddHandler languageItem.Click, Sub(sender As Object, e As EventArgs)
                                                   RegistrySettings.LanguageCode = code
                                                   ' Saved at once, so the choice is kept for the next start.
                                                   RegistrySettings.SaveSettings()
                                                   ' Only menu items are ever added to this submenu, so
                                                   ' the cast cannot fail. The check mark moves to the
                                                   ' single item whose Tag equals the chosen code.
                                                   For Each menuItem As ToolStripMenuItem In languageMenu.DropDownItems
                                                       menuItem.Checked = Object.Equals(menuItem.Tag, code)
                                                   Next
                                                   ' Translates the form again and refreshes captions
                                                   ' in the same order as the constructor, so the new
                                                   ' language shows without a restart.
                                                   Translation.TranslateControl(Me)
                                                   RefreshCaptions()
                                               End Sub
                languageMenu.DropDownItems.Add(languageItem)
            Next
            GetSettingsMenuItem().DropDownItems.Add(New ToolStripSeparator())
            GetSettingsMenuItem().DropDownItems.Add(languageMenu)
        End If
    End Sub

    ''' <summary>
    ''' LicenseManager.UsageMode is used because the form's DesignMode property is still False while
    ''' the constructor runs.
    ''' </summary>
    Private Function IsDesignMode() As Boolean
        Return LicenseManager.UsageMode = LicenseUsageMode.Designtime
    End Function

    ''' <summary>
    ''' Builds the menu strip, toolbar and layout in code, then attaches the closing handler.
    ''' </summary>
    Private Sub InitializeMenusAndEvents()
        BuildMainMenu()
        BuildToolStrip()
        BuildMainLayout()
        AddHandler FormClosing, AddressOf HandleFormClosing
    End Sub

    ''' <summary>
    ''' Unlike the rest of the form, these captions come straight from StringTable without
    ''' Translation.Translate. Setting MainMenuStrip makes this strip the one the form activates
    ''' from the keyboard.
    ''' </summary>
    Private Sub BuildMainMenu()
        MenuStrip.Dock = DockStyle.Top
        MenuStrip.RenderMode = ToolStripRenderMode.System

        Dim fileMenu As New ToolStripMenuItem(StringTable.FileMenuText())
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.NewText(), Nothing, Sub(sender As Object, e As EventArgs) NewFromMenu()) With {.ShortcutKeys = Keys.Control Or Keys.N})
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.OpenText(), Nothing, Sub(sender As Object, e As EventArgs) OpenFromMenu()) With {.ShortcutKeys = Keys.Control Or Keys.O})
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.SaveText(), Nothing, Sub(sender As Object, e As EventArgs) SaveFromMenu()) With {.ShortcutKeys = Keys.Control Or Keys.S})
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.CloseText(), Nothing, Sub(sender As Object, e As EventArgs) CloseFromMenu()))
        fileMenu.DropDownItems.Add(New ToolStripSeparator())
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.ExportText(), Nothing, Sub(sender As Object, e As EventArgs) ExportData()) With {.ShortcutKeys = Keys.Control Or Keys.E})
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.PrintMenuText(), Nothing, Sub(sender As Object, e As EventArgs) PrintFromMenu()) With {.ShortcutKeys = Keys.Control Or Keys.P})
        fileMenu.DropDownItems.Add(New ToolStripSeparator())
        fileMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.ExitText(), Nothing, Sub(sender As Object, e As EventArgs) ExitApplication()) With {.ShortcutKeys = Keys.Control Or Keys.Q})

        Dim editMenu As New ToolStripMenuItem(StringTable.EditMenuText())
        editMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.ToolsText(), Nothing, Sub(sender As Object, e As EventArgs) OpenSettingsFromMenu()))

        Dim runMenu As New ToolStripMenuItem(StringTable.RunMenuText())
        runMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.StartText(), Nothing, Sub(sender As Object, e As EventArgs) OptimizeStartFromMenu()) With {.ShortcutKeys = Keys.F5})
        runMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.ReportText(), Nothing, Sub(sender As Object, e As EventArgs) OptimizeAI2FromMenu()))

        Dim helpMenu As New ToolStripMenuItem(StringTable.HelpMenuText())
        helpMenu.DropDownItems.Add(New ToolStripMenuItem(StringTable.AboutText(), Nothing, Sub(sender As Object, e As EventArgs) ShowAboutFromMenu()))

        MenuStrip.Items.AddRange(New ToolStripItem() {fileMenu, editMenu, runMenu, helpMenu})
        MainMenuStrip = MenuStrip
        Controls.Add(MenuStrip)
    End Sub

    ''' <summary>
    ''' Goes through OnNewClick, so the busy, commit and save-confirm checks all apply.
    ''' </summary>
    Private Sub NewFromMenu()
        OnNewClick(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Goes through OnOpenClick, with the same guards as New.
    ''' </summary>
    Private Sub OpenFromMenu()
        OnOpenClick(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Calls SaveFile directly with False, like the Save toolbar and menu handler.
    ''' </summary>
    Private Sub SaveFromMenu()
        SaveFile(False)
    End Sub

    Private Sub CloseFromMenu()
        Close()
    End Sub

    Private Sub ExportData()
        OpenInViewer()
    End Sub

    Private Sub PrintFromMenu()
        Print(False)
    End Sub

    Private Sub ExitApplication()
        Close()
    End Sub

    Private Sub OpenSettingsFromMenu()
        OpenSettings()
    End Sub

    ''' <summary>
    ''' Passes Nothing as sender, since there is no clicked control on this path.
    ''' </summary>
    Private Sub OptimizeStartFromMenu()
        OnRunPreviewSearchAsync(Nothing, EventArgs.Empty)
    End Sub

    Private Sub OptimizeAI2FromMenu()
        OnRunCompactSearchAsync(Nothing, EventArgs.Empty)
    End Sub

    Private Sub ShowAboutFromMenu()
        ShowAboutMessage()
    End Sub

    ''' <summary>
    ''' Builds a flat white toolbar with no grip, in four separator-delimited groups.
    ''' AddToolbarButton's third argument is True only for the two search commands.
    ''' </summary>
    Private Sub BuildToolStrip()
        ToolStrip.Dock = DockStyle.Top
        ToolStrip.GripStyle = ToolStripGripStyle.Hidden
        ToolStrip.Padding = New Padding(8, 5, 8, 5)
        ToolStrip.BackColor = Color.White
        ToolStrip.Height = 48

        ' These buttons call ClearAll and OpenFile directly, rather than through OnNewClick and
        ' OnOpenClick.
        AddToolbarButton(StringTable.NewText(), Sub() ClearAll(), False)
        AddToolbarButton(StringTable.OpenText(), Sub() OpenFile(), False)
        AddToolbarButton(StringTable.SaveText(), Sub() SaveFile(False), False)
        AddToolbarButton(StringTable.ViewText(), Sub() OpenInViewer(), False)
        AddToolbarButton(StringTable.PrintText(), Sub() Print(False), False)
        ToolStrip.Items.Add(New ToolStripSeparator())
        AddToolbarButton(StringTable.StartText(), Sub() OnRunPreviewSearchAsync(Nothing, EventArgs.Empty), True)
        AddToolbarButton(StringTable.ReportText(), Sub() OnRunCompactSearchAsync(Nothing, EventArgs.Empty), True)
        ToolStrip.Items.Add(New ToolStripSeparator())
        AddToolbarButton(StringTable.ToolsText(), Sub() OpenSettings(), False)
        ToolStrip.Items.Add(New ToolStripSeparator())
        AddToolbarButton(StringTable.HelpMenuText(), Sub() ShowAboutMessage(), False)

        ' The toolbar is added after the menu strip built by BuildMainMenu.
        Controls.Add(ToolStrip)
    End Sub

End Class
