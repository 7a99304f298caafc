Friend Module UiHelpers
    Friend Sub ConfigureTextBox(ByVal box As TextBox, ByVal maxLength As Integer)
        box.MaxLength = maxLength
        AddHandler box.KeyPress, AddressOf AcceptDigitsOnly
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox for all its text columns, so the digit filter is taken
    ''' off each time editing starts and put back only in the named columns.
    ''' </summary>
    Friend Sub AttachColumnEditFilter(ByVal grid As DataGridView, ByVal columnNames As String())
        AddHandler grid.EditingControlShowing, Sub(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
                                                   Dim box = TryCast(e.Control, TextBox)
                                                   If box Is Nothing Then Return
                                                   RemoveHandler box.KeyPress, AddressOf AcceptDigitsOnly
                                                   If columnNames.Contains(grid.Columns(grid.CurrentCell.ColumnIndex).Name) Then AddHandler box.KeyPress, AddressOf AcceptDigitsOnly
                                               End Sub
    End Sub

    ''' <summary>
    ''' Control keys such as Backspace and Ctrl+V pass; any other key but a digit is dropped.
    ''' </summary>
    Private Sub AcceptDigitsOnly(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Friend Function ConfirmLongLength(ByVal owner As IWin32Window, ByVal length As Integer) As Boolean
        ' Lengths up to 12 m (12000 mm) pass without a question; a longer one is asked about.
        Const UnusualLength As Integer = 12000
        If length <= UnusualLength Then Return True
        Return MessageBox.Show(owner, String.Format(Translation.Translate(Text.StringTable.GetLongLengthQuestion()), length), Text.StringTable.GetAppTitle(),
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function
End Module
