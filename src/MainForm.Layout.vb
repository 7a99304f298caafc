' Builds the form's whole control tree in code: an outer two-row table whose fixed top row holds
' three side-by-side group boxes (evaluation figures, order entry, input list) and whose
' stretching bottom row holds the result grid, plus a status strip docked to the bottom.
' BuildMainLayout is the entry point; it calls the group builders, which style controls kept in
' fields of the class and wire their click and selection handlers. ApplyAnchors then takes the
' input grid and its buttons out of docking and calls HandleResize. HandleResize places them by
' hand and calls PositionLabels, which moves the bar-length and kerf labels under the Add button.
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Creates a fixed-size, text-only button: primary buttons are 125 px wide and bold, others 85
    ''' px and regular, all 34 px tall. The lambda drops sender and event args, so onClick runs with
    ''' no arguments. Each call appends to the end of ToolStrip.Items, so the order of calls sets
    ''' the order of the buttons.
    ''' </summary>
    Private Sub AddToolbarButton(caption As String, onClick As Action, Optional isPrimary As Boolean = False)
        Dim toolButton = New ToolStripButton(caption) With {.DisplayStyle = ToolStripItemDisplayStyle.Text, .AutoSize = False, .Width = If(isPrimary, 125, 85), .Height = 34, .Font = New Font(StringTable.FontName(), 9, If(isPrimary, FontStyle.Bold, FontStyle.Regular))}
        AddHandler toolButton.Click, Sub(sender, e) onClick()
        Me.ToolStrip.Items.Add(toolButton)
    End Sub

    Private Sub BuildMainLayout()
        Dim tlp = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 2, .Padding = New Padding(12, 10, 12, 8)}
        ' The top row is pinned at 355 px and the second row takes 100% of what remains, so
        ' resizing the window only grows or shrinks the result area.
        tlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 355.0!))
        tlp.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        ' The fill panel is added before the bottom-docked status table. WinForms docks from the
        ' end of the Controls collection first, so the status strip claims its 42 px and this
        ' panel fills the rest.
        Me.Controls.Add(tlp)
        Dim mainTlp = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 1}
        ' The 28/44/28 split gives the order group the widest column; an inner width of 1000 px
        ' yields columns of 280, 440 and 280.
        mainTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 28.0!))
        mainTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 44.0!))
        mainTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 28.0!))
        tlp.Controls.Add(mainTlp, 0, 0)
        mainTlp.Controls.Add(BuildEvaluationGroup(), 0, 0)
        mainTlp.Controls.Add(BuildOrderGroup(), 1, 0)
        mainTlp.Controls.Add(BuildInputGroup(), 2, 0)
        Dim gbOut = New GroupBox With {.Text = StringTable.ResultGroupTitle(), .Dock = DockStyle.Fill, .Padding = New Padding(8, 12, 8, 8), .Font = New Font(StringTable.FontName(), 9, FontStyle.Bold)}
        ConfigureResultGrid()
        ' ConfigureResultGrid sets no grid font, and Font is inherited from the parent. Without
        ' this line the grid would take the bold font of gbOut.
        Me.GridResult.Font = New Font(StringTable.FontName(), 9)
        gbOut.Controls.Add(Me.GridResult)
        tlp.Controls.Add(gbOut, 0, 1)
        ' The five columns are status text, elapsed time, percent, progress bar and cancel button.
        ' The two percent columns split what is left after 228 px of fixed columns and 20 px of
        ' padding: at 1028 px that is 780 px, giving 327.6 and 452.4. Each control is placed by
        ' explicit column, so the order of the Add calls below does not matter.
        Dim statusTlp = New TableLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 42, .ColumnCount = 5, .RowCount = 1, .Padding = New Padding(10, 4, 10, 4), .BackColor = Color.White}
        statusTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 42.0!))
        statusTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 78.0!))
        statusTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 58.0!))
        statusTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 58.0!))
        statusTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 92.0!))
        Me.SetTextProvider(Function() StringTable.StatusText())
        Me.GetStatusLabel().Dock = DockStyle.Fill
        Me.GetStatusLabel().TextAlign = ContentAlignment.MiddleLeft
        Me.GetStatusLabel().ForeColor = Color.DimGray
        statusTlp.Controls.Add(Me.GetStatusLabel(), 0, 0)
        Me.SetElapsedLabel(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = StringTable.GetCachedString4146(), .ForeColor = Color.DimGray})
        statusTlp.Controls.Add(Me.GetElapsedLabel(), 1, 0)
        Me.ProgressBar.Dock = DockStyle.Fill
        Me.ProgressBar.Style = ProgressBarStyle.Continuous
        ' A 0–100 range lets Value be set directly as the same percentage that LblPercent shows.
        Me.ProgressBar.Minimum = 0
        Me.ProgressBar.Maximum = 100
        statusTlp.Controls.Add(Me.ProgressBar, 3, 0)
        Me.BtnCancelOptimization.Text = StringTable.CancelText()
        Me.BtnCancelOptimization.Dock = DockStyle.Fill
        ' Starts disabled; nothing in this file enables it.
        Me.BtnCancelOptimization.Enabled = False
        Me.BtnCancelOptimization.Margin = New Padding(6, 0, 0, 0)
        statusTlp.Controls.Add(Me.BtnCancelOptimization, 4, 0)
        Me.LblPercent.Text = StringTable.GetCachedString4148()
        Me.LblPercent.Dock = DockStyle.Fill
        Me.LblPercent.TextAlign = ContentAlignment.MiddleCenter
        Me.LblPercent.Font = New Font(StringTable.FontName(), 8.5!, FontStyle.Bold)
        statusTlp.Controls.Add(Me.LblPercent, 2, 0)
        Me.Controls.Add(statusTlp)
    End Sub

    ''' <summary>
    ''' Five fixed 38 px caption/value rows are followed by a 100% row. That last row takes the
    ''' leftover height, so the figures stay packed at the top; the spacer panel fills it.
    ''' </summary>
    Private Function BuildEvaluationGroup() As Control
        Dim gb = New GroupBox With {.Text = StringTable.EvaluationGroupTitle(), .Dock = DockStyle.Fill, .Padding = New Padding(12, 28, 12, 12), .Font = New Font(StringTable.FontName(), 9, FontStyle.Bold)}
        Dim tlp = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 6}
        tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 62.0!))
        tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 38.0!))
        ' 0 To 4 is inclusive, so five rows are added, matching the AddLabelRow calls for rows 0
        ' through 4 below.
        For i = 0 To 4
            tlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 38.0!))
        Next
        tlp.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.AddLabelRow(tlp, 0, StringTable.BarCountCaption(), Me.LblBarCount)
        Me.AddLabelRow(tlp, 1, StringTable.WasteCaption(), Me.LblWaste)
        Me.AddLabelRow(tlp, 2, StringTable.WasteCountCaption(), Me.LblWasteCount)
        Me.AddLabelRow(tlp, 3, StringTable.YieldCaption(), Me.LblYield)
        Me.AddLabelRow(tlp, 4, StringTable.CalculationsCaption(), Me.GetCalculationsLabel())
        Dim spacer = New Panel
        tlp.Controls.Add(spacer, 0, 5)
        gb.Controls.Add(tlp)
        Return gb
    End Function

    ''' <summary>
    ''' Three 38 px text rows are followed by a fixed 92 px row for the nested dimension/quantity
    ''' entry table. That table needs 20 + 32 + 32 = 84 px plus 2 + 2 panel padding, which is 88 px,
    ''' so it fits in 92.
    ''' </summary>
    Private Function BuildOrderGroup() As Control
        Dim gb = New GroupBox With {.Text = StringTable.OrderCaption(), .Dock = DockStyle.Fill, .Padding = New Padding(12, 28, 12, 12), .Font = New Font(StringTable.FontName(), 9, FontStyle.Bold)}
        Dim tlp = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 4}
        tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 92.0!))
        tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        For i = 0 To 2
            tlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 38.0!))
        Next
        tlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 92.0!))
        Me.AddTextRow(tlp, 0, StringTable.OrderCaption(), Me.TxtOrderNumber)
        Me.AddTextRow(tlp, 1, StringTable.NameCaption(), Me.TxtName)
        Me.AddTextRow(tlp, 2, StringTable.ColorCaption(), Me.TxtColor)
        Dim entryPanel = New Panel With {.Dock = DockStyle.Fill, .Padding = New Padding(0, 2, 0, 2)}
        Dim entryTlp = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 3}
        ' Column widths: 50% for the dimension box, 25% for quantity and 25% for the Add and
        ' Remove buttons stacked in the third column.
        entryTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        entryTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        entryTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        entryTlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        entryTlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 32.0!))
        entryTlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 32.0!))
        entryTlp.Controls.Add(New Label With {.Text = StringTable.DimensionText(), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.BottomLeft, .Font = New Font(StringTable.FontName(), 8.5!)}, 0, 0)
        entryTlp.Controls.Add(New Label With {.Text = StringTable.QuantityText(), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.BottomCenter, .Font = New Font(StringTable.FontName(), 8.5!)}, 1, 0)
        Me.TxtDimension.Dock = DockStyle.Fill
        Me.TxtQuantity.Dock = DockStyle.Fill
        Me.TxtDimension.Margin = New Padding(0, 3, 4, 3)
        Me.TxtQuantity.Margin = New Padding(4, 3, 4, 3)
        Me.TxtDimension.TextAlign = HorizontalAlignment.Right
        Me.TxtQuantity.TextAlign = HorizontalAlignment.Center
        Me.TxtDimension.Font = New Font(StringTable.FontName(), 10)
        Me.TxtQuantity.Font = New Font(StringTable.FontName(), 10)
        entryTlp.Controls.Add(Me.TxtDimension, 0, 1)
        entryTlp.Controls.Add(Me.TxtQuantity, 1, 1)
        Me.BtnAdd.Text = StringTable.AddText()
        Me.BtnAdd.Dock = DockStyle.Fill
        Me.BtnAdd.FlatStyle = FlatStyle.System
        AddHandler Me.BtnAdd.Click, AddressOf Me.AddEntryFromInputs
        entryTlp.Controls.Add(Me.BtnAdd, 2, 1)
        ' A new delete button is created on each call and starts disabled. The SelectionChanged
        ' hook below is the only path shown that can change its state. It shares
        ' DeleteSelectedRows with BtnRemove.
        Me.DeleteRowsButton = New Button With {.Name = StringTable.GetCachedString4205(), .Text = StringTable.RemoveText(), .Dock = DockStyle.Fill, .FlatStyle = FlatStyle.System, .Enabled = False, .MinimumSize = New Size(0, 28), .Margin = New Padding(0, 2, 4, 0)}
        AddHandler Me.DeleteRowsButton.Click, AddressOf Me.DeleteSelectedRows
        entryTlp.Controls.Add(Me.DeleteRowsButton, 2, 2)
        AddHandler Me.GridInput.SelectionChanged, AddressOf Me.UpdateDeleteButtonState
        entryPanel.Controls.Add(entryTlp)
        ' Top-aligned because its 92 px row is much taller than one line of text.
        tlp.Controls.Add(New Label With {.Text = StringTable.InputCaption(), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.TopLeft}, 0, 3)
        tlp.Controls.Add(entryPanel, 1, 3)
        gb.Controls.Add(tlp)
        Return gb
    End Function

    Private Function BuildInputGroup() As Control
        Dim gb = New GroupBox With {.Text = StringTable.InputGroupTitle(), .Dock = DockStyle.Fill, .Padding = New Padding(10, 34, 10, 12), .Font = New Font(StringTable.FontName(), 9, FontStyle.Bold)}
        ' Column 0 stretches for the grid; column 1 is a fixed 100 px strip for the buttons and
        ' the two info labels.
        Dim gbTlp = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 1}
        gbTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        gbTlp.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 100.0!))
        Me.ConfigureInputGrid()
        gbTlp.Controls.Add(Me.GridInput, 0, 0)
        Dim rightPanel = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .Padding = New Padding(8, 2, 0, 0)}
        Me.ConfigureButton(Me.BtnRemove, StringTable.RemoveText(), AddressOf Me.DeleteSelectedRows)
        Me.ConfigureButton(Me.BtnUp, StringTable.MoveUpText(), AddressOf Me.MoveRowUp)
        Me.ConfigureButton(Me.BtnDown, StringTable.MoveDownText(), AddressOf Me.MoveRowDown)
        rightPanel.Controls.Add(Me.BtnRemove)
        rightPanel.Controls.Add(Me.BtnUp)
        rightPanel.Controls.Add(Me.BtnDown)

        ' This styling fits the label into the 100 px button column. PositionLabels later moves
        ' the label into the order group and replaces its margin, alignment and colours, so these
        ' settings hold only until that first pass.
        Me.GetBarLengthLabel().AutoSize = False
        Me.GetBarLengthLabel().Width = 100
        Me.GetBarLengthLabel().Height = 32
        Me.GetBarLengthLabel().Margin = New Padding(0, 4, 0, 0)
        Me.GetBarLengthLabel().Font = New Font(StringTable.FontName(), 8, FontStyle.Regular)
        Me.GetBarLengthLabel().TextAlign = ContentAlignment.MiddleLeft
        Me.GetBarLengthLabel().ForeColor = Color.FromArgb(55, 55, 55)
        Me.GetKerfLabel().AutoSize = False
        Me.GetKerfLabel().Width = 100
        Me.GetKerfLabel().Height = 32
        Me.GetKerfLabel().Margin = New Padding(0, 0, 0, 0)
        Me.GetKerfLabel().Font = New Font(StringTable.FontName(), 8, FontStyle.Regular)
        Me.GetKerfLabel().TextAlign = ContentAlignment.MiddleLeft
        Me.GetKerfLabel().ForeColor = Color.FromArgb(55, 55, 55)
        rightPanel.Controls.Add(Me.GetBarLengthLabel())
        rightPanel.Controls.Add(Me.GetKerfLabel())
        gbTlp.Controls.Add(rightPanel, 1, 0)
        gb.Controls.Add(gbTlp)
        Return gb
    End Function

    ''' <summary>
    ''' Gives each button 88×38 with an 8 px bottom margin, so buttons in the top-down flow panel
    ''' sit 46 px apart. AddHandler is cumulative: calling this twice on one button makes the
    ''' handler run twice per click.
    ''' </summary>
    Private Sub ConfigureButton(target As Button, caption As String, handler As EventHandler)
        target.Text = caption
        target.Width = 88
        target.Height = 38
        target.Margin = New Padding(0, 0, 0, 8)
        target.FlatStyle = FlatStyle.System
        AddHandler target.Click, handler
    End Sub

    ''' <summary>
    ''' Puts the caption in column 0 and the textbox in column 1 of the given row. The 5 px top and
    ''' bottom margins centre the box in the 38 px rows used by BuildOrderGroup.
    ''' </summary>
    Private Sub AddTextRow(table As TableLayoutPanel, row As Integer, caption As String, input As TextBox)
        table.Controls.Add(New Label With {.Text = caption, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, row)
        input.Dock = DockStyle.Fill
        input.Margin = New Padding(0, 5, 0, 5)
        input.Font = New Font(StringTable.FontName(), 10)
        table.Controls.Add(input, 1, row)
    End Sub

    ''' <summary>
    ''' Each call resets the value label's Text and Tag to the initial strings from StringTable,
    ''' overwriting any figure already shown.
    ''' </summary>
    Private Sub AddLabelRow(table As TableLayoutPanel, row As Integer, caption As String, valueLabel As Label)
        table.Controls.Add(New Label With {.Text = caption, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .ForeColor = Color.FromArgb(80, 80, 80), .Font = New Font(StringTable.FontName(), 8.5!)}, 0, row)
        valueLabel.Text = StringTable.GetCachedString1032()
        valueLabel.Tag = StringTable.GetCachedString4119()
        valueLabel.Dock = DockStyle.Fill
        valueLabel.TextAlign = ContentAlignment.MiddleRight
        valueLabel.Font = New Font(StringTable.FontName(), 9, FontStyle.Bold)
        valueLabel.ForeColor = Color.FromArgb(30, 30, 30)
        table.Controls.Add(valueLabel, 1, row)
    End Sub

    ''' <summary>
    ''' Anchor only takes effect when Dock is None, so docking is cleared first. HandleResize
    ''' ignores its arguments; calling it directly with Nothing lays out the controls at once
    ''' instead of waiting for a resize event.
    ''' </summary>
    Private Sub ApplyAnchors()
        Me.GridInput.Dock = DockStyle.None
        Me.GridInput.Anchor = (((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left) Or AnchorStyles.Right)
        Me.BtnRemove.Anchor = (AnchorStyles.Top Or AnchorStyles.Right)
        Me.BtnUp.Anchor = (AnchorStyles.Top Or AnchorStyles.Right)
        Me.BtnDown.Anchor = (AnchorStyles.Top Or AnchorStyles.Right)
        Me.BtnOptimize.Visible = False
        Me.HandleResize(Nothing, EventArgs.Empty)
    End Sub

    Private Sub HandleResize(sender As Object, e As EventArgs)
        If Me.GetInputGroup() IsNot Nothing AndAlso Me.GridInput IsNot Nothing Then
            Dim marginLeft = Me.ScaleValue(12)
            Dim buttonColumnWidth = Me.ScaleValue(112)
            Dim gap = Me.ScaleValue(8)
            Dim marginTop = Me.ScaleValue(28)
            Dim marginBottom = Me.ScaleValue(12)
            ' If ScaleValue returns its argument unchanged, a 400×300 client area gives gridWidth
            ' = max(150, 400−12−112−8−12) = 256 and gridHeight = max(80, 300−28−12) = 260. The 150
            ' and 80 floors keep the grid usable in a very small group, at the cost of overflowing
            ' it.
            Dim gridWidth = Math.Max(Me.ScaleValue(150), Me.GetInputGroup().ClientSize.Width - marginLeft - buttonColumnWidth - gap - Me.ScaleValue(12))
            Dim gridHeight = Math.Max(Me.ScaleValue(80), Me.GetInputGroup().ClientSize.Height - marginTop - marginBottom)
            Me.GridInput.SetBounds(marginLeft, marginTop, gridWidth, gridHeight)
            ' Continuing the example: buttonLeft = 12 + 256 + 8 = 276 and buttonWidth = max(80,
            ' 400−276−12) = 112.
            Dim buttonLeft = marginLeft + gridWidth + gap
            Dim buttonWidth = Math.Max(Me.ScaleValue(80), Me.GetInputGroup().ClientSize.Width - buttonLeft - Me.ScaleValue(12))
            ' The buttons start at 30, 70, 110 and 150: 32 px tall on a 40 px pitch, leaving 8 px
            ' gaps. The fourth slot is filled only when PasteButton exists.
            Me.BtnRemove.SetBounds(buttonLeft, Me.ScaleValue(30), buttonWidth, Me.ScaleValue(32))
            Me.BtnUp.SetBounds(buttonLeft, Me.ScaleValue(70), buttonWidth, Me.ScaleValue(32))
            Me.BtnDown.SetBounds(buttonLeft, Me.ScaleValue(110), buttonWidth, Me.ScaleValue(32))
            If PasteButton IsNot Nothing Then
                PasteButton.SetBounds(buttonLeft, Me.ScaleValue(150), buttonWidth, Me.ScaleValue(32))
            End If
            Me.PositionLabels()
        End If
    End Sub

    Private Sub PositionLabels()
        If Me.GetOrderGroup() IsNot Nothing AndAlso Me.GetBarLengthLabel() IsNot Nothing AndAlso Me.GetKerfLabel() IsNot Nothing Then
            ' The labels are moved only while they still sit outside the order group, so the
            ' reparenting and restyling happen once. Later passes only recompute bounds.
            If Me.GetBarLengthLabel().Parent IsNot Me.GetOrderGroup() Then
                Dim movedLabels = New Label() {Me.GetBarLengthLabel(), Me.GetKerfLabel()}
                For Each movedLabel In movedLabels
                    ' Removes the label from its old parent before adding it to the new one; ?.
                    ' skips the removal when the label has no parent yet.
                    movedLabel.Parent?.Controls.Remove(movedLabel)
                    Me.GetOrderGroup().Controls.Add(movedLabel)
                    movedLabel.AutoSize = False
                    movedLabel.Margin = Padding.Empty
                    movedLabel.Padding = New Padding(4, 0, 4, 0)
                    movedLabel.TextAlign = ContentAlignment.MiddleCenter
                    movedLabel.ForeColor = AccentColor
                    movedLabel.BackColor = HighlightColor
                    movedLabel.BringToFront()
                Next
            End If
            Dim gap = 8
            ' Uses the left edge of the add caption label when there is one, otherwise the left
            ' edge of the dimension box.
            Dim labelLeft = If(Me.GetAddCaptionLabel() Is Nothing, Me.TxtDimension.Left, Me.GetAddCaptionLabel().Left)
            Dim labelRight = Me.BtnAdd.Right
            Dim labelTop = Me.BtnAdd.Bottom + 8
            ' Fills the height down to 8 px above the group's bottom, with a minimum of 22 px.
            Dim labelHeight = Math.Max(22, Me.GetOrderGroup().ClientSize.Height - labelTop - 8)
            ' Integer division splits the span into two equal halves around the gap. A 200 px span
            ' gives (200−8)\2 = 96, so the bar label covers 0–96 and the kerf label 104–200. An
            ' odd span of 201 px also gives 96, and the extra pixel widens the gap to 9.
            Dim labelWidth = (labelRight - labelLeft - gap) \ 2
            Me.GetBarLengthLabel().SetBounds(labelLeft, labelTop, labelWidth, labelHeight)
            Me.GetKerfLabel().SetBounds(labelRight - labelWidth, labelTop, labelWidth, labelHeight)
            Me.FitTitleFonts()
            Me.FitLabelFonts()
        End If
    End Sub

    ''' <summary>
    ''' Users cannot add or delete rows directly, so rows change only through the Add, Remove, Up
    ''' and Down handlers. MultiSelect is off, so at most one full row is selected.
    ''' </summary>
    Private Sub ConfigureInputGrid()
        Me.GridInput.Dock = DockStyle.None
        Me.GridInput.AllowUserToAddRows = False
        Me.GridInput.AllowUserToDeleteRows = False
        Me.GridInput.MultiSelect = False
        Me.GridInput.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.GridInput.RowHeadersVisible = False
        Me.GridInput.AutoGenerateColumns = False
        Me.GridInput.BackgroundColor = Color.White
        Me.GridInput.BorderStyle = BorderStyle.FixedSingle
        Me.GridInput.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        Me.GridInput.EnableHeadersVisualStyles = False
        Me.GridInput.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(242, 242, 245)
        Me.GridInput.ColumnHeadersDefaultCellStyle.Font = New Font(StringTable.FontName(), 8.5!, FontStyle.Bold)
        Me.GridInput.DefaultCellStyle.Font = New Font(StringTable.FontName(), 9)
        Me.GridInput.ColumnHeadersHeight = 30
        Me.GridInput.RowTemplate.Height = 28
        Me.GridInput.DefaultCellStyle.SelectionBackColor = Color.FromArgb(220, 235, 252)
        Me.GridInput.DefaultCellStyle.SelectionForeColor = Color.Black
        ' Columns are created only when the grid has none, so repeated calls do not duplicate
        ' them.
        If Me.GridInput.Columns.Count = 0 Then
            Me.GridInput.Columns.Add(New DataGridViewTextBoxColumn() With {.Name = StringTable.DimensionText(), .HeaderText = StringTable.DimensionHeader(), .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
            Me.GridInput.Columns.Add(New DataGridViewTextBoxColumn() With {.Name = StringTable.GetCachedString4196(), .HeaderText = StringTable.QuantityText(), .Width = 58})
        End If
        If Not Me.HasHandler(Me.GridInput, StringTable.GetCachedString4206()) Then AddHandler Me.GridInput.CellEndEdit, AddressOf Me.CheckCellChanged
        If Not Me.HasHandler(Me.GridInput, StringTable.GetCachedString4207()) Then AddHandler Me.GridInput.KeyDown, AddressOf Me.OnGridKeyDown
    End Sub

    Private Function HasHandler(target As Control, eventName As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The result grid is read-only, and the eleven AddTextColumn calls below run with no check for
    ''' existing columns. BuildMainLayout calls this once, before the grid is added to its group.
    ''' </summary>
    Private Sub ConfigureResultGrid()
        Me.GridResult.Dock = DockStyle.Fill
        Me.GridResult.AllowUserToAddRows = False
        Me.GridResult.AllowUserToDeleteRows = False
        Me.GridResult.ReadOnly = True
        Me.GridResult.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.GridResult.RowHeadersVisible = False
        Me.GridResult.BackgroundColor = Color.White
        Me.GridResult.BorderStyle = BorderStyle.FixedSingle
        Me.GridResult.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        Me.GridResult.EnableHeadersVisualStyles = False
        Me.GridResult.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(242, 242, 245)
        Me.GridResult.ColumnHeadersDefaultCellStyle.Font = New Font(StringTable.FontName(), 8.5!, FontStyle.Bold)
        Me.GridResult.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.GridResult.ColumnHeadersDefaultCellStyle.Padding = Padding.Empty
        ' Wrapping is off, so each header stays on one line within the 30 px header height.
        Me.GridResult.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.False
        Me.GridResult.DefaultCellStyle.SelectionBackColor = Color.FromArgb(220, 235, 252)
        Me.GridResult.DefaultCellStyle.SelectionForeColor = Color.Black
        Me.GridResult.ColumnHeadersHeight = 30
        Me.GridResult.RowTemplate.Height = 28
        Me.AddTextColumn(StringTable.ResultColumn1Name(), StringTable.ResultColumn1Header(), 85)
        Me.AddTextColumn(StringTable.GetCachedString4208(), StringTable.ResultColumn2Header(), 85)
        Me.AddTextColumn(StringTable.GetCachedString802(), StringTable.ResultColumn3Header(), 105)
        Me.AddTextColumn(StringTable.ResultColumn4Name(), StringTable.ResultColumn4Header(), 115)
        Me.AddTextColumn(StringTable.GetCachedString4169(), StringTable.ResultColumn5Header(), 75)
        Me.AddTextColumn(StringTable.GetCachedString4209(), StringTable.ResultColumn6Header(), 85)
        Me.AddTextColumn(StringTable.GetCachedString4210(), StringTable.GetCachedString4211(), 85)
        Me.AddTextColumn(StringTable.GetCachedString4212(), StringTable.GetCachedString4213(), 85)
        Me.AddTextColumn(StringTable.GetCachedString4214(), StringTable.GetCachedString4215(), 85)
        Me.AddTextColumn(StringTable.GetCachedString4216(), StringTable.GetCachedString4217(), 85)
        Me.AddTextColumn(StringTable.GetCachedString4218(), StringTable.GetCachedString4219(), 85)
        ' Hooks the grid events only after all eleven columns exist.
        Me.HookGridEvents()
    End Sub

End Class
