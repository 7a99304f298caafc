' Modal form that collects a length, quantity and label for a stock item, either blank for
' creation or prefilled from an existing item for editing. The caller shows it and, on an OK
' result, reads Length, Quantity and Label, which read the text boxes at that moment. The OK click
' handler is the only check. It cancels the close by resetting DialogResult when a number is out
' of range or ConfirmLongLength declines, so after OK the parsing properties see accepted text.
Imports App.Text

''' <summary>
''' Dialog for creating or editing a stock item. It holds a positive length, a quantity from 1 to
''' 9999, and a label.
''' </summary>
Friend Class ConnectionDialog

    ''' <summary>
    ''' Int32.Parse throws on text that is not a whole number. Read Length and Quantity only after
    ''' the dialog has returned OK, because the OK handler has checked both values by then.
    ''' </summary>
    Public ReadOnly Property Length As Int32
        Get
            Return Int32.Parse(_lengthTextBox.Text.Trim())
        End Get
    End Property

    ''' <summary>
    ''' Parsed the same way as Length; after an OK result it lies between 1 and 9999.
    ''' </summary>
    Public ReadOnly Property Quantity As Int32
        Get
            Return Int32.Parse(_quantityTextBox.Text.Trim())
        End Get
    End Property

    ''' <summary>
    ''' The OK handler does not check this value, so a blank or whitespace-only label comes back
    ''' trimmed to nothing.
    ''' </summary>
    Public ReadOnly Property Label As String
        Get
            Return _labelTextBox.Text.Trim()
        End Get
    End Property

    Public Sub New(Optional ByVal existing As StockItem = Nothing)
        MyBase.New()
        Text = If(existing Is Nothing, Translation.Translate(StringTable.GetItemCreateTitle()), Translation.Translate(StringTable.GetItemEditTitle()))
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ClientSize = New Drawing.Size(440, 190)
        Font = New Drawing.Font(StringTable.GetFontName(), 9.0!)
        ' Four rows: three 34-pixel field rows and a 46-pixel button row, with labels in a fixed
        ' 125-pixel first column.
        Dim table As TableLayoutPanel = New TableLayoutPanel() With {.Dock = DockStyle.Fill, .Padding = New Padding(12), .ColumnCount = 2, .RowCount = 4}
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 125.0F))
        table.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 34.0F))
        table.RowStyles.Add(New RowStyle(SizeType.Absolute, 46.0F))
        table.Controls.Add(New Label() With {.Text = Translation.Translate(StringTable.GetNumberLabel()), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, 0)
        _lengthTextBox.Dock = DockStyle.Fill
        table.Controls.Add(_lengthTextBox, 1, 0)
        table.Controls.Add(New Label() With {.Text = Translation.Translate(StringTable.GetQuantityLabel()), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, 1)
        _quantityTextBox.Dock = DockStyle.Fill
        table.Controls.Add(_quantityTextBox, 1, 1)
        table.Controls.Add(New Label() With {.Text = Translation.Translate(StringTable.GetNotesLabel()), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}, 0, 2)
        _labelTextBox.Dock = DockStyle.Fill
        table.Controls.Add(_labelTextBox, 1, 2)
        Dim buttonPanel As FlowLayoutPanel = New FlowLayoutPanel() With {
            .Dock = DockStyle.Fill,
            .FlowDirection = FlowDirection.RightToLeft
        }
        ' Because this button's DialogResult is OK, WinForms sets the form's DialogResult before
        ' Click runs; the handler below sets it back to None to keep the dialog open.
        Dim okButton As Button = New Button() With {
            .Text = Translation.Translate(StringTable.GetOkText()),
            .DialogResult = DialogResult.OK,
            .Width = 105,
            .Height = 34
        }
        AddHandler okButton.Click, Sub(ByVal sender As Object, ByVal e As EventArgs)
                                       Dim lengthValue As Int32
                                       Dim quantityValue As Int32
                                       ' OrElse short-circuits, so each range test runs only after
                                       ' its parse has succeeded. For example, a length of 0 or a
                                       ' quantity of 10000 is rejected, while a length of 5 with a
                                       ' quantity of 9999 passes.
                                       If Not Int32.TryParse(_lengthTextBox.Text.Trim(), lengthValue) OrElse lengthValue <= 0 OrElse Not Int32.TryParse(_quantityTextBox.Text.Trim(), quantityValue) OrElse quantityValue <= 0 OrElse quantityValue > 9999 Then
                                           DialogResult = DialogResult.None
                                           MessageBox.Show(Translation.Translate(StringTable.GetInvalidNumbersMessage()), Translation.Translate(StringTable.GetValidationTitle()), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                       ElseIf Not UiHelpers.ConfirmLongLength(Me, lengthValue) Then
                                           DialogResult = DialogResult.None
                                           _lengthTextBox.Focus()
                                           _lengthTextBox.SelectAll()
                                       End If
                                   End Sub

        Dim cancelDialogButton As Button = New Button() With {
            .Text = Translation.Translate(StringTable.GetCancelText()),
            .DialogResult = DialogResult.Cancel,
            .Width = 105,
            .Height = 34
        }
        ' The panel flows right to left, so OK, added first, sits at the right edge with Cancel to
        ' its left.
        buttonPanel.Controls.Add(okButton)
        buttonPanel.Controls.Add(cancelDialogButton)
        table.Controls.Add(buttonPanel, 0, 3)
        table.SetColumnSpan(buttonPanel, 2)
        Controls.Add(table)
        ' Enter clicks OK and so passes through the same checks; Escape closes with Cancel without
        ' any checks.
        AcceptButton = okButton
        CancelButton = cancelDialogButton
        UiHelpers.ConfigureTextBox(_lengthTextBox, 6)
        UiHelpers.ConfigureTextBox(_quantityTextBox, 4)
        ' When editing, the existing values fill the boxes, and the early return keeps the preset
        ' quantity below from overwriting them.
        If existing IsNot Nothing Then
            _lengthTextBox.Text = existing.Length.ToString()
            _quantityTextBox.Text = existing.Quantity.ToString()
            _labelTextBox.Text = existing.Label
            Return
        End If

        ' A new item starts with this preset quantity text, which still has to pass the OK checks.
        _quantityTextBox.Text = StringTable.CachedString1068
    End Sub
End Class
