Imports App
Imports App.Text

' These tests and others set the shared RegistrySettings.LanguageCode, which Translate reads on
' every call, so test classes must not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class LanguagesTests
    Private Shared ReadOnly Header As String = StringTable.GetCachedString4171() & " 7"

    ' Per registry code: the six-column table (a row held by LoadText), the four-column table or the
    ' short-text block, the numbered header pattern, and the settings dialog's title.
    Private Shared ReadOnly Rows As String()() = {
        New String() {StringTable.aG(), StringTable.CachedString412(), StringTable.CachedString137(), Header, "Cutting Report Settings"},
        New String() {StringTable.ah2(), StringTable.CachedText2745(), StringTable.CachedString2099(), StringTable.CachedString2397() & "7", StringTable.DialogTitle1()},
        New String() {StringTable.ag2(), StringTable.CachedText2746(), StringTable.CachedString2100(), StringTable.CachedString2398() & "7", StringTable.DialogTitle2()},
        New String() {StringTable.aI(), StringTable.CachedText2747(), StringTable.CachedString2101(), StringTable.CachedString2399() & "7", StringTable.DialogTitle3()},
        New String() {StringTable.aH(), StringTable.CachedText2748(), StringTable.CachedString2102(), StringTable.CachedString2400() & "7", StringTable.DialogTitle4()},
        New String() {StringTable.ai2(), StringTable.CachedText2749(), StringTable.CachedString1955(), "7" & StringTable.CachedString2097(), StringTable.DialogTitle5()},
        New String() {StringTable.aJ(), StringTable.CachedText2750(), StringTable.CachedString1956(), StringTable.CachedString2098() & "7", StringTable.DialogTitle6()},
        New String() {StringTable.aj2(), StringTable.CachedText2745(), StringTable.CachedString2099(), StringTable.CachedString1954() & "7", StringTable.DialogTitle1()}
    }

    Private Shared Function InLanguage(code As String, text As String) As String
        Dim saved = RegistrySettings.LanguageCode
        Try
            RegistrySettings.LanguageCode = code
            Return Translation.Translate(text)
        Finally
            RegistrySettings.LanguageCode = saved
        End Try
    End Function

    <Fact>
    Public Sub EachMenuEntryIsKeptAndReachesItsOwnColumns()
        RegistrySettings.LoadSettings()
        Dim saved = RegistrySettings.LanguageCode
        Dim entries = {StringTable.CachedString1147(), StringTable.CachedString1148(), StringTable.CachedString1149(), StringTable.CachedString1150(),
                       StringTable.CachedString1151(), StringTable.CachedString1152(), StringTable.CachedString1153(), StringTable.CachedString1154()}
        Try
            For Each entry In entries
                ' Split as AddLanguageMenu does; its click handler sets the code and saves it.
                Dim code = entry.Split("|"c)(0)
                RegistrySettings.LanguageCode = code
                RegistrySettings.SaveSettings()
                RegistrySettings.LanguageCode = Nothing
                RegistrySettings.LoadSettings()
                Assert.Equal(code, RegistrySettings.LanguageCode)

                Dim row = Rows.Single(Function(r) r(0) = code)
                Dim actual = {code, Translation.Translate(StringTable.CachedString412()), Translation.Translate(StringTable.CachedString137()),
                              Translation.Translate(Header), Translation.Translate("Cutting Report Settings")}
                Assert.Equal(row, actual)
            Next
        Finally
            RegistrySettings.LanguageCode = saved
            RegistrySettings.SaveSettings()
        End Try
    End Sub

    <Fact>
    Public Sub APairedCodeGetsItsPairsShortTextsAndPattern()
        For Each pair In {(StringTable.CachedString69(), StringTable.CachedString1071()), (StringTable.CachedString70(), StringTable.CachedString1070())}
            For Each sample In {StringTable.CachedString137(), Header}
                Assert.Equal(InLanguage(pair.Item1, sample), InLanguage(pair.Item2, sample))
            Next
        Next
    End Sub

    <Fact>
    Public Sub ResourceMappingIsAskedFirstForItsLanguageOnly()
        ' GetCachedString711 is in both ResourceMapping and the six-column table.
        Assert.Equal(StringTable.GetCachedString712(), InLanguage(StringTable.aj2(), StringTable.GetCachedString711()))
        Assert.Equal(StringTable.CachedString3675(), InLanguage(StringTable.ah2(), StringTable.GetCachedString711()))
    End Sub

    <Fact>
    Public Sub UnknownOrMissingCodeLeavesTextUnchanged()
        For Each code In {"xx", Nothing}
            Assert.Equal(StringTable.CachedString137(), InLanguage(code, StringTable.CachedString137()))
            Assert.Equal("slErrMaxNA", InLanguage(code, "slErrMaxNA"))
        Next
    End Sub

    <Fact>
    Public Sub SettingsDialogMessagesAndDesignerTextsAreAnswered()
        ' OptionsForm fills the blade-width limit into this message with String.Format.
        Assert.Equal(StringTable.DialogErrKerf3().Replace("{0}", "100"), String.Format(InLanguage(StringTable.aI(), "slErrKerfNA"), 100))
        Assert.Equal(StringTable.DialogLengthWarning4(),
                     InLanguage(StringTable.aH(), "WARNING: If the maximum length is smaller than any piece length, then no solution will be found."))
    End Sub
End Class
