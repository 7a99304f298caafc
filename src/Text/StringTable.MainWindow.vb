Namespace Text
Partial Friend Class StringTable
    Public Shared Function SaveChangesPrompt() As String
        Return NameOf(SaveChangesPrompt)
    End Function

    Public Shared Function PasteButtonText() As String
        Return NameOf(PasteButtonText)
    End Function

    ''' <summary>
    ''' Cells copied from a spreadsheet arrive split by tabs; a semicolon or a space serves as
    ''' well.
    ''' </summary>
    Public Shared Function PasteCellSeparators() As String
        Return ControlChars.Tab & "; "
    End Function

    Public Shared Function RecentFilesMenuText() As String
        Return NameOf(RecentFilesMenuText)
    End Function

    Public Shared Function ClearRecentFilesText() As String
        Return NameOf(ClearRecentFilesText)
    End Function

    Public Shared Function RecentFileMissingMessage() As String
        Return NameOf(RecentFileMissingMessage)
    End Function

    Public Shared Function StartupOptionText() As String
        Return NameOf(StartupOptionText)
    End Function

    Public Shared Function ReleaseNotesSeenFlag() As String
        Return NameOf(ReleaseNotesSeenFlag)
    End Function
End Class
End Namespace
