Namespace Text
Partial Friend Class StringTable
    ' Forms the licence code needs: the date format of LicenseInfo's dates, the licence file's
    ' extension, the setting that names the licence server and its default (this machine).
    Public Shared Function LicenseDateFormat() As String
        Return "yyyy-MM-dd"
    End Function

    Public Shared Function LicenseFileExtension() As String
        Return ".lic"
    End Function

    Public Shared Function LicenseFileName() As String
        Return NameOf(LicenseFileName) & LicenseFileExtension()
    End Function

    Public Shared Function LicenseFolderName() As String
        Return "DRARILIX\pipe-tunes"
    End Function

    Public Shared Function LicenseServerVariable() As String
        Return "PIPE_TUNES_LICENSE_SERVER"
    End Function

    Public Shared Function LicenseServerDefault() As String
        Return "http://127.0.0.1:8765/"
    End Function

    Public Shared Function LicenseJsonContentType() As String
        Return "application/json"
    End Function

    Public Shared Function TrialStartValueName() As String
        Return NameOf(TrialStartValueName)
    End Function

    Public Shared Function ActivatePath() As String
        Return NameOf(ActivatePath)
    End Function

    Public Shared Function DeactivatePath() As String
        Return NameOf(DeactivatePath)
    End Function

    Public Shared Function MessagePath() As String
        Return NameOf(MessagePath)
    End Function

    Public Shared Function TrialMessagePath() As String
        Return NameOf(TrialMessagePath)
    End Function

    Public Shared Function UpdatePath() As String
        Return NameOf(UpdatePath)
    End Function

    Public Shared Function ServerDatePath() As String
        Return NameOf(ServerDatePath)
    End Function

    Public Shared Function PrimaryPath() As String
        Return NameOf(PrimaryPath)
    End Function

    Public Shared Function SecondaryPath() As String
        Return NameOf(SecondaryPath)
    End Function

    Public Shared Function PlaceholderPath() As String
        Return NameOf(PlaceholderPath)
    End Function

    Public Shared Function ServerUnreachableCode() As String
        Return NameOf(ServerUnreachableCode)
    End Function

    ' Texts a user reads (stand-ins).
    Public Shared Function ServerUnreachableMessage() As String
        Return NameOf(ServerUnreachableMessage)
    End Function

    Public Shared Function ServerRefusedMessage() As String
        Return NameOf(ServerRefusedMessage)
    End Function

    Public Shared Function LicenseMalformedMessage() As String
        Return NameOf(LicenseMalformedMessage)
    End Function

    Public Shared Function LicenseBadSignatureMessage() As String
        Return NameOf(LicenseBadSignatureMessage)
    End Function

    Public Shared Function LicenseWrongProductMessage() As String
        Return NameOf(LicenseWrongProductMessage)
    End Function

    Public Shared Function LicenseOtherMachineMessage() As String
        Return NameOf(LicenseOtherMachineMessage)
    End Function

    Public Shared Function LicenseExpiredMessage() As String
        Return NameOf(LicenseExpiredMessage)
    End Function

    Public Shared Function LicenseNotStoredMessage() As String
        Return NameOf(LicenseNotStoredMessage)
    End Function

    Public Shared Function LicenseConfirmedText() As String
        Return NameOf(LicenseConfirmedText)
    End Function

    Public Shared Function AgreementTitle() As String
        Return NameOf(AgreementTitle)
    End Function

    Public Shared Function AgreementText() As String
        Return NameOf(AgreementText)
    End Function

    Public Shared Function AgreementAcceptText() As String
        Return NameOf(AgreementAcceptText)
    End Function

    Public Shared Function AgreementDeclineText() As String
        Return NameOf(AgreementDeclineText)
    End Function
End Class
End Namespace
