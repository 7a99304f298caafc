' Modal form that lets the user choose between a default location and a custom folder, and whether
' to start empty. The constructor derives the first choice from initialPath. The radio buttons
' enable or disable the path box and browse button through UpdatePathControls, and
' BrowseButtonClick fills the path box from a system folder picker. After an OK result the caller
' reads SelectedPath and StartEmpty; the OK handler keeps the dialog open while the custom option
' has a blank path.
Imports App.Text

Friend Class FolderChoiceDialog

    ''' <summary>
    ''' Returns GetEmptyString() whenever the custom option is unchecked, even if the path box still
    ''' holds text; otherwise the trimmed path, which is not checked for existence.
    ''' </summary>
    Public ReadOnly Property SelectedPath As String
        Get
            If Not _customRadioButton.Checked Then
                Return StringTable.GetEmptyString()
            End If

            Return _pathTextBox.Text.Trim()
        End Get
    End Property

    Public ReadOnly Property StartEmpty As Boolean
        Get
            Return _startEmptyCheckBox.Checked
        End Get
    End Property

    Public Sub New(ByVal initialPath As String)
        MyBase.New()
        Text = Translation.Translate(StringTable.GetCachedString743())
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ClientSize = New Drawing.Size(560, 290)
        Font = New Drawing.Font(StringTable.GetFontName(), 9.0!)
        AutoScaleMode = AutoScaleMode.Dpi
        ' Six rows: a 74-pixel hint, two radio rows, the path row, the check box row and a
        ' stretching button row; the 110-pixel second column holds the browse button.
        Dim table As TableLayoutPanel = New TableLayoutPanel() With {.Dock = DockStyle.Fill, .Padding = New Padding(14), .ColumnCount = 2, .RowCount = 6}
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 110.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 74.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 30.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 30.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))
        Dim hintLabel As Label = New Label() With {.Dock = DockStyle.Fill, .ForeColor = Drawing.Color.DimGray, .Text = Translation.Translate(StringTable.GetCachedString759())}
        table.Controls.Add(hintLabel, 0, 0)
        table.SetColumnSpan(hintLabel, 2)
        _defaultRadioButton.Text = Translation.Translate(StringTable.GetCachedString755())
        _defaultRadioButton.AutoSize = True
        _customRadioButton.Text = Translation.Translate(StringTable.GetCachedString761())
        _customRadioButton.AutoSize = True
        ' Both radio buttons have the table as parent, so WinForms keeps them mutually exclusive
        ' without a group box.
        table.Controls.Add(_defaultRadioButton, 0, 1)
        table.SetColumnSpan(_defaultRadioButton, 2)
        table.Controls.Add(_customRadioButton, 0, 2)
        table.SetColumnSpan(_customRadioButton, 2)
        _pathTextBox.Dock = DockStyle.Fill
        _browseButton.Text = Translation.Translate(StringTable.GetCachedString763())
        _browseButton.Dock = DockStyle.Fill
        table.Controls.Add(_pathTextBox, 0, 3)
        table.Controls.Add(_browseButton, 1, 3)
        _startEmptyCheckBox.Text = Translation.Translate(StringTable.GetCachedString765())
        _startEmptyCheckBox.AutoSize = True
        table.Controls.Add(_startEmptyCheckBox, 0, 4)
        table.SetColumnSpan(_startEmptyCheckBox, 2)
        Dim buttonPanel As FlowLayoutPanel = New FlowLayoutPanel() With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 44}
        Dim okButton As Button = New Button() With {
            .Text = Translation.Translate(StringTable.GetOkText()),
            .DialogResult = DialogResult.OK,
            .Width = 105,
            .Height = 34
        }
        AddHandler okButton.Click, Sub(ByVal sender As Object, ByVal e As EventArgs)
                                       ' Tests the raw text, so a path of only spaces is rejected
                                       ' here, matching the Trim that SelectedPath applies.
                                       If _customRadioButton.Checked AndAlso String.IsNullOrWhiteSpace(_pathTextBox.Text) Then
                                           DialogResult = DialogResult.None
                                           MessageBox.Show(Me, Translation.Translate(StringTable.GetCachedString767()), Translation.Translate(StringTable.GetCachedString743()), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                       End If
                                   End Sub

        Dim cancelDialogButton As Button = New Button() With {
            .Text = Translation.Translate(StringTable.GetCancelText()),
            .DialogResult = DialogResult.Cancel,
            .Width = 105,
            .Height = 34
        }
        buttonPanel.Controls.Add(okButton)
        buttonPanel.Controls.Add(cancelDialogButton)
        table.Controls.Add(buttonPanel, 0, 5)
        table.SetColumnSpan(buttonPanel, 2)
        Controls.Add(table)
        AcceptButton = okButton
        CancelButton = cancelDialogButton
        ' CheckedChanged fires both when the custom option gains its check and when it loses it,
        ' so one handler covers both directions; it is attached before the first state is set
        ' below.
        AddHandler _customRadioButton.CheckedChanged, Sub(ByVal sender As Object, ByVal e As EventArgs)
                                                          UpdatePathControls()
                                                      End Sub

        AddHandler _browseButton.Click, AddressOf BrowseButtonClick
        ' A blank initialPath, such as one of only spaces, selects the default option and ticks
        ' start empty; any other value selects custom, shows the path and leaves start empty
        ' unticked.
        If String.IsNullOrWhiteSpace(initialPath) Then
            _defaultRadioButton.Checked = True
        Else
            _customRadioButton.Checked = True
            _pathTextBox.Text = initialPath
        End If

        _startEmptyCheckBox.Checked = String.IsNullOrWhiteSpace(initialPath)
        ' Needed for the default case: checking the default button leaves the custom button
        ' unchecked, as it already was, so no CheckedChanged fires and the path controls would
        ' stay enabled.
        UpdatePathControls()
    End Sub

    Private Sub UpdatePathControls()
        _pathTextBox.Enabled = _customRadioButton.Checked
        _browseButton.Enabled = _customRadioButton.Checked
    End Sub

    Private Sub BrowseButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Using folderBrowserDialog As FolderBrowserDialog = New FolderBrowserDialog() With {
            .Description = Translation.Translate(StringTable.GetCachedString743()),
            .ShowNewFolderButton = True
        }
            ' The picker opens at the current path only when one is typed; otherwise it uses its
            ' own starting folder.
            If Not String.IsNullOrWhiteSpace(_pathTextBox.Text) Then
                folderBrowserDialog.SelectedPath = _pathTextBox.Text.Trim()
            End If

            ' Cancelling the picker leaves the typed path unchanged, and Using disposes the picker
            ' either way.
            If folderBrowserDialog.ShowDialog(Me) = DialogResult.OK Then
                _pathTextBox.Text = folderBrowserDialog.SelectedPath
            End If
        End Using
    End Sub
End Class
