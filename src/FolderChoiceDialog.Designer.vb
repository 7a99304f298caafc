Partial Class FolderChoiceDialog
    Inherits Form

    Private ReadOnly _defaultRadioButton As New RadioButton()
    Private ReadOnly _customRadioButton As New RadioButton()
    Private ReadOnly _pathTextBox As New TextBox()
    Private ReadOnly _browseButton As New Button()
    Private ReadOnly _startEmptyCheckBox As New CheckBox()
End Class
