' Modal form that collects a title, subtitle and notes for a stock list, either blank for creation
' or prefilled from an existing Playlist. The OK click handler requires a title and a subtitle and
' cancels the close otherwise. After an OK result the caller can therefore read the three trimmed
' properties knowing the first two hold text, while the notes may be empty.
Imports App.Text

''' <summary>
''' Dialog for creating or editing a stock list. Title, Subtitle and Notes return the trimmed text
''' of the title, subtitle and notes boxes, so surrounding spaces never reach the caller.
''' </summary>
Friend Class ThreeFieldDialog

    Public ReadOnly Property Title As String
        Get
            Return _titleTextBox.Text.Trim()
        End Get
    End Property

    Public ReadOnly Property Subtitle As String
        Get
            Return _subtitleTextBox.Text.Trim()
        End Get
    End Property

    ''' <summary>
    ''' Optional, because the OK handler never checks it, so it may come back empty.
    ''' </summary>
    Public ReadOnly Property Notes As String
        Get
            Return _notesTextBox.Text.Trim()
        End Get
    End Property

    Public Sub New(Optional ByVal existing As Playlist = Nothing)
        MyBase.New()
        Text = If(existing Is Nothing, Translation.Translate(StringTable.GetPlaylistCreateTitle()), Translation.Translate(StringTable.GetPlaylistEditTitle()))
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ClientSize = New Drawing.Size(430, 205)
        Font = New Drawing.Font(StringTable.GetFontName(), 9.0!)
        Dim table As TableLayoutPanel = New TableLayoutPanel() With {.Dock = DockStyle.Fill, .Padding = New Padding(12), .ColumnCount = 2, .RowCount = 4}
        ' A fixed 140-pixel label column, with the text boxes filling the rest of the width.
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 140.0F))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        ' Three 34-pixel rows for the fields, followed by a 42-pixel row for the buttons.
        For i As Int32 = 0 To 2
            table.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        Next

        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 42.0F))
        table.Controls.Add(New Label() With {.Text = Translation.Translate(StringTable.GetTitleLabel()), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, 0)
        _titleTextBox.Dock = DockStyle.Fill
        table.Controls.Add(_titleTextBox, 1, 0)
        table.Controls.Add(New Label() With {.Text = Translation.Translate(StringTable.GetArtistLabel()), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, 1)
        _subtitleTextBox.Dock = DockStyle.Fill
        table.Controls.Add(_subtitleTextBox, 1, 1)
        table.Controls.Add(New Label() With {.Text = Translation.Translate(StringTable.GetNotesLabel()), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, 2)
        _notesTextBox.Dock = DockStyle.Fill
        table.Controls.Add(_notesTextBox, 1, 2)
        Dim buttonPanel As FlowLayoutPanel = New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.RightToLeft}
        Dim okButton As Button = New Button() With {.Text = Translation.Translate(StringTable.GetOkText()), .DialogResult = DialogResult.OK, .Width = 105, .Height = 34}
        ' The button's OK result is set on the form before this runs, and resetting it to None
        ' keeps the dialog open after the message; for example, a title of only spaces is rejected
        ' whatever the subtitle holds.
        AddHandler okButton.Click, Sub(ByVal sender As Object, ByVal e As EventArgs)
                                       If String.IsNullOrWhiteSpace(_titleTextBox.Text) OrElse String.IsNullOrWhiteSpace(_subtitleTextBox.Text) Then
                                           DialogResult = DialogResult.None
                                           MessageBox.Show(Translation.Translate(StringTable.GetRequiredFieldsMessage()), Translation.Translate(StringTable.GetValidationTitle()), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                       End If
                                   End Sub

        Dim cancelDialogButton As Button = New Button() With {.Text = Translation.Translate(StringTable.GetCancelText()), .DialogResult = DialogResult.Cancel, .Width = 105, .Height = 34}
        ' With right-to-left flow, OK, added first, is at the right edge with Cancel next to it.
        buttonPanel.Controls.Add(okButton)
        buttonPanel.Controls.Add(cancelDialogButton)
        table.Controls.Add(buttonPanel, 0, 3)
        table.SetColumnSpan(buttonPanel, 2)
        Controls.Add(table)
        ' Enter goes through the same OK check; Escape closes with Cancel and skips it.
        AcceptButton = okButton
        CancelButton = cancelDialogButton
        ' With no existing stock list the boxes stay empty and the title reads as create rather
        ' than edit.
        If existing IsNot Nothing Then
            ' Values are copied in as stored, without trimming; the properties trim them when they
            ' are read back.
            _titleTextBox.Text = existing.Title
            _subtitleTextBox.Text = existing.Subtitle
            _notesTextBox.Text = existing.Notes
        End If
    End Sub
End Class
