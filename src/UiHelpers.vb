Friend Module UiHelpers
    Friend Sub ConfigureTextBox(ByVal box As TextBox, ByVal maxLength As Integer)
        Throw New NotImplementedException()
    End Sub

    Friend Sub AttachColumnEditFilter(ByVal grid As DataGridView, ByVal columnNames As String())
        Throw New NotImplementedException()
    End Sub

    Friend Function ConfirmSeatCount(ByVal owner As IWin32Window, ByVal length As Integer) As Boolean
        Throw New NotImplementedException()
    End Function
End Module
