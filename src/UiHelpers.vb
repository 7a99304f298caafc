Friend Module UiHelpers
    Friend Sub ConfigureTextBox(ByVal box As TextBox, ByVal maxLength As Integer)
        Throw New NotImplementedException()
    End Sub

    Friend Sub AttachColumnEditFilter(ByVal grid As DataGridView, ByVal columnNames As String())
        Throw New NotImplementedException()
    End Sub

    Friend Function ConfirmSeatCount(ByVal owner As IWin32Window, ByVal length As Integer) As Boolean
        ' Lengths up to 12 m (12000 mm) pass without a question; a longer one is asked about.
        Const UnusualLength As Integer = 12000
        If length <= UnusualLength Then Return True
        Return MessageBox.Show(owner, String.Format(Translation.Translate(Text.StringTable.GetLongLengthQuestion()), length), Text.StringTable.GetAppTitle(),
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function
End Module
