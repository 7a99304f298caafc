Partial Class ThreeFieldDialog
    Inherits Form

    Private ReadOnly _titleTextBox As New TextBox
    Private ReadOnly _subtitleTextBox As New TextBox
    Private ReadOnly _notesTextBox As New TextBox
End Class
