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
        Return NameOf(RangeSeparator)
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
        Return NameOf(GetCachedString987)
    End Function

    Public Shared Function GetCachedString988() As String
        Return NameOf(GetCachedString988)
    End Function

    Public Shared Function GetCachedString989() As String
        Return NameOf(GetCachedString989)
    End Function

    Public Shared Function GetCachedString990() As String
        Return NameOf(GetCachedString990)
    End Function

    Public Shared Function GetCachedString991() As String
        Return NameOf(GetCachedString991)
    End Function

    Public Shared Function GetCachedString992() As String
        Return NameOf(GetCachedString992)
    End Function

    Public Shared Function GetCachedString993() As String
        Return NameOf(GetCachedString993)
    End Function

    Public Shared Function GetCachedString994() As String
        Return NameOf(GetCachedString994)
    End Function

    Public Shared Function GetCachedString995() As String
        Return NameOf(GetCachedString995)
    End Function

    Public Shared Function GetCachedString996() As String
        Return NameOf(GetCachedString996)
    End Function

    Public Shared Function GetCachedString997() As String
        Return NameOf(GetCachedString997)
    End Function

    Public Shared Function GetCachedString998() As String
        Return NameOf(GetCachedString998)
    End Function

    Public Shared Function GetCachedString999() As String
        Return NameOf(GetCachedString999)
    End Function

    Public Shared Function GetCachedString1000() As String
        Return NameOf(GetCachedString1000)
    End Function

    Public Shared Function GetCachedString1001() As String
        Return NameOf(GetCachedString1001)
    End Function

    Public Shared Function GetCachedString1002() As String
        Return NameOf(GetCachedString1002)
    End Function

    Public Shared Function GetCachedString1003() As String
        Return NameOf(GetCachedString1003)
    End Function

    Public Shared Function GetCachedString1004() As String
        Return NameOf(GetCachedString1004)
    End Function

    Public Shared Function GetCachedString1005() As String
        Return NameOf(GetCachedString1005)
    End Function

    Public Shared Function GetCachedString1006() As String
        Return NameOf(GetCachedString1006)
    End Function

    Public Shared Function GetCachedString1007() As String
        Return NameOf(GetCachedString1007)
    End Function

    Public Shared Function GetCachedString1008() As String
        Return NameOf(GetCachedString1008)
    End Function

    Public Shared Function GetCachedString1009() As String
        Return NameOf(GetCachedString1009)
    End Function

    Public Shared Function GetCachedString1010() As String
        Return NameOf(GetCachedString1010)
    End Function

    Public Shared Function GetCachedString1011() As String
        Return NameOf(GetCachedString1011)
    End Function

    Public Shared Function GetCachedString1012() As String
        Return NameOf(GetCachedString1012)
    End Function

    Public Shared Function GetCachedString1013() As String
        Return NameOf(GetCachedString1013)
    End Function

    Public Shared Function GetCachedString1014() As String
        Return NameOf(GetCachedString1014)
    End Function

    Public Shared Function GetCachedString1015() As String
        Return NameOf(GetCachedString1015)
    End Function

    Public Shared Function GetCachedString1016() As String
        Return NameOf(GetCachedString1016)
    End Function

    Public Shared Function GetCachedString1017() As String
        Return NameOf(GetCachedString1017)
    End Function

    Public Shared Function GetCachedString1018() As String
        Return NameOf(GetCachedString1018)
    End Function

    Public Shared Function GetCachedString1019() As String
        Return NameOf(GetCachedString1019)
    End Function

    Public Shared Function GetCachedString1020() As String
        Return NameOf(GetCachedString1020)
    End Function

    Public Shared Function GetCachedString1021() As String
        Return NameOf(GetCachedString1021)
    End Function

    Public Shared Function GetCachedString1022() As String
        Return NameOf(GetCachedString1022)
    End Function

    Public Shared Function GetCachedString1023() As String
        Return NameOf(GetCachedString1023)
    End Function

    Public Shared Function GetCachedString1024() As String
        Return NameOf(GetCachedString1024)
    End Function

    Public Shared Function GetCachedString1025() As String
        Return NameOf(GetCachedString1025)
    End Function

    Public Shared Function GetCachedString1027() As String
        Return NameOf(GetCachedString1027)
    End Function

    Public Shared Function GetCachedString1028() As String
        Return NameOf(GetCachedString1028)
    End Function

    Public Shared Function GetCachedString1029() As String
        Return NameOf(GetCachedString1029)
    End Function

    Public Shared Function GetCachedString1030() As String
        Return NameOf(GetCachedString1030)
    End Function

    Public Shared Function GetCachedString1031() As String
        Return NameOf(GetCachedString1031)
    End Function

    Public Shared Function GetCachedString1033() As String
        Return NameOf(GetCachedString1033)
    End Function

    Public Shared Function GetCachedString1034() As String
        Return NameOf(GetCachedString1034)
    End Function

    Public Shared Function GetCachedString1035() As String
        Return NameOf(GetCachedString1035)
    End Function

    Public Shared Function GetCachedString1036() As String
        Return NameOf(GetCachedString1036)
    End Function

    Public Shared Function GetCachedString1037() As String
        Return NameOf(GetCachedString1037)
    End Function

    Public Shared Function GetCachedString1038() As String
        Return NameOf(GetCachedString1038)
    End Function

    Public Shared Function GetCachedString1039() As String
        Return NameOf(GetCachedString1039)
    End Function

    Public Shared Function GetCachedString1040() As String
        Return NameOf(GetCachedString1040)
    End Function

    Public Shared Function GetCachedString1041() As String
        Return NameOf(GetCachedString1041)
    End Function

    Public Shared Function GetCachedString1043() As String
        Return NameOf(GetCachedString1043)
    End Function

    Public Shared Function GetCachedString1044() As String
        Return NameOf(GetCachedString1044)
    End Function

    Public Shared Function GetCachedString1045() As String
        Return NameOf(GetCachedString1045)
    End Function

    Public Shared Function GetCachedString1046() As String
        Return NameOf(GetCachedString1046)
    End Function

    Public Shared Function GetCachedString1047() As String
        Return NameOf(GetCachedString1047)
    End Function

    Public Shared Function GetCachedString1048() As String
        Return NameOf(GetCachedString1048)
    End Function

    Public Shared Function GetCachedString1049() As String
        Return NameOf(GetCachedString1049)
    End Function

    Public Shared Function GetCachedString1050() As String
        Return NameOf(GetCachedString1050)
    End Function

    Public Shared Function GetCachedString1051() As String
        Return NameOf(GetCachedString1051)
    End Function

    Public Shared Function GetCachedString1052() As String
        Return NameOf(GetCachedString1052)
    End Function

    Public Shared Function GetCachedString1053() As String
        Return NameOf(GetCachedString1053)
    End Function

    Public Shared Function GetCachedString1056() As String
        Return NameOf(GetCachedString1056)
    End Function

    Public Shared Function GetCachedString1057() As String
        Return NameOf(GetCachedString1057)
    End Function

    Public Shared Function GetCachedString1058() As String
        Return NameOf(GetCachedString1058)
    End Function

    Public Shared Function CachedString1059() As String
        Return NameOf(CachedString1059)
    End Function

    Public Shared Function GetCachedString4256() As String
        Return NameOf(GetCachedString4256)
    End Function

    Public Shared Function GetCachedString4260() As String
        Return NameOf(GetCachedString4260)
    End Function

    Public Shared Function GetCachedString4349() As String
        Return NameOf(GetCachedString4349)
    End Function

    Public Shared Function GetCachedString4350() As String
        Return NameOf(GetCachedString4350)
    End Function

    Public Shared Function GetCachedString4351() As String
        Return NameOf(GetCachedString4351)
    End Function

    Public Shared Function GetCachedString4352() As String
        Return NameOf(GetCachedString4352)
    End Function

    Public Shared Function GetCachedString4353() As String
        Return NameOf(GetCachedString4353)
    End Function

    Public Shared Function GetCachedString4354() As String
        Return NameOf(GetCachedString4354)
    End Function

    Public Shared Function GetCachedString4355() As String
        Return NameOf(GetCachedString4355)
    End Function

    Public Shared Function GetCachedString4356() As String
        Return NameOf(GetCachedString4356)
    End Function

    Public Shared Function GetCachedString4357() As String
        Return NameOf(GetCachedString4357)
    End Function

    Public Shared Function GetCachedString4358() As String
        Return NameOf(GetCachedString4358)
    End Function

    Public Shared Function GetCachedString4359() As String
        Return NameOf(GetCachedString4359)
    End Function

    Public Shared Function GetCachedString4360() As String
        Return NameOf(GetCachedString4360)
    End Function

    Public Shared Function GetCachedString4361() As String
        Return NameOf(GetCachedString4361)
    End Function

    Public Shared Function GetCachedString4362() As String
        Return NameOf(GetCachedString4362)
    End Function

    Public Shared Function GetCachedString4363() As String
        Return NameOf(GetCachedString4363)
    End Function

    Public Shared Function GetCachedString4364() As String
        Return NameOf(GetCachedString4364)
    End Function

    Public Shared Function GetCachedString4365() As String
        Return NameOf(GetCachedString4365)
    End Function

    Public Shared Function GetCachedString4366() As String
        Return NameOf(GetCachedString4366)
    End Function

    Public Shared Function GetCachedString4367() As String
        Return NameOf(GetCachedString4367)
    End Function

    Public Shared Function GetCachedString4368() As String
        Return NameOf(GetCachedString4368)
    End Function

    Public Shared Function GetCachedString4369() As String
        Return NameOf(GetCachedString4369)
    End Function

    Public Shared Function GetCachedString4370() As String
        Return NameOf(GetCachedString4370)
    End Function

    Public Shared Function GetCachedString4371() As String
        Return NameOf(GetCachedString4371)
    End Function

    Public Shared Function GetCachedString4372() As String
        Return NameOf(GetCachedString4372)
    End Function

    Public Shared Function GetCachedString4373() As String
        Return NameOf(GetCachedString4373)
    End Function

    Public Shared Function GetCachedString4374() As String
        Return NameOf(GetCachedString4374)
    End Function

    Public Shared Function GetCachedString4375() As String
        Return NameOf(GetCachedString4375)
    End Function

    Public Shared Function GetCachedString4376() As String
        Return NameOf(GetCachedString4376)
    End Function

    Public Shared Function GetCachedString4377() As String
        Return NameOf(GetCachedString4377)
    End Function

    Public Shared Function GetCachedString4378() As String
        Return NameOf(GetCachedString4378)
    End Function

    Public Shared Function GetCachedString4379() As String
        Return NameOf(GetCachedString4379)
    End Function

    Public Shared Function GetCachedString4380() As String
        Return NameOf(GetCachedString4380)
    End Function

    Public Shared Function GetCachedString4381() As String
        Return NameOf(GetCachedString4381)
    End Function

    Public Shared Function GetCachedString4382() As String
        Return NameOf(GetCachedString4382)
    End Function

    Public Shared Function GetCachedString4383() As String
        Return NameOf(GetCachedString4383)
    End Function

    Public Shared Function GetCachedString4384() As String
        Return NameOf(GetCachedString4384)
    End Function

    Public Shared Function GetCachedString4385() As String
        Return NameOf(GetCachedString4385)
    End Function

    Public Shared Function GetCachedString4386() As String
        Return NameOf(GetCachedString4386)
    End Function

    Public Shared Function GetCachedString4387() As String
        Return NameOf(GetCachedString4387)
    End Function

    Public Shared Function GetCachedString4388() As String
        Return NameOf(GetCachedString4388)
    End Function

    Public Shared Function GetCachedString4389() As String
        Return NameOf(GetCachedString4389)
    End Function

    Public Shared Function GetCachedString4390() As String
        Return NameOf(GetCachedString4390)
    End Function

    Public Shared Function GetCachedString4391() As String
        Return NameOf(GetCachedString4391)
    End Function

    Public Shared Function GetCachedString4392() As String
        Return NameOf(GetCachedString4392)
    End Function

    Public Shared Function GetCachedString4393() As String
        Return NameOf(GetCachedString4393)
    End Function

    Public Shared Function GetCachedString4394() As String
        Return NameOf(GetCachedString4394)
    End Function

    Public Shared Function GetCachedString4395() As String
        Return NameOf(GetCachedString4395)
    End Function

    Public Shared Function GetCachedString4396() As String
        Return NameOf(GetCachedString4396)
    End Function

    Public Shared Function GetCachedString4397() As String
        Return NameOf(GetCachedString4397)
    End Function

    Public Shared Function GetCachedString4398() As String
        Return NameOf(GetCachedString4398)
    End Function

    Public Shared Function GetCachedString4399() As String
        Return NameOf(GetCachedString4399)
    End Function

    Public Shared Function GetCachedString4400() As String
        Return NameOf(GetCachedString4400)
    End Function

    Public Shared Function GetCachedString4401() As String
        Return NameOf(GetCachedString4401)
    End Function

    Public Shared Function GetCachedString4402() As String
        Return NameOf(GetCachedString4402)
    End Function

    Public Shared Function GetCachedString4403() As String
        Return NameOf(GetCachedString4403)
    End Function

    Public Shared Function GetCachedString4404() As String
        Return NameOf(GetCachedString4404)
    End Function

    Public Shared Function GetCachedString4405() As String
        Return NameOf(GetCachedString4405)
    End Function

    Public Shared Function GetCachedString4406() As String
        Return NameOf(GetCachedString4406)
    End Function

    Public Shared Function GetCachedString4407() As String
        Return NameOf(GetCachedString4407)
    End Function

    Public Shared Function GetCachedString4408() As String
        Return NameOf(GetCachedString4408)
    End Function

    Public Shared Function GetCachedString4409() As String
        Return NameOf(GetCachedString4409)
    End Function

    Public Shared Function GetCachedString4410() As String
        Return NameOf(GetCachedString4410)
    End Function

    Public Shared Function GetCachedString4411() As String
        Return NameOf(GetCachedString4411)
    End Function

    Public Shared Function GetCachedString4412() As String
        Return NameOf(GetCachedString4412)
    End Function

    Public Shared Function GetCachedString4413() As String
        Return NameOf(GetCachedString4413)
    End Function

    Public Shared Function GetCachedString4414() As String
        Return NameOf(GetCachedString4414)
    End Function

    Public Shared Function GetCachedString4415() As String
        Return NameOf(GetCachedString4415)
    End Function

    Public Shared Function GetCachedString4416() As String
        Return NameOf(GetCachedString4416)
    End Function

    Public Shared Function GetCachedString4417() As String
        Return NameOf(GetCachedString4417)
    End Function

    Public Shared Function GetCachedString4418() As String
        Return NameOf(GetCachedString4418)
    End Function

    Public Shared Function GetCachedString4419() As String
        Return NameOf(GetCachedString4419)
    End Function

    Public Shared Function GetCachedString4420() As String
        Return NameOf(GetCachedString4420)
    End Function

    Public Shared Function GetCachedString4421() As String
        Return NameOf(GetCachedString4421)
    End Function

    Public Shared Function GetCachedString4422() As String
        Return NameOf(GetCachedString4422)
    End Function

    Public Shared Function GetCachedString4423() As String
        Return NameOf(GetCachedString4423)
    End Function

    Public Shared Function GetCachedString4424() As String
        Return NameOf(GetCachedString4424)
    End Function

    Public Shared Function GetCachedString4425() As String
        Return NameOf(GetCachedString4425)
    End Function

    Public Shared Function GetCachedString4426() As String
        Return NameOf(GetCachedString4426)
    End Function

    Public Shared Function GetCachedString4427() As String
        Return NameOf(GetCachedString4427)
    End Function

    Public Shared Function GetCachedString4428() As String
        Return NameOf(GetCachedString4428)
    End Function

    Public Shared Function GetCachedString4429() As String
        Return NameOf(GetCachedString4429)
    End Function

    Public Shared Function GetCachedString4430() As String
        Return NameOf(GetCachedString4430)
    End Function

    Public Shared Function GetCachedString4431() As String
        Return NameOf(GetCachedString4431)
    End Function

    Public Shared Function GetCachedString4432() As String
        Return NameOf(GetCachedString4432)
    End Function

    Public Shared Function GetCachedString4433() As String
        Return NameOf(GetCachedString4433)
    End Function

    Public Shared Function GetCachedString4434() As String
        Return NameOf(GetCachedString4434)
    End Function

    Public Shared Function GetCachedString4435() As String
        Return NameOf(GetCachedString4435)
    End Function

    Public Shared Function GetCachedString4436() As String
        Return NameOf(GetCachedString4436)
    End Function

    Public Shared Function GetCachedString4437() As String
        Return NameOf(GetCachedString4437)
    End Function

    Public Shared Function GetCachedString4438() As String
        Return NameOf(GetCachedString4438)
    End Function

    Public Shared Function GetCachedString4439() As String
        Return NameOf(GetCachedString4439)
    End Function

    Public Shared Function GetCachedString4440() As String
        Return NameOf(GetCachedString4440)
    End Function

    Public Shared Function GetCachedString4441() As String
        Return NameOf(GetCachedString4441)
    End Function

    Public Shared Function GetCachedString4442() As String
        Return NameOf(GetCachedString4442)
    End Function

    Public Shared Function GetCachedString4443() As String
        Return NameOf(GetCachedString4443)
    End Function

    Public Shared Function GetCachedString4444() As String
        Return NameOf(GetCachedString4444)
    End Function

    Public Shared Function GetCachedString4445() As String
        Return NameOf(GetCachedString4445)
    End Function

    Public Shared Function GetCachedString4446() As String
        Return NameOf(GetCachedString4446)
    End Function

    Public Shared Function GetCachedString4447() As String
        Return NameOf(GetCachedString4447)
    End Function

    Public Shared Function GetCachedString4448() As String
        Return NameOf(GetCachedString4448)
    End Function

    Public Shared Function GetCachedString4449() As String
        Return NameOf(GetCachedString4449)
    End Function

    Public Shared Function GetCachedString4450() As String
        Return NameOf(GetCachedString4450)
    End Function

    Public Shared Function GetCachedString4451() As String
        Return NameOf(GetCachedString4451)
    End Function

    Public Shared Function GetCachedString4452() As String
        Return NameOf(GetCachedString4452)
    End Function
End Class
End Namespace
