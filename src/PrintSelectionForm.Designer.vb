Partial Class PrintSelectionForm

    Private ReadOnly playlistList As CheckedListBox = New CheckedListBox()
    Private ReadOnly firstOptionCheckBox As CheckBox = New CheckBox()
    Private ReadOnly secondOptionCheckBox As CheckBox = New CheckBox()

End Class
