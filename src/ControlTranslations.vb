Imports App.Text

''' <summary>
''' The settings dialog's own texts: OptionsForm is designed in plain English, and its captions and
''' message keys are looked up here before Translation's tables.
''' </summary>
Friend Module ControlTranslations
    ''' <summary>
    ''' Keys are OptionsForm's captions and the message keys it passes to Translate, matched
    ''' ordinally. Each array holds six columns in LookupTranslation's order; the slErrKerfNA row keeps
    ''' the {0} that OptionsForm fills with the limit.
    ''' </summary>
    Private ReadOnly Table As New Dictionary(Of String, String())(StringComparer.Ordinal) From {
        {"Cutting Report Settings", New String() {StringTable.DialogTitle1, StringTable.DialogTitle2, StringTable.DialogTitle3, StringTable.DialogTitle4, StringTable.DialogTitle5, StringTable.DialogTitle6}},
        {"Dimensions", New String() {StringTable.DialogDimensions1, StringTable.DialogDimensions2, StringTable.DialogDimensions3, StringTable.DialogDimensions4, StringTable.DialogDimensions5, StringTable.DialogDimensions6}},
        {"Cutting Strategy", New String() {StringTable.DialogStrategy1, StringTable.DialogStrategy2, StringTable.DialogStrategy3, StringTable.DialogStrategy4, StringTable.DialogStrategy5, StringTable.DialogStrategy6}},
        {"Stock lengths to consider:", New String() {StringTable.DialogStockLengths1, StringTable.DialogStockLengths2, StringTable.DialogStockLengths3, StringTable.DialogStockLengths4, StringTable.DialogStockLengths5, StringTable.DialogStockLengths6}},
        {"WARNING: If the maximum length is smaller than any piece length, then no solution will be found.", New String() {StringTable.DialogLengthWarning1, StringTable.DialogLengthWarning2, StringTable.DialogLengthWarning3, StringTable.DialogLengthWarning4, StringTable.DialogLengthWarning5, StringTable.DialogLengthWarning6}},
        {"Blade width:", New String() {StringTable.DialogBladeWidth1, StringTable.DialogBladeWidth2, StringTable.DialogBladeWidth3, StringTable.DialogBladeWidth4, StringTable.DialogBladeWidth5, StringTable.DialogBladeWidth6}},
        {"Max length:", New String() {StringTable.DialogMaxLength1, StringTable.DialogMaxLength2, StringTable.DialogMaxLength3, StringTable.DialogMaxLength4, StringTable.DialogMaxLength5, StringTable.DialogMaxLength6}},
        {"Trim at end:", New String() {StringTable.DialogTrimAtEnd1, StringTable.DialogTrimAtEnd2, StringTable.DialogTrimAtEnd3, StringTable.DialogTrimAtEnd4, StringTable.DialogTrimAtEnd5, StringTable.DialogTrimAtEnd6}},
        {"Fewest stock pieces", New String() {StringTable.DialogFewestPieces1, StringTable.DialogFewestPieces2, StringTable.DialogFewestPieces3, StringTable.DialogFewestPieces4, StringTable.DialogFewestPieces5, StringTable.DialogFewestPieces6}},
        {"Largest usable offcuts", New String() {StringTable.DialogLargestOffcuts1, StringTable.DialogLargestOffcuts2, StringTable.DialogLargestOffcuts3, StringTable.DialogLargestOffcuts4, StringTable.DialogLargestOffcuts5, StringTable.DialogLargestOffcuts6}},
        {"Distribute pieces to maximise offcut usability", New String() {StringTable.DialogDistribute1, StringTable.DialogDistribute2, StringTable.DialogDistribute3, StringTable.DialogDistribute4, StringTable.DialogDistribute5, StringTable.DialogDistribute6}},
        {"OK", New String() {StringTable.DialogOk1, StringTable.DialogOk2, StringTable.DialogOk3, StringTable.DialogOk4, StringTable.DialogOk5, StringTable.DialogOk6}},
        {"Cancel", New String() {StringTable.DialogCancel1, StringTable.DialogCancel2, StringTable.DialogCancel3, StringTable.DialogCancel4, StringTable.DialogCancel5, StringTable.DialogCancel6}},
        {"slOptionsHints", New String() {StringTable.DialogTrimHint1, StringTable.DialogTrimHint2, StringTable.DialogTrimHint3, StringTable.DialogTrimHint4, StringTable.DialogTrimHint5, StringTable.DialogTrimHint6}},
        {"slOptionsRtl", New String() {StringTable.DialogRtl1, StringTable.DialogRtl2, StringTable.DialogRtl3, StringTable.DialogRtl4, StringTable.DialogRtl5, StringTable.DialogRtl6}},
        {"slOptionsRtlHint", New String() {StringTable.DialogRtlHint1, StringTable.DialogRtlHint2, StringTable.DialogRtlHint3, StringTable.DialogRtlHint4, StringTable.DialogRtlHint5, StringTable.DialogRtlHint6}},
        {"slErrMaxNA", New String() {StringTable.DialogErrMax1, StringTable.DialogErrMax2, StringTable.DialogErrMax3, StringTable.DialogErrMax4, StringTable.DialogErrMax5, StringTable.DialogErrMax6}},
        {"slErrKerfNA", New String() {StringTable.DialogErrKerf1, StringTable.DialogErrKerf2, StringTable.DialogErrKerf3, StringTable.DialogErrKerf4, StringTable.DialogErrKerf5, StringTable.DialogErrKerf6}},
        {"slErrMinNA", New String() {StringTable.DialogErrMin1, StringTable.DialogErrMin2, StringTable.DialogErrMin3, StringTable.DialogErrMin4, StringTable.DialogErrMin5, StringTable.DialogErrMin6}},
        {"slErrTrimNA", New String() {StringTable.DialogErrTrim1, StringTable.DialogErrTrim2, StringTable.DialogErrTrim3, StringTable.DialogErrTrim4, StringTable.DialogErrTrim5, StringTable.DialogErrTrim6}}
    }

    ''' <summary>
    ''' Returns Nothing when text is not a key or the code has no column, so the caller goes on to
    ''' its own tables. The columns follow LookupTranslation: both codes of a pair share one.
    ''' </summary>
    Friend Function Translate(ByVal language As String, ByVal text As String) As String
        Dim values As String() = Nothing
        If Not Table.TryGetValue(text, values) Then Return Nothing
        Select Case language.ToLowerInvariant()
            Case StringTable.CachedString66, StringTable.CachedString1075 : Return values(0)
            Case StringTable.CachedString67, StringTable.CachedString1069 : Return values(1)
            Case StringTable.CachedString68, StringTable.CachedString1073 : Return values(2)
            Case StringTable.CachedString65, StringTable.CachedString1072 : Return values(3)
            Case StringTable.CachedString69, StringTable.CachedString1071 : Return values(4)
            Case StringTable.CachedString70, StringTable.CachedString1070 : Return values(5)
        End Select
        Return Nothing
    End Function
End Module
