Partial Class ConnectionDialog
    Inherits Form

    Private ReadOnly _portTextBox As New TextBox
    Private ReadOnly _limitTextBox As New TextBox
    Private ReadOnly _labelTextBox As New TextBox
End Class
