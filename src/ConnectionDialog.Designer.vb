Partial Class ConnectionDialog
    Inherits Form

    Private ReadOnly _lengthTextBox As New TextBox
    Private ReadOnly _quantityTextBox As New TextBox
    Private ReadOnly _labelTextBox As New TextBox
End Class
