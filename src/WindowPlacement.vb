Imports System.IO
Imports App.Text

''' <summary>
''' Dialog that manages the leftover stock library: the lists of PlaylistStore.Folder, the items of
''' the selected list, the list chosen for the next optimisation (RegistrySettings.ChosenListPath),
''' the folder and printing. Every change goes to the files at once, so the dialog only closes
''' with OK.
''' </summary>
Friend Class WindowPlacement
    Inherits Form

    Private ReadOnly _listBox As New ListBox()
    Private ReadOnly _itemGrid As New DataGridView()
    Private ReadOnly _folderLabel As New Label()
    Private ReadOnly _chosenLabel As New Label()
    Private ReadOnly _listButtons As New List(Of Button)
    Private ReadOnly _itemButtons As New List(Of Button)

    Public Sub New()
        MyBase.New()
        Text = StringTable.GetLibraryTitle()
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.Sizable
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ClientSize = New Size(820, 520)
        MinimumSize = New Size(640, 420)
        Font = New Font(StringTable.GetFontName(), 9.0!)
        Dim table As New TableLayoutPanel() With {.Dock = DockStyle.Fill, .Padding = New Padding(12), .ColumnCount = 2, .RowCount = 6}
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 40.0F))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 60.0F))
        ' Folder row, list headers, lists, their buttons and the chosen list (rows that grow when the
        ' buttons wrap), and the closing row.
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 36.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
        table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 46.0F))

        _folderLabel.Dock = DockStyle.Fill
        _folderLabel.TextAlign = ContentAlignment.MiddleLeft
        _folderLabel.AutoEllipsis = True
        table.Controls.Add(_folderLabel, 0, 0)
        Dim folderButton As Button = NewButton(StringTable.GetLibraryFolderButton(), AddressOf FolderClick)
        table.Controls.Add(folderButton, 1, 0)
        folderButton.Anchor = AnchorStyles.Right

        Dim boldFont As New Font(Font, FontStyle.Bold)
        table.Controls.Add(New Label() With {.Text = StringTable.GetLibraryListsLabel(), .Dock = DockStyle.Fill, .Font = boldFont, .TextAlign = ContentAlignment.MiddleLeft}, 0, 1)
        table.Controls.Add(New Label() With {.Text = StringTable.GetLibraryItemsLabel(), .Dock = DockStyle.Fill, .Font = boldFont, .TextAlign = ContentAlignment.MiddleLeft}, 1, 1)

        _listBox.Dock = DockStyle.Fill
        _listBox.IntegralHeight = False
        AddHandler _listBox.SelectedIndexChanged, Sub(s, e) ShowItems()
        AddHandler _listBox.DoubleClick, AddressOf EditListClick
        table.Controls.Add(_listBox, 0, 2)

        _itemGrid.Dock = DockStyle.Fill
        _itemGrid.ReadOnly = True
        _itemGrid.AllowUserToAddRows = False
        _itemGrid.AllowUserToDeleteRows = False
        _itemGrid.AllowUserToResizeRows = False
        _itemGrid.RowHeadersVisible = False
        _itemGrid.MultiSelect = False
        _itemGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        _itemGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        _itemGrid.Columns.Add(StringTable.GetLibraryLengthColumn(), StringTable.GetLibraryLengthColumn())
        _itemGrid.Columns.Add(StringTable.GetLibraryQuantityColumn(), StringTable.GetLibraryQuantityColumn())
        _itemGrid.Columns.Add(StringTable.GetLibraryLabelColumn(), StringTable.GetLibraryLabelColumn())
        AddHandler _itemGrid.CellDoubleClick, AddressOf EditItemClick
        table.Controls.Add(_itemGrid, 1, 2)

        Dim listPanel As New FlowLayoutPanel() With {.Anchor = AnchorStyles.Left Or AnchorStyles.Right, .AutoSize = True}
        listPanel.Controls.Add(NewButton(StringTable.GetLibraryNewListButton(), AddressOf NewListClick))
        _listButtons.Add(NewButton(StringTable.GetLibraryEditListButton(), AddressOf EditListClick))
        _listButtons.Add(NewButton(StringTable.GetLibraryDeleteListButton(), AddressOf DeleteListClick))
        listPanel.Controls.AddRange(_listButtons.ToArray())
        table.Controls.Add(listPanel, 0, 3)
        Dim itemPanel As New FlowLayoutPanel() With {.Anchor = AnchorStyles.Left Or AnchorStyles.Right, .AutoSize = True}
        _listButtons.Add(NewButton(StringTable.GetLibraryAddItemButton(), AddressOf AddItemClick))
        _itemButtons.Add(NewButton(StringTable.GetLibraryEditItemButton(), AddressOf EditItemClick))
        _itemButtons.Add(NewButton(StringTable.GetLibraryDeleteItemButton(), AddressOf DeleteItemClick))
        itemPanel.Controls.Add(_listButtons.Last())
        itemPanel.Controls.AddRange(_itemButtons.ToArray())
        table.Controls.Add(itemPanel, 1, 3)

        ' The chosen list is the one the optimiser cuts from first; None clears the choice.
        Dim choicePanel As New FlowLayoutPanel() With {.Anchor = AnchorStyles.Left Or AnchorStyles.Right, .AutoSize = True}
        _listButtons.Add(NewButton(StringTable.GetLibraryUseButton(), Sub(s, e) ChooseAndShow(SelectedList())))
        choicePanel.Controls.Add(_listButtons.Last())
        choicePanel.Controls.Add(NewButton(StringTable.GetLibraryUseNoneButton(), Sub(s, e) ChooseAndShow(Nothing)))
        table.Controls.Add(choicePanel, 0, 4)
        _chosenLabel.Dock = DockStyle.Fill
        _chosenLabel.TextAlign = ContentAlignment.MiddleLeft
        _chosenLabel.AutoEllipsis = True
        _chosenLabel.Font = boldFont
        table.Controls.Add(_chosenLabel, 1, 4)

        ' Right-to-left flow puts Close at the right edge with Print to its left.
        Dim buttonPanel As New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(0, 6, 0, 0)}
        Dim closeButton As New Button() With {.Text = StringTable.GetLibraryCloseButton(), .DialogResult = DialogResult.OK, .AutoSize = True, .MinimumSize = New Size(105, 34)}
        buttonPanel.Controls.Add(closeButton)
        buttonPanel.Controls.Add(NewButton(StringTable.GetLibraryPrintButton(), AddressOf PrintClick))
        table.Controls.Add(buttonPanel, 0, 5)
        table.SetColumnSpan(buttonPanel, 2)
        Controls.Add(table)
        AcceptButton = closeButton
        CancelButton = closeButton

        Translation.TranslateControl(Me)
        ReloadLists(RegistrySettings.ChosenListPath)
        ' Placement runs on Shown, after the handle exists, and files that failed to load are
        ' reported once the dialog is visible.
        AddHandler Me.Shown, Sub(s, e)
                                 FitAndCenter(Me)
                                 ReportInvalidFiles()
                             End Sub
    End Sub

    ''' <summary>
    ''' Fits a form into its owner's screen and centres it there.
    ''' </summary>
    Friend Shared Sub FitAndCenter(ByVal form As Form)
        Global.App2.WindowPlacement.FitAndCenter(form)
    End Sub

    ''' <summary>
    ''' Applies change to the saved list under its FileLock, through UpdatePlaylist. Returns False
    ''' when the lock is refused; holder then names the other editor, or stays Nothing when the lock
    ''' could not be taken at all. change returns True to save.
    ''' </summary>
    Friend Shared Function ChangeList(ByVal stock As Playlist, ByVal change As Func(Of Playlist, Boolean), ByRef holder As HistoryEntry) As Boolean
        Dim path As String = IO.Path.GetFullPath(stock.FilePath)
        Using listLock As FileLock = FileLock.Acquire(path, holder)
            If listLock Is Nothing Then Return False
            PlaylistStore.UpdatePlaylist(path, listLock, change)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Deletes the list's file under its FileLock, like ChangeList. A deleted chosen list is no
    ''' longer chosen.
    ''' </summary>
    Friend Shared Function DeleteList(ByVal stock As Playlist, ByRef holder As HistoryEntry) As Boolean
        Using listLock As FileLock = FileLock.Acquire(IO.Path.GetFullPath(stock.FilePath), holder)
            If listLock Is Nothing Then Return False
            PlaylistStore.DeletePlaylist(stock)
        End Using
        If String.Equals(RegistrySettings.ChosenListPath, stock.FilePath, StringComparison.OrdinalIgnoreCase) Then ChooseList(Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Keeps the path exactly as LoadAll gives it, since RunOptimisationAsync looks the list up by an
    ''' exact comparison. Nothing chooses none.
    ''' </summary>
    Friend Shared Sub ChooseList(ByVal stock As Playlist)
        RegistrySettings.ChosenListPath = If(stock Is Nothing, StringTable.u(), stock.FilePath)
    End Sub

    Private Sub ChooseAndShow(ByVal stock As Playlist)
        ChooseList(stock)
        ShowItems()
    End Sub

    Private Function NewButton(ByVal text As String, ByVal handler As EventHandler) As Button
        Dim button As New Button() With {.Text = text, .AutoSize = True, .MinimumSize = New Size(90, 32)}
        AddHandler button.Click, handler
        Return button
    End Function

    Private Function SelectedList() As Playlist
        Return TryCast(_listBox.SelectedItem, Playlist)
    End Function

    Private Function SelectedItem() As StockItem
        If _itemGrid.CurrentRow Is Nothing Then Return Nothing
        Return TryCast(_itemGrid.CurrentRow.Tag, StockItem)
    End Function

    Private Sub ReloadLists(ByVal selectPath As String)
        _folderLabel.Text = Translation.Translate(StringTable.GetLibraryFolderLabel()) & StringTable.GetSeparator() & PlaylistStore.Folder
        _listBox.BeginUpdate()
        _listBox.Items.Clear()
        For Each stock As Playlist In PlaylistStore.LoadAll()
            Dim index As Integer = _listBox.Items.Add(stock)
            If String.Equals(stock.FilePath, selectPath, StringComparison.OrdinalIgnoreCase) Then _listBox.SelectedIndex = index
        Next
        _listBox.EndUpdate()
        If _listBox.SelectedIndex < 0 AndAlso _listBox.Items.Count > 0 Then _listBox.SelectedIndex = 0
        ShowItems()
        If Visible Then ReportInvalidFiles()
    End Sub

    Private Sub ShowItems()
        _itemGrid.Rows.Clear()
        Dim stock As Playlist = SelectedList()
        If stock IsNot Nothing Then
            For Each item As StockItem In stock.Items
                Dim row As Integer = _itemGrid.Rows.Add(item.Length, item.Quantity, item.Label)
                _itemGrid.Rows(row).Tag = item
            Next
        End If
        For Each button As Button In _listButtons
            button.Enabled = stock IsNot Nothing
        Next
        For Each button As Button In _itemButtons
            button.Enabled = _itemGrid.Rows.Count > 0
        Next

        Dim chosen As Playlist = _listBox.Items.OfType(Of Playlist)().FirstOrDefault(Function(p) p.FilePath = RegistrySettings.ChosenListPath)
        _chosenLabel.Text = Translation.Translate(StringTable.GetLibraryChosenLabel()) & StringTable.GetSeparator() &
            If(chosen Is Nothing, Translation.Translate(StringTable.GetLibraryNoneChosenText()), chosen.DisplayName)
    End Sub

    Private Sub ReportInvalidFiles()
        Dim invalidFiles As List(Of String) = PlaylistStore.TakeNewInvalidFiles()
        If invalidFiles.Count > 0 Then
            MessageBox.Show(Me, Translation.Translate(StringTable.GetLibraryInvalidFilesMessage()) & Environment.NewLine & String.Join(Environment.NewLine, invalidFiles),
                            Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Runs ChangeList or DeleteList for the dialog, tells the user why it was refused or failed,
    ''' and shows the files as they are afterwards.
    ''' </summary>
    Private Sub Change(ByVal stock As Playlist, ByVal change As Func(Of Playlist, Boolean), Optional ByVal delete As Boolean = False)
        Dim holder As HistoryEntry = Nothing
        Try
            If Not If(delete, DeleteList(stock, holder), ChangeList(stock, change, holder)) Then
                Dim message As String = If(holder Is Nothing, Translation.Translate(StringTable.GetLibraryLockFailedMessage()),
                    Translation.Translate(StringTable.GetLibraryLockedMessage()) & Environment.NewLine & holder.Describe())
                MessageBox.Show(Me, message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ReloadLists(stock.FilePath)
    End Sub

    Private Sub NewListClick(ByVal sender As Object, ByVal e As EventArgs)
        Using dialog As New ThreeFieldDialog()
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim stock As New Playlist With {.Title = dialog.Title, .Subtitle = dialog.Subtitle, .Notes = dialog.Notes}
            Try
                PlaylistStore.SavePlaylist(stock)
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
            ReloadLists(stock.FilePath)
        End Using
    End Sub

    Private Sub EditListClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim stock As Playlist = SelectedList()
        If stock Is Nothing Then Return
        Using dialog As New ThreeFieldDialog(stock)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Change(stock, Function(saved)
                              saved.Title = dialog.Title
                              saved.Subtitle = dialog.Subtitle
                              saved.Notes = dialog.Notes
                              Return True
                          End Function)
        End Using
    End Sub

    Private Sub DeleteListClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim stock As Playlist = SelectedList()
        If stock Is Nothing Then Return
        If MessageBox.Show(Me, Translation.Translate(StringTable.GetLibraryDeleteListQuestion()) & Environment.NewLine & stock.DisplayName, Text,
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Change(stock, Nothing, True)
        End If
    End Sub

    Private Sub AddItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim stock As Playlist = SelectedList()
        If stock Is Nothing Then Return
        Using dialog As New ConnectionDialog()
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Change(stock, Function(saved)
                              saved.Items.Add(New StockItem With {.Length = dialog.Length, .Quantity = dialog.Quantity, .Label = dialog.Label})
                              Return True
                          End Function)
        End Using
    End Sub

    ''' <summary>
    ''' The list is read again under the lock, so the item is found there by its values; an item
    ''' changed or removed meanwhile is left alone.
    ''' </summary>
    Private Shared Function FindItem(ByVal saved As Playlist, ByVal item As StockItem) As StockItem
        Return saved.Items.FirstOrDefault(Function(i) i.Length = item.Length AndAlso i.Quantity = item.Quantity AndAlso i.Label = item.Label)
    End Function

    Private Sub EditItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim stock As Playlist = SelectedList()
        Dim item As StockItem = SelectedItem()
        If stock Is Nothing OrElse item Is Nothing Then Return
        Using dialog As New ConnectionDialog(item)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Change(stock, Function(saved)
                              Dim found As StockItem = FindItem(saved, item)
                              If found Is Nothing Then Return False
                              found.Length = dialog.Length
                              found.Quantity = dialog.Quantity
                              found.Label = dialog.Label
                              Return True
                          End Function)
        End Using
    End Sub

    Private Sub DeleteItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim stock As Playlist = SelectedList()
        Dim item As StockItem = SelectedItem()
        If stock Is Nothing OrElse item Is Nothing Then Return
        If MessageBox.Show(Me, Translation.Translate(StringTable.GetLibraryDeleteItemQuestion()), Text,
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Change(stock, Function(saved) saved.Items.Remove(FindItem(saved, item)))
        End If
    End Sub

    ''' <summary>
    ''' Empty means the default folder. Unless start-empty is chosen, the lists of the old folder
    ''' are copied into the new one (an existing file of the same name is kept), and a chosen list
    ''' follows its copy.
    ''' </summary>
    Private Sub FolderClick(ByVal sender As Object, ByVal e As EventArgs)
        Using dialog As New FolderChoiceDialog(RegistrySettings.LibraryFolder)
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim oldFolder As String = PlaylistStore.Folder
            Dim newFolder As String = If(String.IsNullOrWhiteSpace(dialog.SelectedPath), PlaylistStore.DefaultFolder, dialog.SelectedPath)
            Dim chosen As String = RegistrySettings.ChosenListPath
            Try
                Directory.CreateDirectory(newFolder)
                If Not String.Equals(IO.Path.GetFullPath(oldFolder), IO.Path.GetFullPath(newFolder), StringComparison.OrdinalIgnoreCase) Then
                    chosen = StringTable.u()
                    If Not dialog.StartEmpty AndAlso Directory.Exists(oldFolder) Then
                        For Each oldFile As String In Directory.GetFiles(oldFolder, StringTable.GetCachedString4307())
                            Dim newFile As String = IO.Path.Combine(newFolder, IO.Path.GetFileName(oldFile))
                            If File.Exists(newFile) Then Continue For
                            File.Copy(oldFile, newFile)
                            If String.Equals(oldFile, RegistrySettings.ChosenListPath, StringComparison.OrdinalIgnoreCase) Then chosen = newFile
                        Next
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End Try
            RegistrySettings.LibraryFolder = dialog.SelectedPath
            RegistrySettings.ChosenListPath = chosen
            ReloadLists(chosen)
        End Using
    End Sub

    Private Sub PrintClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim stock As Playlist = SelectedList()
        Using dialog As New PrintSelectionForm(If(stock Is Nothing, StringTable.u(), stock.FilePath))
            dialog.ShowDialog(Me)
        End Using
    End Sub
End Class
