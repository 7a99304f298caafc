Partial Class PrintSelectionForm

    Private ReadOnly playlistList As CheckedListBox = New CheckedListBox()
    Private ReadOnly checkColumnCheckBox As CheckBox = New CheckBox()
    Private ReadOnly newPageForEachGroupCheckBox As CheckBox = New CheckBox()

End Class
