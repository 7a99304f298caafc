Imports App.Text

Friend NotInheritable Class DelegateCache
    Friend Shared ReadOnly Instance As New DelegateCache()

    ''' <summary>The status bar text after the server has confirmed the licence key.</summary>
    Friend Function GetTagText() As String
        Return Translation.Translate(StringTable.LicenseConfirmedText())
    End Function
End Class
