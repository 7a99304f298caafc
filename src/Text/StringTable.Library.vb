Namespace Text
Partial Friend Class StringTable
    Public Shared Function GetLibraryTitle() As String
        Return NameOf(GetLibraryTitle)
    End Function

    Public Shared Function GetLibraryFolderLabel() As String
        Return NameOf(GetLibraryFolderLabel)
    End Function

    Public Shared Function GetLibraryFolderButton() As String
        Return NameOf(GetLibraryFolderButton)
    End Function

    Public Shared Function GetLibraryListsLabel() As String
        Return NameOf(GetLibraryListsLabel)
    End Function

    Public Shared Function GetLibraryItemsLabel() As String
        Return NameOf(GetLibraryItemsLabel)
    End Function

    Public Shared Function GetLibraryLengthColumn() As String
        Return NameOf(GetLibraryLengthColumn)
    End Function

    Public Shared Function GetLibraryQuantityColumn() As String
        Return NameOf(GetLibraryQuantityColumn)
    End Function

    Public Shared Function GetLibraryLabelColumn() As String
        Return NameOf(GetLibraryLabelColumn)
    End Function

    Public Shared Function GetLibraryNewListButton() As String
        Return NameOf(GetLibraryNewListButton)
    End Function

    Public Shared Function GetLibraryEditListButton() As String
        Return NameOf(GetLibraryEditListButton)
    End Function

    Public Shared Function GetLibraryDeleteListButton() As String
        Return NameOf(GetLibraryDeleteListButton)
    End Function

    Public Shared Function GetLibraryAddItemButton() As String
        Return NameOf(GetLibraryAddItemButton)
    End Function

    Public Shared Function GetLibraryEditItemButton() As String
        Return NameOf(GetLibraryEditItemButton)
    End Function

    Public Shared Function GetLibraryDeleteItemButton() As String
        Return NameOf(GetLibraryDeleteItemButton)
    End Function

    Public Shared Function GetLibraryUseButton() As String
        Return NameOf(GetLibraryUseButton)
    End Function

    Public Shared Function GetLibraryUseNoneButton() As String
        Return NameOf(GetLibraryUseNoneButton)
    End Function

    Public Shared Function GetLibraryChosenLabel() As String
        Return NameOf(GetLibraryChosenLabel)
    End Function

    Public Shared Function GetLibraryNoneChosenText() As String
        Return NameOf(GetLibraryNoneChosenText)
    End Function

    Public Shared Function GetLibraryPrintButton() As String
        Return NameOf(GetLibraryPrintButton)
    End Function

    Public Shared Function GetLibraryCloseButton() As String
        Return NameOf(GetLibraryCloseButton)
    End Function

    Public Shared Function GetLibraryInvalidFilesMessage() As String
        Return NameOf(GetLibraryInvalidFilesMessage)
    End Function

    Public Shared Function GetLibraryLockedMessage() As String
        Return NameOf(GetLibraryLockedMessage)
    End Function

    Public Shared Function GetLibraryLockFailedMessage() As String
        Return NameOf(GetLibraryLockFailedMessage)
    End Function

    Public Shared Function GetLibraryDeleteListQuestion() As String
        Return NameOf(GetLibraryDeleteListQuestion)
    End Function

    Public Shared Function GetLibraryDeleteItemQuestion() As String
        Return NameOf(GetLibraryDeleteItemQuestion)
    End Function

    Public Shared Function GetLongLengthQuestion() As String
        Return NameOf(GetLongLengthQuestion)
    End Function
End Class
End Namespace
