Namespace Text
Partial Friend Class StringTable
    Public Shared Function GetActivateButtonText() As String
        Return NameOf(GetActivateButtonText)
    End Function

    Public Shared Function GetActivatedMessage() As String
        Return NameOf(GetActivatedMessage)
    End Function

    Public Shared Function GetAllFilesFilterName() As String
        Return NameOf(GetAllFilesFilterName)
    End Function

    Public Shared Function GetAllFilesFilterPattern() As String
        Return "|*.*"
    End Function

    Public Shared Function GetBuyButtonText() As String
        Return NameOf(GetBuyButtonText)
    End Function

    Public Shared Function GetContinueButtonText() As String
        Return NameOf(GetContinueButtonText)
    End Function

    Public Shared Function GetCopyButtonText() As String
        Return NameOf(GetCopyButtonText)
    End Function

    Public Shared Function GetDeactivateButtonText() As String
        Return NameOf(GetDeactivateButtonText)
    End Function

    Public Shared Function GetExpiredText() As String
        Return NameOf(GetExpiredText)
    End Function

    Public Shared Function GetExpiredTitleFormat() As String
        Return NameOf(GetExpiredTitleFormat)
    End Function

    Public Shared Function GetExpiresCaption() As String
        Return NameOf(GetExpiresCaption)
    End Function

    Public Shared Function GetFieldSeparator() As String
        Return NameOf(GetFieldSeparator)
    End Function

    Public Shared Function GetImportButtonText() As String
        Return NameOf(GetImportButtonText)
    End Function

    Public Shared Function GetImportHelpText() As String
        Return NameOf(GetImportHelpText)
    End Function

    Public Shared Function GetKeyFontName() As String
        Return NameOf(GetKeyFontName)
    End Function

    Public Shared Function GetKeyPlaceholderText() As String
        Return NameOf(GetKeyPlaceholderText)
    End Function

    Public Shared Function GetLicensedToText() As String
        Return NameOf(GetLicensedToText)
    End Function

    Public Shared Function GetLicenseFilterName() As String
        Return NameOf(GetLicenseFilterName)
    End Function

    Public Shared Function GetLicenseFilterPattern() As String
        Return "|*" & LicenseFileExtension() & "|"
    End Function

    Public Shared Function GetLicenseKeyCaption() As String
        Return NameOf(GetLicenseKeyCaption)
    End Function

    Public Shared Function GetMachineIdCaption() As String
        Return NameOf(GetMachineIdCaption)
    End Function

    Public Shared Function GetMachineIdPromptText() As String
        Return NameOf(GetMachineIdPromptText)
    End Function

    Public Shared Function GetNoLicenseText() As String
        Return NameOf(GetNoLicenseText)
    End Function

    Public Shared Function GetNoLicenseTitle() As String
        Return NameOf(GetNoLicenseTitle)
    End Function

    Public Shared Function GetNotActivatedTextFormat() As String
        Return NameOf(GetNotActivatedTextFormat)
    End Function

    Public Shared Function GetNotActivatedTitle() As String
        Return NameOf(GetNotActivatedTitle)
    End Function

    Public Shared Function GetOfflineGroupText() As String
        Return NameOf(GetOfflineGroupText)
    End Function

    Public Shared Function GetOfflineHelpText() As String
        Return NameOf(GetOfflineHelpText)
    End Function

    Public Shared Function GetRecheckButtonText() As String
        Return NameOf(GetRecheckButtonText)
    End Function

    Public Shared Function GetRegisterGroupText() As String
        Return NameOf(GetRegisterGroupText)
    End Function

    Public Shared Function GetRegisterHelpText() As String
        Return NameOf(GetRegisterHelpText)
    End Function

    Public Shared Function GetRenewButtonText() As String
        Return NameOf(GetRenewButtonText)
    End Function

    Public Shared Function GetTitleSuffix() As String
        Return NameOf(GetTitleSuffix)
    End Function

    Public Shared Function GetTitleText() As String
        Return NameOf(GetTitleText)
    End Function

    Public Shared Function GetTrialEndedTextFormat() As String
        Return NameOf(GetTrialEndedTextFormat)
    End Function

    Public Shared Function GetTrialEndedTitle() As String
        Return NameOf(GetTrialEndedTitle)
    End Function

    Public Shared Function GetUpdatesUntilCaption() As String
        Return NameOf(GetUpdatesUntilCaption)
    End Function

    Public Shared Function CachedString1122() As String
        Return NameOf(CachedString1122)
    End Function

    Public Shared Function CachedString1133() As String
        Return NameOf(CachedString1133).Substring(11)
    End Function

    Public Shared Function CachedString1134() As String
        Return NameOf(CachedString1134).Substring(6)
    End Function

    Public Shared Function CachedString1135() As String
        Return LicenseFile.DefaultPublicKey
    End Function

    Public Shared Function CachedString1136() As String
        Return NameOf(CachedString1136)
    End Function

    Public Shared Function CachedString1137() As String
        Return NameOf(CachedString1137)
    End Function

    Public Shared Function CachedString1138() As String
        Return NameOf(CachedString1138)
    End Function

    Public Shared Function CachedString1139() As String
        Return NameOf(CachedString1139)
    End Function

    Public Shared Function CachedString1140() As String
        Return NameOf(CachedString1140)
    End Function

    Public Shared Function CachedString1141() As String
        Return NameOf(CachedString1141)
    End Function

    Public Shared Function CachedString1142() As String
        Return NameOf(CachedString1142)
    End Function

    Public Shared Function CachedString1143() As String
        Return CachedString1133()
    End Function

    Public Shared Function CachedString1144() As String
        Return CachedString1134()
    End Function

    Public Shared Function GetCachedString1448() As String
        Return NameOf(GetCachedString1448)
    End Function

    Public Shared Function GetCachedString1452() As String
        Return NameOf(GetCachedString1452)
    End Function
End Class
End Namespace
