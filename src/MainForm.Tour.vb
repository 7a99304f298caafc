' Runs a guided tour of the main window: a welcome dialog, then numbered balloon steps, each
' placed next to screen regions cut out of a dimming overlay and outlined by highlight frames. A
' timer started when the form is first shown polls until the tour may open automatically, and a
' menu entry starts it at any time. The steps share _balloon, _tourStep, _isSampleTour, _overlay
' and _highlightFrames. ShowBalloon swaps the current balloon. EndTutorial tears everything down,
' writes per-user registry flags and restores bar settings changed for the sample. The same part
' also adds Info menu entries and a license status label, and it assembles report sections.
Imports System.Globalization
Imports Microsoft.Win32
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Created fresh by WatchTourCheckBox on each visit to step 4, replacing any earlier instance;
    ''' EndTutorial only stops it.
    ''' </summary>
    Private _checkBoxTimer As Timer

    ''' <summary>
    ''' Each call adds another menu item and another set of form handlers, so calling it twice would
    ''' duplicate both.
    ''' </summary>
    Private Sub AddTutorialMenuItem()
        Dim tutorialItem = New ToolStripMenuItem(Translation.Translate(StringTable.TutorialMenuText()), Nothing, Sub(sender, e) StartTutorial(True)) With {.Tag = StringTable.GetCachedString4152()}
        ' Math.Min clamps the index, so an empty drop-down takes the item at 0 instead of
        ' throwing; otherwise it lands directly below the first entry.
        GetInfoMenuItem().DropDownItems.Insert(Math.Min(1, GetInfoMenuItem().DropDownItems.Count), tutorialItem)

        ' Polling starts only once the form is shown; the timer ticks every 1.5 s until
        ' TryAutoShowTutorial returns True, then stops and disposes itself from inside its own
        ' Tick handler.
        AddHandler Shown, Sub(sender, e)
                              Dim startTimer As New Timer With {.Interval = 1500}
                              AddHandler startTimer.Tick, Sub(tickSender, tickArgs)
                                                              If TryAutoShowTutorial() Then
                                                                  startTimer.Stop()
                                                                  startTimer.Dispose()
                                                              End If
                                                          End Sub
                              startTimer.Start()
                          End Sub

        ' Keep tooltips to the side of the main window on move
        AddHandler Move, Sub(sender, e) PositionBalloon()
        ' Moving or resizing changes the client rectangle in screen coordinates, so the overlay,
        ' frames and balloon are all recomputed.
        AddHandler Resize, Sub(sender, e) PositionBalloon()

        ' Remove tooltips when the window closes
        AddHandler FormClosing, Sub(sender, e) EndTutorial(False)
    End Sub

    ''' <summary>
    ''' Returning True stops the polling timer in AddTutorialMenuItem; it does not mean "show". False
    ''' means try again on the next 1.5 s tick. The tour is opened only at the end, once every check
    ''' has passed.
    ''' </summary>
    Private Function TryAutoShowTutorial() As Boolean
        ' The counter persists across ticks; attempt 21 (about 30 s of 1.5 s ticks) gives up and
        ' returns True without showing anything.
        _autoShowAttempts += 1
        If _autoShowAttempts > 20 Then Return True

        ' Either registry flag cancels the automatic start. EndTutorial sets the first when the
        ' balloon checkbox is ticked and the second when restart is requested.
        If IsRegistryFlagSet(StringTable.GetCachedString4153()) Then
            Return True
        End If

        If IsRegistryFlagSet(StringTable.GetCachedString4154()) Then
            Return True
        End If

        ' Any non-blank PendingFilePath cancels auto-show for this session rather than postponing
        ' it.
        If Not String.IsNullOrWhiteSpace(PendingFilePath) Then
            Return True
        End If

        ' Check if another form is open, if so, we'll show this after they are closed
        If Application.OpenForms.Cast(Of Form)().
           Any(Function(openForm) openForm IsNot Me AndAlso openForm.Visible AndAlso openForm.Modal) Then Return False

        ' A hidden or minimized window returns False and is retried on the next tick, unlike the
        ' earlier checks, which end polling for good.
        If Not Visible OrElse WindowState = FormWindowState.Minimized Then Return False

        ' Existing rows (the new-row placeholder excluded) cancel auto-show permanently.
        If GridInput.Rows.Cast(Of DataGridViewRow)().Any(Function(row) Not row.IsNewRow) Then
            Return True
        End If

        ' Passing False makes StartTutorial pass True as the last AddDetailRow argument of the
        ' welcome row, which differs from a menu start. True is returned even if StartTutorial hit
        ' its guard, so polling stops either way.
        StartTutorial(False)
        Return True
    End Function

    ''' <summary>
    ''' A missing key, a missing value (the default from GetCachedString4155 is used) or any
    ''' exception yields False. A failed read therefore never blocks auto-show. The stored value is
    ''' compared as a string against CachedString1068.
    ''' </summary>
    Private Function IsRegistryFlagSet(name As String) As Boolean
        Try
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(StringTable.RegistryKeyPath())
                Return key IsNot Nothing AndAlso CStr(key.GetValue(name, StringTable.GetCachedString4155())) = StringTable.CachedString1068()
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the key when absent and writes a DWORD 1. Exceptions are caught and ignored, so a
    ''' failed write only leaves the flag unset.
    ''' </summary>
    Private Sub SetRegistryFlag(name As String)
        Try
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(StringTable.RegistryKeyPath())
                key.SetValue(name, 1, RegistryValueKind.DWord)
            End Using
        Catch

        End Try
    End Sub

    Private Sub StartTutorial(fromMenu As Boolean)
        ' Re-entry guard: while a balloon exists or the form is busy, a menu click or timer tick
        ' does nothing.
        If _balloon IsNot Nothing OrElse _isBusy Then Return

        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal ' Can't display anything if minimized
        _tourStep = 0 ' Set the step to 0 (before the first step), so the next tooltip will properly show

        ' An empty region list makes the overlay dim the whole client area with no cut-outs and
        ' drops any leftover highlight frames.
        AddRangeSection(New List(Of Rectangle)()) ' reset
        Dim dialog As New ConfirmDialog(Me, 520)
        dialog.AddDetailRow(Translation.Translate(StringTable.WelcomeTitle()), StringTable.EmptyText(), Translation.Translate(StringTable.WelcomeLine1()) & Environment.NewLine & Translation.Translate(StringTable.WelcomeLine2()) & Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.WelcomeLine3()), StringTable.EmptyText(), Not fromMenu)
        dialog.AddButton(Translation.Translate(StringTable.SkipText()), False, Sub() EndTutorial(False))

        Dim hasRows = GridInput.Rows.Cast(Of DataGridViewRow).Any(Function(row) Not row.IsNewRow) ' Does the table contain at least one row (not including the 'new row')
        ' Both Start captions lead to CompleteTutorial(False), which keeps the grid's current
        ' data; only Sample replaces it.
        dialog.AddButton(Translation.Translate(If(hasRows, StringTable.StartWithDataText(), StringTable.StartText())), False, Sub() CompleteTutorial(False))
        dialog.AddButton(Translation.Translate(StringTable.SampleText()), True, Sub() CompleteTutorial(True))
        ' ShowBalloon runs before positioning so that any earlier balloon is closed and the
        ' dismiss handler is attached before the dialog is shown.
        ShowBalloon(dialog)

        Dim client As Rectangle = RectangleToScreen(ClientRectangle)
        ' Centred horizontally, a third of the way down. For a 1000x600 client at (0,0) and a
        ' 520x300 dialog: x = 480\2 = 240, y = 300\3 = 100.
        dialog.Location = New Point(client.Left + (client.Width - dialog.Width) \ 2, client.Top + (client.Height - dialog.Height) \ 3)
        dialog.Show(Me)
    End Sub

    ''' <summary>
    ''' Sample first commits any cell edit and offers to save changes. If either step refuses, the
    ''' whole tour ends, which also writes the flags and restores settings, instead of continuing
    ''' without the sample.
    ''' </summary>
    Private Sub CompleteTutorial(loadSample As Boolean)
        _isSampleTour = loadSample
        If loadSample Then
            If Not TryCommitEdit() OrElse Not ConfirmSaveChanges() Then
                EndTutorial(False)
                Return
            End If
            ApplyTutorialSettings()
        End If

        ShowStep(1)
    End Sub

    ''' <summary>
    ''' The originals are saved only when any of the three values differs from 6000/6/0. If all
    ''' already match, _savedSettings stays Nothing and RestoreSettings later does nothing.
    ''' </summary>
    Private Sub ApplyTutorialSettings()
        If RegistrySettings.BarLength <> 6000 OrElse RegistrySettings.Kerf <> 6 OrElse RegistrySettings.EndTrim <> 0 Then
            _savedSettings = Tuple.Create(RegistrySettings.BarLength, RegistrySettings.Kerf, RegistrySettings.EndTrim)
            RegistrySettings.BarLength = 6000
            RegistrySettings.Kerf = 6
            RegistrySettings.EndTrim = 0
        End If

        ' Clearing happens after the save prompt in CompleteTutorial, so the user's previous data
        ' was already offered for saving.
        ClearAll()

        TxtOrderNumber.Text = Translation.Translate(StringTable.SampleOrderNumber())
        TxtName.Text = Translation.Translate(StringTable.SampleName())
        TxtColor.Text = StringTable.GetCachedString4156()

        For Each entry In SampleCuttingList
            AddRow(entry.Item1, entry.Item2)
        Next

        RefreshCaptions()
        ' Cleared after filling, so the sample rows themselves count as unchanged data.
        _isDirty = False

        SetTextProvider(Function() $"{SampleCuttingList.Count} topics")
    End Sub

    ''' <summary>
    ''' Puts the saved values back only if the current settings still equal the sample ones. If the
    ''' user changed them during the tour, their new values win and the saved copy is just
    ''' discarded. SaveSettings runs only on the restoring branch.
    ''' </summary>
    Private Sub RestoreSettings()
        If _savedSettings IsNot Nothing Then
            If RegistrySettings.BarLength = 6000 AndAlso RegistrySettings.Kerf = 6 AndAlso RegistrySettings.EndTrim = 0 Then
                RegistrySettings.BarLength = _savedSettings.Item1
                RegistrySettings.Kerf = _savedSettings.Item2
                RegistrySettings.EndTrim = _savedSettings.Item3
                RegistrySettings.SaveSettings()
            End If

            _savedSettings = Nothing
            RefreshCaptions()
        End If
    End Sub

    Private Sub ShowStep(stepNumber As Integer)
        ' Set first because the Back and Next lambdas and GetHighlightBounds read _tourStep, not
        ' this parameter.
        _tourStep = stepNumber

        Dim title As String = StringTable.EmptyText(), text As String = StringTable.EmptyText(), note As String = StringTable.EmptyText()
        ' Any number outside 1 to 7 falls to Case Else; Next on step 7 reaches it as step 8.
        Select Case stepNumber
            Case 1
                title = Translation.Translate(StringTable.Step1Title())
                text = Translation.Translate(StringTable.Step1Text())
            Case 2
                title = Translation.Translate(StringTable.Step2Title())
                text = Translation.Translate(StringTable.Step2Text())
            Case 3
                title = Translation.Translate(StringTable.Step3Title())
                text = If(_isSampleTour, Translation.Translate(StringTable.Step3SampleText()), Translation.Translate(StringTable.Step3Text()))
                note = Translation.Translate(StringTable.Step3Note())
            Case 4
                title = Translation.Translate(StringTable.Step4Title())
                text = Translation.Translate(StringTable.Step4Text())
            Case 5
                title = Translation.Translate(StringTable.Step5Title())
                text = Translation.Translate(StringTable.Step5Text())
            Case 6
                title = Translation.Translate(StringTable.Step6Title())
                text = Translation.Translate(StringTable.Step6Text())
            Case 7
                title = Translation.Translate(StringTable.Step7Title())
                text = Translation.Translate(StringTable.Step7Text())
            Case Else
                title = Translation.Translate(StringTable.FinishTitle())
                ' In a sample tour the finish text is the sample sentence, the separator, then the
                ' common text; otherwise it is only the common text.
                text = If(_isSampleTour, Translation.Translate(StringTable.FinishSampleText()) & StringTable.Separator(), StringTable.EmptyText()) & Translation.Translate(StringTable.FinishText())
        End Select


        Dim balloon As New ConfirmDialog(Me, 360)
        ' The counter is stepNumber, the GetCachedString4157 text, then 7; step 3 gives "3", that
        ' text, "7". The finish balloon gets an empty counter.
        balloon.AddDetailRow(title, If(stepNumber <= 7, $"{stepNumber}{StringTable.GetCachedString4157()}{7}", StringTable.EmptyText()), text, note, True)
        If stepNumber > 7 Then ' let retry
            ' Calls EndTutorial(True), which writes the second registry flag and closes every
            ' popup.
            balloon.AddButton(Translation.Translate(StringTable.RestartText()), True, Sub() EndTutorial(True))
        Else
            ' Reads _tourStep when clicked, not the captured stepNumber. Going back from step
            ' 1 returns to the welcome dialog.
            balloon.AddButton(Translation.Translate(StringTable.BackText()), False, Sub() If _tourStep > 1 Then ShowStep(_tourStep - 1) Else CloseAndRestart())
            Dim hasRows = GridInput.Rows.Cast(Of DataGridViewRow).Any(Function(row) Not row.IsNewRow)
            ' On step 4 with data and no optimisation result yet, the forward button runs the
            ' optimisation instead of advancing; in every other case it is Next.
            If stepNumber = 4 AndAlso hasRows AndAlso Not _hasOptimisationResult Then
                balloon.AddButton(Translation.Translate(StringTable.TryItText()), True, Sub() RunTourOptimisation())
            Else
                balloon.AddButton(Translation.Translate(StringTable.NextText()), True, Sub() ShowStep(_tourStep + 1))
            End If
        End If
        ' ShowBalloon must set _balloon before PositionBalloon, which returns early without one
        ' and anchors to the first highlight of _tourStep.
        ShowBalloon(balloon)
        PositionBalloon() ' recentre window
        balloon.Show(Me)

        ' Started after Show so that the first tick, 300 ms later, reads the checkbox of the
        ' balloon just displayed.
        If stepNumber = 4 Then WatchTourCheckBox()
    End Sub

    Private Sub CloseAndRestart()
        ' CloseAllPopups has to run before StartTutorial, whose guard returns early while a
        ' balloon exists. _isSampleTour is put back because the restart path would otherwise lose
        ' the sample choice.
        Dim sampleTour = _isSampleTour
        CloseAllPopups()
        StartTutorial(True)
        _isSampleTour = sampleTour
    End Sub

    ''' <summary>
    ''' Relabels the last button added to the current balloon (TryIt on step 4 with data, otherwise
    ''' Next), clicks the Max toolbar button programmatically, and marks the run as pending for the
    ''' watch timer.
    ''' </summary>
    Private Sub RunTourOptimisation()
        If _balloon IsNot Nothing Then _balloon.SetLastButtonText(Translation.Translate(StringTable.CloseText()))
        GetMaxToolButton().PerformClick()
        _optimisationPending = True
    End Sub

    ''' <summary>
    ''' The timer does a single delayed check. The first tick, about 300 ms after step 4 opens,
    ''' looks at the balloon checkbox. The second tick stops the timer and, if _optimisationPending
    ''' was set in the meantime, runs RunTourOptimisation again.
    ''' </summary>
    Private Sub WatchTourCheckBox()
        ' Any earlier watch timer is stopped and disposed so that only one runs.
        _checkBoxTimer?.Stop()
        _checkBoxTimer?.Dispose()
        _checkBoxTimer = New Timer With {.Interval = 300}
        Dim firstTickDone = False
        ' Captured when the step opens, so the first tick decides on that state and not on a
        ' result produced since.
        Dim hadResult = _hasOptimisationResult
        ' Reset so that only a run started after step 4 opened makes the second tick call
        ' RunTourOptimisation again.
        _optimisationPending = False
        AddHandler _checkBoxTimer.Tick, Sub(sender, e)
                                            If firstTickDone Then
                                                _checkBoxTimer.Stop()
                                                If _optimisationPending Then
                                                    RunTourOptimisation()
                                                End If
                                                Return
                                            End If

                                            ' Ticked with an earlier result: the run is marked
                                            ' pending and the button relabelled. Ticked without
                                            ' one: the tour ends, and EndTutorial stores the first
                                            ' flag because the box is still checked.
                                            If _balloon IsNot Nothing AndAlso _balloon.IsChecked Then
                                                If hadResult Then
                                                    _optimisationPending = True
                                                    _balloon.SetLastButtonText(Translation.Translate(StringTable.CloseText()))
                                                Else
                                                    EndTutorial(False)
                                                End If
                                            End If

                                            ' Set last, so the next tick takes the stopping branch
                                            ' above.
                                            firstTickDone = True
                                        End Sub

        _checkBoxTimer.Start()
    End Sub

    Private Sub EndTutorial(restart As Boolean)
        ' Stopped first so that no tick fires against popups that are about to be disposed.
        _checkBoxTimer?.Stop()

        ' This must run before CloseAllPopups, which sets _balloon to Nothing and would hide
        ' the checkbox state.
        If _balloon IsNot Nothing AndAlso _balloon.IsChecked Then SetRegistryFlag(StringTable.GetCachedString4153())
        If restart Then
            SetRegistryFlag(StringTable.GetCachedString4154())
        End If
        ' Popups close before the settings are restored; RestoreSettings then refreshes the
        ' captions for the original values.
        CloseAllPopups()
        RestoreSettings()
    End Sub


    Private Sub CloseAllPopups()
        If _balloon IsNot Nothing Then
            ' _balloon is cleared before Close, so any code reached during Close sees no current
            ' balloon and does not close it twice.
            Dim dialog = _balloon
            _balloon = Nothing
            dialog.Close()
            dialog.Dispose()
        End If

        For Each frame In _highlightFrames
            frame.Close()
            frame.Dispose()
        Next

        ' Cleared after the loop, because the list cannot be modified while For Each enumerates
        ' it.
        _highlightFrames.Clear()

        If _overlay IsNot Nothing Then
            _overlay.Close()
            _overlay.Dispose()
            _overlay = Nothing
        End If
    End Sub

#Disable Warning IDE0022 ' Use expression body for methods

    ''' <summary>
    ''' The checkbox state is read from the outgoing balloon before disposal and copied, so a tick
    ''' on one step carries through every later step until EndTutorial reads it.
    ''' </summary>
    Private Sub ShowBalloon(balloon As ConfirmDialog)
        Dim wasChecked = _balloon IsNot Nothing AndAlso _balloon.IsChecked
        If _balloon IsNot Nothing Then
            Dim previous = _balloon
            _balloon = Nothing
            previous.Close()
            previous.Dispose()
        End If
        _balloon = balloon
        balloon.IsChecked = wasChecked
        ' Dismissing any balloon by its own means ends the tour without restart.
        balloon.AddDismissHandler(Sub() EndTutorial(False))
    End Sub

    ''' <summary>
    ''' Returns screen rectangles for the current step. The first one is the anchor that
    ''' PositionBalloon places the balloon beside; the rest are only highlighted.
    ''' </summary>
    Private Function GetHighlightBounds() As List(Of Rectangle)
        Dim bounds As New List(Of Rectangle)

        Select Case _tourStep
            Case 1
                bounds.Add(UnionScreenBounds(New Control() {GetBarLengthLabel(), GetKerfLabel()}))
                bounds.Add(GetItemBounds(GetParamsButton()))
            Case 2
                bounds.Add(UnionScreenBounds(New Control() {GetOrderCaptionLabel(), TxtOrderNumber, TxtColor}))
            Case 3
                bounds.Add(UnionScreenBounds(New Control() {GetAddCaptionLabel(), GetDimCaptionLabel(), TxtDimension, TxtQuantity, BtnAdd}))
                bounds.Add(GetInputGroup().RectangleToScreen(GetInputGroup().ClientRectangle))
            Case 4
                bounds.Add(UnionItemBounds(New ToolStripItem() {GetOptToolButton(), GetAI2ToolButton(), GetMaxToolButton(), _chartButton}))
            Case 5
                bounds.Add(GetEvaluationGroup().RectangleToScreen(GetEvaluationGroup().ClientRectangle))
            Case 6
                bounds.Add(UnionItemBounds(New ToolStripItem() {GetExcelToolButton(), GetPrintButton()}))
                bounds.Add(UnionItemBounds(New ToolStripItem() {_chartButton}))
            Case 7
                bounds.Add(UnionItemBounds(New ToolStripItem() {FindFirstStripItem(), _saveToStockButton}))
                If _fileLabel IsNot Nothing Then
                    bounds.Add(UnionItemBounds(New ToolStripItem() {_fileLabel}))
                End If
            Case Else
                bounds.Add(UnionItemBounds(New ToolStripItem() {GetInfoMenuItem()}))
        End Select
        ' Rectangles equal to the default (0,0,0,0) are dropped; they occur when none of a group's
        ' controls qualified. The rest grow by ScaleValue(4) per side. At a scale of 1, a 100x20
        ' rectangle at (10,10) becomes 108x28 at (6,6).
        Return (From rect In bounds
                Where Not rect.Equals(Nothing)
                Select Rectangle.Inflate(rect, ScaleValue(4), ScaleValue(4))).ToList()
    End Function
#Enable Warning IDE0022 ' Use expression body for methods

    ''' <summary>
    ''' Skips null, hidden or parentless controls and maps each control's parent-relative Bounds
    ''' through its parent. The first hit replaces Empty, because a union with Empty would stretch
    ''' the result to the screen origin.
    ''' </summary>
    Private Shared Function UnionScreenBounds(ParamArray controls() As Control) As Rectangle
        Dim result As Rectangle = Rectangle.Empty
        For Each ctrl In controls
            If ctrl IsNot Nothing AndAlso ctrl.Visible AndAlso ctrl.Parent IsNot Nothing Then
                Dim screenRect As Rectangle = ctrl.Parent.RectangleToScreen(ctrl.Bounds)
                result = If(result.IsEmpty, screenRect, Rectangle.Union(result, screenRect))
            End If
        Next
        Return result
    End Function

    Private Function GetItemBounds(item As ToolStripItem) As Rectangle
        Return UnionItemBounds(New ToolStripItem() {item})
    End Function

    ''' <summary>
    ''' Same scheme as UnionScreenBounds. Items not Available or without an Owner strip are skipped,
    ''' and Bounds are mapped through the owning strip.
    ''' </summary>
    Private Shared Function UnionItemBounds(ParamArray items() As ToolStripItem) As Rectangle
        Dim result As Rectangle = Rectangle.Empty
        For Each item In items
            If item IsNot Nothing AndAlso item.Available AndAlso item.Owner IsNot Nothing Then
                Dim screenRect As Rectangle = item.Owner.RectangleToScreen(item.Bounds)
                result = If(result.IsEmpty, screenRect, Rectangle.Union(result, screenRect))
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' The overlay is created once and afterwards only re-bounded and re-cut. Frames are reused:
    ''' surplus ones are closed from the end, existing ones moved and missing ones created. With 2
    ''' frames and 1 region, the second is closed and the first moved.
    ''' </summary>
    Private Sub AddRangeSection(regions As List(Of Rectangle))
        Dim client = RectangleToScreen(ClientRectangle)
        If _overlay Is Nothing Then
            _overlay = New DimmingOverlay()
            _overlay.Bounds = client
            _overlay.ExcludeRegions(regions)
            _overlay.Show(Me)
        Else
            _overlay.Bounds = client
            _overlay.ExcludeRegions(regions)
        End If

        While _highlightFrames.Count > regions.Count
            _highlightFrames(_highlightFrames.Count - 1).Close()
            _highlightFrames(_highlightFrames.Count - 1).Dispose()
            _highlightFrames.RemoveAt(_highlightFrames.Count - 1)
        End While

        For index = 0 To regions.Count - 1
            If index >= _highlightFrames.Count Then
                Dim frame As New HighlightFrame(ScaleValue(3))
                _highlightFrames.Add(frame)
                frame.SetHighlightBounds(regions(index))
                frame.Show(Me)
            Else
                _highlightFrames(index).SetHighlightBounds(regions(index))
            End If
        Next
    End Sub

    Private Sub PositionBalloon()
        ' Nothing to place without a balloon, after disposal, or while minimized.
        If _balloon Is Nothing OrElse IsDisposed OrElse WindowState = FormWindowState.Minimized Then Return

        ' Step 0 is the welcome dialog: no highlights, centred the same way StartTutorial places
        ' it.
        If _tourStep = 0 Then
            AddRangeSection(New List(Of Rectangle)())
            Dim clientArea As Rectangle = RectangleToScreen(ClientRectangle)
            _balloon.Location = New Point(clientArea.Left + (clientArea.Width - _balloon.Width) \ 2, clientArea.Top + (clientArea.Height - _balloon.Height) \ 3)
            Return
        End If

        Dim regions As List(Of Rectangle) = GetHighlightBounds()
        AddRangeSection(regions)

        ' With no regions, the overlay dims everything and the balloon stays where it was.
        If regions.Count = 0 Then Return
        Dim target = regions.Item(0)

        Dim client As Rectangle = RectangleToScreen(ClientRectangle)
        Dim gap As Integer = ScaleValue(12), tipWidth As Integer = _balloon.Width, tipHeight As Integer = _balloon.Height
        ' Placement: centred below the anchor, above it if the bottom margin is crossed, beside it
        ' if the top margin is then crossed, then x clamped. Example with a 1000x600 client,
        ' anchor (100,500,200,40), balloon 360x200, gap 12 and margin 8: x = 20, y = 552
        ' overflows, so y = 288 and x stays 20.
        Dim x As Integer = target.Left + (target.Width - tipWidth) \ 2
        Dim y As Integer = target.Bottom + gap
        If y + tipHeight > client.Bottom - ScaleValue(8) Then
            y = target.Top - gap - tipHeight
        End If
        If y < client.Top + ScaleValue(8) Then
            y = Math.Max(client.Top + ScaleValue(8), Math.Min(target.Top, client.Bottom - tipHeight - ScaleValue(8)))
            ' Right of the anchor if the balloon fits before the right margin, otherwise left; y
            ' is clamped to the anchor top within the margins.
            x = If(target.Right + gap + tipWidth <= client.Right - ScaleValue(8), target.Right + gap, target.Left - gap - tipWidth)
        End If
        x = Math.Max(client.Left + ScaleValue(8), Math.Min(x, client.Right - tipWidth - ScaleValue(8)))
        _balloon.Location = New Point(x, y)
        ' Raised after the frames and overlay may have been shown, so the balloon stays on top.
        _balloon.BringToFront()
    End Sub

    ''' <summary>
    ''' Inserts help, a separator, sync, refresh and a separator at fixed indexes 0 to 4, ahead of
    ''' any existing Info entries.
    ''' </summary>
    Private Sub AddMenuItems()
        Dim syncItem = New ToolStripMenuItem(Translation.Translate(StringTable.GetCachedString950()), Nothing, Sub(sender, e) SyncDataAsync(False)) With {.Tag = StringTable.GetCachedString4158()}
        Dim refreshItem = New ToolStripMenuItem(Translation.Translate(StringTable.GetCachedString951())) With {.Tag = StringTable.GetCachedString4159()}
        AddHandler refreshItem.Click, AddressOf OnRefreshStateClick
        Dim helpItem = New ToolStripMenuItem(Translation.Translate(StringTable.GetCachedString953())) With {.Tag = StringTable.GetCachedString4160(), .ShortcutKeys = Keys.F1}
        ' ShowAboutBox takes no parameters; Visual Basic's relaxed delegate conversion lets it
        ' handle Click.
        AddHandler helpItem.Click, AddressOf ShowAboutBox
        GetInfoMenuItem().DropDownItems.Insert(0, helpItem)
        GetInfoMenuItem().DropDownItems.Insert(1, New ToolStripSeparator())
        GetInfoMenuItem().DropDownItems.Insert(2, syncItem)
        GetInfoMenuItem().DropDownItems.Insert(3, refreshItem)
        GetInfoMenuItem().DropDownItems.Insert(4, New ToolStripSeparator())

        _statusLabel = New ToolStripLabel() With {.Alignment = ToolStripItemAlignment.Right, .IsLink = True, .Tag = StringTable.GetCachedString4161(),
                                                  .LinkBehavior = LinkBehavior.HoverUnderline}
        AddHandler _statusLabel.Click, Sub(sender, e) SyncDataAsync(False)
        MenuStrip.Items.Add(_statusLabel)
        ' The license state-change callback can arrive off the UI thread, which is why
        ' RefreshStatusLabel marshals itself.
        LicenseManager2.AddStateChanged(AddressOf RefreshStatusLabel)
        RefreshStatusLabel()

        AddHandler Shown, AddressOf OnHelpClickedAsync
    End Sub

    Private Sub RefreshStatusLabel()
        If _statusLabel Is Nothing Then Return
        If InvokeRequired Then
            ' Re-posts the same method asynchronously to the UI thread and returns; the work is
            ' done on that second call.
            BeginInvoke(New MethodInvoker(AddressOf RefreshStatusLabel))
            Return
        End If
        Dim license = LicenseManager2.GetCurrentLicense()
        Select Case license.Status
            Case MachineStatus.Licensed
                _statusLabel.Text = Translation.Translate(StringTable.LicensedToText()) & StringTable.Separator() & license.Details.OwnerName
                _statusLabel.LinkColor = Color.FromArgb(40, 90, 50)
            Case MachineStatus.Trial
                _statusLabel.Text = String.Format(Translation.Translate(StringTable.TrialFormat()), license.DaysRemaining)
                _statusLabel.LinkColor = Color.FromArgb(160, 90, 0)
            Case Else
                _statusLabel.Text = Translation.Translate(StringTable.GetCachedString955())
                _statusLabel.LinkColor = Color.Firebrick
        End Select

        ' A licensed state with a non-empty GetLastKnownKey overrides the text and colour chosen
        ' above.
        If license.Status = MachineStatus.Licensed AndAlso LicenseManager2.GetLastKnownKey() <> StringTable.EmptyText() Then
            _statusLabel.Text = Translation.Translate(StringTable.GetCachedString971())
            _statusLabel.LinkColor = Color.Firebrick
        End If
        ' Active and visited colours copy the link colour, so the label keeps one colour when
        ' clicked.
        _statusLabel.ActiveLinkColor = _statusLabel.LinkColor
        _statusLabel.VisitedLinkColor = _statusLabel.LinkColor
    End Sub

    ''' <summary>
    ''' Multi-line variant of the status label text. The licensed case adds the expiry date,
    ''' formatted with the invariant culture so it does not follow the user's locale.
    ''' </summary>
    Private Function BuildStatusText() As String
        Dim license = LicenseManager2.GetCurrentLicense()
        Select Case license.Status
            Case MachineStatus.Licensed
                Return Translation.Translate(StringTable.LicensedToText()) & StringTable.Separator() & license.Details.OwnerName & Environment.NewLine &
                       Translation.Translate(StringTable.ValidUntilText()) & StringTable.Separator() & license.Details.GetExpiryDate().ToString(StringTable.DateFormat(), CultureInfo.InvariantCulture)
            Case MachineStatus.Trial
                Return String.Format(Translation.Translate(StringTable.TrialFormat()), license.DaysRemaining)
            Case Else
                Return Translation.Translate(StringTable.GetCachedString957())
        End Select
    End Function

    Private Sub ShowAboutBox()
        MessageBox.Show(Me, Translation.Translate(StringTable.GetCachedString963()) & Environment.NewLine & Environment.NewLine & AppInfo.GetVersionText(), StringTable.AppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Returns titled sections of integer pairs in a fixed order: cuts, optional used remnants,
    ''' kept offcuts, unfulfilled.
    ''' </summary>
    Private Function BuildReportSections() As List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer))))
        Dim sections = New List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer))))

        ' The cuts section is always first and is empty when no piece totals exist yet.
        sections.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer)))(Translation.Translate(StringTable.SectionCuts()), If(_pieceTotals, New List(Of KeyValuePair(Of Integer, Integer)))))

        Dim usedRemnants = GetUsedRemnants()

        ' The used-remnants section appears only when at least one remnant was used. The kept-offcut
        ' and waste sections are always added.
        If usedRemnants.Count > 0 Then
            sections.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer)))(Translation.Translate(StringTable.SectionGroups()), usedRemnants))
        End If

        ' One allocation result feeds the kept-offcut title, the kept list and the waste list, so
        ' all three come from the same computation.
        Dim data = BuildOffcutAllocation()
        sections.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer)))(GetKeptOffcutsTitle(data), data.Kept()))
        sections.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of Integer, Integer)))(Translation.Translate(StringTable.SectionUnfulfilled()), data.Waste()))

        Return sections
    End Function
End Class
