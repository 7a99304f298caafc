Partial Public Class MainForm
    Inherits Form

    Friend Property PendingFilePath As String

    Private Sub MarkDirty()
        Throw New NotImplementedException()
    End Sub

    Private Sub OnGridRowsChanged()
        Throw New NotImplementedException()
    End Sub

    Private Sub OnCellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
        Throw New NotImplementedException()
    End Sub

    Private Function ConfirmRowSave() As Boolean
        Throw New NotImplementedException()
    End Function

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        Throw New NotImplementedException()
    End Sub

    Private Sub PasteFromClipboard()
        Throw New NotImplementedException()
    End Sub

    Private Sub CreatePasteButton()
        Throw New NotImplementedException()
    End Sub

    Private Sub EnsureRecentFilesMenu()
        Throw New NotImplementedException()
    End Sub

    Private Sub RebuildRecentFilesMenu()
        Throw New NotImplementedException()
    End Sub

    Private Sub RemoveRecentFile(ByVal path As String)
        Throw New NotImplementedException()
    End Sub

    Private Sub InitializeStartupOption()
        Throw New NotImplementedException()
    End Sub

    Private Sub ConfigureWindow()
        Throw New NotImplementedException()
    End Sub

    Private Function WaitForDismissAsync() As Task
        Throw New NotImplementedException()
    End Function

    Private Sub ClearDocument()
        Throw New NotImplementedException()
    End Sub

    Private Sub UpdateSaveEnabled()
        Throw New NotImplementedException()
    End Sub
End Class
