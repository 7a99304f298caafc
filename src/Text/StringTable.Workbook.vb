Namespace Text
Partial Friend Class StringTable
    Public Shared Function ActiveNoticeKey() As String
        Return NameOf(ActiveNoticeKey)
    End Function

    Public Shared Function ActiveSumCaptionKey() As String
        Return NameOf(ActiveSumCaptionKey)
    End Function

    Public Shared Function AmountSuffix() As String
        Return NameOf(AmountSuffix)
    End Function

    Public Shared Function CountCaptionKey() As String
        Return NameOf(CountCaptionKey)
    End Function

    Public Shared Function DetailsHeadingKey() As String
        Return NameOf(DetailsHeadingKey)
    End Function

    Public Shared Function FooterNoteKey() As String
        Return NameOf(FooterNoteKey)
    End Function

    Public Shared Function IndexCaptionKey() As String
        Return NameOf(IndexCaptionKey)
    End Function

    Public Shared Function LabelCaptionKey() As String
        Return NameOf(LabelCaptionKey)
    End Function

    Public Shared Function NameCaptionKey() As String
        Return NameOf(NameCaptionKey)
    End Function

    Public Shared Function OpenSumCaptionKey() As String
        Return NameOf(OpenSumCaptionKey)
    End Function

    Public Shared Function PairsHeadingKey() As String
        Return NameOf(PairsHeadingKey)
    End Function

    Public Shared Function PathCaptionKey() As String
        Return NameOf(PathCaptionKey)
    End Function

    Public Shared Function RangeSeparator() As String
        Return ":"
    End Function

    Public Shared Function RankSuffix() As String
        Return NameOf(RankSuffix)
    End Function

    Public Shared Function RatioCaptionKey() As String
        Return NameOf(RatioCaptionKey)
    End Function

    Public Shared Function RatioSuffix() As String
        Return NameOf(RatioSuffix)
    End Function

    Public Shared Function ReportTitle() As String
        Return NameOf(ReportTitle)
    End Function

    Public Shared Function SecondaryPairsHeadingKey() As String
        Return NameOf(SecondaryPairsHeadingKey)
    End Function

    Public Shared Function SizeCaptionKey() As String
        Return NameOf(SizeCaptionKey)
    End Function

    Public Shared Function StepCaptionKey() As String
        Return NameOf(StepCaptionKey)
    End Function

    Public Shared Function SumCaptionKey() As String
        Return NameOf(SumCaptionKey)
    End Function

    Public Shared Function SummarySheetKey() As String
        Return NameOf(SummarySheetKey)
    End Function

    Public Shared Function TitleCaptionKey() As String
        Return NameOf(TitleCaptionKey)
    End Function

    Public Shared Function TotalCaptionKey() As String
        Return NameOf(TotalCaptionKey)
    End Function

    Public Shared Function TotalCountCaptionKey() As String
        Return NameOf(TotalCountCaptionKey)
    End Function

    Public Shared Function UnitKey() As String
        Return NameOf(UnitKey)
    End Function

    Public Shared Function GetCachedString987() As String
        Return "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
    End Function

    Public Shared Function GetCachedString988() As String
        Return "A7C7E7"
    End Function

    Public Shared Function GetCachedString989() As String
        Return "F6C89F"
    End Function

    Public Shared Function GetCachedString990() As String
        Return "B5D99C"
    End Function

    Public Shared Function GetCachedString991() As String
        Return "F4A6A6"
    End Function

    Public Shared Function GetCachedString992() As String
        Return "C9B6E4"
    End Function

    Public Shared Function GetCachedString993() As String
        Return "F9E79F"
    End Function

    Public Shared Function GetCachedString994() As String
        Return "A8DADC"
    End Function

    Public Shared Function GetCachedString995() As String
        Return "E6B8D4"
    End Function

    Public Shared Function GetCachedString996() As String
        Return "D5C4A1"
    End Function

    Public Shared Function GetCachedString997() As String
        Return "B8E0D2"
    End Function

    Public Shared Function GetCachedString998() As String
        Return "F7CAC9"
    End Function

    Public Shared Function GetCachedString999() As String
        Return "C5CAE9"
    End Function

    Public Shared Function GetCachedString1000() As String
        Return "#,##0"
    End Function

    Public Shared Function GetCachedString1001() As String
        Return "[Content_Types].xml"
    End Function

    Public Shared Function GetCachedString1002() As String
        Return "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/><Override PartName=""/xl/worksheets/sheet2.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/><Override PartName=""/xl/styles.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.styles+xml""/></Types>"
    End Function

    Public Shared Function GetCachedString1003() As String
        Return "_rels/.rels"
    End Function

    Public Shared Function GetCachedString1004() As String
        Return "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"
    End Function

    Public Shared Function GetCachedString1005() As String
        Return "'"
    End Function

    Public Shared Function GetCachedString1006() As String
        Return "''"
    End Function

    Public Shared Function GetCachedString1007() As String
        Return "'!$A$1:$"
    End Function

    Public Shared Function GetCachedString1008() As String
        Return "$"
    End Function

    Public Shared Function GetCachedString1009() As String
        Return "xl/workbook.xml"
    End Function

    Public Shared Function GetCachedString1010() As String
        Return "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><bookViews><workbookView activeTab=""0""/></bookViews><sheets><sheet name="""
    End Function

    Public Shared Function GetCachedString1011() As String
        Return """ sheetId=""1"" r:id=""rId1""/><sheet name="""
    End Function

    Public Shared Function GetCachedString1012() As String
        Return """ sheetId=""2"" r:id=""rId2""/></sheets><definedNames><definedName name=""_xlnm.Print_Area"" localSheetId=""0"">"
    End Function

    Public Shared Function GetCachedString1013() As String
        Return "</definedName></definedNames></workbook>"
    End Function

    Public Shared Function GetCachedString1014() As String
        Return "xl/_rels/workbook.xml.rels"
    End Function

    Public Shared Function GetCachedString1015() As String
        Return "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/><Relationship Id=""rId2"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet2.xml""/><Relationship Id=""rId3"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/styles"" Target=""styles.xml""/></Relationships>"
    End Function

    Public Shared Function GetCachedString1016() As String
        Return "xl/worksheets/sheet1.xml"
    End Function

    Public Shared Function GetCachedString1017() As String
        Return "xl/worksheets/sheet2.xml"
    End Function

    Public Shared Function GetCachedString1018() As String
        Return "xl/styles.xml"
    End Function

    Public Shared Function GetCachedString1019() As String
        Return "[]:*?/\"
    End Function

    Public Shared Function GetCachedString1020() As String
        Return "l:thin:DCE2E8;r:thin:DCE2E8;t:thin:DCE2E8;b:thin:DCE2E8"
    End Function

    Public Shared Function GetCachedString1021() As String
        Return "5A6774"
    End Function

    Public Shared Function GetCachedString1022() As String
        Return "left"
    End Function

    Public Shared Function GetCachedString1023() As String
        Return "solid"
    End Function

    Public Shared Function GetCachedString1024() As String
        Return "3F6212"
    End Function

    Public Shared Function GetCachedString1025() As String
        Return "0F1A24"
    End Function

    Public Shared Function GetCachedString1027() As String
        Return "right"
    End Function

    Public Shared Function GetCachedString1028() As String
        Return "4D7C0F"
    End Function

    Public Shared Function GetCachedString1029() As String
        Return NameOf(GetCachedString1029)
    End Function

    Public Shared Function GetCachedString1030() As String
        Return "B42318"
    End Function

    Public Shared Function GetCachedString1031() As String
        Return "0.0"
    End Function

    Public Shared Function GetCachedString1033() As String
        Return "F4F6F8"
    End Function

    Public Shared Function GetCachedString1034() As String
        Return "EEF5E3"
    End Function

    Public Shared Function GetCachedString1035() As String
        Return "r:medium:FFFFFF"
    End Function

    Public Shared Function GetCachedString1036() As String
        Return "b:medium:4D7C0F"
    End Function

    Public Shared Function GetCachedString1037() As String
        Return "EBEFF3"
    End Function

    Public Shared Function GetCachedString1038() As String
        Return "center"
    End Function

    Public Shared Function GetCachedString1039() As String
        Return NameOf(GetCachedString1039)
    End Function

    Public Shared Function GetCachedString1040() As String
        Return "F8FAFB"
    End Function

    Public Shared Function GetCachedString1041() As String
        Return NameOf(GetCachedString1041)
    End Function

    Public Shared Function GetCachedString1043() As String
        Return "b:medium:"
    End Function

    Public Shared Function GetCachedString1044() As String
        Return "b:thin:DCE2E8"
    End Function

    Public Shared Function GetCachedString1045() As String
        Return "t:thin:5A6774"
    End Function

    Public Shared Function GetCachedString1046() As String
        Return NameOf(GetCachedString1046)
    End Function

    Public Shared Function GetCachedString1047() As String
        Return NameOf(GetCachedString1047)
    End Function

    Public Shared Function GetCachedString1048() As String
        Return "DCE2E8"
    End Function

    Public Shared Function GetCachedString1049() As String
        Return NameOf(GetCachedString1049)
    End Function

    Public Shared Function GetCachedString1050() As String
        Return "l:thin:FFFFFF;r:thin:FFFFFF;t:thin:FFFFFF;b:thin:FFFFFF"
    End Function

    Public Shared Function GetCachedString1051() As String
        Return NameOf(GetCachedString1051)
    End Function

    Public Shared Function GetCachedString1052() As String
        Return "m"
    End Function

    Public Shared Function GetCachedString1053() As String
        Return NameOf(GetCachedString1053)
    End Function

    Public Shared Function GetCachedString1056() As String
        Return "5A6774"
    End Function

    Public Shared Function GetCachedString1057() As String
        Return "lightUp"
    End Function

    Public Shared Function GetCachedString1058() As String
        Return "FBE9E6"
    End Function

    Public Shared Function CachedString1059() As String
        Return ";r:medium:0F1A24"
    End Function

    Public Shared Function GetCachedString4256() As String
        Return "space"
    End Function

    Public Shared Function GetCachedString4260() As String
        Return "&"
    End Function

    Public Shared Function GetCachedString4349() As String
        Return "<fill><patternFill patternType=""none""/></fill>"
    End Function

    Public Shared Function GetCachedString4350() As String
        Return "<fill><patternFill patternType=""gray125""/></fill>"
    End Function

    Public Shared Function GetCachedString4351() As String
        Return "<border><left/><right/><top/><bottom/><diagonal/></border>"
    End Function

    Public Shared Function GetCachedString4352() As String
        Return "<xf numFmtId=""0"" fontId=""0"" fillId=""0"" borderId=""0"" xfId=""0""/>"
    End Function

    Public Shared Function GetCachedString4353() As String
        Return "<font>"
    End Function

    Public Shared Function GetCachedString4354() As String
        Return "<b/>"
    End Function

    Public Shared Function GetCachedString4355() As String
        Return "<i/>"
    End Function

    Public Shared Function GetCachedString4356() As String
        Return "<sz val="""
    End Function

    Public Shared Function GetCachedString4357() As String
        Return """/><color rgb=""FF"
    End Function

    Public Shared Function GetCachedString4358() As String
        Return """/><name val=""Calibri""/><family val=""2""/></font>"
    End Function

    Public Shared Function GetCachedString4359() As String
        Return "<fill><patternFill patternType=""solid""><fgColor rgb=""FF"
    End Function

    Public Shared Function GetCachedString4360() As String
        Return """/><bgColor indexed=""64""/></patternFill></fill>"
    End Function

    Public Shared Function GetCachedString4361() As String
        Return "<fill><patternFill patternType="""
    End Function

    Public Shared Function GetCachedString4362() As String
        Return """><fgColor rgb=""FF"
    End Function

    Public Shared Function GetCachedString4363() As String
        Return """/><bgColor rgb=""FFFFFFFF""/></patternFill></fill>"
    End Function

    Public Shared Function GetCachedString4364() As String
        Return "<"
    End Function

    Public Shared Function GetCachedString4365() As String
        Return " style="""
    End Function

    Public Shared Function GetCachedString4366() As String
        Return """><color rgb=""FF"
    End Function

    Public Shared Function GetCachedString4367() As String
        Return """/></"
    End Function

    Public Shared Function GetCachedString4368() As String
        Return ">"
    End Function

    Public Shared Function GetCachedString4369() As String
        Return "<border>"
    End Function

    Public Shared Function GetCachedString4370() As String
        Return "l"
    End Function

    Public Shared Function GetCachedString4371() As String
        Return "r"
    End Function

    Public Shared Function GetCachedString4372() As String
        Return "b"
    End Function

    Public Shared Function GetCachedString4373() As String
        Return "/>"
    End Function

    Public Shared Function GetCachedString4374() As String
        Return "<diagonal/></border>"
    End Function

    Public Shared Function GetCachedString4375() As String
        Return "<xf numFmtId="""
    End Function

    Public Shared Function GetCachedString4376() As String
        Return """ fontId="""
    End Function

    Public Shared Function GetCachedString4377() As String
        Return """ fillId="""
    End Function

    Public Shared Function GetCachedString4378() As String
        Return """ borderId="""
    End Function

    Public Shared Function GetCachedString4379() As String
        Return """ xfId=""0"" applyNumberFormat=""1"" applyFont=""1"" applyFill=""1"" applyBorder=""1"" applyAlignment=""1""><alignment horizontal="""
    End Function

    Public Shared Function GetCachedString4380() As String
        Return """ vertical=""center"""
    End Function

    Public Shared Function GetCachedString4381() As String
        Return " wrapText=""1"""
    End Function

    Public Shared Function GetCachedString4382() As String
        Return "/></xf>"
    End Function

    Public Shared Function GetCachedString4383() As String
        Return "top"
    End Function

    Public Shared Function GetCachedString4384() As String
        Return "bottom"
    End Function

    Public Shared Function GetCachedString4385() As String
        Return "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>"
    End Function

    Public Shared Function GetCachedString4386() As String
        Return "<styleSheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"""
    End Function

    Public Shared Function GetCachedString4387() As String
        Return ">"
    End Function

    Public Shared Function GetCachedString4388() As String
        Return "<fonts count="""
    End Function

    Public Shared Function GetCachedString4389() As String
        Return """>"
    End Function

    Public Shared Function GetCachedString4390() As String
        Return "</fonts>"
    End Function

    Public Shared Function GetCachedString4391() As String
        Return "<fills count="""
    End Function

    Public Shared Function GetCachedString4392() As String
        Return "</fills>"
    End Function

    Public Shared Function GetCachedString4393() As String
        Return "<borders count="""
    End Function

    Public Shared Function GetCachedString4394() As String
        Return "</borders>"
    End Function

    Public Shared Function GetCachedString4395() As String
        Return "<cellStyleXfs count=""1""><xf numFmtId=""0"" fontId=""0"" fillId=""0"" borderId=""0""/></cellStyleXfs>"
    End Function

    Public Shared Function GetCachedString4396() As String
        Return "<cellXfs count="""
    End Function

    Public Shared Function GetCachedString4397() As String
        Return "</cellXfs>"
    End Function

    Public Shared Function GetCachedString4398() As String
        Return "<cellStyles count=""1""><cellStyle name=""Normal"" xfId=""0"" builtinId=""0""/></cellStyles>"
    End Function

    Public Shared Function GetCachedString4399() As String
        Return "</styleSheet>"
    End Function

    Public Shared Function GetCachedString4400() As String
        Return "c"
    End Function

    Public Shared Function GetCachedString4401() As String
        Return "s"
    End Function

    Public Shared Function GetCachedString4402() As String
        Return "inlineStr"
    End Function

    Public Shared Function GetCachedString4403() As String
        Return "preserve"
    End Function

    Public Shared Function GetCachedString4404() As String
        Return "is"
    End Function

    Public Shared Function GetCachedString4405() As String
        Return "v"
    End Function

    Public Shared Function GetCachedString4406() As String
        Return "worksheet"
    End Function

    Public Shared Function GetCachedString4407() As String
        Return "sheetPr"
    End Function

    Public Shared Function GetCachedString4408() As String
        Return "pageSetUpPr"
    End Function

    Public Shared Function GetCachedString4409() As String
        Return "fitToPage"
    End Function

    Public Shared Function GetCachedString4410() As String
        Return "ref"
    End Function

    Public Shared Function GetCachedString4411() As String
        Return "A1:"
    End Function

    Public Shared Function GetCachedString4412() As String
        Return "sheetViews"
    End Function

    Public Shared Function GetCachedString4413() As String
        Return "sheetView"
    End Function

    Public Shared Function GetCachedString4414() As String
        Return "showGridLines"
    End Function

    Public Shared Function GetCachedString4415() As String
        Return "workbookViewId"
    End Function

    Public Shared Function GetCachedString4416() As String
        Return "sheetFormatPr"
    End Function

    Public Shared Function GetCachedString4417() As String
        Return "defaultRowHeight"
    End Function

    Public Shared Function GetCachedString4418() As String
        Return "15"
    End Function

    Public Shared Function GetCachedString4419() As String
        Return "cols"
    End Function

    Public Shared Function GetCachedString4420() As String
        Return "col"
    End Function

    Public Shared Function GetCachedString4421() As String
        Return "min"
    End Function

    Public Shared Function GetCachedString4422() As String
        Return "width"
    End Function

    Public Shared Function GetCachedString4423() As String
        Return "customWidth"
    End Function

    Public Shared Function GetCachedString4424() As String
        Return "sheetData"
    End Function

    Public Shared Function GetCachedString4425() As String
        Return "ht"
    End Function

    Public Shared Function GetCachedString4426() As String
        Return "customHeight"
    End Function

    Public Shared Function GetCachedString4427() As String
        Return "mergeCells"
    End Function

    Public Shared Function GetCachedString4428() As String
        Return "mergeCell"
    End Function

    Public Shared Function GetCachedString4429() As String
        Return "pageMargins"
    End Function

    Public Shared Function GetCachedString4430() As String
        Return "0.4"
    End Function

    Public Shared Function GetCachedString4431() As String
        Return "0.5"
    End Function

    Public Shared Function GetCachedString4432() As String
        Return "0.3"
    End Function

    Public Shared Function GetCachedString4433() As String
        Return "footer"
    End Function

    Public Shared Function GetCachedString4434() As String
        Return "pageSetup"
    End Function

    Public Shared Function GetCachedString4435() As String
        Return "paperSize"
    End Function

    Public Shared Function GetCachedString4436() As String
        Return "9"
    End Function

    Public Shared Function GetCachedString4437() As String
        Return "orientation"
    End Function

    Public Shared Function GetCachedString4438() As String
        Return "portrait"
    End Function

    Public Shared Function GetCachedString4439() As String
        Return "landscape"
    End Function

    Public Shared Function GetCachedString4440() As String
        Return "fitToWidth"
    End Function

    Public Shared Function GetCachedString4441() As String
        Return "fitToHeight"
    End Function

    Public Shared Function GetCachedString4442() As String
        Return "headerFooter"
    End Function

    Public Shared Function GetCachedString4443() As String
        Return "oddFooter"
    End Function

    Public Shared Function GetCachedString4444() As String
        Return "&L"
    End Function

    Public Shared Function GetCachedString4445() As String
        Return "&&"
    End Function

    Public Shared Function GetCachedString4446() As String
        Return "&R&P/&N"
    End Function

    Public Shared Function GetCachedString4447() As String
        Return "rowBreaks"
    End Function

    Public Shared Function GetCachedString4448() As String
        Return "manualBreakCount"
    End Function

    Public Shared Function GetCachedString4449() As String
        Return "brk"
    End Function

    Public Shared Function GetCachedString4450() As String
        Return "id"
    End Function

    Public Shared Function GetCachedString4451() As String
        Return "16383"
    End Function

    Public Shared Function GetCachedString4452() As String
        Return "man"
    End Function
End Class
End Namespace
