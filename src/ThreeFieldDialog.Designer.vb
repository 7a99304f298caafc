Partial Class ThreeFieldDialog
    Inherits Form

    Private ReadOnly _hostTextBox As New TextBox
    Private ReadOnly _databaseTextBox As New TextBox
    Private ReadOnly _userTextBox As New TextBox
End Class
