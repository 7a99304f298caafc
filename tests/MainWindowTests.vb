Imports System.IO
Imports System.Windows.Forms
Imports App.Text

Public Class MainWindowTests
    Private Shared Function RowCount(form As App.MainForm) As Integer
        Return form.GridInput.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub AChangedListIsReportedAsChangedAndASavedOneIsNot()
        Dim file = Path.GetTempFileName()
        Using snapshot As New SettingsSnapshot(), form = Create()
            [Call](form, "AddRow", 1200, 3)
            [Call](form, "OnGridRowsChanged")
            Assert.True(CBool(Field(form, "_isDirty")))

            App.RegistrySettings.CurrentFilePath = file
            Assert.True(CBool([Call](form, "SaveFile", False)))
            Assert.False(CBool(Field(form, "_isDirty")))
            ' Nothing is asked for a saved list, so New, Open and closing go ahead.
            Assert.True(CBool([Call](form, "ConfirmSaveChanges")))
            Assert.Equal(file, App.RegistrySettings.RecentItems(0))
            form.TxtName.Text = "changed"
            Assert.True(CBool(Field(form, "_isDirty")))
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub RemoveRecentFilePutsTheFileFirstAndKeepsEight()
        Using snapshot As New SettingsSnapshot(), form = Create()
            App.RegistrySettings.RecentItems.Clear()
            App.RegistrySettings.RecentItems.AddRange(Enumerable.Range(1, 8).Select(Function(i) "/tmp/list" & i & ".txt"))

            [Call](form, "AddRecentFile", "/TMP/LIST5.TXT")
            [Call](form, "AddRecentFile", "/tmp/new.txt")

            Assert.Equal({"/tmp/new.txt", "/TMP/LIST5.TXT", "/tmp/list1.txt"}, App.RegistrySettings.RecentItems.Take(3))
            Assert.Equal(8, App.RegistrySettings.RecentItems.Count)
            Dim menu = DirectCast(Field(form, "_recentFilesMenuItem"), ToolStripMenuItem)
            Assert.Equal(App.RegistrySettings.RecentItems, menu.DropDownItems.OfType(Of ToolStripMenuItem)().Take(8).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ARecentFileThatIsGoneIsDroppedWithAMessage()
        Using snapshot As New SettingsSnapshot(), form = Create()
            App.RegistrySettings.RecentItems.Clear()
            App.RegistrySettings.RecentItems.Add("/tmp/no-such-dir/gone.txt")
            [Call](form, "RebuildRecentFilesMenu")
            Dim menu = DirectCast(Field(form, "_recentFilesMenuItem"), ToolStripMenuItem)

            Assert.Equal(1, Dismissing(Sub() menu.DropDownItems(0).PerformClick()))
            Assert.Empty(App.RegistrySettings.RecentItems)
            ' Only the disabled entry that clears the list is left.
            Assert.False(menu.DropDownItems.Cast(Of ToolStripItem)().Single().Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClipboardTextBecomesRowsAndBadLinesAreSkipped()
        Using form = Create()
            Clipboard.SetText("1200" & vbTab & "4" & vbCrLf & "Length" & vbTab & "Qty" & vbCrLf & "800;2" & vbCrLf & vbCrLf & "0" & vbTab & "5" & vbCrLf & "650 100000" & vbCrLf)
            Assert.Equal(1, Dismissing(Sub() [Call](form, "PasteFromClipboard")))
            Assert.Equal(2, RowCount(form))
            Assert.Equal(800, CInt(form.GridInput.Rows(1).Cells(0).Value))
            Assert.Equal(2, CInt(form.GridInput.Rows(1).Cells(1).Value))
            Assert.True(CBool(Field(form, "_isDirty")))
        End Using
    End Sub

    <Fact>
    Public Sub ACellValueOutOfBoundsIsRefusedAndTheEditStaysOpen()
        Using form = Create()
            Assert.NotEqual(IntPtr.Zero, form.GridInput.Handle)
            [Call](form, "AddRow", 1200, 3)
            Dim grid = form.GridInput
            For Each bad In {New With {.Column = 0, .Text = App.RegistrySettings.GetAvailableSize().ToString()}, New With {.Column = 1, .Text = "100000"}}
                grid.CurrentCell = grid.Rows(0).Cells(bad.Column)
                Assert.True(grid.BeginEdit(True))
                grid.EditingControl.Text = bad.Text
                Dim committed As Boolean = True
                Assert.Equal(1, Dismissing(Sub() committed = grid.EndEdit()))
                Assert.False(committed)
                Assert.True(grid.IsCurrentCellInEditMode)
                grid.EditingControl.Text = "99"
                Assert.True(grid.EndEdit())
            Next
            Assert.Equal(99, CInt(grid.Rows(0).Cells(0).Value))
        End Using
    End Sub

    Private Shared Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    Private Shared Function Lengths(form As App.MainForm) As Integer()
        Return form.GridInput.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)).ToArray()
    End Function

    Private Shared Sub SelectRow(form As App.MainForm, index As Integer)
        form.GridInput.ClearSelection()
        form.GridInput.Rows(index).Selected = True
    End Sub

    <Fact>
    Public Sub TheInputButtonsAndTheDeleteKeyAddRemoveAndMoveTheSelectedRow()
        Using form = Create()
            Assert.NotEqual(IntPtr.Zero, form.GridInput.Handle)
            For Each length In {1200, 800, 650}
                form.TxtDimension.Text = length.ToString()
                form.TxtQuantity.Text = "2"
                Click(form.BtnAdd)
            Next
            Assert.Equal({1200, 800, 650}, Lengths(form))
            Assert.Equal(2, CInt(form.GridInput.Rows(2).Cells(1).Value))

            SelectRow(form, 2)
            Click(form.BtnUp)
            Assert.Equal({1200, 650, 800}, Lengths(form))
            SelectRow(form, 0)
            Click(form.BtnDown)
            Assert.Equal({650, 1200, 800}, Lengths(form))
            SelectRow(form, 1)
            Click(form.BtnRemove)
            Assert.Equal({650, 800}, Lengths(form))
            ' The Delete key in the grid removes the selected row and no other.
            SelectRow(form, 0)
            form.GridInput.CurrentCell = form.GridInput.Rows(0).Cells(0)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.GridInput, {New KeyEventArgs(Keys.Delete)})
            Assert.Equal({800}, Lengths(form))
        End Using
    End Sub

    <Fact>
    Public Sub ALanguageSwitchAfterARunKeepsTheFigures()
        Using form = Create()
            Assert.NotEqual(IntPtr.Zero, form.Handle)
            For Each entry In {(2000, 3), (1500, 4), (700, 6)}
                [Call](form, "AddRow", entry.Item1, entry.Item2)
            Next
            Dim run = form.RunOptimisationAsync(False, False, False)
            Dim watch = Diagnostics.Stopwatch.StartNew()
            While Not run.IsCompleted AndAlso watch.ElapsedMilliseconds < 30000
                Pump(50)
            End While
            Dim labels = {form.LblBarCount, form.LblWaste, form.LblWasteCount, form.LblYield, form.GetCalculationsLabel()}
            Dim figures = labels.Select(Function(l) l.Text).ToArray()
            Assert.DoesNotContain(StringTable.GetCachedString1032(), figures)

            Dim saved = App.RegistrySettings.LanguageCode
            Try
                App.RegistrySettings.LanguageCode = StringTable.ah2()
                App.Translation.TranslateControl(form)
            Finally
                App.RegistrySettings.LanguageCode = saved
            End Try
            Assert.Equal(figures, labels.Select(Function(l) l.Text))
        End Using
    End Sub

    <Fact>
    Public Sub TextBoxesAndTheGridsNamedColumnsTakeDigitsOnly()
        Dim box As New TextBox()
        App.UiHelpers.ConfigureTextBox(box, 5)
        Assert.Equal(5, box.MaxLength)
        Assert.Equal({False, True, False}, {"7"c, "x"c, ChrW(8)}.Select(Function(c) KeyPressHandled(box, c)))

        Using form = Create()
            Assert.NotEqual(IntPtr.Zero, form.GridInput.Handle)
            [Call](form, "AddRow", 1200, 3)
            form.GridInput.CurrentCell = form.GridInput.Rows(0).Cells(1)
            form.GridInput.BeginEdit(True)
            Assert.True(KeyPressHandled(form.GridInput.EditingControl, "x"c))
        End Using
    End Sub

    Private Shared Function KeyPressHandled(box As Control, c As Char) As Boolean
        Dim e As New KeyPressEventArgs(c)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub TheStartupOptionIsKeptInTheSettings()
        Using snapshot As New SettingsSnapshot(), form = Create()
            Dim item = form.GetSettingsMenuItem().DropDownItems.OfType(Of ToolStripMenuItem)().Single(Function(i) i.CheckOnClick)
            Dim before = App.RegistrySettings.SkipAgreementAtStart
            item.PerformClick()
            Assert.Equal(Not before, App.RegistrySettings.SkipAgreementAtStart)
            App.RegistrySettings.SkipAgreementAtStart = before
            App.RegistrySettings.LoadSettings()
            Assert.Equal(Not before, App.RegistrySettings.SkipAgreementAtStart)
        End Using
    End Sub

    <Fact>
    Public Sub TheOlderVersionsSettingsAreReadWhenOnlyTheirKeyExists()
        Dim saved = (App.RegistrySettings.BarLength, App.RegistrySettings.Kerf)
        Dim legacyPath = CStr(GetType(App.RegistrySettings).GetField("LegacyKeyPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing))
        Using snapshot As New SettingsSnapshot()
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(StringTable.aC(), False)
            Using legacy = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(legacyPath)
                legacy.SetValue(StringTable.al2(), 7000)
                legacy.SetValue(StringTable.aL(), 5)
            End Using
            Try
                App.RegistrySettings.LoadSettings()
                Assert.Equal((7000, 5), (App.RegistrySettings.BarLength, App.RegistrySettings.Kerf))
            Finally
                Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(legacyPath, False)
                App.RegistrySettings.BarLength = saved.Item1
                App.RegistrySettings.Kerf = saved.Item2
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AKeptResultEnablesItsSaveButtonsUntilTheListIsCleared()
        Using form = Create()
            Dim button = DirectCast(Field(form, "_saveToStockButton"), ToolStripButton)
            Dim menuItem = DirectCast(Field(form, "_saveToStockMenuItem"), ToolStripMenuItem)
            SetField(form, "_keptResult", New App.Node())
            [Call](form, "UpdateSaveEnabled")
            Assert.True(button.Enabled AndAlso menuItem.Enabled)

            [Call](form, "ClearAll")
            Assert.Null(Field(form, "_keptResult"))
            Assert.False(button.Enabled OrElse menuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheUpdateCheckWaitsWhileATourBalloonIsOpen()
        Using form = Create()
            Dim balloon = New App.MainForm.ConfirmDialog(form, 300)
            SetField(form, "_balloon", balloon)
            Dim waiting = DirectCast([Call](form, "WaitForDismissAsync"), Threading.Tasks.Task)
            Pump(700)
            Assert.False(waiting.IsCompleted)
            SetField(form, "_balloon", Nothing)
            balloon.Dispose()
            Pump(1200)
            Assert.True(waiting.IsCompleted)
        End Using
    End Sub

    <Fact>
    Public Sub TickingDoNotShowAgainKeepsTheReleaseNotesHidden()
        Using snapshot As New SettingsSnapshot(), form = Create()
            Dim flag = StringTable.ReleaseNotesSeenFlag() & StringTable.GetCachedString4121()
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(StringTable.aC()).DeleteValue(flag, False)
            Dim created = form.Handle
            Using timer As New Timer With {.Interval = 200}
                AddHandler timer.Tick, Sub()
                                           For Each notes In Application.OpenForms.OfType(Of App.MainForm.ConfirmDialog2)().ToList()
                                               DirectCast(Field(notes, "_dontShowCheckBox"), CheckBox).Checked = True
                                               notes.Close()
                                           Next
                                       End Sub
                timer.Start()
                [Call](form, "ShowReleaseNotes", Nothing, EventArgs.Empty)
                Pump(1500)
            End Using
            Assert.True(CBool([Call](form, "IsRegistryFlagSet", flag)))
        End Using
    End Sub

    Private Shared Sub Pump(milliseconds As Integer)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        While watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Class
