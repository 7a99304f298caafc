Namespace Text
Partial Friend Class StringTable
    Public Shared Function GetCachedString2() As String
        Return NameOf(GetCachedString2)
    End Function

    Public Shared Function GetCachedString21() As String
        Return NameOf(GetCachedString21)
    End Function

    Public Shared Function GetCachedString41() As String
        Return String.Empty
    End Function

    Public Shared Function GetCachedString55() As String
        Return NameOf(GetCachedString55)
    End Function

    Public Shared Function CachedString64() As String
        Return NameOf(CachedString64).ToLowerInvariant()
    End Function

    Public Shared Function CachedString65() As String
        Return NameOf(CachedString65).ToLowerInvariant()
    End Function

    Public Shared Function CachedString66() As String
        Return NameOf(CachedString66).ToLowerInvariant()
    End Function

    Public Shared Function CachedString67() As String
        Return NameOf(CachedString67).ToLowerInvariant()
    End Function

    Public Shared Function CachedString68() As String
        Return NameOf(CachedString68).ToLowerInvariant()
    End Function

    Public Shared Function CachedString69() As String
        Return NameOf(CachedString69).ToLowerInvariant()
    End Function

    Public Shared Function CachedString70() As String
        Return NameOf(CachedString70).ToLowerInvariant()
    End Function

    Public Shared Function CachedString71() As String
        Return NameOf(CachedString71).ToLowerInvariant()
    End Function

    Public Shared Function CachedString86() As String
        Return NameOf(CachedString86)
    End Function

    Public Shared Function CachedString89() As String
        Return NameOf(CachedString89)
    End Function

    Public Shared Function CachedString91() As String
        Return NameOf(CachedString91)
    End Function

    Public Shared Function CachedString92() As String
        Return NameOf(CachedString92)
    End Function

    Public Shared Function CachedString94() As String
        Return NameOf(CachedString94)
    End Function

    Public Shared Function GetCachedString94() As String
        Return CachedString94()
    End Function

    Public Shared Function CachedString96() As String
        Return NameOf(CachedString96)
    End Function

    Public Shared Function CachedString97() As String
        Return NameOf(CachedString97)
    End Function

    Public Shared Function CachedString99() As String
        Return NameOf(CachedString99)
    End Function

    Public Shared Function CachedString101() As String
        Return NameOf(CachedString101)
    End Function

    Public Shared Function CachedString104() As String
        Return NameOf(CachedString104)
    End Function

    Public Shared Function CachedString105() As String
        Return NameOf(CachedString105)
    End Function

    Public Shared Function CachedString106() As String
        Return NameOf(CachedString106)
    End Function

    Public Shared Function CachedString107() As String
        Return NameOf(CachedString107)
    End Function

    Public Shared Function CachedString109() As String
        Return NameOf(CachedString109)
    End Function

    Public Shared Function CachedString110() As String
        Return NameOf(CachedString110)
    End Function

    Public Shared Function CachedString111() As String
        Return NameOf(CachedString111)
    End Function

    Public Shared Function CachedString112() As String
        Return NameOf(CachedString112)
    End Function

    Public Shared Function CachedString116() As String
        Return NameOf(CachedString116)
    End Function

    Public Shared Function CachedString117() As String
        Return NameOf(CachedString117)
    End Function

    Public Shared Function CachedString118() As String
        Return NameOf(CachedString118)
    End Function

    Public Shared Function CachedString119() As String
        Return NameOf(CachedString119)
    End Function

    Public Shared Function CachedString120() As String
        Return NameOf(CachedString120)
    End Function

    Public Shared Function CachedString121() As String
        Return NameOf(CachedString121)
    End Function

    Public Shared Function CachedString122() As String
        Return NameOf(CachedString122)
    End Function

    Public Shared Function CachedString137() As String
        Return NameOf(CachedString137)
    End Function

    Public Shared Function CachedString139() As String
        Return NameOf(CachedString139)
    End Function

    Public Shared Function CachedString141() As String
        Return NameOf(CachedString141)
    End Function

    Public Shared Function CachedString144() As String
        Return NameOf(CachedString144)
    End Function

    Public Shared Function CachedString146() As String
        Return NameOf(CachedString146)
    End Function

    Public Shared Function CachedString148() As String
        Return NameOf(CachedString148)
    End Function

    Public Shared Function CachedString150() As String
        Return NameOf(CachedString150)
    End Function

    Public Shared Function CachedString152() As String
        Return NameOf(CachedString152)
    End Function

    Public Shared Function CachedString154() As String
        Return NameOf(CachedString154)
    End Function

    Public Shared Function CachedString156() As String
        Return NameOf(CachedString156)
    End Function

    Public Shared Function CachedString158() As String
        Return NameOf(CachedString158)
    End Function

    Public Shared Function CachedString160() As String
        Return NameOf(CachedString160)
    End Function

    Public Shared Function CachedString162() As String
        Return NameOf(CachedString162)
    End Function

    Public Shared Function CachedString164() As String
        Return NameOf(CachedString164)
    End Function

    Public Shared Function CachedString166() As String
        Return NameOf(CachedString166)
    End Function

    Public Shared Function CachedString168() As String
        Return NameOf(CachedString168)
    End Function

    Public Shared Function CachedString170() As String
        Return NameOf(CachedString170)
    End Function

    Public Shared Function CachedString172() As String
        Return NameOf(CachedString172)
    End Function

    Public Shared Function CachedString174() As String
        Return NameOf(CachedString174)
    End Function

    Public Shared Function CachedString176() As String
        Return NameOf(CachedString176)
    End Function

    Public Shared Function CachedString181() As String
        Return NameOf(CachedString181)
    End Function

    Public Shared Function CachedString183() As String
        Return NameOf(CachedString183)
    End Function

    Public Shared Function CachedString185() As String
        Return NameOf(CachedString185)
    End Function

    Public Shared Function GetCachedString185() As String
        Return CachedString185()
    End Function

    Public Shared Function CachedString187() As String
        Return NameOf(CachedString187)
    End Function

    Public Shared Function CachedString189() As String
        Return NameOf(CachedString189)
    End Function

    Public Shared Function CachedString191() As String
        Return NameOf(CachedString191)
    End Function

    Public Shared Function GetCachedString191() As String
        Return CachedString191()
    End Function

    Public Shared Function CachedString193() As String
        Return NameOf(CachedString193)
    End Function

    Public Shared Function CachedString195() As String
        Return NameOf(CachedString195)
    End Function

    Public Shared Function GetCachedString195() As String
        Return CachedString195()
    End Function

    Public Shared Function CachedString197() As String
        Return NameOf(CachedString197)
    End Function

    Public Shared Function GetCachedString197() As String
        Return CachedString197()
    End Function

    Public Shared Function CachedString199() As String
        Return NameOf(CachedString199)
    End Function

    Public Shared Function CachedString201() As String
        Return NameOf(CachedString201)
    End Function

    Public Shared Function CachedString203() As String
        Return NameOf(CachedString203)
    End Function

    Public Shared Function CachedString205() As String
        Return NameOf(CachedString205)
    End Function

    Public Shared Function CachedString207() As String
        Return NameOf(CachedString207)
    End Function

    Public Shared Function CachedString209() As String
        Return NameOf(CachedString209)
    End Function

    Public Shared Function CachedString211() As String
        Return NameOf(CachedString211)
    End Function

    Public Shared Function CachedString213() As String
        Return NameOf(CachedString213)
    End Function

    Public Shared Function CachedString215() As String
        Return NameOf(CachedString215)
    End Function

    Public Shared Function GetCachedString215() As String
        Return CachedString215()
    End Function

    Public Shared Function CachedString217() As String
        Return NameOf(CachedString217)
    End Function

    Public Shared Function CachedString219() As String
        Return NameOf(CachedString219)
    End Function

    Public Shared Function CachedString220() As String
        Return NameOf(CachedString220)
    End Function

    Public Shared Function CachedString221() As String
        Return NameOf(CachedString221)
    End Function

    Public Shared Function CachedString223() As String
        Return NameOf(CachedString223)
    End Function

    Public Shared Function CachedString226() As String
        Return NameOf(CachedString226)
    End Function

    Public Shared Function CachedString228() As String
        Return NameOf(CachedString228)
    End Function

    Public Shared Function CachedString230() As String
        Return NameOf(CachedString230)
    End Function

    Public Shared Function CachedString232() As String
        Return NameOf(CachedString232)
    End Function

    Public Shared Function CachedString234() As String
        Return NameOf(CachedString234)
    End Function

    Public Shared Function CachedString236() As String
        Return NameOf(CachedString236)
    End Function

    Public Shared Function CachedString238() As String
        Return NameOf(CachedString238)
    End Function

    Public Shared Function CachedString240() As String
        Return NameOf(CachedString240)
    End Function

    Public Shared Function CachedString242() As String
        Return NameOf(CachedString242)
    End Function

    Public Shared Function CachedString244() As String
        Return NameOf(CachedString244)
    End Function

    Public Shared Function CachedString246() As String
        Return NameOf(CachedString246)
    End Function

    Public Shared Function CachedString248() As String
        Return NameOf(CachedString248)
    End Function

    Public Shared Function CachedString250() As String
        Return NameOf(CachedString250)
    End Function

    Public Shared Function CachedString253() As String
        Return NameOf(CachedString253)
    End Function

    Public Shared Function GetCachedString253() As String
        Return CachedString253()
    End Function

    Public Shared Function CachedString255() As String
        Return NameOf(CachedString255)
    End Function

    Public Shared Function CachedString257() As String
        Return NameOf(CachedString257)
    End Function

    Public Shared Function CachedString259() As String
        Return NameOf(CachedString259)
    End Function

    Public Shared Function CachedString261() As String
        Return NameOf(CachedString261)
    End Function

    Public Shared Function CachedString263() As String
        Return NameOf(CachedString263)
    End Function

    Public Shared Function CachedString265() As String
        Return NameOf(CachedString265)
    End Function

    Public Shared Function CachedString267() As String
        Return NameOf(CachedString267)
    End Function

    Public Shared Function CachedString269() As String
        Return NameOf(CachedString269)
    End Function

    Public Shared Function CachedString271() As String
        Return NameOf(CachedString271)
    End Function

    Public Shared Function CachedString273() As String
        Return NameOf(CachedString273)
    End Function

    Public Shared Function CachedString275() As String
        Return NameOf(CachedString275)
    End Function

    Public Shared Function CachedString277() As String
        Return NameOf(CachedString277)
    End Function

    Public Shared Function CachedString279() As String
        Return NameOf(CachedString279)
    End Function

    Public Shared Function CachedString281() As String
        Return NameOf(CachedString281)
    End Function

    Public Shared Function CachedString283() As String
        Return NameOf(CachedString283)
    End Function

    Public Shared Function CachedString285() As String
        Return NameOf(CachedString285)
    End Function

    Public Shared Function CachedString287() As String
        Return NameOf(CachedString287) & "_"
    End Function

    Public Shared Function GetCachedString287() As String
        Return CachedString287()
    End Function

    Public Shared Function CachedString289() As String
        Return NameOf(CachedString289)
    End Function

    Public Shared Function CachedString291() As String
        Return NameOf(CachedString291)
    End Function

    Public Shared Function CachedString293() As String
        Return NameOf(CachedString293)
    End Function

    Public Shared Function CachedString295() As String
        Return NameOf(CachedString295)
    End Function

    Public Shared Function CachedString297() As String
        Return NameOf(CachedString297)
    End Function

    Public Shared Function GetCachedString297() As String
        Return CachedString297()
    End Function

    Public Shared Function CachedString298() As String
        Return NameOf(CachedString298)
    End Function

    Public Shared Function CachedString299() As String
        Return NameOf(CachedString299)
    End Function

    Public Shared Function CachedString300() As String
        Return NameOf(CachedString300)
    End Function

    Public Shared Function GetCachedString300() As String
        Return CachedString300()
    End Function

    Public Shared Function CachedString302() As String
        Return NameOf(CachedString302)
    End Function

    Public Shared Function CachedString304() As String
        Return NameOf(CachedString304)
    End Function

    Public Shared Function CachedString306() As String
        Return NameOf(CachedString306)
    End Function

    Public Shared Function CachedString308() As String
        Return NameOf(CachedString308)
    End Function

    Public Shared Function CachedString310() As String
        Return NameOf(CachedString310)
    End Function

    Public Shared Function CachedString312() As String
        Return NameOf(CachedString312)
    End Function

    Public Shared Function CachedString314() As String
        Return NameOf(CachedString314)
    End Function

    Public Shared Function CachedString316() As String
        Return NameOf(CachedString316)
    End Function

    Public Shared Function CachedString318() As String
        Return NameOf(CachedString318)
    End Function

    Public Shared Function CachedString320() As String
        Return NameOf(CachedString320)
    End Function

    Public Shared Function CachedString322() As String
        Return NameOf(CachedString322)
    End Function

    Public Shared Function CachedString324() As String
        Return NameOf(CachedString324)
    End Function

    Public Shared Function CachedString326() As String
        Return NameOf(CachedString326)
    End Function

    Public Shared Function CachedString328() As String
        Return NameOf(CachedString328)
    End Function

    Public Shared Function CachedString330() As String
        Return NameOf(CachedString330)
    End Function

    Public Shared Function CachedString332() As String
        Return NameOf(CachedString332)
    End Function

    Public Shared Function CachedString334() As String
        Return NameOf(CachedString334)
    End Function

    Public Shared Function CachedString336() As String
        Return NameOf(CachedString336)
    End Function

    Public Shared Function CachedString338() As String
        Return NameOf(CachedString338)
    End Function

    Public Shared Function CachedString340() As String
        Return NameOf(CachedString340)
    End Function

    Public Shared Function CachedString342() As String
        Return NameOf(CachedString342)
    End Function

    Public Shared Function CachedString344() As String
        Return NameOf(CachedString344)
    End Function

    Public Shared Function CachedString346() As String
        Return NameOf(CachedString346)
    End Function

    Public Shared Function CachedString348() As String
        Return NameOf(CachedString348)
    End Function

    Public Shared Function CachedString350() As String
        Return NameOf(CachedString350)
    End Function

    Public Shared Function CachedString352() As String
        Return NameOf(CachedString352)
    End Function

    Public Shared Function CachedString354() As String
        Return NameOf(CachedString354)
    End Function

    Public Shared Function CachedString356() As String
        Return NameOf(CachedString356)
    End Function

    Public Shared Function CachedString358() As String
        Return NameOf(CachedString358)
    End Function

    Public Shared Function CachedString360() As String
        Return NameOf(CachedString360)
    End Function

    Public Shared Function CachedString362() As String
        Return NameOf(CachedString362)
    End Function

    Public Shared Function CachedString364() As String
        Return NameOf(CachedString364)
    End Function

    Public Shared Function CachedString366() As String
        Return NameOf(CachedString366)
    End Function

    Public Shared Function CachedString368() As String
        Return NameOf(CachedString368)
    End Function

    Public Shared Function CachedString370() As String
        Return NameOf(CachedString370)
    End Function

    Public Shared Function CachedString372() As String
        Return NameOf(CachedString372)
    End Function

    Public Shared Function CachedString374() As String
        Return NameOf(CachedString374)
    End Function

    Public Shared Function CachedString376() As String
        Return NameOf(CachedString376)
    End Function

    Public Shared Function CachedString378() As String
        Return NameOf(CachedString378)
    End Function

    Public Shared Function CachedString380() As String
        Return NameOf(CachedString380)
    End Function

    Public Shared Function CachedString382() As String
        Return NameOf(CachedString382)
    End Function

    Public Shared Function CachedString384() As String
        Return NameOf(CachedString384)
    End Function

    Public Shared Function CachedString386() As String
        Return NameOf(CachedString386)
    End Function

    Public Shared Function CachedString388() As String
        Return NameOf(CachedString388)
    End Function

    Public Shared Function CachedString390() As String
        Return NameOf(CachedString390)
    End Function

    Public Shared Function CachedString392() As String
        Return NameOf(CachedString392)
    End Function

    Public Shared Function CachedString394() As String
        Return NameOf(CachedString394)
    End Function

    Public Shared Function CachedString396() As String
        Return NameOf(CachedString396)
    End Function

    Public Shared Function CachedString398() As String
        Return NameOf(CachedString398)
    End Function

    Public Shared Function CachedString400() As String
        Return NameOf(CachedString400)
    End Function

    Public Shared Function CachedString402() As String
        Return NameOf(CachedString402)
    End Function

    Public Shared Function CachedString404() As String
        Return NameOf(CachedString404)
    End Function

    Public Shared Function CachedString406() As String
        Return NameOf(CachedString406)
    End Function

    Public Shared Function CachedString408() As String
        Return NameOf(CachedString408)
    End Function

    Public Shared Function CachedString410() As String
        Return NameOf(CachedString410)
    End Function

    Public Shared Function CachedString412() As String
        Return NameOf(CachedString412)
    End Function

    Public Shared Function CachedString414() As String
        Return NameOf(CachedString414)
    End Function

    Public Shared Function CachedString416() As String
        Return NameOf(CachedString416)
    End Function

    Public Shared Function CachedString418() As String
        Return NameOf(CachedString418)
    End Function

    Public Shared Function CachedString420() As String
        Return NameOf(CachedString420)
    End Function

    Public Shared Function CachedString422() As String
        Return NameOf(CachedString422)
    End Function

    Public Shared Function CachedString424() As String
        Return NameOf(CachedString424)
    End Function

    Public Shared Function CachedString426() As String
        Return NameOf(CachedString426)
    End Function

    Public Shared Function GetCachedString426() As String
        Return CachedString426()
    End Function

    Public Shared Function CachedString428() As String
        Return NameOf(CachedString428)
    End Function

    Public Shared Function GetCachedString428() As String
        Return CachedString428()
    End Function

    Public Shared Function CachedString430() As String
        Return NameOf(CachedString430)
    End Function

    Public Shared Function GetCachedString430() As String
        Return CachedString430()
    End Function

    Public Shared Function CachedString432() As String
        Return NameOf(CachedString432)
    End Function

    Public Shared Function CachedString434() As String
        Return NameOf(CachedString434)
    End Function

    Public Shared Function CachedString436() As String
        Return NameOf(CachedString436)
    End Function

    Public Shared Function CachedString438() As String
        Return NameOf(CachedString438)
    End Function

    Public Shared Function CachedString440() As String
        Return NameOf(CachedString440)
    End Function

    Public Shared Function CachedString442() As String
        Return NameOf(CachedString442)
    End Function

    Public Shared Function CachedString444() As String
        Return NameOf(CachedString444)
    End Function

    Public Shared Function CachedString446() As String
        Return NameOf(CachedString446)
    End Function

    Public Shared Function GetCachedString446() As String
        Return CachedString446()
    End Function

    Public Shared Function CachedString448() As String
        Return NameOf(CachedString448)
    End Function

    Public Shared Function GetCachedString448() As String
        Return CachedString448()
    End Function

    Public Shared Function CachedString450() As String
        Return NameOf(CachedString450)
    End Function

    Public Shared Function GetCachedString450() As String
        Return CachedString450()
    End Function

    Public Shared Function CachedString452() As String
        Return NameOf(CachedString452)
    End Function

    Public Shared Function CachedString454() As String
        Return NameOf(CachedString454)
    End Function

    Public Shared Function CachedString456() As String
        Return NameOf(CachedString456)
    End Function

    Public Shared Function CachedString458() As String
        Return NameOf(CachedString458)
    End Function

    Public Shared Function CachedString460() As String
        Return NameOf(CachedString460)
    End Function

    Public Shared Function CachedString462() As String
        Return NameOf(CachedString462)
    End Function

    Public Shared Function CachedString464() As String
        Return NameOf(CachedString464)
    End Function

    Public Shared Function CachedString466() As String
        Return NameOf(CachedString466)
    End Function

    Public Shared Function CachedString468() As String
        Return NameOf(CachedString468)
    End Function

    Public Shared Function GetCachedString468() As String
        Return CachedString468()
    End Function

    Public Shared Function CachedString470() As String
        Return NameOf(CachedString470)
    End Function

    Public Shared Function GetCachedString470() As String
        Return CachedString470()
    End Function

    Public Shared Function CachedString472() As String
        Return NameOf(CachedString472)
    End Function

    Public Shared Function GetCachedString472() As String
        Return CachedString472()
    End Function

    Public Shared Function CachedString474() As String
        Return NameOf(CachedString474)
    End Function

    Public Shared Function GetCachedString474() As String
        Return CachedString474()
    End Function

    Public Shared Function CachedString476() As String
        Return NameOf(CachedString476)
    End Function

    Public Shared Function GetCachedString476() As String
        Return CachedString476()
    End Function

    Public Shared Function CachedString478() As String
        Return NameOf(CachedString478)
    End Function

    Public Shared Function CachedString480() As String
        Return NameOf(CachedString480)
    End Function

    Public Shared Function CachedString482() As String
        Return NameOf(CachedString482)
    End Function

    Public Shared Function CachedString484() As String
        Return NameOf(CachedString484)
    End Function

    Public Shared Function CachedString486() As String
        Return NameOf(CachedString486)
    End Function

    Public Shared Function CachedString488() As String
        Return NameOf(CachedString488)
    End Function

    Public Shared Function CachedString490() As String
        Return NameOf(CachedString490)
    End Function

    Public Shared Function CachedString492() As String
        Return NameOf(CachedString492)
    End Function

    Public Shared Function CachedString493() As String
        Return NameOf(CachedString493)
    End Function

    Public Shared Function CachedString495() As String
        Return NameOf(CachedString495)
    End Function

    Public Shared Function CachedString497() As String
        Return NameOf(CachedString497)
    End Function

    Public Shared Function CachedString499() As String
        Return NameOf(CachedString499)
    End Function

    Public Shared Function CachedString501() As String
        Return NameOf(CachedString501)
    End Function

    Public Shared Function CachedString503() As String
        Return NameOf(CachedString503)
    End Function

    Public Shared Function CachedString505() As String
        Return NameOf(CachedString505)
    End Function

    Public Shared Function CachedString506() As String
        Return NameOf(CachedString506)
    End Function

    Public Shared Function CachedString507() As String
        Return NameOf(CachedString507)
    End Function

    Public Shared Function CachedString509() As String
        Return NameOf(CachedString509)
    End Function

    Public Shared Function CachedString511() As String
        Return NameOf(CachedString511)
    End Function

    Public Shared Function CachedString513() As String
        Return NameOf(CachedString513)
    End Function

    Public Shared Function CachedString515() As String
        Return NameOf(CachedString515)
    End Function

    Public Shared Function CachedString517() As String
        Return NameOf(CachedString517)
    End Function

    Public Shared Function CachedString519() As String
        Return NameOf(CachedString519)
    End Function

    Public Shared Function CachedString521() As String
        Return NameOf(CachedString521)
    End Function

    Public Shared Function CachedString523() As String
        Return NameOf(CachedString523)
    End Function

    Public Shared Function CachedString525() As String
        Return NameOf(CachedString525)
    End Function

    Public Shared Function CachedString527() As String
        Return NameOf(CachedString527)
    End Function

    Public Shared Function CachedString529() As String
        Return NameOf(CachedString529)
    End Function

    Public Shared Function CachedString531() As String
        Return NameOf(CachedString531)
    End Function

    Public Shared Function CachedString533() As String
        Return NameOf(CachedString533)
    End Function

    Public Shared Function CachedString535() As String
        Return NameOf(CachedString535)
    End Function

    Public Shared Function CachedString537() As String
        Return NameOf(CachedString537)
    End Function

    Public Shared Function CachedString539() As String
        Return NameOf(CachedString539)
    End Function

    Public Shared Function CachedString541() As String
        Return NameOf(CachedString541)
    End Function

    Public Shared Function CachedString543() As String
        Return NameOf(CachedString543)
    End Function

    Public Shared Function CachedString545() As String
        Return NameOf(CachedString545)
    End Function

    Public Shared Function CachedString547() As String
        Return NameOf(CachedString547)
    End Function

    Public Shared Function CachedString549() As String
        Return NameOf(CachedString549)
    End Function

    Public Shared Function CachedString551() As String
        Return NameOf(CachedString551)
    End Function

    Public Shared Function CachedString553() As String
        Return NameOf(CachedString553)
    End Function

    Public Shared Function CachedString555() As String
        Return NameOf(CachedString555)
    End Function

    Public Shared Function CachedString557() As String
        Return NameOf(CachedString557)
    End Function

    Public Shared Function CachedString561() As String
        Return NameOf(CachedString561)
    End Function

    Public Shared Function CachedString563() As String
        Return NameOf(CachedString563)
    End Function

    Public Shared Function CachedString565() As String
        Return NameOf(CachedString565)
    End Function

    Public Shared Function CachedString567() As String
        Return NameOf(CachedString567)
    End Function

    Public Shared Function CachedString569() As String
        Return NameOf(CachedString569)
    End Function

    Public Shared Function CachedString571() As String
        Return NameOf(CachedString571)
    End Function

    Public Shared Function CachedString573() As String
        Return NameOf(CachedString573)
    End Function

    Public Shared Function CachedString575() As String
        Return NameOf(CachedString575)
    End Function

    Public Shared Function GetCachedString575() As String
        Return CachedString575()
    End Function

    Public Shared Function CachedString576() As String
        Return NameOf(CachedString576)
    End Function

    Public Shared Function GetCachedString576() As String
        Return CachedString576()
    End Function

    Public Shared Function CachedString577() As String
        Return NameOf(CachedString577)
    End Function

    Public Shared Function CachedString579() As String
        Return NameOf(CachedString579)
    End Function

    Public Shared Function CachedString581() As String
        Return NameOf(CachedString581)
    End Function

    Public Shared Function GetCachedString581() As String
        Return CachedString581()
    End Function

    Public Shared Function CachedString583() As String
        Return NameOf(CachedString583)
    End Function

    Public Shared Function CachedString585() As String
        Return NameOf(CachedString585)
    End Function

    Public Shared Function CachedString587() As String
        Return NameOf(CachedString587)
    End Function

    Public Shared Function CachedString589() As String
        Return NameOf(CachedString589)
    End Function

    Public Shared Function CachedString591() As String
        Return NameOf(CachedString591)
    End Function

    Public Shared Function CachedString593() As String
        Return NameOf(CachedString593)
    End Function

    Public Shared Function CachedString595() As String
        Return NameOf(CachedString595)
    End Function

    Public Shared Function CachedString597() As String
        Return NameOf(CachedString597)
    End Function

    Public Shared Function CachedString599() As String
        Return NameOf(CachedString599)
    End Function

    Public Shared Function CachedString601() As String
        Return NameOf(CachedString601)
    End Function

    Public Shared Function CachedString603() As String
        Return NameOf(CachedString603)
    End Function

    Public Shared Function CachedString605() As String
        Return NameOf(CachedString605)
    End Function

    Public Shared Function CachedString607() As String
        Return NameOf(CachedString607)
    End Function

    Public Shared Function CachedString609() As String
        Return NameOf(CachedString609)
    End Function

    Public Shared Function CachedString611() As String
        Return NameOf(CachedString611)
    End Function

    Public Shared Function CachedString613() As String
        Return NameOf(CachedString613)
    End Function

    Public Shared Function GetCachedString613() As String
        Return NameOf(GetCachedString613) & " {0}"
    End Function

    Public Shared Function CachedString615() As String
        Return NameOf(CachedString615)
    End Function

    Public Shared Function CachedString617() As String
        Return NameOf(CachedString617)
    End Function

    Public Shared Function CachedString619() As String
        Return NameOf(CachedString619)
    End Function

    Public Shared Function GetCachedString619() As String
        Return CachedString619()
    End Function

    Public Shared Function CachedString621() As String
        Return NameOf(CachedString621)
    End Function

    Public Shared Function GetCachedString621() As String
        Return CachedString621()
    End Function

    Public Shared Function CachedString623() As String
        Return NameOf(CachedString623)
    End Function

    Public Shared Function CachedString626() As String
        Return NameOf(CachedString626)
    End Function

    Public Shared Function CachedString628() As String
        Return NameOf(CachedString628)
    End Function

    Public Shared Function CachedString630() As String
        Return NameOf(CachedString630)
    End Function

    Public Shared Function CachedString632() As String
        Return NameOf(CachedString632)
    End Function

    Public Shared Function CachedString634() As String
        Return NameOf(CachedString634)
    End Function

    Public Shared Function CachedString636() As String
        Return NameOf(CachedString636)
    End Function

    Public Shared Function CachedString649() As String
        Return NameOf(CachedString649)
    End Function

    Public Shared Function CachedString651() As String
        Return NameOf(CachedString651)
    End Function

    Public Shared Function CachedString653() As String
        Return NameOf(CachedString653)
    End Function

    Public Shared Function CachedString655() As String
        Return NameOf(CachedString655)
    End Function

    Public Shared Function CachedString657() As String
        Return NameOf(CachedString657)
    End Function

    Public Shared Function CachedString659() As String
        Return NameOf(CachedString659)
    End Function

    Public Shared Function CachedString661() As String
        Return NameOf(CachedString661)
    End Function

    Public Shared Function CachedString663() As String
        Return NameOf(CachedString663)
    End Function

    Public Shared Function CachedString665() As String
        Return NameOf(CachedString665)
    End Function

    Public Shared Function CachedString667() As String
        Return NameOf(CachedString667)
    End Function

    Public Shared Function CachedString669() As String
        Return NameOf(CachedString669)
    End Function

    Public Shared Function CachedString671() As String
        Return NameOf(CachedString671)
    End Function

    Public Shared Function CachedString673() As String
        Return NameOf(CachedString673)
    End Function

    Public Shared Function CachedString675() As String
        Return NameOf(CachedString675)
    End Function

    Public Shared Function CachedString677() As String
        Return NameOf(CachedString677)
    End Function

    Public Shared Function CachedString679() As String
        Return NameOf(CachedString679)
    End Function

    Public Shared Function CachedString682() As String
        Return NameOf(CachedString682)
    End Function

    Public Shared Function CachedString684() As String
        Return NameOf(CachedString684)
    End Function

    Public Shared Function CachedString686() As String
        Return NameOf(CachedString686)
    End Function

    Public Shared Function CachedString688() As String
        Return NameOf(CachedString688)
    End Function

    Public Shared Function CachedString690() As String
        Return NameOf(CachedString690)
    End Function

    Public Shared Function CachedString693() As String
        Return NameOf(CachedString693)
    End Function

    Public Shared Function CachedString695() As String
        Return NameOf(CachedString695)
    End Function

    Public Shared Function CachedString697() As String
        Return NameOf(CachedString697)
    End Function

    Public Shared Function CachedString700() As String
        Return NameOf(CachedString700)
    End Function

    Public Shared Function CachedString702() As String
        Return NameOf(CachedString702)
    End Function

    Public Shared Function CachedString704() As String
        Return NameOf(CachedString704)
    End Function

    Public Shared Function CachedString706() As String
        Return NameOf(CachedString706)
    End Function

    Public Shared Function GetCachedString708() As String
        Return NameOf(GetCachedString708)
    End Function

    Public Shared Function GetCachedString709() As String
        Return NameOf(GetCachedString709)
    End Function

    Public Shared Function GetCachedString710() As String
        Return NameOf(GetCachedString710)
    End Function

    Public Shared Function GetCachedString711() As String
        Return NameOf(GetCachedString711) & " {0} {1}"
    End Function

    Public Shared Function GetCachedString712() As String
        Return NameOf(GetCachedString712)
    End Function

    Public Shared Function GetCachedString713() As String
        Return NameOf(GetCachedString713)
    End Function

    Public Shared Function GetCachedString714() As String
        Return NameOf(GetCachedString714)
    End Function

    Public Shared Function GetCachedString715() As String
        Return NameOf(GetCachedString715)
    End Function

    Public Shared Function GetCachedString716() As String
        Return NameOf(GetCachedString716)
    End Function

    Public Shared Function GetCachedString717() As String
        Return NameOf(GetCachedString717)
    End Function

    Public Shared Function GetCachedString718() As String
        Return NameOf(GetCachedString718)
    End Function

    Public Shared Function GetCachedString719() As String
        Return NameOf(GetCachedString719)
    End Function

    Public Shared Function GetCachedString720() As String
        Return NameOf(GetCachedString720)
    End Function

    Public Shared Function GetCachedString721() As String
        Return NameOf(GetCachedString721)
    End Function

    Public Shared Function GetCachedString722() As String
        Return NameOf(GetCachedString722)
    End Function

    Public Shared Function GetCachedString723() As String
        Return NameOf(GetCachedString723)
    End Function

    Public Shared Function GetCachedString724() As String
        Return NameOf(GetCachedString724)
    End Function

    Public Shared Function GetCachedString725() As String
        Return NameOf(GetCachedString725)
    End Function

    Public Shared Function GetCachedString726() As String
        Return NameOf(GetCachedString726)
    End Function

    Public Shared Function GetCachedString727() As String
        Return NameOf(GetCachedString727)
    End Function

    Public Shared Function GetCachedString728() As String
        Return NameOf(GetCachedString728)
    End Function

    Public Shared Function GetCachedString729() As String
        Return NameOf(GetCachedString729)
    End Function

    Public Shared Function GetCachedString730() As String
        Return NameOf(GetCachedString730)
    End Function

    Public Shared Function GetCachedString731() As String
        Return NameOf(GetCachedString731)
    End Function

    Public Shared Function GetCachedString732() As String
        Return NameOf(GetCachedString732)
    End Function

    Public Shared Function GetCachedString733() As String
        Return NameOf(GetCachedString733) & " {0} {1} {2}"
    End Function

    Public Shared Function GetCachedString734() As String
        Return NameOf(GetCachedString734)
    End Function

    Public Shared Function GetCachedString735() As String
        Return NameOf(GetCachedString735)
    End Function

    Public Shared Function GetCachedString736() As String
        Return NameOf(GetCachedString736)
    End Function

    Public Shared Function GetCachedString737() As String
        Return NameOf(GetCachedString737)
    End Function

    Public Shared Function GetCachedString738() As String
        Return NameOf(GetCachedString738)
    End Function

    Public Shared Function GetCachedString739() As String
        Return NameOf(GetCachedString739)
    End Function

    Public Shared Function GetCachedString740() As String
        Return NameOf(GetCachedString740)
    End Function

    Public Shared Function GetCachedString741() As String
        Return NameOf(GetCachedString741)
    End Function

    Public Shared Function GetCachedString742() As String
        Return NameOf(GetCachedString742)
    End Function

    Public Shared Function GetCachedString743() As String
        Return NameOf(GetCachedString743)
    End Function

    Public Shared Function GetCachedString744() As String
        Return NameOf(GetCachedString744)
    End Function

    Public Shared Function GetCachedString745() As String
        Return NameOf(GetCachedString745)
    End Function

    Public Shared Function GetCachedString746() As String
        Return NameOf(GetCachedString746)
    End Function

    Public Shared Function GetCachedString747() As String
        Return NameOf(GetCachedString747)
    End Function

    Public Shared Function GetCachedString748() As String
        Return NameOf(GetCachedString748)
    End Function

    Public Shared Function GetCachedString749() As String
        Return NameOf(GetCachedString749)
    End Function

    Public Shared Function GetCachedString750() As String
        Return NameOf(GetCachedString750)
    End Function

    Public Shared Function GetCachedString751() As String
        Return NameOf(GetCachedString751)
    End Function

    Public Shared Function GetCachedString752() As String
        Return NameOf(GetCachedString752)
    End Function

    Public Shared Function GetCachedString753() As String
        Return NameOf(GetCachedString753)
    End Function

    Public Shared Function GetCachedString754() As String
        Return NameOf(GetCachedString754)
    End Function

    Public Shared Function GetCachedString755() As String
        Return NameOf(GetCachedString755)
    End Function

    Public Shared Function GetCachedString756() As String
        Return NameOf(GetCachedString756)
    End Function

    Public Shared Function GetCachedString757() As String
        Return NameOf(GetCachedString757)
    End Function

    Public Shared Function GetCachedString758() As String
        Return NameOf(GetCachedString758)
    End Function

    Public Shared Function GetCachedString759() As String
        Return NameOf(GetCachedString759)
    End Function

    Public Shared Function GetCachedString760() As String
        Return NameOf(GetCachedString760)
    End Function

    Public Shared Function GetCachedString761() As String
        Return NameOf(GetCachedString761)
    End Function

    Public Shared Function GetCachedString762() As String
        Return NameOf(GetCachedString762)
    End Function

    Public Shared Function GetCachedString763() As String
        Return NameOf(GetCachedString763)
    End Function

    Public Shared Function GetCachedString764() As String
        Return NameOf(GetCachedString764)
    End Function

    Public Shared Function GetCachedString765() As String
        Return NameOf(GetCachedString765)
    End Function

    Public Shared Function GetCachedString766() As String
        Return NameOf(GetCachedString766)
    End Function

    Public Shared Function GetCachedString767() As String
        Return NameOf(GetCachedString767)
    End Function

    Public Shared Function GetCachedString768() As String
        Return NameOf(GetCachedString768)
    End Function

    Public Shared Function GetCachedString769() As String
        Return NameOf(GetCachedString769)
    End Function

    Public Shared Function GetCachedString770() As String
        Return NameOf(GetCachedString770)
    End Function

    Public Shared Function GetCachedString771() As String
        Return NameOf(GetCachedString771)
    End Function

    Public Shared Function GetCachedString772() As String
        Return NameOf(GetCachedString772)
    End Function

    Public Shared Function GetCachedString773() As String
        Return NameOf(GetCachedString773)
    End Function

    Public Shared Function GetCachedString774() As String
        Return NameOf(GetCachedString774)
    End Function

    Public Shared Function GetCachedString775() As String
        Return NameOf(GetCachedString775)
    End Function

    Public Shared Function GetCachedString776() As String
        Return NameOf(GetCachedString776)
    End Function

    Public Shared Function GetCachedString777() As String
        Return NameOf(GetCachedString777)
    End Function

    Public Shared Function GetCachedString778() As String
        Return NameOf(GetCachedString778)
    End Function

    Public Shared Function GetCachedString779() As String
        Return NameOf(GetCachedString779)
    End Function

    Public Shared Function GetCachedString780() As String
        Return NameOf(GetCachedString780)
    End Function

    Public Shared Function GetCachedString781() As String
        Return NameOf(GetCachedString781)
    End Function

    Public Shared Function GetCachedString782() As String
        Return NameOf(GetCachedString782)
    End Function

    Public Shared Function GetCachedString783() As String
        Return NameOf(GetCachedString783)
    End Function

    Public Shared Function GetCachedString784() As String
        Return NameOf(GetCachedString784)
    End Function

    Public Shared Function GetCachedString785() As String
        Return NameOf(GetCachedString785)
    End Function

    Public Shared Function GetCachedString786() As String
        Return NameOf(GetCachedString786)
    End Function

    Public Shared Function GetCachedString787() As String
        Return NameOf(GetCachedString787)
    End Function

    Public Shared Function GetCachedString788() As String
        Return NameOf(GetCachedString788)
    End Function

    Public Shared Function GetCachedString789() As String
        Return NameOf(GetCachedString789)
    End Function

    Public Shared Function GetCachedString790() As String
        Return NameOf(GetCachedString790)
    End Function

    Public Shared Function GetCachedString791() As String
        Return NameOf(GetCachedString791)
    End Function

    Public Shared Function GetCachedString792() As String
        Return NameOf(GetCachedString792)
    End Function

    Public Shared Function GetCachedString793() As String
        Return NameOf(GetCachedString793)
    End Function

    Public Shared Function GetCachedString794() As String
        Return NameOf(GetCachedString794)
    End Function

    Public Shared Function GetCachedString795() As String
        Return NameOf(GetCachedString795)
    End Function

    Public Shared Function GetCachedString796() As String
        Return NameOf(GetCachedString796)
    End Function

    Public Shared Function GetCachedString797() As String
        Return NameOf(GetCachedString797)
    End Function

    Public Shared Function GetCachedString798() As String
        Return NameOf(GetCachedString798)
    End Function

    Public Shared Function GetCachedString799() As String
        Return NameOf(GetCachedString799)
    End Function

    Public Shared Function GetCachedString800() As String
        Return NameOf(GetCachedString800)
    End Function

    Public Shared Function GetCachedString801() As String
        Return NameOf(GetCachedString801)
    End Function

    Public Shared Function GetCachedString802() As String
        Return NameOf(GetCachedString802)
    End Function

    Public Shared Function GetCachedString803() As String
        Return NameOf(GetCachedString803)
    End Function

    Public Shared Function GetCachedString804() As String
        Return NameOf(GetCachedString804)
    End Function

    Public Shared Function GetCachedString805() As String
        Return NameOf(GetCachedString805)
    End Function

    Public Shared Function GetCachedString806() As String
        Return NameOf(GetCachedString806)
    End Function

    Public Shared Function GetCachedString807() As String
        Return NameOf(GetCachedString807)
    End Function

    Public Shared Function GetCachedString808() As String
        Return NameOf(GetCachedString808)
    End Function

    Public Shared Function GetCachedString809() As String
        Return NameOf(GetCachedString809)
    End Function

    Public Shared Function GetCachedString810() As String
        Return NameOf(GetCachedString810)
    End Function

    Public Shared Function GetCachedString811() As String
        Return NameOf(GetCachedString811)
    End Function

    Public Shared Function GetCachedString812() As String
        Return NameOf(GetCachedString812)
    End Function

    Public Shared Function GetCachedString813() As String
        Return NameOf(GetCachedString813)
    End Function

    Public Shared Function GetCachedString814() As String
        Return NameOf(GetCachedString814)
    End Function

    Public Shared Function GetCachedString815() As String
        Return NameOf(GetCachedString815)
    End Function

    Public Shared Function GetCachedString816() As String
        Return NameOf(GetCachedString816)
    End Function

    Public Shared Function GetCachedString817() As String
        Return NameOf(GetCachedString817)
    End Function

    Public Shared Function GetCachedString818() As String
        Return NameOf(GetCachedString818)
    End Function

    Public Shared Function GetCachedString819() As String
        Return NameOf(GetCachedString819)
    End Function

    Public Shared Function GetCachedString820() As String
        Return NameOf(GetCachedString820)
    End Function

    Public Shared Function GetCachedString821() As String
        Return NameOf(GetCachedString821)
    End Function

    Public Shared Function GetCachedString822() As String
        Return NameOf(GetCachedString822)
    End Function

    Public Shared Function GetCachedString823() As String
        Return NameOf(GetCachedString823)
    End Function

    Public Shared Function GetCachedString824() As String
        Return NameOf(GetCachedString824)
    End Function

    Public Shared Function GetCachedString825() As String
        Return NameOf(GetCachedString825)
    End Function

    Public Shared Function GetCachedString826() As String
        Return NameOf(GetCachedString826)
    End Function

    Public Shared Function GetCachedString827() As String
        Return NameOf(GetCachedString827)
    End Function

    Public Shared Function GetCachedString828() As String
        Return NameOf(GetCachedString828)
    End Function

    Public Shared Function GetCachedString829() As String
        Return NameOf(GetCachedString829)
    End Function

    Public Shared Function GetCachedString830() As String
        Return NameOf(GetCachedString830)
    End Function

    Public Shared Function GetCachedString831() As String
        Return NameOf(GetCachedString831)
    End Function

    Public Shared Function GetCachedString832() As String
        Return NameOf(GetCachedString832)
    End Function

    Public Shared Function GetCachedString833() As String
        Return NameOf(GetCachedString833)
    End Function

    Public Shared Function GetCachedString834() As String
        Return NameOf(GetCachedString834)
    End Function

    Public Shared Function GetCachedString835() As String
        Return NameOf(GetCachedString835)
    End Function

    Public Shared Function GetCachedString836() As String
        Return NameOf(GetCachedString836)
    End Function

    Public Shared Function GetCachedString837() As String
        Return NameOf(GetCachedString837)
    End Function

    Public Shared Function GetCachedString838() As String
        Return NameOf(GetCachedString838)
    End Function

    Public Shared Function GetCachedString839() As String
        Return NameOf(GetCachedString839)
    End Function

    Public Shared Function GetCachedString840() As String
        Return NameOf(GetCachedString840)
    End Function

    Public Shared Function GetCachedString841() As String
        Return NameOf(GetCachedString841)
    End Function

    Public Shared Function GetCachedString842() As String
        Return NameOf(GetCachedString842)
    End Function

    Public Shared Function GetCachedString843() As String
        Return NameOf(GetCachedString843)
    End Function

    Public Shared Function GetCachedString844() As String
        Return NameOf(GetCachedString844)
    End Function

    Public Shared Function GetCachedString845() As String
        Return NameOf(GetCachedString845)
    End Function

    Public Shared Function GetCachedString846() As String
        Return NameOf(GetCachedString846)
    End Function

    Public Shared Function GetCachedString847() As String
        Return NameOf(GetCachedString847)
    End Function

    Public Shared Function GetCachedString848() As String
        Return NameOf(GetCachedString848)
    End Function

    Public Shared Function GetCachedString849() As String
        Return NameOf(GetCachedString849)
    End Function

    Public Shared Function GetCachedString850() As String
        Return NameOf(GetCachedString850)
    End Function

    Public Shared Function GetCachedString851() As String
        Return NameOf(GetCachedString851)
    End Function

    Public Shared Function GetCachedString852() As String
        Return NameOf(GetCachedString852)
    End Function

    Public Shared Function GetCachedString853() As String
        Return NameOf(GetCachedString853)
    End Function

    Public Shared Function GetCachedString854() As String
        Return NameOf(GetCachedString854)
    End Function

    Public Shared Function GetCachedString855() As String
        Return NameOf(GetCachedString855)
    End Function

    Public Shared Function GetCachedString856() As String
        Return NameOf(GetCachedString856)
    End Function

    Public Shared Function GetCachedString857() As String
        Return NameOf(GetCachedString857) & "|*.pdf"
    End Function

    Public Shared Function GetCachedString858() As String
        Return NameOf(GetCachedString858)
    End Function

    Public Shared Function GetCachedString859() As String
        Return NameOf(GetCachedString859)
    End Function

    Public Shared Function GetCachedString860() As String
        Return NameOf(GetCachedString860)
    End Function

    Public Shared Function GetCachedString861() As String
        Return NameOf(GetCachedString861)
    End Function

    Public Shared Function GetCachedString862() As String
        Return NameOf(GetCachedString862)
    End Function

    Public Shared Function GetCachedString863() As String
        Return NameOf(GetCachedString863)
    End Function

    Public Shared Function GetCachedString864() As String
        Return NameOf(GetCachedString864)
    End Function

    Public Shared Function GetCachedString865() As String
        Return NameOf(GetCachedString865)
    End Function

    Public Shared Function GetCachedString866() As String
        Return NameOf(GetCachedString866)
    End Function

    Public Shared Function GetCachedString867() As String
        Return NameOf(GetCachedString867)
    End Function

    Public Shared Function GetCachedString868() As String
        Return NameOf(GetCachedString868)
    End Function

    Public Shared Function GetCachedString869() As String
        Return NameOf(GetCachedString869)
    End Function

    Public Shared Function GetCachedString870() As String
        Return NameOf(GetCachedString870)
    End Function

    Public Shared Function GetCachedString871() As String
        Return NameOf(GetCachedString871)
    End Function

    Public Shared Function GetCachedString872() As String
        Return NameOf(GetCachedString872)
    End Function

    Public Shared Function GetCachedString873() As String
        Return NameOf(GetCachedString873)
    End Function

    Public Shared Function GetCachedString874() As String
        Return NameOf(GetCachedString874)
    End Function

    Public Shared Function GetCachedString875() As String
        Return NameOf(GetCachedString875)
    End Function

    Public Shared Function GetCachedString876() As String
        Return NameOf(GetCachedString876)
    End Function

    Public Shared Function GetCachedString877() As String
        Return NameOf(GetCachedString877)
    End Function

    Public Shared Function GetCachedString878() As String
        Return NameOf(GetCachedString878)
    End Function

    Public Shared Function GetCachedString879() As String
        Return NameOf(GetCachedString879)
    End Function

    Public Shared Function GetCachedString880() As String
        Return NameOf(GetCachedString880)
    End Function

    Public Shared Function GetCachedString881() As String
        Return NameOf(GetCachedString881)
    End Function

    Public Shared Function GetCachedString882() As String
        Return NameOf(GetCachedString882)
    End Function

    Public Shared Function GetCachedString883() As String
        Return NameOf(GetCachedString883)
    End Function

    Public Shared Function GetCachedString884() As String
        Return NameOf(GetCachedString884)
    End Function

    Public Shared Function GetCachedString885() As String
        Return NameOf(GetCachedString885)
    End Function

    Public Shared Function GetCachedString886() As String
        Return NameOf(GetCachedString886)
    End Function

    Public Shared Function GetCachedString887() As String
        Return NameOf(GetCachedString887)
    End Function

    Public Shared Function GetCachedString888() As String
        Return NameOf(GetCachedString888)
    End Function

    Public Shared Function GetCachedString889() As String
        Return NameOf(GetCachedString889)
    End Function

    Public Shared Function GetCachedString890() As String
        Return NameOf(GetCachedString890)
    End Function

    Public Shared Function GetCachedString891() As String
        Return NameOf(GetCachedString891)
    End Function

    Public Shared Function GetCachedString892() As String
        Return NameOf(GetCachedString892)
    End Function

    Public Shared Function GetCachedString893() As String
        Return NameOf(GetCachedString893)
    End Function

    Public Shared Function GetCachedString894() As String
        Return NameOf(GetCachedString894)
    End Function

    Public Shared Function GetCachedString895() As String
        Return NameOf(GetCachedString895)
    End Function

    Public Shared Function GetCachedString896() As String
        Return NameOf(GetCachedString896)
    End Function

    Public Shared Function GetCachedString897() As String
        Return NameOf(GetCachedString897)
    End Function

    Public Shared Function GetCachedString898() As String
        Return NameOf(GetCachedString898)
    End Function

    Public Shared Function GetCachedString899() As String
        Return NameOf(GetCachedString899)
    End Function

    Public Shared Function GetCachedString900() As String
        Return NameOf(GetCachedString900)
    End Function

    Public Shared Function GetCachedString901() As String
        Return NameOf(GetCachedString901)
    End Function

    Public Shared Function GetCachedString902() As String
        Return NameOf(GetCachedString902)
    End Function

    Public Shared Function GetCachedString903() As String
        Return NameOf(GetCachedString903)
    End Function

    Public Shared Function GetCachedString904() As String
        Return NameOf(GetCachedString904)
    End Function

    Public Shared Function GetCachedString905() As String
        Return NameOf(GetCachedString905)
    End Function

    Public Shared Function GetCachedString906() As String
        Return NameOf(GetCachedString906)
    End Function

    Public Shared Function GetCachedString907() As String
        Return NameOf(GetCachedString907)
    End Function

    Public Shared Function GetCachedString908() As String
        Return NameOf(GetCachedString908)
    End Function

    Public Shared Function GetCachedString909() As String
        Return NameOf(GetCachedString909)
    End Function

    Public Shared Function GetCachedString910() As String
        Return NameOf(GetCachedString910)
    End Function

    Public Shared Function GetCachedString911() As String
        Return NameOf(GetCachedString911)
    End Function

    Public Shared Function GetCachedString912() As String
        Return NameOf(GetCachedString912)
    End Function

    Public Shared Function GetCachedString913() As String
        Return NameOf(GetCachedString913)
    End Function

    Public Shared Function GetCachedString914() As String
        Return NameOf(GetCachedString914)
    End Function

    Public Shared Function GetCachedString915() As String
        Return NameOf(GetCachedString915)
    End Function

    Public Shared Function GetCachedString916() As String
        Return NameOf(GetCachedString916)
    End Function

    Public Shared Function GetCachedString917() As String
        Return NameOf(GetCachedString917)
    End Function

    Public Shared Function GetCachedString918() As String
        Return NameOf(GetCachedString918)
    End Function

    Public Shared Function GetCachedString919() As String
        Return NameOf(GetCachedString919)
    End Function

    Public Shared Function GetCachedString920() As String
        Return NameOf(GetCachedString920)
    End Function

    Public Shared Function GetCachedString921() As String
        Return NameOf(GetCachedString921)
    End Function

    Public Shared Function GetCachedString922() As String
        Return NameOf(GetCachedString922)
    End Function

    Public Shared Function GetCachedString923() As String
        Return NameOf(GetCachedString923)
    End Function

    Public Shared Function GetCachedString924() As String
        Return NameOf(GetCachedString924)
    End Function

    Public Shared Function GetCachedString925() As String
        Return NameOf(GetCachedString925)
    End Function

    Public Shared Function GetCachedString926() As String
        Return NameOf(GetCachedString926)
    End Function

    Public Shared Function GetCachedString927() As String
        Return NameOf(GetCachedString927)
    End Function

    Public Shared Function GetCachedString928() As String
        Return NameOf(GetCachedString928)
    End Function

    Public Shared Function GetCachedString929() As String
        Return NameOf(GetCachedString929)
    End Function

    Public Shared Function GetCachedString930() As String
        Return NameOf(GetCachedString930)
    End Function

    Public Shared Function GetCachedString931() As String
        Return NameOf(GetCachedString931)
    End Function

    Public Shared Function GetCachedString932() As String
        Return NameOf(GetCachedString932)
    End Function

    Public Shared Function GetCachedString933() As String
        Return NameOf(GetCachedString933)
    End Function

    Public Shared Function GetCachedString934() As String
        Return NameOf(GetCachedString934)
    End Function

    Public Shared Function GetCachedString935() As String
        Return NameOf(GetCachedString935)
    End Function

    Public Shared Function GetCachedString936() As String
        Return NameOf(GetCachedString936)
    End Function

    Public Shared Function GetCachedString937() As String
        Return NameOf(GetCachedString937)
    End Function

    Public Shared Function GetCachedString938() As String
        Return NameOf(GetCachedString938)
    End Function

    Public Shared Function GetCachedString939() As String
        Return NameOf(GetCachedString939)
    End Function

    Public Shared Function GetCachedString940() As String
        Return NameOf(GetCachedString940)
    End Function

    Public Shared Function GetCachedString941() As String
        Return NameOf(GetCachedString941)
    End Function

    Public Shared Function GetCachedString942() As String
        Return NameOf(GetCachedString942)
    End Function

    Public Shared Function GetCachedString943() As String
        Return NameOf(GetCachedString943)
    End Function

    Public Shared Function GetCachedString944() As String
        Return NameOf(GetCachedString944)
    End Function

    Public Shared Function GetCachedString945() As String
        Return NameOf(GetCachedString945)
    End Function

    Public Shared Function GetCachedString946() As String
        Return NameOf(GetCachedString946)
    End Function

    Public Shared Function GetCachedString947() As String
        Return NameOf(GetCachedString947)
    End Function

    Public Shared Function GetCachedString948() As String
        Return NameOf(GetCachedString948)
    End Function

    Public Shared Function GetCachedString949() As String
        Return NameOf(GetCachedString949)
    End Function

    Public Shared Function GetCachedString950() As String
        Return NameOf(GetCachedString950)
    End Function

    Public Shared Function GetCachedString951() As String
        Return NameOf(GetCachedString951)
    End Function

    Public Shared Function GetCachedString952() As String
        Return NameOf(GetCachedString952)
    End Function

    Public Shared Function GetCachedString953() As String
        Return NameOf(GetCachedString953)
    End Function

    Public Shared Function GetCachedString954() As String
        Return NameOf(GetCachedString954)
    End Function

    Public Shared Function GetCachedString955() As String
        Return NameOf(GetCachedString955)
    End Function

    Public Shared Function GetCachedString956() As String
        Return NameOf(GetCachedString956)
    End Function

    Public Shared Function GetCachedString957() As String
        Return NameOf(GetCachedString957)
    End Function

    Public Shared Function GetCachedString958() As String
        Return NameOf(GetCachedString958)
    End Function

    Public Shared Function GetCachedString959() As String
        Return NameOf(GetCachedString959)
    End Function

    Public Shared Function GetCachedString960() As String
        Return NameOf(GetCachedString960)
    End Function

    Public Shared Function GetCachedString961() As String
        Return NameOf(GetCachedString961) & " {0}"
    End Function

    Public Shared Function GetCachedString962() As String
        Return NameOf(GetCachedString962)
    End Function

    Public Shared Function GetCachedString963() As String
        Return NameOf(GetCachedString963)
    End Function

    Public Shared Function GetCachedString964() As String
        Return NameOf(GetCachedString964)
    End Function

    Public Shared Function GetCachedString965() As String
        Return NameOf(GetCachedString965) & " {0}"
    End Function

    Public Shared Function GetCachedString966() As String
        Return NameOf(GetCachedString966)
    End Function

    Public Shared Function GetCachedString967() As String
        Return NameOf(GetCachedString967)
    End Function

    Public Shared Function GetCachedString968() As String
        Return NameOf(GetCachedString968)
    End Function

    Public Shared Function GetCachedString969() As String
        Return NameOf(GetCachedString969) & " {0}"
    End Function

    Public Shared Function GetCachedString970() As String
        Return NameOf(GetCachedString970)
    End Function

    Public Shared Function GetCachedString971() As String
        Return NameOf(GetCachedString971)
    End Function

    Public Shared Function GetCachedString972() As String
        Return NameOf(GetCachedString972)
    End Function

    Public Shared Function GetCachedString973() As String
        Return NameOf(GetCachedString973) & " {0}"
    End Function

    Public Shared Function GetCachedString974() As String
        Return NameOf(GetCachedString974)
    End Function

    Public Shared Function GetCachedString975() As String
        Return NameOf(GetCachedString975)
    End Function

    Public Shared Function GetCachedString976() As String
        Return NameOf(GetCachedString976)
    End Function

    Public Shared Function GetCachedString977() As String
        Return NameOf(GetCachedString977)
    End Function

    Public Shared Function GetCachedString978() As String
        Return NameOf(GetCachedString978)
    End Function

    Public Shared Function GetCachedString979() As String
        Return NameOf(GetCachedString979)
    End Function

    Public Shared Function GetCachedString980() As String
        Return NameOf(GetCachedString980)
    End Function

    Public Shared Function GetCachedString981() As String
        Return NameOf(GetCachedString981)
    End Function

    Public Shared Function GetCachedString982() As String
        Return NameOf(GetCachedString982)
    End Function

    Public Shared Function GetCachedString983() As String
        Return NameOf(GetCachedString983)
    End Function

    Public Shared Function GetCachedString984() As String
        Return NameOf(GetCachedString984)
    End Function

    Public Shared Function GetCachedString985() As String
        Return NameOf(GetCachedString985)
    End Function

    Public Shared Function GetCachedString986() As String
        Return NameOf(GetCachedString986)
    End Function

    Public Shared Function GetCachedString1026() As String
        Return "d"
    End Function

    Public Shared Function GetCachedString1032() As String
        Return NameOf(GetCachedString1032)
    End Function

    Public Shared Function GetCachedString1042() As String
        Return NameOf(GetCachedString1042)
    End Function

    Public Shared Function GetCachedString1054() As String
        Return NameOf(GetCachedString1054)
    End Function

    Public Shared Function GetCachedString1055() As String
        Return NameOf(GetCachedString1055)
    End Function

    Public Shared Function CachedString1060() As String
        Return ControlChars.Cr
    End Function

    Public Shared Function CachedString1066() As String
        Return NameOf(CachedString1066)
    End Function

    Public Shared Function CachedString1067() As String
        Return NameOf(CachedString1067)
    End Function

    Public Shared Function CachedString1068() As String
        Return "1"
    End Function

    Public Shared Function CachedString1069() As String
        Return NameOf(CachedString1069).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1070() As String
        Return NameOf(CachedString1070).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1071() As String
        Return NameOf(CachedString1071).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1072() As String
        Return NameOf(CachedString1072).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1073() As String
        Return NameOf(CachedString1073).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1074() As String
        Return NameOf(CachedString1074).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1075() As String
        Return NameOf(CachedString1075).ToLowerInvariant()
    End Function

    Public Shared Function CachedString1130() As String
        Return "|"
    End Function

    Public Shared Function CachedString1132() As String
        Return ControlChars.Lf
    End Function

    Public Shared Function CachedString1147() As String
        Return aG() & "|" & NameOf(CachedString1147)
    End Function

    Public Shared Function CachedString1148() As String
        Return ag2() & "|" & NameOf(CachedString1148)
    End Function

    Public Shared Function CachedString1149() As String
        Return aH() & "|" & NameOf(CachedString1149)
    End Function

    Public Shared Function CachedString1150() As String
        Return ah2() & "|" & NameOf(CachedString1150)
    End Function

    Public Shared Function CachedString1151() As String
        Return aI() & "|" & NameOf(CachedString1151)
    End Function

    Public Shared Function CachedString1152() As String
        Return ai2() & "|" & NameOf(CachedString1152)
    End Function

    Public Shared Function CachedString1153() As String
        Return aJ() & "|" & NameOf(CachedString1153)
    End Function

    Public Shared Function CachedString1154() As String
        Return aj2() & "|" & NameOf(CachedString1154)
    End Function

    Public Shared Function CachedString1196() As String
        Return ControlChars.CrLf
    End Function

    Public Shared Function GetCachedString1660() As String
        Return NameOf(GetCachedString1660)
    End Function

    Public Shared Function GetCachedString1661() As String
        Return NameOf(GetCachedString1661)
    End Function

    Public Shared Function GetCachedString1662() As String
        Return NameOf(GetCachedString1662)
    End Function

    Public Shared Function GetCachedString1663() As String
        Return NameOf(GetCachedString1663)
    End Function

    Public Shared Function GetCachedString1664() As String
        Return NameOf(GetCachedString1664)
    End Function

    Public Shared Function GetCachedString1665() As String
        Return NameOf(GetCachedString1665)
    End Function

    Public Shared Function CachedString1952() As String
        Return NameOf(CachedString1952)
    End Function

    Public Shared Function CachedString1953() As String
        Return "^" & GetCachedString4171() & "\s*(\d+)$"
    End Function

    Public Shared Function CachedString1954() As String
        Return NameOf(CachedString1954)
    End Function

    Public Shared Function CachedString1955() As String
        Return NameOf(CachedString1955)
    End Function

    Public Shared Function CachedString1956() As String
        Return NameOf(CachedString1956)
    End Function

    Public Shared Function CachedString1957() As String
        Return NameOf(CachedString1957)
    End Function

    Public Shared Function CachedString1958() As String
        Return NameOf(CachedString1958)
    End Function

    Public Shared Function CachedString1959() As String
        Return NameOf(CachedString1959)
    End Function

    Public Shared Function CachedString1960() As String
        Return NameOf(CachedString1960)
    End Function

    Public Shared Function CachedString1961() As String
        Return NameOf(CachedString1961)
    End Function

    Public Shared Function CachedString1962() As String
        Return NameOf(CachedString1962)
    End Function

    Public Shared Function CachedString1963() As String
        Return NameOf(CachedString1963)
    End Function

    Public Shared Function CachedString1964() As String
        Return NameOf(CachedString1964)
    End Function

    Public Shared Function CachedString1965() As String
        Return NameOf(CachedString1965)
    End Function

    Public Shared Function CachedString1966() As String
        Return NameOf(CachedString1966)
    End Function

    Public Shared Function CachedString1967() As String
        Return NameOf(CachedString1967)
    End Function

    Public Shared Function CachedString1968() As String
        Return NameOf(CachedString1968)
    End Function

    Public Shared Function CachedString1969() As String
        Return NameOf(CachedString1969)
    End Function

    Public Shared Function CachedString1970() As String
        Return NameOf(CachedString1970)
    End Function

    Public Shared Function CachedString1971() As String
        Return NameOf(CachedString1971)
    End Function

    Public Shared Function CachedString1972() As String
        Return NameOf(CachedString1972)
    End Function

    Public Shared Function CachedString1973() As String
        Return NameOf(CachedString1973)
    End Function

    Public Shared Function CachedString1974() As String
        Return NameOf(CachedString1974)
    End Function

    Public Shared Function CachedString1975() As String
        Return NameOf(CachedString1975)
    End Function

    Public Shared Function CachedString1976() As String
        Return NameOf(CachedString1976)
    End Function

    Public Shared Function CachedString1977() As String
        Return NameOf(CachedString1977)
    End Function

    Public Shared Function CachedString1978() As String
        Return NameOf(CachedString1978)
    End Function

    Public Shared Function CachedString1979() As String
        Return NameOf(CachedString1979)
    End Function

    Public Shared Function CachedString1980() As String
        Return NameOf(CachedString1980)
    End Function

    Public Shared Function CachedString1981() As String
        Return NameOf(CachedString1981)
    End Function

    Public Shared Function CachedString1982() As String
        Return NameOf(CachedString1982)
    End Function

    Public Shared Function CachedString1983() As String
        Return NameOf(CachedString1983)
    End Function

    Public Shared Function CachedString1984() As String
        Return NameOf(CachedString1984)
    End Function

    Public Shared Function CachedString1985() As String
        Return NameOf(CachedString1985)
    End Function

    Public Shared Function CachedString1986() As String
        Return NameOf(CachedString1986)
    End Function

    Public Shared Function CachedString1987() As String
        Return NameOf(CachedString1987)
    End Function

    Public Shared Function CachedString1988() As String
        Return NameOf(CachedString1988)
    End Function

    Public Shared Function CachedString1989() As String
        Return NameOf(CachedString1989)
    End Function

    Public Shared Function CachedString1990() As String
        Return NameOf(CachedString1990)
    End Function

    Public Shared Function CachedString1991() As String
        Return NameOf(CachedString1991)
    End Function

    Public Shared Function CachedString1992() As String
        Return NameOf(CachedString1992)
    End Function

    Public Shared Function CachedString1993() As String
        Return NameOf(CachedString1993)
    End Function

    Public Shared Function CachedString1994() As String
        Return NameOf(CachedString1994)
    End Function

    Public Shared Function CachedString1995() As String
        Return NameOf(CachedString1995)
    End Function

    Public Shared Function CachedString1996() As String
        Return NameOf(CachedString1996)
    End Function

    Public Shared Function CachedString1997() As String
        Return NameOf(CachedString1997)
    End Function

    Public Shared Function CachedString1998() As String
        Return NameOf(CachedString1998)
    End Function

    Public Shared Function CachedString1999() As String
        Return NameOf(CachedString1999)
    End Function

    Public Shared Function CachedString2000() As String
        Return NameOf(CachedString2000)
    End Function

    Public Shared Function CachedString2001() As String
        Return NameOf(CachedString2001)
    End Function

    Public Shared Function CachedString2002() As String
        Return NameOf(CachedString2002)
    End Function

    Public Shared Function CachedString2003() As String
        Return NameOf(CachedString2003)
    End Function

    Public Shared Function CachedString2004() As String
        Return NameOf(CachedString2004)
    End Function

    Public Shared Function CachedString2005() As String
        Return NameOf(CachedString2005)
    End Function

    Public Shared Function CachedString2006() As String
        Return NameOf(CachedString2006)
    End Function

    Public Shared Function CachedString2007() As String
        Return NameOf(CachedString2007)
    End Function

    Public Shared Function CachedString2008() As String
        Return NameOf(CachedString2008)
    End Function

    Public Shared Function CachedString2009() As String
        Return NameOf(CachedString2009)
    End Function

    Public Shared Function CachedString2010() As String
        Return NameOf(CachedString2010)
    End Function

    Public Shared Function CachedString2011() As String
        Return NameOf(CachedString2011)
    End Function

    Public Shared Function CachedString2012() As String
        Return NameOf(CachedString2012)
    End Function

    Public Shared Function CachedString2013() As String
        Return NameOf(CachedString2013)
    End Function

    Public Shared Function CachedString2014() As String
        Return NameOf(CachedString2014)
    End Function

    Public Shared Function CachedString2015() As String
        Return NameOf(CachedString2015)
    End Function

    Public Shared Function CachedString2016() As String
        Return NameOf(CachedString2016)
    End Function

    Public Shared Function CachedString2017() As String
        Return NameOf(CachedString2017)
    End Function

    Public Shared Function CachedString2018() As String
        Return NameOf(CachedString2018)
    End Function

    Public Shared Function CachedString2019() As String
        Return NameOf(CachedString2019)
    End Function

    Public Shared Function CachedString2020() As String
        Return NameOf(CachedString2020)
    End Function

    Public Shared Function CachedString2021() As String
        Return NameOf(CachedString2021)
    End Function

    Public Shared Function CachedString2022() As String
        Return NameOf(CachedString2022)
    End Function

    Public Shared Function CachedString2023() As String
        Return NameOf(CachedString2023)
    End Function

    Public Shared Function CachedString2024() As String
        Return NameOf(CachedString2024)
    End Function

    Public Shared Function CachedString2025() As String
        Return NameOf(CachedString2025)
    End Function

    Public Shared Function CachedString2026() As String
        Return NameOf(CachedString2026)
    End Function

    Public Shared Function CachedString2027() As String
        Return NameOf(CachedString2027)
    End Function

    Public Shared Function CachedString2028() As String
        Return NameOf(CachedString2028)
    End Function

    Public Shared Function CachedString2029() As String
        Return NameOf(CachedString2029)
    End Function

    Public Shared Function CachedString2030() As String
        Return NameOf(CachedString2030)
    End Function

    Public Shared Function CachedString2031() As String
        Return NameOf(CachedString2031)
    End Function

    Public Shared Function CachedString2032() As String
        Return NameOf(CachedString2032)
    End Function

    Public Shared Function CachedString2033() As String
        Return NameOf(CachedString2033)
    End Function

    Public Shared Function CachedString2034() As String
        Return NameOf(CachedString2034)
    End Function

    Public Shared Function CachedString2035() As String
        Return NameOf(CachedString2035)
    End Function

    Public Shared Function CachedString2036() As String
        Return NameOf(CachedString2036)
    End Function

    Public Shared Function CachedString2037() As String
        Return NameOf(CachedString2037)
    End Function

    Public Shared Function CachedString2038() As String
        Return NameOf(CachedString2038)
    End Function

    Public Shared Function CachedString2039() As String
        Return NameOf(CachedString2039)
    End Function

    Public Shared Function CachedString2040() As String
        Return NameOf(CachedString2040)
    End Function

    Public Shared Function CachedString2041() As String
        Return NameOf(CachedString2041)
    End Function

    Public Shared Function CachedString2042() As String
        Return NameOf(CachedString2042)
    End Function

    Public Shared Function CachedString2043() As String
        Return NameOf(CachedString2043)
    End Function

    Public Shared Function CachedString2044() As String
        Return NameOf(CachedString2044)
    End Function

    Public Shared Function CachedString2045() As String
        Return NameOf(CachedString2045)
    End Function

    Public Shared Function CachedString2046() As String
        Return NameOf(CachedString2046)
    End Function

    Public Shared Function CachedString2047() As String
        Return NameOf(CachedString2047)
    End Function

    Public Shared Function CachedString2048() As String
        Return NameOf(CachedString2048)
    End Function

    Public Shared Function CachedString2049() As String
        Return NameOf(CachedString2049)
    End Function

    Public Shared Function CachedString2050() As String
        Return NameOf(CachedString2050)
    End Function

    Public Shared Function CachedString2051() As String
        Return NameOf(CachedString2051)
    End Function

    Public Shared Function CachedString2052() As String
        Return NameOf(CachedString2052)
    End Function

    Public Shared Function CachedString2053() As String
        Return NameOf(CachedString2053)
    End Function

    Public Shared Function CachedString2054() As String
        Return NameOf(CachedString2054)
    End Function

    Public Shared Function CachedString2055() As String
        Return NameOf(CachedString2055)
    End Function

    Public Shared Function CachedString2056() As String
        Return NameOf(CachedString2056)
    End Function

    Public Shared Function CachedString2057() As String
        Return NameOf(CachedString2057)
    End Function

    Public Shared Function CachedString2058() As String
        Return NameOf(CachedString2058)
    End Function

    Public Shared Function CachedString2059() As String
        Return NameOf(CachedString2059)
    End Function

    Public Shared Function CachedString2060() As String
        Return NameOf(CachedString2060)
    End Function

    Public Shared Function CachedString2061() As String
        Return NameOf(CachedString2061)
    End Function

    Public Shared Function CachedString2062() As String
        Return NameOf(CachedString2062)
    End Function

    Public Shared Function CachedString2063() As String
        Return NameOf(CachedString2063)
    End Function

    Public Shared Function CachedString2064() As String
        Return NameOf(CachedString2064)
    End Function

    Public Shared Function CachedString2065() As String
        Return NameOf(CachedString2065)
    End Function

    Public Shared Function CachedString2066() As String
        Return NameOf(CachedString2066)
    End Function

    Public Shared Function CachedString2067() As String
        Return NameOf(CachedString2067)
    End Function

    Public Shared Function CachedString2068() As String
        Return NameOf(CachedString2068)
    End Function

    Public Shared Function CachedString2069() As String
        Return NameOf(CachedString2069)
    End Function

    Public Shared Function CachedString2070() As String
        Return NameOf(CachedString2070)
    End Function

    Public Shared Function CachedString2071() As String
        Return NameOf(CachedString2071)
    End Function

    Public Shared Function CachedString2072() As String
        Return NameOf(CachedString2072)
    End Function

    Public Shared Function CachedString2073() As String
        Return NameOf(CachedString2073)
    End Function

    Public Shared Function CachedString2074() As String
        Return NameOf(CachedString2074)
    End Function

    Public Shared Function CachedString2075() As String
        Return NameOf(CachedString2075)
    End Function

    Public Shared Function CachedString2076() As String
        Return NameOf(CachedString2076)
    End Function

    Public Shared Function CachedString2077() As String
        Return NameOf(CachedString2077)
    End Function

    Public Shared Function CachedString2078() As String
        Return NameOf(CachedString2078)
    End Function

    Public Shared Function CachedString2079() As String
        Return NameOf(CachedString2079)
    End Function

    Public Shared Function CachedString2080() As String
        Return NameOf(CachedString2080)
    End Function

    Public Shared Function CachedString2081() As String
        Return NameOf(CachedString2081)
    End Function

    Public Shared Function CachedString2082() As String
        Return NameOf(CachedString2082)
    End Function

    Public Shared Function CachedString2083() As String
        Return NameOf(CachedString2083)
    End Function

    Public Shared Function CachedString2084() As String
        Return NameOf(CachedString2084)
    End Function

    Public Shared Function CachedString2085() As String
        Return NameOf(CachedString2085)
    End Function

    Public Shared Function CachedString2086() As String
        Return NameOf(CachedString2086)
    End Function

    Public Shared Function CachedString2087() As String
        Return NameOf(CachedString2087)
    End Function

    Public Shared Function CachedString2088() As String
        Return NameOf(CachedString2088)
    End Function

    Public Shared Function CachedString2089() As String
        Return NameOf(CachedString2089)
    End Function

    Public Shared Function CachedString2090() As String
        Return NameOf(CachedString2090)
    End Function

    Public Shared Function CachedString2091() As String
        Return NameOf(CachedString2091)
    End Function

    Public Shared Function CachedString2092() As String
        Return NameOf(CachedString2092)
    End Function

    Public Shared Function CachedString2093() As String
        Return NameOf(CachedString2093)
    End Function

    Public Shared Function CachedString2094() As String
        Return NameOf(CachedString2094)
    End Function

    Public Shared Function CachedString2095() As String
        Return NameOf(CachedString2095)
    End Function

    Public Shared Function CachedString2096() As String
        Return NameOf(CachedString2096)
    End Function

    Public Shared Function CachedString2097() As String
        Return NameOf(CachedString2097)
    End Function

    Public Shared Function CachedString2098() As String
        Return NameOf(CachedString2098)
    End Function

    Public Shared Function CachedString2099() As String
        Return NameOf(CachedString2099)
    End Function

    Public Shared Function CachedString2100() As String
        Return NameOf(CachedString2100)
    End Function

    Public Shared Function CachedString2101() As String
        Return NameOf(CachedString2101)
    End Function

    Public Shared Function CachedString2102() As String
        Return NameOf(CachedString2102)
    End Function

    Public Shared Function CachedString2103() As String
        Return NameOf(CachedString2103)
    End Function

    Public Shared Function CachedString2104() As String
        Return NameOf(CachedString2104)
    End Function

    Public Shared Function CachedString2105() As String
        Return NameOf(CachedString2105)
    End Function

    Public Shared Function CachedString2106() As String
        Return NameOf(CachedString2106)
    End Function

    Public Shared Function CachedString2107() As String
        Return NameOf(CachedString2107)
    End Function

    Public Shared Function CachedString2108() As String
        Return NameOf(CachedString2108)
    End Function

    Public Shared Function CachedString2109() As String
        Return NameOf(CachedString2109)
    End Function

    Public Shared Function CachedString2110() As String
        Return NameOf(CachedString2110)
    End Function

    Public Shared Function CachedString2111() As String
        Return NameOf(CachedString2111)
    End Function

    Public Shared Function CachedString2112() As String
        Return NameOf(CachedString2112)
    End Function

    Public Shared Function CachedString2113() As String
        Return NameOf(CachedString2113)
    End Function

    Public Shared Function CachedString2114() As String
        Return NameOf(CachedString2114)
    End Function

    Public Shared Function CachedString2115() As String
        Return NameOf(CachedString2115)
    End Function

    Public Shared Function CachedString2116() As String
        Return NameOf(CachedString2116)
    End Function

    Public Shared Function CachedString2117() As String
        Return NameOf(CachedString2117)
    End Function

    Public Shared Function CachedString2118() As String
        Return NameOf(CachedString2118)
    End Function

    Public Shared Function CachedString2119() As String
        Return NameOf(CachedString2119)
    End Function

    Public Shared Function CachedString2120() As String
        Return NameOf(CachedString2120)
    End Function

    Public Shared Function CachedString2121() As String
        Return NameOf(CachedString2121)
    End Function

    Public Shared Function CachedString2122() As String
        Return NameOf(CachedString2122)
    End Function

    Public Shared Function CachedString2123() As String
        Return NameOf(CachedString2123)
    End Function

    Public Shared Function CachedString2124() As String
        Return NameOf(CachedString2124)
    End Function

    Public Shared Function CachedString2125() As String
        Return NameOf(CachedString2125)
    End Function

    Public Shared Function CachedString2126() As String
        Return NameOf(CachedString2126)
    End Function

    Public Shared Function CachedString2127() As String
        Return NameOf(CachedString2127)
    End Function

    Public Shared Function CachedString2128() As String
        Return NameOf(CachedString2128)
    End Function

    Public Shared Function CachedString2129() As String
        Return NameOf(CachedString2129)
    End Function

    Public Shared Function CachedString2130() As String
        Return NameOf(CachedString2130)
    End Function

    Public Shared Function CachedString2131() As String
        Return NameOf(CachedString2131)
    End Function

    Public Shared Function CachedString2132() As String
        Return NameOf(CachedString2132)
    End Function

    Public Shared Function CachedString2133() As String
        Return NameOf(CachedString2133)
    End Function

    Public Shared Function CachedString2134() As String
        Return NameOf(CachedString2134)
    End Function

    Public Shared Function CachedString2135() As String
        Return NameOf(CachedString2135)
    End Function

    Public Shared Function CachedString2136() As String
        Return NameOf(CachedString2136)
    End Function

    Public Shared Function CachedString2137() As String
        Return NameOf(CachedString2137)
    End Function

    Public Shared Function CachedString2138() As String
        Return NameOf(CachedString2138)
    End Function

    Public Shared Function CachedString2139() As String
        Return NameOf(CachedString2139)
    End Function

    Public Shared Function CachedString2140() As String
        Return NameOf(CachedString2140)
    End Function

    Public Shared Function CachedString2141() As String
        Return NameOf(CachedString2141)
    End Function

    Public Shared Function CachedString2142() As String
        Return NameOf(CachedString2142)
    End Function

    Public Shared Function CachedString2143() As String
        Return NameOf(CachedString2143)
    End Function

    Public Shared Function CachedString2144() As String
        Return NameOf(CachedString2144)
    End Function

    Public Shared Function CachedString2145() As String
        Return NameOf(CachedString2145)
    End Function

    Public Shared Function CachedString2146() As String
        Return NameOf(CachedString2146)
    End Function

    Public Shared Function CachedString2147() As String
        Return NameOf(CachedString2147)
    End Function

    Public Shared Function CachedString2148() As String
        Return NameOf(CachedString2148)
    End Function

    Public Shared Function CachedString2149() As String
        Return NameOf(CachedString2149)
    End Function

    Public Shared Function CachedString2150() As String
        Return NameOf(CachedString2150)
    End Function

    Public Shared Function CachedString2151() As String
        Return NameOf(CachedString2151)
    End Function

    Public Shared Function CachedString2152() As String
        Return NameOf(CachedString2152)
    End Function

    Public Shared Function CachedString2153() As String
        Return NameOf(CachedString2153)
    End Function

    Public Shared Function CachedString2154() As String
        Return NameOf(CachedString2154)
    End Function

    Public Shared Function CachedString2155() As String
        Return NameOf(CachedString2155)
    End Function

    Public Shared Function CachedString2156() As String
        Return NameOf(CachedString2156)
    End Function

    Public Shared Function CachedString2157() As String
        Return NameOf(CachedString2157)
    End Function

    Public Shared Function CachedString2158() As String
        Return NameOf(CachedString2158)
    End Function

    Public Shared Function CachedString2159() As String
        Return NameOf(CachedString2159)
    End Function

    Public Shared Function CachedString2160() As String
        Return NameOf(CachedString2160)
    End Function

    Public Shared Function CachedString2161() As String
        Return NameOf(CachedString2161)
    End Function

    Public Shared Function CachedString2162() As String
        Return NameOf(CachedString2162)
    End Function

    Public Shared Function CachedString2163() As String
        Return NameOf(CachedString2163)
    End Function

    Public Shared Function CachedString2164() As String
        Return NameOf(CachedString2164)
    End Function

    Public Shared Function CachedString2165() As String
        Return NameOf(CachedString2165)
    End Function

    Public Shared Function CachedString2166() As String
        Return NameOf(CachedString2166)
    End Function

    Public Shared Function CachedString2167() As String
        Return NameOf(CachedString2167)
    End Function

    Public Shared Function CachedString2168() As String
        Return NameOf(CachedString2168)
    End Function

    Public Shared Function CachedString2169() As String
        Return NameOf(CachedString2169)
    End Function

    Public Shared Function CachedString2170() As String
        Return NameOf(CachedString2170)
    End Function

    Public Shared Function CachedString2171() As String
        Return NameOf(CachedString2171)
    End Function

    Public Shared Function CachedString2172() As String
        Return NameOf(CachedString2172)
    End Function

    Public Shared Function CachedString2173() As String
        Return NameOf(CachedString2173)
    End Function

    Public Shared Function CachedString2174() As String
        Return NameOf(CachedString2174)
    End Function

    Public Shared Function CachedString2175() As String
        Return NameOf(CachedString2175)
    End Function

    Public Shared Function CachedString2176() As String
        Return NameOf(CachedString2176)
    End Function

    Public Shared Function CachedString2177() As String
        Return NameOf(CachedString2177)
    End Function

    Public Shared Function CachedString2178() As String
        Return NameOf(CachedString2178)
    End Function

    Public Shared Function CachedString2179() As String
        Return NameOf(CachedString2179)
    End Function

    Public Shared Function CachedString2180() As String
        Return NameOf(CachedString2180)
    End Function

    Public Shared Function CachedString2181() As String
        Return NameOf(CachedString2181)
    End Function

    Public Shared Function CachedString2182() As String
        Return NameOf(CachedString2182)
    End Function

    Public Shared Function CachedString2183() As String
        Return NameOf(CachedString2183)
    End Function

    Public Shared Function CachedString2184() As String
        Return NameOf(CachedString2184)
    End Function

    Public Shared Function CachedString2185() As String
        Return NameOf(CachedString2185)
    End Function

    Public Shared Function CachedString2186() As String
        Return NameOf(CachedString2186)
    End Function

    Public Shared Function CachedString2187() As String
        Return NameOf(CachedString2187)
    End Function

    Public Shared Function CachedString2188() As String
        Return NameOf(CachedString2188)
    End Function

    Public Shared Function CachedString2189() As String
        Return NameOf(CachedString2189)
    End Function

    Public Shared Function CachedString2190() As String
        Return NameOf(CachedString2190)
    End Function

    Public Shared Function CachedString2191() As String
        Return NameOf(CachedString2191)
    End Function

    Public Shared Function CachedString2192() As String
        Return NameOf(CachedString2192)
    End Function

    Public Shared Function CachedString2193() As String
        Return NameOf(CachedString2193)
    End Function

    Public Shared Function CachedString2194() As String
        Return NameOf(CachedString2194)
    End Function

    Public Shared Function CachedString2195() As String
        Return NameOf(CachedString2195)
    End Function

    Public Shared Function CachedString2196() As String
        Return NameOf(CachedString2196)
    End Function

    Public Shared Function CachedString2197() As String
        Return NameOf(CachedString2197)
    End Function

    Public Shared Function CachedString2198() As String
        Return NameOf(CachedString2198)
    End Function

    Public Shared Function CachedString2199() As String
        Return NameOf(CachedString2199)
    End Function

    Public Shared Function CachedString2200() As String
        Return NameOf(CachedString2200)
    End Function

    Public Shared Function CachedString2201() As String
        Return NameOf(CachedString2201)
    End Function

    Public Shared Function CachedString2202() As String
        Return NameOf(CachedString2202)
    End Function

    Public Shared Function CachedString2203() As String
        Return NameOf(CachedString2203)
    End Function

    Public Shared Function CachedString2204() As String
        Return NameOf(CachedString2204)
    End Function

    Public Shared Function CachedString2205() As String
        Return NameOf(CachedString2205)
    End Function

    Public Shared Function CachedString2206() As String
        Return NameOf(CachedString2206)
    End Function

    Public Shared Function CachedString2207() As String
        Return NameOf(CachedString2207)
    End Function

    Public Shared Function CachedString2208() As String
        Return NameOf(CachedString2208)
    End Function

    Public Shared Function CachedString2209() As String
        Return NameOf(CachedString2209)
    End Function

    Public Shared Function CachedString2210() As String
        Return NameOf(CachedString2210)
    End Function

    Public Shared Function CachedString2211() As String
        Return NameOf(CachedString2211)
    End Function

    Public Shared Function CachedString2212() As String
        Return NameOf(CachedString2212)
    End Function

    Public Shared Function CachedString2213() As String
        Return NameOf(CachedString2213)
    End Function

    Public Shared Function CachedString2214() As String
        Return NameOf(CachedString2214)
    End Function

    Public Shared Function CachedString2215() As String
        Return NameOf(CachedString2215)
    End Function

    Public Shared Function CachedString2216() As String
        Return NameOf(CachedString2216)
    End Function

    Public Shared Function CachedString2217() As String
        Return NameOf(CachedString2217)
    End Function

    Public Shared Function CachedString2218() As String
        Return NameOf(CachedString2218)
    End Function

    Public Shared Function CachedString2219() As String
        Return NameOf(CachedString2219)
    End Function

    Public Shared Function CachedString2220() As String
        Return NameOf(CachedString2220)
    End Function

    Public Shared Function CachedString2221() As String
        Return NameOf(CachedString2221)
    End Function

    Public Shared Function CachedString2222() As String
        Return NameOf(CachedString2222)
    End Function

    Public Shared Function CachedString2223() As String
        Return NameOf(CachedString2223)
    End Function

    Public Shared Function CachedString2224() As String
        Return NameOf(CachedString2224)
    End Function

    Public Shared Function CachedString2225() As String
        Return NameOf(CachedString2225)
    End Function

    Public Shared Function CachedString2226() As String
        Return NameOf(CachedString2226)
    End Function

    Public Shared Function CachedString2227() As String
        Return NameOf(CachedString2227)
    End Function

    Public Shared Function CachedString2228() As String
        Return NameOf(CachedString2228)
    End Function

    Public Shared Function CachedString2229() As String
        Return NameOf(CachedString2229)
    End Function

    Public Shared Function CachedString2230() As String
        Return NameOf(CachedString2230)
    End Function

    Public Shared Function CachedString2231() As String
        Return NameOf(CachedString2231)
    End Function

    Public Shared Function CachedString2232() As String
        Return NameOf(CachedString2232)
    End Function

    Public Shared Function CachedString2233() As String
        Return NameOf(CachedString2233)
    End Function

    Public Shared Function CachedString2234() As String
        Return NameOf(CachedString2234)
    End Function

    Public Shared Function CachedString2235() As String
        Return NameOf(CachedString2235)
    End Function

    Public Shared Function CachedString2236() As String
        Return NameOf(CachedString2236)
    End Function

    Public Shared Function CachedString2237() As String
        Return NameOf(CachedString2237)
    End Function

    Public Shared Function CachedString2238() As String
        Return NameOf(CachedString2238)
    End Function

    Public Shared Function CachedString2239() As String
        Return NameOf(CachedString2239)
    End Function

    Public Shared Function CachedString2240() As String
        Return NameOf(CachedString2240)
    End Function

    Public Shared Function CachedString2241() As String
        Return NameOf(CachedString2241)
    End Function

    Public Shared Function CachedString2242() As String
        Return NameOf(CachedString2242)
    End Function

    Public Shared Function CachedString2243() As String
        Return NameOf(CachedString2243)
    End Function

    Public Shared Function CachedString2244() As String
        Return NameOf(CachedString2244)
    End Function

    Public Shared Function CachedString2245() As String
        Return NameOf(CachedString2245)
    End Function

    Public Shared Function CachedString2246() As String
        Return NameOf(CachedString2246)
    End Function

    Public Shared Function CachedString2247() As String
        Return NameOf(CachedString2247)
    End Function

    Public Shared Function CachedString2248() As String
        Return NameOf(CachedString2248)
    End Function

    Public Shared Function CachedString2249() As String
        Return NameOf(CachedString2249)
    End Function

    Public Shared Function CachedString2250() As String
        Return NameOf(CachedString2250)
    End Function

    Public Shared Function CachedString2251() As String
        Return NameOf(CachedString2251)
    End Function

    Public Shared Function CachedString2252() As String
        Return NameOf(CachedString2252)
    End Function

    Public Shared Function CachedString2253() As String
        Return NameOf(CachedString2253)
    End Function

    Public Shared Function CachedString2254() As String
        Return NameOf(CachedString2254)
    End Function

    Public Shared Function CachedString2255() As String
        Return NameOf(CachedString2255)
    End Function

    Public Shared Function CachedString2256() As String
        Return NameOf(CachedString2256)
    End Function

    Public Shared Function CachedString2257() As String
        Return NameOf(CachedString2257)
    End Function

    Public Shared Function CachedString2258() As String
        Return NameOf(CachedString2258)
    End Function

    Public Shared Function CachedString2259() As String
        Return NameOf(CachedString2259)
    End Function

    Public Shared Function CachedString2260() As String
        Return NameOf(CachedString2260)
    End Function

    Public Shared Function CachedString2261() As String
        Return NameOf(CachedString2261)
    End Function

    Public Shared Function CachedString2262() As String
        Return NameOf(CachedString2262)
    End Function

    Public Shared Function CachedString2263() As String
        Return NameOf(CachedString2263)
    End Function

    Public Shared Function CachedString2264() As String
        Return NameOf(CachedString2264)
    End Function

    Public Shared Function CachedString2265() As String
        Return NameOf(CachedString2265)
    End Function

    Public Shared Function CachedString2266() As String
        Return NameOf(CachedString2266)
    End Function

    Public Shared Function CachedString2267() As String
        Return NameOf(CachedString2267)
    End Function

    Public Shared Function CachedString2268() As String
        Return NameOf(CachedString2268)
    End Function

    Public Shared Function CachedString2269() As String
        Return NameOf(CachedString2269)
    End Function

    Public Shared Function CachedString2270() As String
        Return NameOf(CachedString2270)
    End Function

    Public Shared Function CachedString2271() As String
        Return NameOf(CachedString2271)
    End Function

    Public Shared Function CachedString2272() As String
        Return NameOf(CachedString2272)
    End Function

    Public Shared Function CachedString2273() As String
        Return NameOf(CachedString2273)
    End Function

    Public Shared Function CachedString2274() As String
        Return NameOf(CachedString2274)
    End Function

    Public Shared Function CachedString2275() As String
        Return NameOf(CachedString2275)
    End Function

    Public Shared Function CachedString2276() As String
        Return NameOf(CachedString2276)
    End Function

    Public Shared Function CachedString2277() As String
        Return NameOf(CachedString2277)
    End Function

    Public Shared Function CachedString2278() As String
        Return NameOf(CachedString2278)
    End Function

    Public Shared Function CachedString2279() As String
        Return NameOf(CachedString2279)
    End Function

    Public Shared Function CachedString2280() As String
        Return NameOf(CachedString2280)
    End Function

    Public Shared Function CachedString2281() As String
        Return NameOf(CachedString2281)
    End Function

    Public Shared Function CachedString2282() As String
        Return NameOf(CachedString2282)
    End Function

    Public Shared Function CachedString2283() As String
        Return NameOf(CachedString2283)
    End Function

    Public Shared Function CachedString2284() As String
        Return NameOf(CachedString2284)
    End Function

    Public Shared Function CachedString2285() As String
        Return NameOf(CachedString2285)
    End Function

    Public Shared Function CachedString2286() As String
        Return NameOf(CachedString2286)
    End Function

    Public Shared Function CachedString2287() As String
        Return NameOf(CachedString2287)
    End Function

    Public Shared Function CachedString2288() As String
        Return NameOf(CachedString2288)
    End Function

    Public Shared Function CachedString2289() As String
        Return NameOf(CachedString2289)
    End Function

    Public Shared Function CachedString2290() As String
        Return NameOf(CachedString2290)
    End Function

    Public Shared Function CachedString2291() As String
        Return NameOf(CachedString2291)
    End Function

    Public Shared Function CachedString2292() As String
        Return NameOf(CachedString2292)
    End Function

    Public Shared Function CachedString2293() As String
        Return NameOf(CachedString2293)
    End Function

    Public Shared Function CachedString2294() As String
        Return NameOf(CachedString2294)
    End Function

    Public Shared Function CachedString2295() As String
        Return NameOf(CachedString2295)
    End Function

    Public Shared Function CachedString2296() As String
        Return NameOf(CachedString2296)
    End Function

    Public Shared Function CachedString2297() As String
        Return NameOf(CachedString2297)
    End Function

    Public Shared Function CachedString2298() As String
        Return NameOf(CachedString2298)
    End Function

    Public Shared Function CachedString2299() As String
        Return NameOf(CachedString2299)
    End Function

    Public Shared Function CachedString2300() As String
        Return NameOf(CachedString2300)
    End Function

    Public Shared Function CachedString2301() As String
        Return NameOf(CachedString2301)
    End Function

    Public Shared Function CachedString2302() As String
        Return NameOf(CachedString2302)
    End Function

    Public Shared Function CachedString2303() As String
        Return NameOf(CachedString2303)
    End Function

    Public Shared Function CachedString2304() As String
        Return NameOf(CachedString2304)
    End Function

    Public Shared Function CachedString2305() As String
        Return NameOf(CachedString2305)
    End Function

    Public Shared Function CachedString2306() As String
        Return NameOf(CachedString2306)
    End Function

    Public Shared Function CachedString2307() As String
        Return NameOf(CachedString2307)
    End Function

    Public Shared Function CachedString2308() As String
        Return NameOf(CachedString2308)
    End Function

    Public Shared Function CachedString2309() As String
        Return NameOf(CachedString2309)
    End Function

    Public Shared Function CachedString2310() As String
        Return NameOf(CachedString2310)
    End Function

    Public Shared Function CachedString2311() As String
        Return NameOf(CachedString2311)
    End Function

    Public Shared Function CachedString2312() As String
        Return NameOf(CachedString2312)
    End Function

    Public Shared Function CachedString2313() As String
        Return NameOf(CachedString2313)
    End Function

    Public Shared Function CachedString2314() As String
        Return NameOf(CachedString2314)
    End Function

    Public Shared Function CachedString2315() As String
        Return NameOf(CachedString2315)
    End Function

    Public Shared Function CachedString2316() As String
        Return NameOf(CachedString2316)
    End Function

    Public Shared Function CachedString2317() As String
        Return NameOf(CachedString2317)
    End Function

    Public Shared Function CachedString2318() As String
        Return "count"
    End Function

    Public Shared Function CachedString2319() As String
        Return NameOf(CachedString2319)
    End Function

    Public Shared Function CachedString2320() As String
        Return NameOf(CachedString2320)
    End Function

    Public Shared Function CachedString2321() As String
        Return NameOf(CachedString2321)
    End Function

    Public Shared Function CachedString2322() As String
        Return NameOf(CachedString2322)
    End Function

    Public Shared Function CachedString2323() As String
        Return "dimension"
    End Function

    Public Shared Function CachedString2324() As String
        Return NameOf(CachedString2324)
    End Function

    Public Shared Function CachedString2325() As String
        Return NameOf(CachedString2325)
    End Function

    Public Shared Function CachedString2326() As String
        Return NameOf(CachedString2326)
    End Function

    Public Shared Function CachedString2327() As String
        Return NameOf(CachedString2327)
    End Function

    Public Shared Function CachedString2328() As String
        Return NameOf(CachedString2328)
    End Function

    Public Shared Function CachedString2329() As String
        Return NameOf(CachedString2329)
    End Function

    Public Shared Function CachedString2330() As String
        Return NameOf(CachedString2330)
    End Function

    Public Shared Function CachedString2331() As String
        Return NameOf(CachedString2331)
    End Function

    Public Shared Function CachedString2332() As String
        Return NameOf(CachedString2332)
    End Function

    Public Shared Function CachedString2333() As String
        Return NameOf(CachedString2333)
    End Function

    Public Shared Function CachedString2334() As String
        Return NameOf(CachedString2334)
    End Function

    Public Shared Function CachedString2335() As String
        Return NameOf(CachedString2335)
    End Function

    Public Shared Function CachedString2336() As String
        Return NameOf(CachedString2336)
    End Function

    Public Shared Function CachedString2337() As String
        Return NameOf(CachedString2337)
    End Function

    Public Shared Function CachedString2338() As String
        Return NameOf(CachedString2338)
    End Function

    Public Shared Function CachedString2339() As String
        Return NameOf(CachedString2339)
    End Function

    Public Shared Function CachedString2340() As String
        Return NameOf(CachedString2340)
    End Function

    Public Shared Function CachedString2341() As String
        Return NameOf(CachedString2341)
    End Function

    Public Shared Function CachedString2342() As String
        Return NameOf(CachedString2342)
    End Function

    Public Shared Function CachedString2343() As String
        Return NameOf(CachedString2343)
    End Function

    Public Shared Function CachedString2344() As String
        Return NameOf(CachedString2344)
    End Function

    Public Shared Function CachedString2345() As String
        Return NameOf(CachedString2345)
    End Function

    Public Shared Function CachedString2346() As String
        Return NameOf(CachedString2346)
    End Function

    Public Shared Function CachedString2347() As String
        Return NameOf(CachedString2347)
    End Function

    Public Shared Function CachedString2348() As String
        Return NameOf(CachedString2348)
    End Function

    Public Shared Function CachedString2349() As String
        Return NameOf(CachedString2349)
    End Function

    Public Shared Function CachedString2350() As String
        Return NameOf(CachedString2350)
    End Function

    Public Shared Function CachedString2351() As String
        Return NameOf(CachedString2351)
    End Function

    Public Shared Function CachedString2352() As String
        Return NameOf(CachedString2352)
    End Function

    Public Shared Function CachedString2353() As String
        Return NameOf(CachedString2353)
    End Function

    Public Shared Function CachedString2354() As String
        Return NameOf(CachedString2354)
    End Function

    Public Shared Function CachedString2355() As String
        Return NameOf(CachedString2355)
    End Function

    Public Shared Function CachedString2356() As String
        Return NameOf(CachedString2356)
    End Function

    Public Shared Function CachedString2357() As String
        Return NameOf(CachedString2357)
    End Function

    Public Shared Function CachedString2358() As String
        Return NameOf(CachedString2358)
    End Function

    Public Shared Function CachedString2359() As String
        Return NameOf(CachedString2359)
    End Function

    Public Shared Function CachedString2360() As String
        Return NameOf(CachedString2360)
    End Function

    Public Shared Function CachedString2361() As String
        Return NameOf(CachedString2361)
    End Function

    Public Shared Function CachedString2362() As String
        Return NameOf(CachedString2362)
    End Function

    Public Shared Function CachedString2363() As String
        Return NameOf(CachedString2363)
    End Function

    Public Shared Function CachedString2364() As String
        Return NameOf(CachedString2364)
    End Function

    Public Shared Function CachedString2365() As String
        Return NameOf(CachedString2365)
    End Function

    Public Shared Function CachedString2366() As String
        Return NameOf(CachedString2366)
    End Function

    Public Shared Function CachedString2367() As String
        Return NameOf(CachedString2367)
    End Function

    Public Shared Function CachedString2368() As String
        Return NameOf(CachedString2368)
    End Function

    Public Shared Function CachedString2369() As String
        Return NameOf(CachedString2369)
    End Function

    Public Shared Function CachedString2370() As String
        Return NameOf(CachedString2370)
    End Function

    Public Shared Function CachedString2371() As String
        Return NameOf(CachedString2371)
    End Function

    Public Shared Function CachedString2372() As String
        Return NameOf(CachedString2372)
    End Function

    Public Shared Function CachedString2373() As String
        Return NameOf(CachedString2373)
    End Function

    Public Shared Function CachedString2374() As String
        Return NameOf(CachedString2374)
    End Function

    Public Shared Function CachedString2375() As String
        Return NameOf(CachedString2375)
    End Function

    Public Shared Function CachedString2376() As String
        Return NameOf(CachedString2376)
    End Function

    Public Shared Function CachedString2377() As String
        Return NameOf(CachedString2377)
    End Function

    Public Shared Function CachedString2378() As String
        Return NameOf(CachedString2378)
    End Function

    Public Shared Function CachedString2379() As String
        Return NameOf(CachedString2379)
    End Function

    Public Shared Function CachedString2380() As String
        Return NameOf(CachedString2380)
    End Function

    Public Shared Function CachedString2381() As String
        Return NameOf(CachedString2381)
    End Function

    Public Shared Function CachedString2382() As String
        Return NameOf(CachedString2382)
    End Function

    Public Shared Function CachedString2383() As String
        Return NameOf(CachedString2383)
    End Function

    Public Shared Function CachedString2384() As String
        Return NameOf(CachedString2384)
    End Function

    Public Shared Function CachedString2385() As String
        Return NameOf(CachedString2385)
    End Function

    Public Shared Function CachedString2386() As String
        Return NameOf(CachedString2386)
    End Function

    Public Shared Function CachedString2387() As String
        Return NameOf(CachedString2387)
    End Function

    Public Shared Function CachedString2388() As String
        Return NameOf(CachedString2388)
    End Function

    Public Shared Function CachedString2389() As String
        Return NameOf(CachedString2389)
    End Function

    Public Shared Function CachedString2390() As String
        Return NameOf(CachedString2390)
    End Function

    Public Shared Function CachedString2391() As String
        Return NameOf(CachedString2391)
    End Function

    Public Shared Function CachedString2392() As String
        Return NameOf(CachedString2392)
    End Function

    Public Shared Function CachedString2393() As String
        Return NameOf(CachedString2393)
    End Function

    Public Shared Function CachedString2394() As String
        Return NameOf(CachedString2394)
    End Function

    Public Shared Function CachedString2395() As String
        Return NameOf(CachedString2395)
    End Function

    Public Shared Function CachedString2396() As String
        Return NameOf(CachedString2396)
    End Function

    Public Shared Function CachedString2397() As String
        Return NameOf(CachedString2397)
    End Function

    Public Shared Function CachedString2398() As String
        Return NameOf(CachedString2398)
    End Function

    Public Shared Function CachedString2399() As String
        Return NameOf(CachedString2399)
    End Function

    Public Shared Function CachedString2400() As String
        Return NameOf(CachedString2400)
    End Function

    Public Shared Function CachedString2401() As String
        Return NameOf(CachedString2401)
    End Function

    Public Shared Function CachedString2402() As String
        Return NameOf(CachedString2402)
    End Function

    Public Shared Function CachedString3069() As String
        Return NameOf(CachedString3069)
    End Function

    Public Shared Function CachedString3070() As String
        Return NameOf(CachedString3070)
    End Function

    Public Shared Function CachedString3071() As String
        Return NameOf(CachedString3071)
    End Function

    Public Shared Function CachedString3072() As String
        Return NameOf(CachedString3072)
    End Function

    Public Shared Function CachedString3073() As String
        Return NameOf(CachedString3073)
    End Function

    Public Shared Function CachedString3074() As String
        Return NameOf(CachedString3074)
    End Function

    Public Shared Function CachedString3075() As String
        Return NameOf(CachedString3075)
    End Function

    Public Shared Function CachedString3076() As String
        Return NameOf(CachedString3076)
    End Function

    Public Shared Function CachedString3077() As String
        Return NameOf(CachedString3077)
    End Function

    Public Shared Function CachedString3078() As String
        Return NameOf(CachedString3078)
    End Function

    Public Shared Function CachedString3079() As String
        Return NameOf(CachedString3079)
    End Function

    Public Shared Function CachedString3080() As String
        Return NameOf(CachedString3080)
    End Function

    Public Shared Function CachedString3081() As String
        Return NameOf(CachedString3081)
    End Function

    Public Shared Function CachedString3082() As String
        Return NameOf(CachedString3082)
    End Function

    Public Shared Function CachedString3083() As String
        Return NameOf(CachedString3083)
    End Function

    Public Shared Function CachedString3084() As String
        Return NameOf(CachedString3084)
    End Function

    Public Shared Function CachedString3085() As String
        Return NameOf(CachedString3085)
    End Function

    Public Shared Function CachedString3086() As String
        Return NameOf(CachedString3086)
    End Function

    Public Shared Function CachedString3087() As String
        Return NameOf(CachedString3087)
    End Function

    Public Shared Function CachedString3088() As String
        Return NameOf(CachedString3088)
    End Function

    Public Shared Function CachedString3089() As String
        Return NameOf(CachedString3089)
    End Function

    Public Shared Function CachedString3090() As String
        Return NameOf(CachedString3090)
    End Function

    Public Shared Function CachedString3091() As String
        Return NameOf(CachedString3091)
    End Function

    Public Shared Function CachedString3092() As String
        Return NameOf(CachedString3092)
    End Function

    Public Shared Function CachedString3093() As String
        Return NameOf(CachedString3093)
    End Function

    Public Shared Function CachedString3094() As String
        Return NameOf(CachedString3094)
    End Function

    Public Shared Function CachedString3095() As String
        Return NameOf(CachedString3095)
    End Function

    Public Shared Function CachedString3096() As String
        Return NameOf(CachedString3096)
    End Function

    Public Shared Function CachedString3097() As String
        Return NameOf(CachedString3097)
    End Function

    Public Shared Function CachedString3098() As String
        Return NameOf(CachedString3098)
    End Function

    Public Shared Function CachedString3099() As String
        Return NameOf(CachedString3099)
    End Function

    Public Shared Function CachedString3100() As String
        Return NameOf(CachedString3100)
    End Function

    Public Shared Function CachedString3101() As String
        Return NameOf(CachedString3101)
    End Function

    Public Shared Function CachedString3102() As String
        Return NameOf(CachedString3102)
    End Function

    Public Shared Function CachedString3103() As String
        Return NameOf(CachedString3103)
    End Function

    Public Shared Function CachedString3104() As String
        Return NameOf(CachedString3104)
    End Function

    Public Shared Function CachedString3105() As String
        Return NameOf(CachedString3105)
    End Function

    Public Shared Function CachedString3106() As String
        Return NameOf(CachedString3106)
    End Function

    Public Shared Function CachedString3107() As String
        Return NameOf(CachedString3107)
    End Function

    Public Shared Function CachedString3108() As String
        Return NameOf(CachedString3108)
    End Function

    Public Shared Function CachedString3109() As String
        Return NameOf(CachedString3109)
    End Function

    Public Shared Function CachedString3110() As String
        Return NameOf(CachedString3110)
    End Function

    Public Shared Function CachedString3111() As String
        Return NameOf(CachedString3111)
    End Function

    Public Shared Function CachedString3112() As String
        Return NameOf(CachedString3112)
    End Function

    Public Shared Function CachedString3113() As String
        Return NameOf(CachedString3113)
    End Function

    Public Shared Function CachedString3114() As String
        Return NameOf(CachedString3114)
    End Function

    Public Shared Function CachedString3115() As String
        Return NameOf(CachedString3115)
    End Function

    Public Shared Function CachedString3116() As String
        Return NameOf(CachedString3116)
    End Function

    Public Shared Function CachedString3117() As String
        Return NameOf(CachedString3117)
    End Function

    Public Shared Function CachedString3118() As String
        Return NameOf(CachedString3118)
    End Function

    Public Shared Function CachedString3119() As String
        Return NameOf(CachedString3119)
    End Function

    Public Shared Function CachedString3120() As String
        Return NameOf(CachedString3120)
    End Function

    Public Shared Function CachedString3121() As String
        Return NameOf(CachedString3121)
    End Function

    Public Shared Function CachedString3122() As String
        Return NameOf(CachedString3122)
    End Function

    Public Shared Function CachedString3123() As String
        Return NameOf(CachedString3123)
    End Function

    Public Shared Function CachedString3124() As String
        Return NameOf(CachedString3124)
    End Function

    Public Shared Function CachedString3125() As String
        Return NameOf(CachedString3125)
    End Function

    Public Shared Function CachedString3126() As String
        Return NameOf(CachedString3126)
    End Function

    Public Shared Function CachedString3127() As String
        Return NameOf(CachedString3127)
    End Function

    Public Shared Function CachedString3128() As String
        Return NameOf(CachedString3128)
    End Function

    Public Shared Function CachedString3129() As String
        Return NameOf(CachedString3129)
    End Function

    Public Shared Function CachedString3130() As String
        Return NameOf(CachedString3130)
    End Function

    Public Shared Function CachedString3131() As String
        Return NameOf(CachedString3131)
    End Function

    Public Shared Function CachedString3132() As String
        Return NameOf(CachedString3132)
    End Function

    Public Shared Function CachedString3133() As String
        Return NameOf(CachedString3133)
    End Function

    Public Shared Function CachedString3134() As String
        Return NameOf(CachedString3134)
    End Function

    Public Shared Function CachedString3135() As String
        Return NameOf(CachedString3135)
    End Function

    Public Shared Function CachedString3136() As String
        Return NameOf(CachedString3136)
    End Function

    Public Shared Function CachedString3137() As String
        Return NameOf(CachedString3137)
    End Function

    Public Shared Function CachedString3138() As String
        Return NameOf(CachedString3138)
    End Function

    Public Shared Function CachedString3139() As String
        Return NameOf(CachedString3139)
    End Function

    Public Shared Function CachedString3140() As String
        Return NameOf(CachedString3140)
    End Function

    Public Shared Function CachedString3141() As String
        Return NameOf(CachedString3141)
    End Function

    Public Shared Function CachedString3142() As String
        Return NameOf(CachedString3142)
    End Function

    Public Shared Function CachedString3143() As String
        Return NameOf(CachedString3143)
    End Function

    Public Shared Function CachedString3144() As String
        Return NameOf(CachedString3144)
    End Function

    Public Shared Function CachedString3145() As String
        Return NameOf(CachedString3145)
    End Function

    Public Shared Function CachedString3146() As String
        Return NameOf(CachedString3146)
    End Function

    Public Shared Function CachedString3147() As String
        Return NameOf(CachedString3147)
    End Function

    Public Shared Function CachedString3148() As String
        Return NameOf(CachedString3148)
    End Function

    Public Shared Function CachedString3149() As String
        Return NameOf(CachedString3149)
    End Function

    Public Shared Function CachedString3150() As String
        Return NameOf(CachedString3150)
    End Function

    Public Shared Function CachedString3151() As String
        Return NameOf(CachedString3151)
    End Function

    Public Shared Function CachedString3152() As String
        Return NameOf(CachedString3152)
    End Function

    Public Shared Function CachedString3153() As String
        Return NameOf(CachedString3153)
    End Function

    Public Shared Function CachedString3154() As String
        Return NameOf(CachedString3154)
    End Function

    Public Shared Function CachedString3155() As String
        Return NameOf(CachedString3155)
    End Function

    Public Shared Function CachedString3156() As String
        Return NameOf(CachedString3156)
    End Function

    Public Shared Function CachedString3157() As String
        Return NameOf(CachedString3157)
    End Function

    Public Shared Function CachedString3158() As String
        Return NameOf(CachedString3158)
    End Function

    Public Shared Function CachedString3159() As String
        Return NameOf(CachedString3159)
    End Function

    Public Shared Function CachedString3160() As String
        Return NameOf(CachedString3160)
    End Function

    Public Shared Function CachedString3161() As String
        Return NameOf(CachedString3161)
    End Function

    Public Shared Function CachedString3162() As String
        Return NameOf(CachedString3162)
    End Function

    Public Shared Function CachedString3163() As String
        Return NameOf(CachedString3163)
    End Function

    Public Shared Function CachedString3164() As String
        Return NameOf(CachedString3164)
    End Function

    Public Shared Function CachedString3165() As String
        Return NameOf(CachedString3165)
    End Function

    Public Shared Function CachedString3166() As String
        Return NameOf(CachedString3166)
    End Function

    Public Shared Function CachedString3167() As String
        Return NameOf(CachedString3167)
    End Function

    Public Shared Function CachedString3168() As String
        Return NameOf(CachedString3168)
    End Function

    Public Shared Function CachedString3169() As String
        Return NameOf(CachedString3169)
    End Function

    Public Shared Function CachedString3170() As String
        Return NameOf(CachedString3170)
    End Function

    Public Shared Function CachedString3171() As String
        Return NameOf(CachedString3171)
    End Function

    Public Shared Function CachedString3172() As String
        Return NameOf(CachedString3172)
    End Function

    Public Shared Function CachedString3173() As String
        Return NameOf(CachedString3173)
    End Function

    Public Shared Function CachedString3174() As String
        Return NameOf(CachedString3174)
    End Function

    Public Shared Function CachedString3175() As String
        Return NameOf(CachedString3175)
    End Function

    Public Shared Function CachedString3176() As String
        Return NameOf(CachedString3176)
    End Function

    Public Shared Function CachedString3177() As String
        Return NameOf(CachedString3177)
    End Function

    Public Shared Function CachedString3178() As String
        Return NameOf(CachedString3178)
    End Function

    Public Shared Function CachedString3179() As String
        Return NameOf(CachedString3179)
    End Function

    Public Shared Function CachedString3180() As String
        Return NameOf(CachedString3180)
    End Function

    Public Shared Function CachedString3181() As String
        Return NameOf(CachedString3181)
    End Function

    Public Shared Function CachedString3182() As String
        Return NameOf(CachedString3182)
    End Function

    Public Shared Function CachedString3183() As String
        Return NameOf(CachedString3183)
    End Function

    Public Shared Function CachedString3184() As String
        Return NameOf(CachedString3184)
    End Function

    Public Shared Function CachedString3185() As String
        Return NameOf(CachedString3185)
    End Function

    Public Shared Function CachedString3186() As String
        Return NameOf(CachedString3186)
    End Function

    Public Shared Function CachedString3187() As String
        Return NameOf(CachedString3187)
    End Function

    Public Shared Function CachedString3188() As String
        Return NameOf(CachedString3188)
    End Function

    Public Shared Function CachedString3189() As String
        Return NameOf(CachedString3189)
    End Function

    Public Shared Function CachedString3190() As String
        Return NameOf(CachedString3190)
    End Function

    Public Shared Function CachedString3191() As String
        Return NameOf(CachedString3191)
    End Function

    Public Shared Function CachedString3192() As String
        Return NameOf(CachedString3192)
    End Function

    Public Shared Function CachedString3193() As String
        Return NameOf(CachedString3193)
    End Function

    Public Shared Function CachedString3194() As String
        Return NameOf(CachedString3194)
    End Function

    Public Shared Function CachedString3195() As String
        Return NameOf(CachedString3195)
    End Function

    Public Shared Function CachedString3196() As String
        Return NameOf(CachedString3196)
    End Function

    Public Shared Function CachedString3197() As String
        Return NameOf(CachedString3197)
    End Function

    Public Shared Function CachedString3198() As String
        Return NameOf(CachedString3198)
    End Function

    Public Shared Function CachedString3199() As String
        Return NameOf(CachedString3199)
    End Function

    Public Shared Function CachedString3200() As String
        Return NameOf(CachedString3200)
    End Function

    Public Shared Function CachedString3201() As String
        Return NameOf(CachedString3201)
    End Function

    Public Shared Function CachedString3202() As String
        Return NameOf(CachedString3202)
    End Function

    Public Shared Function CachedString3203() As String
        Return NameOf(CachedString3203)
    End Function

    Public Shared Function CachedString3204() As String
        Return NameOf(CachedString3204)
    End Function

    Public Shared Function CachedString3205() As String
        Return NameOf(CachedString3205)
    End Function

    Public Shared Function CachedString3206() As String
        Return NameOf(CachedString3206)
    End Function

    Public Shared Function CachedString3207() As String
        Return NameOf(CachedString3207)
    End Function

    Public Shared Function CachedString3208() As String
        Return NameOf(CachedString3208)
    End Function

    Public Shared Function CachedString3209() As String
        Return NameOf(CachedString3209)
    End Function

    Public Shared Function CachedString3210() As String
        Return NameOf(CachedString3210)
    End Function

    Public Shared Function CachedString3211() As String
        Return NameOf(CachedString3211)
    End Function

    Public Shared Function CachedString3212() As String
        Return NameOf(CachedString3212)
    End Function

    Public Shared Function CachedString3213() As String
        Return NameOf(CachedString3213)
    End Function

    Public Shared Function CachedString3214() As String
        Return NameOf(CachedString3214)
    End Function

    Public Shared Function CachedString3215() As String
        Return NameOf(CachedString3215)
    End Function

    Public Shared Function CachedString3216() As String
        Return NameOf(CachedString3216)
    End Function

    Public Shared Function CachedString3217() As String
        Return NameOf(CachedString3217)
    End Function

    Public Shared Function CachedString3218() As String
        Return NameOf(CachedString3218)
    End Function

    Public Shared Function CachedString3219() As String
        Return NameOf(CachedString3219)
    End Function

    Public Shared Function CachedString3220() As String
        Return NameOf(CachedString3220)
    End Function

    Public Shared Function CachedString3221() As String
        Return NameOf(CachedString3221)
    End Function

    Public Shared Function CachedString3222() As String
        Return NameOf(CachedString3222)
    End Function

    Public Shared Function CachedString3223() As String
        Return NameOf(CachedString3223)
    End Function

    Public Shared Function CachedString3224() As String
        Return NameOf(CachedString3224)
    End Function

    Public Shared Function CachedString3225() As String
        Return NameOf(CachedString3225)
    End Function

    Public Shared Function CachedString3226() As String
        Return NameOf(CachedString3226)
    End Function

    Public Shared Function CachedString3227() As String
        Return NameOf(CachedString3227)
    End Function

    Public Shared Function CachedString3228() As String
        Return NameOf(CachedString3228)
    End Function

    Public Shared Function CachedString3229() As String
        Return NameOf(CachedString3229)
    End Function

    Public Shared Function CachedString3230() As String
        Return NameOf(CachedString3230)
    End Function

    Public Shared Function CachedString3231() As String
        Return NameOf(CachedString3231)
    End Function

    Public Shared Function CachedString3232() As String
        Return NameOf(CachedString3232)
    End Function

    Public Shared Function CachedString3233() As String
        Return NameOf(CachedString3233)
    End Function

    Public Shared Function CachedString3234() As String
        Return NameOf(CachedString3234)
    End Function

    Public Shared Function CachedString3235() As String
        Return NameOf(CachedString3235)
    End Function

    Public Shared Function CachedString3236() As String
        Return NameOf(CachedString3236)
    End Function

    Public Shared Function CachedString3237() As String
        Return NameOf(CachedString3237)
    End Function

    Public Shared Function CachedString3238() As String
        Return NameOf(CachedString3238)
    End Function

    Public Shared Function CachedString3239() As String
        Return NameOf(CachedString3239)
    End Function

    Public Shared Function CachedString3240() As String
        Return NameOf(CachedString3240)
    End Function

    Public Shared Function CachedString3241() As String
        Return NameOf(CachedString3241)
    End Function

    Public Shared Function CachedString3242() As String
        Return NameOf(CachedString3242)
    End Function

    Public Shared Function CachedString3243() As String
        Return NameOf(CachedString3243)
    End Function

    Public Shared Function CachedString3244() As String
        Return NameOf(CachedString3244)
    End Function

    Public Shared Function CachedString3245() As String
        Return NameOf(CachedString3245)
    End Function

    Public Shared Function CachedString3246() As String
        Return NameOf(CachedString3246)
    End Function

    Public Shared Function CachedString3247() As String
        Return NameOf(CachedString3247)
    End Function

    Public Shared Function CachedString3248() As String
        Return NameOf(CachedString3248)
    End Function

    Public Shared Function CachedString3249() As String
        Return NameOf(CachedString3249)
    End Function

    Public Shared Function CachedString3250() As String
        Return NameOf(CachedString3250)
    End Function

    Public Shared Function CachedString3251() As String
        Return NameOf(CachedString3251)
    End Function

    Public Shared Function CachedString3252() As String
        Return NameOf(CachedString3252)
    End Function

    Public Shared Function CachedString3253() As String
        Return NameOf(CachedString3253)
    End Function

    Public Shared Function CachedString3254() As String
        Return NameOf(CachedString3254)
    End Function

    Public Shared Function CachedString3255() As String
        Return NameOf(CachedString3255)
    End Function

    Public Shared Function CachedString3256() As String
        Return NameOf(CachedString3256)
    End Function

    Public Shared Function CachedString3257() As String
        Return NameOf(CachedString3257)
    End Function

    Public Shared Function CachedString3258() As String
        Return NameOf(CachedString3258)
    End Function

    Public Shared Function CachedString3259() As String
        Return NameOf(CachedString3259)
    End Function

    Public Shared Function CachedString3260() As String
        Return NameOf(CachedString3260)
    End Function

    Public Shared Function CachedString3261() As String
        Return NameOf(CachedString3261)
    End Function

    Public Shared Function CachedString3262() As String
        Return NameOf(CachedString3262)
    End Function

    Public Shared Function CachedString3263() As String
        Return NameOf(CachedString3263)
    End Function

    Public Shared Function CachedString3264() As String
        Return NameOf(CachedString3264)
    End Function

    Public Shared Function CachedString3265() As String
        Return NameOf(CachedString3265)
    End Function

    Public Shared Function CachedString3266() As String
        Return NameOf(CachedString3266)
    End Function

    Public Shared Function CachedString3267() As String
        Return NameOf(CachedString3267)
    End Function

    Public Shared Function CachedString3268() As String
        Return NameOf(CachedString3268)
    End Function

    Public Shared Function CachedString3269() As String
        Return NameOf(CachedString3269)
    End Function

    Public Shared Function CachedString3270() As String
        Return NameOf(CachedString3270)
    End Function

    Public Shared Function CachedString3271() As String
        Return NameOf(CachedString3271)
    End Function

    Public Shared Function CachedString3272() As String
        Return NameOf(CachedString3272)
    End Function

    Public Shared Function CachedString3273() As String
        Return NameOf(CachedString3273)
    End Function

    Public Shared Function CachedString3274() As String
        Return NameOf(CachedString3274)
    End Function

    Public Shared Function CachedString3275() As String
        Return NameOf(CachedString3275)
    End Function

    Public Shared Function CachedString3276() As String
        Return NameOf(CachedString3276)
    End Function

    Public Shared Function CachedString3277() As String
        Return NameOf(CachedString3277)
    End Function

    Public Shared Function CachedString3278() As String
        Return NameOf(CachedString3278)
    End Function

    Public Shared Function CachedString3279() As String
        Return NameOf(CachedString3279)
    End Function

    Public Shared Function CachedString3280() As String
        Return NameOf(CachedString3280)
    End Function

    Public Shared Function CachedString3281() As String
        Return NameOf(CachedString3281)
    End Function

    Public Shared Function CachedString3282() As String
        Return NameOf(CachedString3282)
    End Function

    Public Shared Function CachedString3283() As String
        Return NameOf(CachedString3283)
    End Function

    Public Shared Function CachedString3284() As String
        Return NameOf(CachedString3284)
    End Function

    Public Shared Function CachedString3285() As String
        Return NameOf(CachedString3285)
    End Function

    Public Shared Function CachedString3286() As String
        Return NameOf(CachedString3286)
    End Function

    Public Shared Function CachedString3287() As String
        Return NameOf(CachedString3287)
    End Function

    Public Shared Function CachedString3288() As String
        Return NameOf(CachedString3288)
    End Function

    Public Shared Function CachedString3289() As String
        Return NameOf(CachedString3289)
    End Function

    Public Shared Function CachedString3290() As String
        Return NameOf(CachedString3290)
    End Function

    Public Shared Function CachedString3291() As String
        Return NameOf(CachedString3291)
    End Function

    Public Shared Function CachedString3292() As String
        Return NameOf(CachedString3292)
    End Function

    Public Shared Function CachedString3293() As String
        Return NameOf(CachedString3293)
    End Function

    Public Shared Function CachedString3294() As String
        Return NameOf(CachedString3294)
    End Function

    Public Shared Function CachedString3295() As String
        Return NameOf(CachedString3295)
    End Function

    Public Shared Function CachedString3296() As String
        Return NameOf(CachedString3296)
    End Function

    Public Shared Function CachedString3297() As String
        Return NameOf(CachedString3297)
    End Function

    Public Shared Function CachedString3298() As String
        Return NameOf(CachedString3298)
    End Function

    Public Shared Function CachedString3299() As String
        Return NameOf(CachedString3299)
    End Function

    Public Shared Function CachedString3300() As String
        Return NameOf(CachedString3300)
    End Function

    Public Shared Function CachedString3301() As String
        Return NameOf(CachedString3301)
    End Function

    Public Shared Function CachedString3302() As String
        Return NameOf(CachedString3302)
    End Function

    Public Shared Function CachedString3303() As String
        Return NameOf(CachedString3303)
    End Function

    Public Shared Function CachedString3304() As String
        Return NameOf(CachedString3304)
    End Function

    Public Shared Function CachedString3305() As String
        Return NameOf(CachedString3305)
    End Function

    Public Shared Function CachedString3306() As String
        Return NameOf(CachedString3306)
    End Function

    Public Shared Function CachedString3307() As String
        Return NameOf(CachedString3307)
    End Function

    Public Shared Function CachedString3308() As String
        Return NameOf(CachedString3308)
    End Function

    Public Shared Function CachedString3309() As String
        Return NameOf(CachedString3309)
    End Function

    Public Shared Function CachedString3310() As String
        Return NameOf(CachedString3310)
    End Function

    Public Shared Function CachedString3311() As String
        Return NameOf(CachedString3311)
    End Function

    Public Shared Function CachedString3312() As String
        Return NameOf(CachedString3312)
    End Function

    Public Shared Function CachedString3313() As String
        Return NameOf(CachedString3313)
    End Function

    Public Shared Function CachedString3314() As String
        Return NameOf(CachedString3314)
    End Function

    Public Shared Function CachedString3315() As String
        Return NameOf(CachedString3315)
    End Function

    Public Shared Function CachedString3316() As String
        Return NameOf(CachedString3316)
    End Function

    Public Shared Function CachedString3317() As String
        Return NameOf(CachedString3317)
    End Function

    Public Shared Function CachedString3318() As String
        Return NameOf(CachedString3318)
    End Function

    Public Shared Function CachedString3319() As String
        Return NameOf(CachedString3319)
    End Function

    Public Shared Function CachedString3320() As String
        Return NameOf(CachedString3320)
    End Function

    Public Shared Function CachedString3321() As String
        Return NameOf(CachedString3321)
    End Function

    Public Shared Function CachedString3322() As String
        Return NameOf(CachedString3322)
    End Function

    Public Shared Function CachedString3323() As String
        Return NameOf(CachedString3323)
    End Function

    Public Shared Function CachedString3324() As String
        Return NameOf(CachedString3324)
    End Function

    Public Shared Function CachedString3325() As String
        Return NameOf(CachedString3325)
    End Function

    Public Shared Function CachedString3326() As String
        Return NameOf(CachedString3326)
    End Function

    Public Shared Function CachedString3327() As String
        Return NameOf(CachedString3327)
    End Function

    Public Shared Function CachedString3328() As String
        Return NameOf(CachedString3328)
    End Function

    Public Shared Function CachedString3329() As String
        Return NameOf(CachedString3329)
    End Function

    Public Shared Function CachedString3330() As String
        Return NameOf(CachedString3330)
    End Function

    Public Shared Function CachedString3331() As String
        Return NameOf(CachedString3331)
    End Function

    Public Shared Function CachedString3332() As String
        Return NameOf(CachedString3332)
    End Function

    Public Shared Function CachedString3333() As String
        Return NameOf(CachedString3333)
    End Function

    Public Shared Function CachedString3334() As String
        Return NameOf(CachedString3334)
    End Function

    Public Shared Function CachedString3335() As String
        Return NameOf(CachedString3335)
    End Function

    Public Shared Function CachedString3336() As String
        Return NameOf(CachedString3336)
    End Function

    Public Shared Function CachedString3337() As String
        Return NameOf(CachedString3337)
    End Function

    Public Shared Function CachedString3338() As String
        Return NameOf(CachedString3338)
    End Function

    Public Shared Function CachedString3339() As String
        Return NameOf(CachedString3339)
    End Function

    Public Shared Function CachedString3340() As String
        Return NameOf(CachedString3340)
    End Function

    Public Shared Function CachedString3341() As String
        Return NameOf(CachedString3341)
    End Function

    Public Shared Function CachedString3342() As String
        Return NameOf(CachedString3342)
    End Function

    Public Shared Function CachedString3343() As String
        Return NameOf(CachedString3343)
    End Function

    Public Shared Function CachedString3344() As String
        Return NameOf(CachedString3344)
    End Function

    Public Shared Function CachedString3345() As String
        Return NameOf(CachedString3345)
    End Function

    Public Shared Function CachedString3346() As String
        Return NameOf(CachedString3346)
    End Function

    Public Shared Function CachedString3347() As String
        Return NameOf(CachedString3347)
    End Function

    Public Shared Function CachedString3348() As String
        Return NameOf(CachedString3348)
    End Function

    Public Shared Function CachedString3349() As String
        Return NameOf(CachedString3349)
    End Function

    Public Shared Function CachedString3350() As String
        Return NameOf(CachedString3350)
    End Function

    Public Shared Function CachedString3351() As String
        Return NameOf(CachedString3351)
    End Function

    Public Shared Function CachedString3352() As String
        Return NameOf(CachedString3352)
    End Function

    Public Shared Function CachedString3353() As String
        Return NameOf(CachedString3353)
    End Function

    Public Shared Function CachedString3354() As String
        Return NameOf(CachedString3354)
    End Function

    Public Shared Function CachedString3355() As String
        Return NameOf(CachedString3355)
    End Function

    Public Shared Function CachedString3356() As String
        Return NameOf(CachedString3356)
    End Function

    Public Shared Function CachedString3357() As String
        Return NameOf(CachedString3357)
    End Function

    Public Shared Function CachedString3358() As String
        Return NameOf(CachedString3358)
    End Function

    Public Shared Function CachedString3359() As String
        Return NameOf(CachedString3359)
    End Function

    Public Shared Function CachedString3360() As String
        Return NameOf(CachedString3360)
    End Function

    Public Shared Function CachedString3361() As String
        Return NameOf(CachedString3361)
    End Function

    Public Shared Function CachedString3362() As String
        Return NameOf(CachedString3362)
    End Function

    Public Shared Function CachedString3363() As String
        Return NameOf(CachedString3363)
    End Function

    Public Shared Function CachedString3364() As String
        Return NameOf(CachedString3364)
    End Function

    Public Shared Function CachedString3365() As String
        Return NameOf(CachedString3365)
    End Function

    Public Shared Function CachedString3366() As String
        Return NameOf(CachedString3366)
    End Function

    Public Shared Function CachedString3367() As String
        Return NameOf(CachedString3367)
    End Function

    Public Shared Function CachedString3368() As String
        Return NameOf(CachedString3368)
    End Function

    Public Shared Function CachedString3369() As String
        Return NameOf(CachedString3369)
    End Function

    Public Shared Function CachedString3370() As String
        Return NameOf(CachedString3370)
    End Function

    Public Shared Function CachedString3371() As String
        Return NameOf(CachedString3371)
    End Function

    Public Shared Function CachedString3372() As String
        Return NameOf(CachedString3372)
    End Function

    Public Shared Function CachedString3373() As String
        Return NameOf(CachedString3373)
    End Function

    Public Shared Function CachedString3374() As String
        Return NameOf(CachedString3374)
    End Function

    Public Shared Function CachedString3375() As String
        Return NameOf(CachedString3375)
    End Function

    Public Shared Function CachedString3376() As String
        Return NameOf(CachedString3376)
    End Function

    Public Shared Function CachedString3377() As String
        Return NameOf(CachedString3377)
    End Function

    Public Shared Function CachedString3378() As String
        Return NameOf(CachedString3378)
    End Function

    Public Shared Function CachedString3379() As String
        Return NameOf(CachedString3379)
    End Function

    Public Shared Function CachedString3380() As String
        Return NameOf(CachedString3380)
    End Function

    Public Shared Function CachedString3381() As String
        Return NameOf(CachedString3381)
    End Function

    Public Shared Function CachedString3382() As String
        Return NameOf(CachedString3382)
    End Function

    Public Shared Function CachedString3383() As String
        Return NameOf(CachedString3383)
    End Function

    Public Shared Function CachedString3384() As String
        Return NameOf(CachedString3384)
    End Function

    Public Shared Function CachedString3385() As String
        Return NameOf(CachedString3385)
    End Function

    Public Shared Function CachedString3386() As String
        Return NameOf(CachedString3386)
    End Function

    Public Shared Function CachedString3387() As String
        Return NameOf(CachedString3387)
    End Function

    Public Shared Function CachedString3388() As String
        Return NameOf(CachedString3388)
    End Function

    Public Shared Function CachedString3389() As String
        Return NameOf(CachedString3389)
    End Function

    Public Shared Function CachedString3390() As String
        Return NameOf(CachedString3390)
    End Function

    Public Shared Function CachedString3391() As String
        Return NameOf(CachedString3391)
    End Function

    Public Shared Function CachedString3392() As String
        Return NameOf(CachedString3392)
    End Function

    Public Shared Function CachedString3393() As String
        Return NameOf(CachedString3393)
    End Function

    Public Shared Function CachedString3394() As String
        Return NameOf(CachedString3394)
    End Function

    Public Shared Function CachedString3395() As String
        Return NameOf(CachedString3395)
    End Function

    Public Shared Function CachedString3396() As String
        Return NameOf(CachedString3396)
    End Function

    Public Shared Function CachedString3397() As String
        Return NameOf(CachedString3397)
    End Function

    Public Shared Function CachedString3398() As String
        Return NameOf(CachedString3398)
    End Function

    Public Shared Function CachedString3399() As String
        Return NameOf(CachedString3399)
    End Function

    Public Shared Function CachedString3400() As String
        Return NameOf(CachedString3400)
    End Function

    Public Shared Function CachedString3401() As String
        Return NameOf(CachedString3401)
    End Function

    Public Shared Function CachedString3402() As String
        Return NameOf(CachedString3402)
    End Function

    Public Shared Function CachedString3403() As String
        Return NameOf(CachedString3403)
    End Function

    Public Shared Function CachedString3404() As String
        Return NameOf(CachedString3404)
    End Function

    Public Shared Function CachedString3405() As String
        Return NameOf(CachedString3405)
    End Function

    Public Shared Function CachedString3406() As String
        Return NameOf(CachedString3406)
    End Function

    Public Shared Function CachedString3407() As String
        Return NameOf(CachedString3407)
    End Function

    Public Shared Function CachedString3408() As String
        Return NameOf(CachedString3408)
    End Function

    Public Shared Function CachedString3409() As String
        Return NameOf(CachedString3409)
    End Function

    Public Shared Function CachedString3410() As String
        Return NameOf(CachedString3410)
    End Function

    Public Shared Function CachedString3411() As String
        Return NameOf(CachedString3411)
    End Function

    Public Shared Function CachedString3412() As String
        Return NameOf(CachedString3412)
    End Function

    Public Shared Function CachedString3413() As String
        Return NameOf(CachedString3413)
    End Function

    Public Shared Function CachedString3414() As String
        Return NameOf(CachedString3414)
    End Function

    Public Shared Function CachedString3415() As String
        Return NameOf(CachedString3415)
    End Function

    Public Shared Function CachedString3416() As String
        Return NameOf(CachedString3416)
    End Function

    Public Shared Function CachedString3417() As String
        Return NameOf(CachedString3417)
    End Function

    Public Shared Function CachedString3418() As String
        Return NameOf(CachedString3418)
    End Function

    Public Shared Function CachedString3419() As String
        Return NameOf(CachedString3419)
    End Function

    Public Shared Function CachedString3420() As String
        Return NameOf(CachedString3420)
    End Function

    Public Shared Function CachedString3421() As String
        Return NameOf(CachedString3421)
    End Function

    Public Shared Function CachedString3422() As String
        Return NameOf(CachedString3422)
    End Function

    Public Shared Function CachedString3423() As String
        Return NameOf(CachedString3423)
    End Function

    Public Shared Function CachedString3424() As String
        Return NameOf(CachedString3424)
    End Function

    Public Shared Function CachedString3425() As String
        Return NameOf(CachedString3425)
    End Function

    Public Shared Function CachedString3426() As String
        Return NameOf(CachedString3426)
    End Function

    Public Shared Function CachedString3427() As String
        Return NameOf(CachedString3427)
    End Function

    Public Shared Function CachedString3428() As String
        Return NameOf(CachedString3428)
    End Function

    Public Shared Function CachedString3429() As String
        Return NameOf(CachedString3429)
    End Function

    Public Shared Function CachedString3430() As String
        Return NameOf(CachedString3430)
    End Function

    Public Shared Function CachedString3431() As String
        Return NameOf(CachedString3431)
    End Function

    Public Shared Function CachedString3432() As String
        Return NameOf(CachedString3432)
    End Function

    Public Shared Function CachedString3433() As String
        Return NameOf(CachedString3433)
    End Function

    Public Shared Function CachedString3434() As String
        Return NameOf(CachedString3434)
    End Function

    Public Shared Function CachedString3435() As String
        Return NameOf(CachedString3435)
    End Function

    Public Shared Function CachedString3436() As String
        Return NameOf(CachedString3436)
    End Function

    Public Shared Function CachedString3437() As String
        Return NameOf(CachedString3437)
    End Function

    Public Shared Function CachedString3438() As String
        Return NameOf(CachedString3438)
    End Function

    Public Shared Function CachedString3439() As String
        Return NameOf(CachedString3439)
    End Function

    Public Shared Function CachedString3440() As String
        Return NameOf(CachedString3440)
    End Function

    Public Shared Function CachedString3441() As String
        Return NameOf(CachedString3441)
    End Function

    Public Shared Function CachedString3442() As String
        Return NameOf(CachedString3442)
    End Function

    Public Shared Function CachedString3443() As String
        Return NameOf(CachedString3443)
    End Function

    Public Shared Function CachedString3444() As String
        Return NameOf(CachedString3444)
    End Function

    Public Shared Function CachedString3445() As String
        Return NameOf(CachedString3445)
    End Function

    Public Shared Function CachedString3446() As String
        Return NameOf(CachedString3446)
    End Function

    Public Shared Function CachedString3447() As String
        Return NameOf(CachedString3447)
    End Function

    Public Shared Function CachedString3448() As String
        Return NameOf(CachedString3448)
    End Function

    Public Shared Function CachedString3449() As String
        Return NameOf(CachedString3449)
    End Function

    Public Shared Function CachedString3450() As String
        Return NameOf(CachedString3450)
    End Function

    Public Shared Function CachedString3451() As String
        Return NameOf(CachedString3451)
    End Function

    Public Shared Function CachedString3452() As String
        Return NameOf(CachedString3452)
    End Function

    Public Shared Function CachedString3453() As String
        Return NameOf(CachedString3453)
    End Function

    Public Shared Function CachedString3454() As String
        Return NameOf(CachedString3454)
    End Function

    Public Shared Function CachedString3455() As String
        Return NameOf(CachedString3455)
    End Function

    Public Shared Function CachedString3456() As String
        Return NameOf(CachedString3456)
    End Function

    Public Shared Function CachedString3457() As String
        Return NameOf(CachedString3457)
    End Function

    Public Shared Function CachedString3458() As String
        Return NameOf(CachedString3458)
    End Function

    Public Shared Function CachedString3459() As String
        Return NameOf(CachedString3459)
    End Function

    Public Shared Function CachedString3460() As String
        Return NameOf(CachedString3460)
    End Function

    Public Shared Function CachedString3461() As String
        Return NameOf(CachedString3461)
    End Function

    Public Shared Function CachedString3462() As String
        Return NameOf(CachedString3462)
    End Function

    Public Shared Function CachedString3463() As String
        Return NameOf(CachedString3463)
    End Function

    Public Shared Function CachedString3464() As String
        Return NameOf(CachedString3464)
    End Function

    Public Shared Function CachedString3465() As String
        Return NameOf(CachedString3465)
    End Function

    Public Shared Function CachedString3466() As String
        Return NameOf(CachedString3466)
    End Function

    Public Shared Function CachedString3467() As String
        Return NameOf(CachedString3467)
    End Function

    Public Shared Function CachedString3468() As String
        Return NameOf(CachedString3468)
    End Function

    Public Shared Function CachedString3469() As String
        Return NameOf(CachedString3469)
    End Function

    Public Shared Function CachedString3470() As String
        Return NameOf(CachedString3470)
    End Function

    Public Shared Function CachedString3471() As String
        Return NameOf(CachedString3471)
    End Function

    Public Shared Function CachedString3472() As String
        Return NameOf(CachedString3472)
    End Function

    Public Shared Function CachedString3473() As String
        Return NameOf(CachedString3473)
    End Function

    Public Shared Function CachedString3474() As String
        Return NameOf(CachedString3474)
    End Function

    Public Shared Function CachedString3475() As String
        Return NameOf(CachedString3475)
    End Function

    Public Shared Function CachedString3476() As String
        Return NameOf(CachedString3476)
    End Function

    Public Shared Function CachedString3477() As String
        Return NameOf(CachedString3477)
    End Function

    Public Shared Function CachedString3478() As String
        Return NameOf(CachedString3478)
    End Function

    Public Shared Function CachedString3479() As String
        Return NameOf(CachedString3479)
    End Function

    Public Shared Function CachedString3480() As String
        Return NameOf(CachedString3480)
    End Function

    Public Shared Function CachedString3481() As String
        Return NameOf(CachedString3481)
    End Function

    Public Shared Function CachedString3482() As String
        Return NameOf(CachedString3482)
    End Function

    Public Shared Function CachedString3483() As String
        Return NameOf(CachedString3483)
    End Function

    Public Shared Function CachedString3484() As String
        Return NameOf(CachedString3484)
    End Function

    Public Shared Function CachedString3485() As String
        Return NameOf(CachedString3485)
    End Function

    Public Shared Function CachedString3486() As String
        Return NameOf(CachedString3486)
    End Function

    Public Shared Function CachedString3487() As String
        Return NameOf(CachedString3487)
    End Function

    Public Shared Function CachedString3488() As String
        Return NameOf(CachedString3488)
    End Function

    Public Shared Function CachedString3489() As String
        Return NameOf(CachedString3489)
    End Function

    Public Shared Function CachedString3490() As String
        Return NameOf(CachedString3490)
    End Function

    Public Shared Function CachedString3491() As String
        Return NameOf(CachedString3491)
    End Function

    Public Shared Function CachedString3492() As String
        Return NameOf(CachedString3492)
    End Function

    Public Shared Function CachedString3493() As String
        Return NameOf(CachedString3493)
    End Function

    Public Shared Function CachedString3494() As String
        Return NameOf(CachedString3494)
    End Function

    Public Shared Function CachedString3495() As String
        Return NameOf(CachedString3495)
    End Function

    Public Shared Function CachedString3496() As String
        Return NameOf(CachedString3496)
    End Function

    Public Shared Function CachedString3497() As String
        Return NameOf(CachedString3497)
    End Function

    Public Shared Function CachedString3498() As String
        Return NameOf(CachedString3498)
    End Function

    Public Shared Function CachedString3499() As String
        Return NameOf(CachedString3499)
    End Function

    Public Shared Function CachedString3500() As String
        Return NameOf(CachedString3500)
    End Function

    Public Shared Function CachedString3501() As String
        Return NameOf(CachedString3501)
    End Function

    Public Shared Function CachedString3502() As String
        Return NameOf(CachedString3502)
    End Function

    Public Shared Function CachedString3503() As String
        Return NameOf(CachedString3503)
    End Function

    Public Shared Function CachedString3504() As String
        Return NameOf(CachedString3504)
    End Function

    Public Shared Function CachedString3505() As String
        Return NameOf(CachedString3505)
    End Function

    Public Shared Function CachedString3506() As String
        Return NameOf(CachedString3506)
    End Function

    Public Shared Function CachedString3507() As String
        Return NameOf(CachedString3507)
    End Function

    Public Shared Function CachedString3508() As String
        Return NameOf(CachedString3508)
    End Function

    Public Shared Function CachedString3509() As String
        Return NameOf(CachedString3509)
    End Function

    Public Shared Function CachedString3510() As String
        Return NameOf(CachedString3510)
    End Function

    Public Shared Function CachedString3511() As String
        Return NameOf(CachedString3511)
    End Function

    Public Shared Function CachedString3512() As String
        Return NameOf(CachedString3512)
    End Function

    Public Shared Function CachedString3513() As String
        Return NameOf(CachedString3513)
    End Function

    Public Shared Function CachedString3514() As String
        Return NameOf(CachedString3514)
    End Function

    Public Shared Function CachedString3515() As String
        Return NameOf(CachedString3515)
    End Function

    Public Shared Function CachedString3516() As String
        Return NameOf(CachedString3516)
    End Function

    Public Shared Function CachedString3517() As String
        Return NameOf(CachedString3517)
    End Function

    Public Shared Function CachedString3518() As String
        Return NameOf(CachedString3518)
    End Function

    Public Shared Function CachedString3519() As String
        Return NameOf(CachedString3519)
    End Function

    Public Shared Function CachedString3520() As String
        Return NameOf(CachedString3520)
    End Function

    Public Shared Function CachedString3521() As String
        Return NameOf(CachedString3521)
    End Function

    Public Shared Function CachedString3522() As String
        Return NameOf(CachedString3522)
    End Function

    Public Shared Function CachedString3523() As String
        Return NameOf(CachedString3523)
    End Function

    Public Shared Function CachedString3524() As String
        Return NameOf(CachedString3524)
    End Function

    Public Shared Function CachedString3525() As String
        Return NameOf(CachedString3525)
    End Function

    Public Shared Function CachedString3526() As String
        Return NameOf(CachedString3526)
    End Function

    Public Shared Function CachedString3527() As String
        Return NameOf(CachedString3527)
    End Function

    Public Shared Function CachedString3528() As String
        Return NameOf(CachedString3528)
    End Function

    Public Shared Function CachedString3529() As String
        Return NameOf(CachedString3529)
    End Function

    Public Shared Function CachedString3530() As String
        Return NameOf(CachedString3530)
    End Function

    Public Shared Function CachedString3531() As String
        Return NameOf(CachedString3531)
    End Function

    Public Shared Function CachedString3532() As String
        Return NameOf(CachedString3532)
    End Function

    Public Shared Function CachedString3533() As String
        Return NameOf(CachedString3533)
    End Function

    Public Shared Function CachedString3534() As String
        Return NameOf(CachedString3534)
    End Function

    Public Shared Function CachedString3535() As String
        Return NameOf(CachedString3535)
    End Function

    Public Shared Function CachedString3536() As String
        Return NameOf(CachedString3536)
    End Function

    Public Shared Function CachedString3537() As String
        Return NameOf(CachedString3537)
    End Function

    Public Shared Function CachedString3538() As String
        Return NameOf(CachedString3538)
    End Function

    Public Shared Function CachedString3539() As String
        Return NameOf(CachedString3539)
    End Function

    Public Shared Function CachedString3540() As String
        Return NameOf(CachedString3540)
    End Function

    Public Shared Function CachedString3541() As String
        Return NameOf(CachedString3541)
    End Function

    Public Shared Function CachedString3542() As String
        Return NameOf(CachedString3542)
    End Function

    Public Shared Function CachedString3543() As String
        Return NameOf(CachedString3543)
    End Function

    Public Shared Function CachedString3544() As String
        Return NameOf(CachedString3544)
    End Function

    Public Shared Function CachedString3545() As String
        Return NameOf(CachedString3545)
    End Function

    Public Shared Function CachedString3546() As String
        Return NameOf(CachedString3546)
    End Function

    Public Shared Function CachedString3547() As String
        Return NameOf(CachedString3547)
    End Function

    Public Shared Function CachedString3548() As String
        Return NameOf(CachedString3548)
    End Function

    Public Shared Function CachedString3549() As String
        Return NameOf(CachedString3549)
    End Function

    Public Shared Function CachedString3550() As String
        Return NameOf(CachedString3550)
    End Function

    Public Shared Function CachedString3551() As String
        Return NameOf(CachedString3551)
    End Function

    Public Shared Function CachedString3552() As String
        Return NameOf(CachedString3552)
    End Function

    Public Shared Function CachedString3553() As String
        Return NameOf(CachedString3553)
    End Function

    Public Shared Function CachedString3554() As String
        Return NameOf(CachedString3554)
    End Function

    Public Shared Function CachedString3555() As String
        Return NameOf(CachedString3555)
    End Function

    Public Shared Function CachedString3556() As String
        Return NameOf(CachedString3556)
    End Function

    Public Shared Function CachedString3557() As String
        Return NameOf(CachedString3557)
    End Function

    Public Shared Function CachedString3558() As String
        Return NameOf(CachedString3558)
    End Function

    Public Shared Function CachedString3559() As String
        Return NameOf(CachedString3559)
    End Function

    Public Shared Function CachedString3560() As String
        Return NameOf(CachedString3560)
    End Function

    Public Shared Function CachedString3561() As String
        Return NameOf(CachedString3561)
    End Function

    Public Shared Function CachedString3562() As String
        Return NameOf(CachedString3562)
    End Function

    Public Shared Function CachedString3563() As String
        Return NameOf(CachedString3563)
    End Function

    Public Shared Function CachedString3564() As String
        Return NameOf(CachedString3564)
    End Function

    Public Shared Function CachedString3565() As String
        Return NameOf(CachedString3565)
    End Function

    Public Shared Function CachedString3566() As String
        Return NameOf(CachedString3566)
    End Function

    Public Shared Function CachedString3567() As String
        Return NameOf(CachedString3567)
    End Function

    Public Shared Function CachedString3568() As String
        Return NameOf(CachedString3568)
    End Function

    Public Shared Function CachedString3569() As String
        Return NameOf(CachedString3569)
    End Function

    Public Shared Function CachedString3570() As String
        Return NameOf(CachedString3570)
    End Function

    Public Shared Function CachedString3571() As String
        Return NameOf(CachedString3571)
    End Function

    Public Shared Function CachedString3572() As String
        Return NameOf(CachedString3572)
    End Function

    Public Shared Function CachedString3573() As String
        Return NameOf(CachedString3573)
    End Function

    Public Shared Function CachedString3574() As String
        Return NameOf(CachedString3574)
    End Function

    Public Shared Function CachedString3575() As String
        Return NameOf(CachedString3575)
    End Function

    Public Shared Function CachedString3576() As String
        Return NameOf(CachedString3576)
    End Function

    Public Shared Function CachedString3577() As String
        Return NameOf(CachedString3577)
    End Function

    Public Shared Function CachedString3578() As String
        Return NameOf(CachedString3578)
    End Function

    Public Shared Function CachedString3579() As String
        Return NameOf(CachedString3579)
    End Function

    Public Shared Function CachedString3580() As String
        Return NameOf(CachedString3580)
    End Function

    Public Shared Function CachedString3581() As String
        Return NameOf(CachedString3581)
    End Function

    Public Shared Function CachedString3582() As String
        Return NameOf(CachedString3582)
    End Function

    Public Shared Function CachedString3583() As String
        Return NameOf(CachedString3583)
    End Function

    Public Shared Function CachedString3584() As String
        Return NameOf(CachedString3584)
    End Function

    Public Shared Function CachedString3585() As String
        Return NameOf(CachedString3585)
    End Function

    Public Shared Function CachedString3586() As String
        Return NameOf(CachedString3586)
    End Function

    Public Shared Function CachedString3587() As String
        Return NameOf(CachedString3587)
    End Function

    Public Shared Function CachedString3588() As String
        Return NameOf(CachedString3588)
    End Function

    Public Shared Function CachedString3589() As String
        Return NameOf(CachedString3589)
    End Function

    Public Shared Function CachedString3590() As String
        Return NameOf(CachedString3590)
    End Function

    Public Shared Function CachedString3591() As String
        Return NameOf(CachedString3591)
    End Function

    Public Shared Function CachedString3592() As String
        Return NameOf(CachedString3592)
    End Function

    Public Shared Function CachedString3593() As String
        Return NameOf(CachedString3593)
    End Function

    Public Shared Function CachedString3594() As String
        Return NameOf(CachedString3594)
    End Function

    Public Shared Function CachedString3595() As String
        Return NameOf(CachedString3595)
    End Function

    Public Shared Function CachedString3596() As String
        Return NameOf(CachedString3596)
    End Function

    Public Shared Function CachedString3597() As String
        Return NameOf(CachedString3597)
    End Function

    Public Shared Function CachedString3598() As String
        Return NameOf(CachedString3598)
    End Function

    Public Shared Function CachedString3599() As String
        Return NameOf(CachedString3599)
    End Function

    Public Shared Function CachedString3600() As String
        Return NameOf(CachedString3600)
    End Function

    Public Shared Function CachedString3601() As String
        Return NameOf(CachedString3601)
    End Function

    Public Shared Function CachedString3602() As String
        Return NameOf(CachedString3602)
    End Function

    Public Shared Function CachedString3603() As String
        Return NameOf(CachedString3603)
    End Function

    Public Shared Function CachedString3604() As String
        Return NameOf(CachedString3604)
    End Function

    Public Shared Function CachedString3605() As String
        Return NameOf(CachedString3605)
    End Function

    Public Shared Function CachedString3606() As String
        Return NameOf(CachedString3606)
    End Function

    Public Shared Function CachedString3607() As String
        Return NameOf(CachedString3607)
    End Function

    Public Shared Function CachedString3608() As String
        Return NameOf(CachedString3608)
    End Function

    Public Shared Function CachedString3609() As String
        Return NameOf(CachedString3609)
    End Function

    Public Shared Function CachedString3610() As String
        Return NameOf(CachedString3610)
    End Function

    Public Shared Function CachedString3611() As String
        Return NameOf(CachedString3611)
    End Function

    Public Shared Function CachedString3612() As String
        Return NameOf(CachedString3612)
    End Function

    Public Shared Function CachedString3613() As String
        Return NameOf(CachedString3613)
    End Function

    Public Shared Function CachedString3614() As String
        Return NameOf(CachedString3614)
    End Function

    Public Shared Function CachedString3615() As String
        Return NameOf(CachedString3615)
    End Function

    Public Shared Function CachedString3616() As String
        Return NameOf(CachedString3616)
    End Function

    Public Shared Function CachedString3617() As String
        Return NameOf(CachedString3617)
    End Function

    Public Shared Function CachedString3618() As String
        Return NameOf(CachedString3618)
    End Function

    Public Shared Function CachedString3619() As String
        Return NameOf(CachedString3619)
    End Function

    Public Shared Function CachedString3620() As String
        Return NameOf(CachedString3620)
    End Function

    Public Shared Function CachedString3621() As String
        Return NameOf(CachedString3621)
    End Function

    Public Shared Function CachedString3622() As String
        Return NameOf(CachedString3622)
    End Function

    Public Shared Function CachedString3623() As String
        Return NameOf(CachedString3623)
    End Function

    Public Shared Function CachedString3624() As String
        Return NameOf(CachedString3624)
    End Function

    Public Shared Function CachedString3625() As String
        Return NameOf(CachedString3625)
    End Function

    Public Shared Function CachedString3626() As String
        Return NameOf(CachedString3626)
    End Function

    Public Shared Function CachedString3627() As String
        Return NameOf(CachedString3627)
    End Function

    Public Shared Function CachedString3628() As String
        Return NameOf(CachedString3628)
    End Function

    Public Shared Function CachedString3629() As String
        Return NameOf(CachedString3629)
    End Function

    Public Shared Function CachedString3630() As String
        Return NameOf(CachedString3630)
    End Function

    Public Shared Function CachedString3631() As String
        Return NameOf(CachedString3631)
    End Function

    Public Shared Function CachedString3632() As String
        Return NameOf(CachedString3632)
    End Function

    Public Shared Function CachedString3633() As String
        Return NameOf(CachedString3633)
    End Function

    Public Shared Function CachedString3634() As String
        Return NameOf(CachedString3634)
    End Function

    Public Shared Function CachedString3635() As String
        Return NameOf(CachedString3635)
    End Function

    Public Shared Function CachedString3636() As String
        Return NameOf(CachedString3636)
    End Function

    Public Shared Function CachedString3637() As String
        Return NameOf(CachedString3637)
    End Function

    Public Shared Function CachedString3638() As String
        Return NameOf(CachedString3638)
    End Function

    Public Shared Function CachedString3639() As String
        Return NameOf(CachedString3639)
    End Function

    Public Shared Function CachedString3640() As String
        Return NameOf(CachedString3640)
    End Function

    Public Shared Function CachedString3641() As String
        Return NameOf(CachedString3641)
    End Function

    Public Shared Function CachedString3642() As String
        Return NameOf(CachedString3642)
    End Function

    Public Shared Function CachedString3643() As String
        Return NameOf(CachedString3643)
    End Function

    Public Shared Function CachedString3644() As String
        Return NameOf(CachedString3644)
    End Function

    Public Shared Function CachedString3645() As String
        Return NameOf(CachedString3645)
    End Function

    Public Shared Function CachedString3646() As String
        Return NameOf(CachedString3646)
    End Function

    Public Shared Function CachedString3647() As String
        Return NameOf(CachedString3647)
    End Function

    Public Shared Function CachedString3648() As String
        Return NameOf(CachedString3648)
    End Function

    Public Shared Function CachedString3649() As String
        Return NameOf(CachedString3649)
    End Function

    Public Shared Function CachedString3650() As String
        Return NameOf(CachedString3650)
    End Function

    Public Shared Function CachedString3651() As String
        Return NameOf(CachedString3651)
    End Function

    Public Shared Function CachedString3652() As String
        Return NameOf(CachedString3652)
    End Function

    Public Shared Function CachedString3653() As String
        Return NameOf(CachedString3653)
    End Function

    Public Shared Function CachedString3654() As String
        Return NameOf(CachedString3654)
    End Function

    Public Shared Function CachedString3655() As String
        Return NameOf(CachedString3655)
    End Function

    Public Shared Function CachedString3656() As String
        Return NameOf(CachedString3656)
    End Function

    Public Shared Function CachedString3657() As String
        Return NameOf(CachedString3657)
    End Function

    Public Shared Function CachedString3658() As String
        Return NameOf(CachedString3658)
    End Function

    Public Shared Function CachedString3659() As String
        Return NameOf(CachedString3659)
    End Function

    Public Shared Function CachedString3660() As String
        Return NameOf(CachedString3660)
    End Function

    Public Shared Function CachedString3661() As String
        Return NameOf(CachedString3661)
    End Function

    Public Shared Function CachedString3662() As String
        Return NameOf(CachedString3662)
    End Function

    Public Shared Function CachedString3663() As String
        Return NameOf(CachedString3663)
    End Function

    Public Shared Function CachedString3664() As String
        Return NameOf(CachedString3664)
    End Function

    Public Shared Function CachedString3665() As String
        Return NameOf(CachedString3665)
    End Function

    Public Shared Function CachedString3666() As String
        Return NameOf(CachedString3666)
    End Function

    Public Shared Function CachedString3667() As String
        Return NameOf(CachedString3667)
    End Function

    Public Shared Function CachedString3668() As String
        Return NameOf(CachedString3668)
    End Function

    Public Shared Function CachedString3669() As String
        Return NameOf(CachedString3669)
    End Function

    Public Shared Function CachedString3670() As String
        Return NameOf(CachedString3670)
    End Function

    Public Shared Function CachedString3671() As String
        Return NameOf(CachedString3671)
    End Function

    Public Shared Function CachedString3672() As String
        Return NameOf(CachedString3672)
    End Function

    Public Shared Function CachedString3673() As String
        Return NameOf(CachedString3673)
    End Function

    Public Shared Function CachedString3674() As String
        Return NameOf(CachedString3674)
    End Function

    Public Shared Function CachedString3675() As String
        Return NameOf(CachedString3675)
    End Function

    Public Shared Function CachedString3676() As String
        Return NameOf(CachedString3676)
    End Function

    Public Shared Function CachedString3677() As String
        Return NameOf(CachedString3677)
    End Function

    Public Shared Function CachedString3678() As String
        Return NameOf(CachedString3678)
    End Function

    Public Shared Function CachedString3679() As String
        Return NameOf(CachedString3679)
    End Function

    Public Shared Function CachedString3680() As String
        Return NameOf(CachedString3680)
    End Function

    Public Shared Function CachedString3681() As String
        Return NameOf(CachedString3681)
    End Function

    Public Shared Function CachedString3682() As String
        Return NameOf(CachedString3682)
    End Function

    Public Shared Function CachedString3683() As String
        Return NameOf(CachedString3683)
    End Function

    Public Shared Function CachedString3684() As String
        Return NameOf(CachedString3684)
    End Function

    Public Shared Function CachedString3685() As String
        Return NameOf(CachedString3685)
    End Function

    Public Shared Function CachedString3686() As String
        Return NameOf(CachedString3686)
    End Function

    Public Shared Function CachedString3687() As String
        Return NameOf(CachedString3687)
    End Function

    Public Shared Function CachedString3688() As String
        Return NameOf(CachedString3688)
    End Function

    Public Shared Function CachedString3689() As String
        Return NameOf(CachedString3689)
    End Function

    Public Shared Function CachedString3690() As String
        Return NameOf(CachedString3690)
    End Function

    Public Shared Function CachedString3691() As String
        Return NameOf(CachedString3691)
    End Function

    Public Shared Function CachedString3692() As String
        Return NameOf(CachedString3692)
    End Function

    Public Shared Function CachedString3693() As String
        Return NameOf(CachedString3693)
    End Function

    Public Shared Function CachedString3694() As String
        Return NameOf(CachedString3694)
    End Function

    Public Shared Function CachedString3695() As String
        Return NameOf(CachedString3695)
    End Function

    Public Shared Function CachedString3696() As String
        Return NameOf(CachedString3696)
    End Function

    Public Shared Function CachedString3697() As String
        Return NameOf(CachedString3697)
    End Function

    Public Shared Function CachedString3698() As String
        Return NameOf(CachedString3698)
    End Function

    Public Shared Function CachedString3699() As String
        Return NameOf(CachedString3699)
    End Function

    Public Shared Function CachedString3700() As String
        Return NameOf(CachedString3700)
    End Function

    Public Shared Function CachedString3701() As String
        Return NameOf(CachedString3701)
    End Function

    Public Shared Function CachedString3702() As String
        Return NameOf(CachedString3702)
    End Function

    Public Shared Function CachedString3703() As String
        Return NameOf(CachedString3703)
    End Function

    Public Shared Function CachedString3704() As String
        Return NameOf(CachedString3704)
    End Function

    Public Shared Function CachedString3705() As String
        Return NameOf(CachedString3705)
    End Function

    Public Shared Function CachedString3706() As String
        Return NameOf(CachedString3706)
    End Function

    Public Shared Function CachedString3707() As String
        Return NameOf(CachedString3707)
    End Function

    Public Shared Function CachedString3708() As String
        Return NameOf(CachedString3708)
    End Function

    Public Shared Function CachedString3709() As String
        Return NameOf(CachedString3709)
    End Function

    Public Shared Function CachedString3710() As String
        Return NameOf(CachedString3710)
    End Function

    Public Shared Function CachedString3711() As String
        Return NameOf(CachedString3711)
    End Function

    Public Shared Function CachedString3712() As String
        Return NameOf(CachedString3712)
    End Function

    Public Shared Function CachedString3713() As String
        Return NameOf(CachedString3713)
    End Function

    Public Shared Function CachedString3714() As String
        Return NameOf(CachedString3714)
    End Function

    Public Shared Function CachedString3715() As String
        Return NameOf(CachedString3715)
    End Function

    Public Shared Function CachedString3716() As String
        Return NameOf(CachedString3716)
    End Function

    Public Shared Function CachedString3717() As String
        Return NameOf(CachedString3717)
    End Function

    Public Shared Function CachedString3718() As String
        Return NameOf(CachedString3718)
    End Function

    Public Shared Function CachedString3719() As String
        Return NameOf(CachedString3719)
    End Function

    Public Shared Function CachedString3720() As String
        Return NameOf(CachedString3720)
    End Function

    Public Shared Function CachedString3721() As String
        Return NameOf(CachedString3721)
    End Function

    Public Shared Function CachedString3722() As String
        Return NameOf(CachedString3722)
    End Function

    Public Shared Function CachedString3723() As String
        Return NameOf(CachedString3723)
    End Function

    Public Shared Function CachedString3724() As String
        Return NameOf(CachedString3724)
    End Function

    Public Shared Function CachedString3725() As String
        Return NameOf(CachedString3725)
    End Function

    Public Shared Function CachedString3726() As String
        Return NameOf(CachedString3726)
    End Function

    Public Shared Function CachedString3727() As String
        Return NameOf(CachedString3727)
    End Function

    Public Shared Function CachedString3728() As String
        Return NameOf(CachedString3728)
    End Function

    Public Shared Function CachedString3729() As String
        Return NameOf(CachedString3729)
    End Function

    Public Shared Function CachedString3730() As String
        Return NameOf(CachedString3730)
    End Function

    Public Shared Function CachedString3731() As String
        Return NameOf(CachedString3731)
    End Function

    Public Shared Function CachedString3732() As String
        Return NameOf(CachedString3732)
    End Function

    Public Shared Function CachedString3733() As String
        Return NameOf(CachedString3733)
    End Function

    Public Shared Function CachedString3734() As String
        Return NameOf(CachedString3734)
    End Function

    Public Shared Function CachedString3735() As String
        Return NameOf(CachedString3735)
    End Function

    Public Shared Function CachedString3736() As String
        Return NameOf(CachedString3736)
    End Function

    Public Shared Function CachedString3737() As String
        Return NameOf(CachedString3737)
    End Function

    Public Shared Function CachedString3738() As String
        Return NameOf(CachedString3738)
    End Function

    Public Shared Function CachedString3739() As String
        Return NameOf(CachedString3739)
    End Function

    Public Shared Function CachedString3740() As String
        Return NameOf(CachedString3740)
    End Function

    Public Shared Function CachedString3741() As String
        Return NameOf(CachedString3741)
    End Function

    Public Shared Function CachedString3742() As String
        Return NameOf(CachedString3742)
    End Function

    Public Shared Function CachedString3743() As String
        Return NameOf(CachedString3743)
    End Function

    Public Shared Function CachedString3744() As String
        Return NameOf(CachedString3744)
    End Function

    Public Shared Function CachedString3745() As String
        Return NameOf(CachedString3745)
    End Function

    Public Shared Function CachedString3746() As String
        Return NameOf(CachedString3746)
    End Function

    Public Shared Function CachedString3747() As String
        Return NameOf(CachedString3747)
    End Function

    Public Shared Function CachedString3748() As String
        Return NameOf(CachedString3748)
    End Function

    Public Shared Function CachedString3749() As String
        Return NameOf(CachedString3749)
    End Function

    Public Shared Function CachedString3750() As String
        Return NameOf(CachedString3750)
    End Function

    Public Shared Function CachedString3751() As String
        Return NameOf(CachedString3751)
    End Function

    Public Shared Function CachedString3752() As String
        Return NameOf(CachedString3752)
    End Function

    Public Shared Function CachedString3753() As String
        Return NameOf(CachedString3753)
    End Function

    Public Shared Function CachedString3754() As String
        Return NameOf(CachedString3754)
    End Function

    Public Shared Function CachedString3755() As String
        Return NameOf(CachedString3755)
    End Function

    Public Shared Function CachedString3756() As String
        Return NameOf(CachedString3756)
    End Function

    Public Shared Function CachedString3757() As String
        Return NameOf(CachedString3757)
    End Function

    Public Shared Function CachedString3758() As String
        Return NameOf(CachedString3758)
    End Function

    Public Shared Function CachedString3759() As String
        Return NameOf(CachedString3759)
    End Function

    Public Shared Function CachedString3760() As String
        Return NameOf(CachedString3760)
    End Function

    Public Shared Function CachedString3761() As String
        Return NameOf(CachedString3761)
    End Function

    Public Shared Function CachedString3762() As String
        Return NameOf(CachedString3762)
    End Function

    Public Shared Function CachedString3763() As String
        Return NameOf(CachedString3763)
    End Function

    Public Shared Function CachedString3764() As String
        Return NameOf(CachedString3764)
    End Function

    Public Shared Function CachedString3765() As String
        Return NameOf(CachedString3765)
    End Function

    Public Shared Function CachedString3766() As String
        Return NameOf(CachedString3766)
    End Function

    Public Shared Function CachedString3767() As String
        Return NameOf(CachedString3767)
    End Function

    Public Shared Function CachedString3768() As String
        Return NameOf(CachedString3768)
    End Function

    Public Shared Function CachedString3769() As String
        Return NameOf(CachedString3769)
    End Function

    Public Shared Function CachedString3770() As String
        Return NameOf(CachedString3770)
    End Function

    Public Shared Function CachedString3771() As String
        Return NameOf(CachedString3771)
    End Function

    Public Shared Function CachedString3772() As String
        Return NameOf(CachedString3772)
    End Function

    Public Shared Function CachedString3773() As String
        Return NameOf(CachedString3773)
    End Function

    Public Shared Function CachedString3774() As String
        Return NameOf(CachedString3774)
    End Function

    Public Shared Function CachedString3775() As String
        Return NameOf(CachedString3775)
    End Function

    Public Shared Function CachedString3776() As String
        Return NameOf(CachedString3776)
    End Function

    Public Shared Function CachedString3777() As String
        Return NameOf(CachedString3777)
    End Function

    Public Shared Function CachedString3778() As String
        Return NameOf(CachedString3778)
    End Function

    Public Shared Function CachedString3779() As String
        Return NameOf(CachedString3779)
    End Function

    Public Shared Function CachedString3780() As String
        Return NameOf(CachedString3780)
    End Function

    Public Shared Function CachedString3781() As String
        Return NameOf(CachedString3781)
    End Function

    Public Shared Function CachedString3782() As String
        Return NameOf(CachedString3782)
    End Function

    Public Shared Function CachedString3783() As String
        Return NameOf(CachedString3783)
    End Function

    Public Shared Function CachedString3784() As String
        Return NameOf(CachedString3784)
    End Function

    Public Shared Function CachedString3785() As String
        Return NameOf(CachedString3785)
    End Function

    Public Shared Function CachedString3786() As String
        Return NameOf(CachedString3786)
    End Function

    Public Shared Function CachedString3787() As String
        Return NameOf(CachedString3787)
    End Function

    Public Shared Function CachedString3788() As String
        Return NameOf(CachedString3788)
    End Function

    Public Shared Function CachedString3789() As String
        Return NameOf(CachedString3789)
    End Function

    Public Shared Function CachedString3790() As String
        Return NameOf(CachedString3790)
    End Function

    Public Shared Function CachedString3791() As String
        Return NameOf(CachedString3791)
    End Function

    Public Shared Function CachedString3792() As String
        Return NameOf(CachedString3792)
    End Function

    Public Shared Function CachedString3793() As String
        Return NameOf(CachedString3793)
    End Function

    Public Shared Function CachedString3794() As String
        Return NameOf(CachedString3794)
    End Function

    Public Shared Function CachedString3795() As String
        Return NameOf(CachedString3795)
    End Function

    Public Shared Function CachedString3796() As String
        Return NameOf(CachedString3796)
    End Function

    Public Shared Function CachedString3797() As String
        Return NameOf(CachedString3797)
    End Function

    Public Shared Function CachedString3798() As String
        Return NameOf(CachedString3798)
    End Function

    Public Shared Function CachedString3799() As String
        Return NameOf(CachedString3799)
    End Function

    Public Shared Function CachedString3800() As String
        Return NameOf(CachedString3800)
    End Function

    Public Shared Function CachedString3801() As String
        Return NameOf(CachedString3801)
    End Function

    Public Shared Function CachedString3802() As String
        Return NameOf(CachedString3802)
    End Function

    Public Shared Function CachedString3803() As String
        Return NameOf(CachedString3803)
    End Function

    Public Shared Function CachedString3804() As String
        Return NameOf(CachedString3804)
    End Function

    Public Shared Function CachedString3805() As String
        Return NameOf(CachedString3805)
    End Function

    Public Shared Function CachedString3806() As String
        Return NameOf(CachedString3806)
    End Function

    Public Shared Function CachedString3807() As String
        Return NameOf(CachedString3807)
    End Function

    Public Shared Function CachedString3808() As String
        Return NameOf(CachedString3808)
    End Function

    Public Shared Function CachedString3809() As String
        Return NameOf(CachedString3809)
    End Function

    Public Shared Function CachedString3810() As String
        Return NameOf(CachedString3810)
    End Function

    Public Shared Function CachedString3811() As String
        Return NameOf(CachedString3811)
    End Function

    Public Shared Function CachedString3812() As String
        Return NameOf(CachedString3812)
    End Function

    Public Shared Function CachedString3813() As String
        Return NameOf(CachedString3813)
    End Function

    Public Shared Function CachedString3814() As String
        Return NameOf(CachedString3814)
    End Function

    Public Shared Function CachedString3815() As String
        Return NameOf(CachedString3815)
    End Function

    Public Shared Function CachedString3816() As String
        Return NameOf(CachedString3816)
    End Function

    Public Shared Function CachedString3817() As String
        Return NameOf(CachedString3817)
    End Function

    Public Shared Function CachedString3818() As String
        Return NameOf(CachedString3818)
    End Function

    Public Shared Function CachedString3819() As String
        Return NameOf(CachedString3819)
    End Function

    Public Shared Function CachedString3820() As String
        Return NameOf(CachedString3820)
    End Function

    Public Shared Function CachedString3821() As String
        Return NameOf(CachedString3821)
    End Function

    Public Shared Function CachedString3822() As String
        Return NameOf(CachedString3822)
    End Function

    Public Shared Function CachedString3823() As String
        Return NameOf(CachedString3823)
    End Function

    Public Shared Function CachedString3824() As String
        Return NameOf(CachedString3824)
    End Function

    Public Shared Function CachedString3825() As String
        Return NameOf(CachedString3825)
    End Function

    Public Shared Function CachedString3826() As String
        Return NameOf(CachedString3826)
    End Function

    Public Shared Function CachedString3827() As String
        Return NameOf(CachedString3827)
    End Function

    Public Shared Function CachedString3828() As String
        Return NameOf(CachedString3828)
    End Function

    Public Shared Function CachedString3829() As String
        Return NameOf(CachedString3829)
    End Function

    Public Shared Function CachedString3830() As String
        Return NameOf(CachedString3830)
    End Function

    Public Shared Function CachedString3831() As String
        Return NameOf(CachedString3831)
    End Function

    Public Shared Function CachedString3832() As String
        Return NameOf(CachedString3832)
    End Function

    Public Shared Function CachedString3833() As String
        Return NameOf(CachedString3833)
    End Function

    Public Shared Function CachedString3834() As String
        Return NameOf(CachedString3834)
    End Function

    Public Shared Function CachedString3835() As String
        Return NameOf(CachedString3835)
    End Function

    Public Shared Function CachedString3836() As String
        Return NameOf(CachedString3836)
    End Function

    Public Shared Function CachedString3837() As String
        Return NameOf(CachedString3837)
    End Function

    Public Shared Function CachedString3838() As String
        Return NameOf(CachedString3838)
    End Function

    Public Shared Function CachedString3839() As String
        Return NameOf(CachedString3839)
    End Function

    Public Shared Function CachedString3840() As String
        Return NameOf(CachedString3840)
    End Function

    Public Shared Function CachedString3841() As String
        Return NameOf(CachedString3841)
    End Function

    Public Shared Function CachedString3842() As String
        Return NameOf(CachedString3842)
    End Function

    Public Shared Function CachedString3843() As String
        Return NameOf(CachedString3843)
    End Function

    Public Shared Function CachedString3844() As String
        Return NameOf(CachedString3844)
    End Function

    Public Shared Function CachedString3845() As String
        Return NameOf(CachedString3845)
    End Function

    Public Shared Function CachedString3846() As String
        Return NameOf(CachedString3846)
    End Function

    Public Shared Function CachedString3847() As String
        Return NameOf(CachedString3847)
    End Function

    Public Shared Function CachedString3848() As String
        Return NameOf(CachedString3848)
    End Function

    Public Shared Function CachedString3849() As String
        Return NameOf(CachedString3849)
    End Function

    Public Shared Function CachedString3850() As String
        Return NameOf(CachedString3850)
    End Function

    Public Shared Function CachedString3851() As String
        Return NameOf(CachedString3851)
    End Function

    Public Shared Function CachedString3852() As String
        Return NameOf(CachedString3852)
    End Function

    Public Shared Function CachedString3853() As String
        Return NameOf(CachedString3853)
    End Function

    Public Shared Function CachedString3854() As String
        Return NameOf(CachedString3854)
    End Function

    Public Shared Function CachedString3855() As String
        Return NameOf(CachedString3855)
    End Function

    Public Shared Function CachedString3856() As String
        Return NameOf(CachedString3856)
    End Function

    Public Shared Function CachedString3857() As String
        Return NameOf(CachedString3857)
    End Function

    Public Shared Function CachedString3858() As String
        Return NameOf(CachedString3858)
    End Function

    Public Shared Function CachedString3859() As String
        Return NameOf(CachedString3859)
    End Function

    Public Shared Function CachedString3860() As String
        Return NameOf(CachedString3860)
    End Function

    Public Shared Function CachedString3861() As String
        Return NameOf(CachedString3861)
    End Function

    Public Shared Function CachedString3862() As String
        Return NameOf(CachedString3862)
    End Function

    Public Shared Function CachedString3863() As String
        Return NameOf(CachedString3863)
    End Function

    Public Shared Function CachedString3864() As String
        Return NameOf(CachedString3864)
    End Function

    Public Shared Function CachedString3865() As String
        Return NameOf(CachedString3865)
    End Function

    Public Shared Function CachedString3866() As String
        Return NameOf(CachedString3866)
    End Function

    Public Shared Function CachedString3867() As String
        Return NameOf(CachedString3867)
    End Function

    Public Shared Function CachedString3868() As String
        Return NameOf(CachedString3868)
    End Function

    Public Shared Function CachedString3869() As String
        Return NameOf(CachedString3869)
    End Function

    Public Shared Function CachedString3870() As String
        Return NameOf(CachedString3870)
    End Function

    Public Shared Function CachedString3871() As String
        Return NameOf(CachedString3871)
    End Function

    Public Shared Function CachedString3872() As String
        Return NameOf(CachedString3872)
    End Function

    Public Shared Function CachedString3873() As String
        Return NameOf(CachedString3873)
    End Function

    Public Shared Function CachedString3874() As String
        Return NameOf(CachedString3874)
    End Function

    Public Shared Function CachedString3875() As String
        Return NameOf(CachedString3875)
    End Function

    Public Shared Function CachedString3876() As String
        Return NameOf(CachedString3876)
    End Function

    Public Shared Function CachedString3877() As String
        Return NameOf(CachedString3877)
    End Function

    Public Shared Function CachedString3878() As String
        Return NameOf(CachedString3878)
    End Function

    Public Shared Function CachedString3879() As String
        Return NameOf(CachedString3879)
    End Function

    Public Shared Function CachedString3880() As String
        Return NameOf(CachedString3880)
    End Function

    Public Shared Function CachedString3881() As String
        Return NameOf(CachedString3881)
    End Function

    Public Shared Function CachedString3882() As String
        Return NameOf(CachedString3882)
    End Function

    Public Shared Function CachedString3883() As String
        Return NameOf(CachedString3883)
    End Function

    Public Shared Function CachedString3884() As String
        Return NameOf(CachedString3884)
    End Function

    Public Shared Function CachedString3885() As String
        Return NameOf(CachedString3885)
    End Function

    Public Shared Function CachedString3886() As String
        Return NameOf(CachedString3886)
    End Function

    Public Shared Function CachedString3887() As String
        Return NameOf(CachedString3887)
    End Function

    Public Shared Function CachedString3888() As String
        Return NameOf(CachedString3888)
    End Function

    Public Shared Function CachedString3889() As String
        Return NameOf(CachedString3889)
    End Function

    Public Shared Function CachedString3890() As String
        Return NameOf(CachedString3890)
    End Function

    Public Shared Function CachedString3891() As String
        Return NameOf(CachedString3891)
    End Function

    Public Shared Function CachedString3892() As String
        Return NameOf(CachedString3892)
    End Function

    Public Shared Function CachedString3893() As String
        Return NameOf(CachedString3893)
    End Function

    Public Shared Function CachedString3894() As String
        Return NameOf(CachedString3894)
    End Function

    Public Shared Function CachedString3895() As String
        Return NameOf(CachedString3895)
    End Function

    Public Shared Function CachedString3896() As String
        Return NameOf(CachedString3896)
    End Function

    Public Shared Function CachedString3897() As String
        Return NameOf(CachedString3897)
    End Function

    Public Shared Function CachedString3898() As String
        Return NameOf(CachedString3898)
    End Function

    Public Shared Function CachedString3899() As String
        Return NameOf(CachedString3899)
    End Function

    Public Shared Function CachedString3900() As String
        Return NameOf(CachedString3900)
    End Function

    Public Shared Function CachedString3901() As String
        Return NameOf(CachedString3901)
    End Function

    Public Shared Function CachedString3902() As String
        Return NameOf(CachedString3902)
    End Function

    Public Shared Function CachedString3903() As String
        Return NameOf(CachedString3903)
    End Function

    Public Shared Function CachedString3904() As String
        Return NameOf(CachedString3904)
    End Function

    Public Shared Function CachedString3905() As String
        Return NameOf(CachedString3905)
    End Function

    Public Shared Function CachedString3906() As String
        Return NameOf(CachedString3906)
    End Function

    Public Shared Function CachedString3907() As String
        Return NameOf(CachedString3907)
    End Function

    Public Shared Function CachedString3908() As String
        Return NameOf(CachedString3908)
    End Function

    Public Shared Function CachedString3909() As String
        Return NameOf(CachedString3909)
    End Function

    Public Shared Function CachedString3910() As String
        Return NameOf(CachedString3910)
    End Function

    Public Shared Function CachedString3911() As String
        Return NameOf(CachedString3911)
    End Function

    Public Shared Function CachedString3912() As String
        Return NameOf(CachedString3912)
    End Function

    Public Shared Function CachedString3913() As String
        Return NameOf(CachedString3913)
    End Function

    Public Shared Function CachedString3914() As String
        Return NameOf(CachedString3914)
    End Function

    Public Shared Function CachedString3915() As String
        Return NameOf(CachedString3915)
    End Function

    Public Shared Function CachedString3916() As String
        Return NameOf(CachedString3916)
    End Function

    Public Shared Function CachedString3917() As String
        Return NameOf(CachedString3917)
    End Function

    Public Shared Function CachedString3918() As String
        Return NameOf(CachedString3918)
    End Function

    Public Shared Function CachedString3919() As String
        Return NameOf(CachedString3919)
    End Function

    Public Shared Function CachedString3920() As String
        Return NameOf(CachedString3920)
    End Function

    Public Shared Function CachedString3921() As String
        Return NameOf(CachedString3921)
    End Function

    Public Shared Function CachedString3922() As String
        Return NameOf(CachedString3922)
    End Function

    Public Shared Function CachedString3923() As String
        Return NameOf(CachedString3923)
    End Function

    Public Shared Function CachedString3924() As String
        Return NameOf(CachedString3924)
    End Function

    Public Shared Function CachedString3925() As String
        Return NameOf(CachedString3925)
    End Function

    Public Shared Function CachedString3926() As String
        Return NameOf(CachedString3926)
    End Function

    Public Shared Function CachedString3927() As String
        Return NameOf(CachedString3927)
    End Function

    Public Shared Function CachedString3928() As String
        Return NameOf(CachedString3928)
    End Function

    Public Shared Function CachedString3929() As String
        Return NameOf(CachedString3929)
    End Function

    Public Shared Function CachedString3930() As String
        Return NameOf(CachedString3930)
    End Function

    Public Shared Function CachedString3931() As String
        Return NameOf(CachedString3931)
    End Function

    Public Shared Function CachedString3932() As String
        Return NameOf(CachedString3932)
    End Function

    Public Shared Function CachedString3933() As String
        Return NameOf(CachedString3933)
    End Function

    Public Shared Function CachedString3934() As String
        Return NameOf(CachedString3934)
    End Function

    Public Shared Function CachedString3935() As String
        Return NameOf(CachedString3935)
    End Function

    Public Shared Function CachedString3936() As String
        Return NameOf(CachedString3936)
    End Function

    Public Shared Function CachedString3937() As String
        Return NameOf(CachedString3937)
    End Function

    Public Shared Function CachedString3938() As String
        Return NameOf(CachedString3938)
    End Function

    Public Shared Function CachedString3939() As String
        Return NameOf(CachedString3939)
    End Function

    Public Shared Function CachedString3940() As String
        Return NameOf(CachedString3940)
    End Function

    Public Shared Function CachedString3941() As String
        Return NameOf(CachedString3941)
    End Function

    Public Shared Function CachedString3942() As String
        Return NameOf(CachedString3942)
    End Function

    Public Shared Function CachedString3943() As String
        Return NameOf(CachedString3943)
    End Function

    Public Shared Function CachedString3944() As String
        Return NameOf(CachedString3944)
    End Function

    Public Shared Function CachedString3945() As String
        Return NameOf(CachedString3945)
    End Function

    Public Shared Function CachedString3946() As String
        Return NameOf(CachedString3946)
    End Function

    Public Shared Function CachedString3947() As String
        Return NameOf(CachedString3947)
    End Function

    Public Shared Function CachedString3948() As String
        Return NameOf(CachedString3948)
    End Function

    Public Shared Function CachedString3949() As String
        Return NameOf(CachedString3949)
    End Function

    Public Shared Function CachedString3950() As String
        Return NameOf(CachedString3950)
    End Function

    Public Shared Function CachedString3951() As String
        Return NameOf(CachedString3951)
    End Function

    Public Shared Function CachedString3952() As String
        Return NameOf(CachedString3952)
    End Function

    Public Shared Function CachedString3953() As String
        Return NameOf(CachedString3953)
    End Function

    Public Shared Function CachedString3954() As String
        Return NameOf(CachedString3954)
    End Function

    Public Shared Function CachedString3955() As String
        Return NameOf(CachedString3955)
    End Function

    Public Shared Function CachedString3956() As String
        Return NameOf(CachedString3956)
    End Function

    Public Shared Function CachedString3957() As String
        Return NameOf(CachedString3957)
    End Function

    Public Shared Function CachedString3958() As String
        Return NameOf(CachedString3958)
    End Function

    Public Shared Function CachedString3959() As String
        Return NameOf(CachedString3959)
    End Function

    Public Shared Function CachedString3960() As String
        Return NameOf(CachedString3960)
    End Function

    Public Shared Function CachedString3961() As String
        Return NameOf(CachedString3961)
    End Function

    Public Shared Function CachedString3962() As String
        Return NameOf(CachedString3962)
    End Function

    Public Shared Function CachedString3963() As String
        Return NameOf(CachedString3963)
    End Function

    Public Shared Function CachedString3964() As String
        Return NameOf(CachedString3964)
    End Function

    Public Shared Function CachedString3965() As String
        Return NameOf(CachedString3965)
    End Function

    Public Shared Function CachedString3966() As String
        Return NameOf(CachedString3966)
    End Function

    Public Shared Function CachedString3967() As String
        Return NameOf(CachedString3967)
    End Function

    Public Shared Function GetCachedString3967() As String
        Return CachedString3967()
    End Function

    Public Shared Function CachedString3968() As String
        Return NameOf(CachedString3968)
    End Function

    Public Shared Function CachedString3969() As String
        Return NameOf(CachedString3969)
    End Function

    Public Shared Function CachedString3970() As String
        Return NameOf(CachedString3970)
    End Function

    Public Shared Function CachedString3971() As String
        Return NameOf(CachedString3971)
    End Function

    Public Shared Function CachedString3972() As String
        Return NameOf(CachedString3972)
    End Function

    Public Shared Function CachedString3973() As String
        Return NameOf(CachedString3973)
    End Function

    Public Shared Function CachedString3974() As String
        Return NameOf(CachedString3974)
    End Function

    Public Shared Function CachedString3975() As String
        Return NameOf(CachedString3975)
    End Function

    Public Shared Function CachedString3976() As String
        Return NameOf(CachedString3976)
    End Function

    Public Shared Function CachedString3977() As String
        Return NameOf(CachedString3977)
    End Function

    Public Shared Function CachedString3978() As String
        Return NameOf(CachedString3978)
    End Function

    Public Shared Function CachedString3979() As String
        Return NameOf(CachedString3979)
    End Function

    Public Shared Function CachedString3980() As String
        Return NameOf(CachedString3980)
    End Function

    Public Shared Function CachedString3981() As String
        Return NameOf(CachedString3981)
    End Function

    Public Shared Function CachedString3982() As String
        Return NameOf(CachedString3982)
    End Function

    Public Shared Function CachedString3983() As String
        Return NameOf(CachedString3983)
    End Function

    Public Shared Function CachedString3984() As String
        Return NameOf(CachedString3984)
    End Function

    Public Shared Function CachedString3985() As String
        Return NameOf(CachedString3985)
    End Function

    Public Shared Function CachedString3986() As String
        Return NameOf(CachedString3986)
    End Function

    Public Shared Function CachedString3987() As String
        Return NameOf(CachedString3987)
    End Function

    Public Shared Function CachedString3988() As String
        Return NameOf(CachedString3988)
    End Function

    Public Shared Function CachedString3989() As String
        Return NameOf(CachedString3989)
    End Function

    Public Shared Function CachedString3990() As String
        Return NameOf(CachedString3990)
    End Function

    Public Shared Function CachedString3991() As String
        Return NameOf(CachedString3991)
    End Function

    Public Shared Function CachedString3992() As String
        Return NameOf(CachedString3992)
    End Function

    Public Shared Function CachedString3993() As String
        Return NameOf(CachedString3993)
    End Function

    Public Shared Function CachedString3994() As String
        Return NameOf(CachedString3994)
    End Function

    Public Shared Function CachedString3995() As String
        Return NameOf(CachedString3995)
    End Function

    Public Shared Function CachedString3996() As String
        Return NameOf(CachedString3996)
    End Function

    Public Shared Function CachedString3997() As String
        Return NameOf(CachedString3997)
    End Function

    Public Shared Function CachedString3998() As String
        Return NameOf(CachedString3998)
    End Function

    Public Shared Function CachedString3999() As String
        Return NameOf(CachedString3999)
    End Function

    Public Shared Function CachedString4000() As String
        Return NameOf(CachedString4000)
    End Function

    Public Shared Function CachedString4001() As String
        Return NameOf(CachedString4001)
    End Function

    Public Shared Function CachedString4002() As String
        Return NameOf(CachedString4002)
    End Function

    Public Shared Function CachedString4003() As String
        Return NameOf(CachedString4003)
    End Function

    Public Shared Function CachedString4004() As String
        Return NameOf(CachedString4004)
    End Function

    Public Shared Function CachedString4005() As String
        Return NameOf(CachedString4005)
    End Function

    Public Shared Function CachedString4006() As String
        Return NameOf(CachedString4006)
    End Function

    Public Shared Function CachedString4007() As String
        Return NameOf(CachedString4007)
    End Function

    Public Shared Function CachedString4008() As String
        Return NameOf(CachedString4008)
    End Function

    Public Shared Function CachedString4009() As String
        Return NameOf(CachedString4009)
    End Function

    Public Shared Function CachedString4010() As String
        Return NameOf(CachedString4010)
    End Function

    Public Shared Function CachedString4011() As String
        Return NameOf(CachedString4011)
    End Function

    Public Shared Function CachedString4012() As String
        Return NameOf(CachedString4012)
    End Function

    Public Shared Function CachedString4013() As String
        Return NameOf(CachedString4013)
    End Function

    Public Shared Function CachedString4014() As String
        Return NameOf(CachedString4014)
    End Function

    Public Shared Function CachedString4015() As String
        Return NameOf(CachedString4015)
    End Function

    Public Shared Function CachedString4016() As String
        Return NameOf(CachedString4016)
    End Function

    Public Shared Function CachedString4017() As String
        Return NameOf(CachedString4017)
    End Function

    Public Shared Function CachedString4018() As String
        Return NameOf(CachedString4018)
    End Function

    Public Shared Function CachedString4019() As String
        Return NameOf(CachedString4019)
    End Function

    Public Shared Function CachedString4020() As String
        Return NameOf(CachedString4020)
    End Function

    Public Shared Function CachedString4021() As String
        Return NameOf(CachedString4021)
    End Function

    Public Shared Function CachedString4022() As String
        Return NameOf(CachedString4022)
    End Function

    Public Shared Function CachedString4023() As String
        Return NameOf(CachedString4023)
    End Function

    Public Shared Function CachedString4024() As String
        Return NameOf(CachedString4024)
    End Function

    Public Shared Function CachedString4025() As String
        Return NameOf(CachedString4025)
    End Function

    Public Shared Function CachedString4026() As String
        Return NameOf(CachedString4026)
    End Function

    Public Shared Function CachedString4027() As String
        Return NameOf(CachedString4027)
    End Function

    Public Shared Function CachedString4028() As String
        Return NameOf(CachedString4028)
    End Function

    Public Shared Function CachedString4029() As String
        Return NameOf(CachedString4029)
    End Function

    Public Shared Function CachedString4030() As String
        Return NameOf(CachedString4030)
    End Function

    Public Shared Function CachedString4031() As String
        Return NameOf(CachedString4031)
    End Function

    Public Shared Function CachedString4032() As String
        Return NameOf(CachedString4032)
    End Function

    Public Shared Function CachedString4033() As String
        Return NameOf(CachedString4033)
    End Function

    Public Shared Function CachedString4034() As String
        Return NameOf(CachedString4034)
    End Function

    Public Shared Function CachedString4035() As String
        Return NameOf(CachedString4035)
    End Function

    Public Shared Function CachedString4036() As String
        Return NameOf(CachedString4036)
    End Function

    Public Shared Function CachedString4037() As String
        Return NameOf(CachedString4037)
    End Function

    Public Shared Function CachedString4038() As String
        Return NameOf(CachedString4038)
    End Function

    Public Shared Function CachedString4039() As String
        Return NameOf(CachedString4039)
    End Function

    Public Shared Function CachedString4040() As String
        Return NameOf(CachedString4040)
    End Function

    Public Shared Function CachedString4041() As String
        Return NameOf(CachedString4041)
    End Function

    Public Shared Function CachedString4042() As String
        Return NameOf(CachedString4042)
    End Function

    Public Shared Function CachedString4043() As String
        Return NameOf(CachedString4043)
    End Function

    Public Shared Function CachedString4044() As String
        Return NameOf(CachedString4044)
    End Function

    Public Shared Function CachedString4045() As String
        Return NameOf(CachedString4045)
    End Function

    Public Shared Function CachedString4046() As String
        Return NameOf(CachedString4046)
    End Function

    Public Shared Function CachedString4047() As String
        Return NameOf(CachedString4047)
    End Function

    Public Shared Function CachedString4048() As String
        Return NameOf(CachedString4048)
    End Function

    Public Shared Function CachedString4049() As String
        Return NameOf(CachedString4049)
    End Function

    Public Shared Function CachedString4050() As String
        Return NameOf(CachedString4050)
    End Function

    Public Shared Function CachedString4051() As String
        Return NameOf(CachedString4051)
    End Function

    Public Shared Function CachedString4052() As String
        Return NameOf(CachedString4052)
    End Function

    Public Shared Function CachedString4053() As String
        Return NameOf(CachedString4053)
    End Function

    Public Shared Function CachedString4054() As String
        Return NameOf(CachedString4054)
    End Function

    Public Shared Function CachedString4055() As String
        Return NameOf(CachedString4055)
    End Function

    Public Shared Function CachedString4056() As String
        Return NameOf(CachedString4056)
    End Function

    Public Shared Function CachedString4057() As String
        Return NameOf(CachedString4057)
    End Function

    Public Shared Function CachedString4058() As String
        Return NameOf(CachedString4058)
    End Function

    Public Shared Function CachedString4059() As String
        Return NameOf(CachedString4059)
    End Function

    Public Shared Function CachedString4060() As String
        Return NameOf(CachedString4060)
    End Function

    Public Shared Function CachedString4061() As String
        Return NameOf(CachedString4061)
    End Function

    Public Shared Function CachedString4062() As String
        Return NameOf(CachedString4062)
    End Function

    Public Shared Function CachedString4063() As String
        Return NameOf(CachedString4063)
    End Function

    Public Shared Function CachedString4064() As String
        Return NameOf(CachedString4064)
    End Function

    Public Shared Function CachedString4065() As String
        Return NameOf(CachedString4065)
    End Function

    Public Shared Function GetCachedString4066() As String
        Return NameOf(GetCachedString4066)
    End Function

    Public Shared Function GetCachedString4067() As String
        Return NameOf(GetCachedString4067)
    End Function

    Public Shared Function GetCachedString4068() As String
        Return NameOf(GetCachedString4068)
    End Function

    Public Shared Function GetCachedString4069() As String
        Return NameOf(GetCachedString4069)
    End Function

    Public Shared Function GetCachedString4070() As String
        Return NameOf(GetCachedString4070)
    End Function

    Public Shared Function GetCachedString4071() As String
        Return NameOf(GetCachedString4071)
    End Function

    Public Shared Function GetCachedString4072() As String
        Return NameOf(GetCachedString4072)
    End Function

    Public Shared Function GetCachedString4073() As String
        Return NameOf(GetCachedString4073)
    End Function

    Public Shared Function GetCachedString4074() As String
        Return NameOf(GetCachedString4074)
    End Function

    Public Shared Function GetCachedString4075() As String
        Return NameOf(GetCachedString4075)
    End Function

    Public Shared Function GetCachedString4076() As String
        Return NameOf(GetCachedString4076)
    End Function

    Public Shared Function GetCachedString4077() As String
        Return NameOf(GetCachedString4077)
    End Function

    Public Shared Function GetCachedString4078() As String
        Return NameOf(GetCachedString4078)
    End Function

    Public Shared Function GetCachedString4079() As String
        Return NameOf(GetCachedString4079)
    End Function

    Public Shared Function GetCachedString4080() As String
        Return NameOf(GetCachedString4080)
    End Function

    Public Shared Function GetCachedString4081() As String
        Return NameOf(GetCachedString4081)
    End Function

    Public Shared Function GetCachedString4082() As String
        Return NameOf(GetCachedString4082)
    End Function

    Public Shared Function GetCachedString4083() As String
        Return NameOf(GetCachedString4083)
    End Function

    Public Shared Function GetCachedString4084() As String
        Return NameOf(GetCachedString4084)
    End Function

    Public Shared Function GetCachedString4085() As String
        Return NameOf(GetCachedString4085)
    End Function

    Public Shared Function GetCachedString4086() As String
        Return NameOf(GetCachedString4086)
    End Function

    Public Shared Function GetCachedString4087() As String
        Return NameOf(GetCachedString4087)
    End Function

    Public Shared Function GetCachedString4088() As String
        Return NameOf(GetCachedString4088)
    End Function

    Public Shared Function GetCachedString4089() As String
        Return NameOf(GetCachedString4089)
    End Function

    Public Shared Function GetCachedString4090() As String
        Return NameOf(GetCachedString4090)
    End Function

    Public Shared Function GetCachedString4091() As String
        Return NameOf(GetCachedString4091)
    End Function

    Public Shared Function GetCachedString4092() As String
        Return NameOf(GetCachedString4092)
    End Function

    Public Shared Function GetCachedString4093() As String
        Return NameOf(GetCachedString4093)
    End Function

    Public Shared Function GetCachedString4094() As String
        Return NameOf(GetCachedString4094)
    End Function

    Public Shared Function GetCachedString4095() As String
        Return NameOf(GetCachedString4095)
    End Function

    Public Shared Function GetCachedString4096() As String
        Return NameOf(GetCachedString4096)
    End Function

    Public Shared Function GetCachedString4097() As String
        Return NameOf(GetCachedString4097)
    End Function

    Public Shared Function GetCachedString4098() As String
        Return NameOf(GetCachedString4098)
    End Function

    Public Shared Function GetCachedString4099() As String
        Return NameOf(GetCachedString4099)
    End Function

    Public Shared Function GetCachedString4100() As String
        Return NameOf(GetCachedString4100)
    End Function

    Public Shared Function GetCachedString4101() As String
        Return NameOf(GetCachedString4101)
    End Function

    Public Shared Function GetCachedString4102() As String
        Return NameOf(GetCachedString4102)
    End Function

    Public Shared Function GetCachedString4103() As String
        Return NameOf(GetCachedString4103)
    End Function

    Public Shared Function GetCachedString4104() As String
        Return NameOf(GetCachedString4104)
    End Function

    Public Shared Function GetCachedString4105() As String
        Return NameOf(GetCachedString4105)
    End Function

    Public Shared Function GetCachedString4106() As String
        Return NameOf(GetCachedString4106)
    End Function

    Public Shared Function GetCachedString4107() As String
        Return NameOf(GetCachedString4107)
    End Function

    Public Shared Function GetCachedString4108() As String
        Return NameOf(GetCachedString4108)
    End Function

    Public Shared Function GetCachedString4109() As String
        Return NameOf(GetCachedString4109)
    End Function

    Public Shared Function GetCachedString4110() As String
        Return NameOf(GetCachedString4110)
    End Function

    Public Shared Function GetCachedString4111() As String
        Return NameOf(GetCachedString4111)
    End Function

    Public Shared Function GetCachedString4112() As String
        Return NameOf(GetCachedString4112)
    End Function

    Public Shared Function GetCachedString4113() As String
        Return NameOf(GetCachedString4113)
    End Function

    Public Shared Function GetCachedString4114() As String
        Return NameOf(GetCachedString4114)
    End Function

    Public Shared Function GetCachedString4115() As String
        Return NameOf(GetCachedString4115)
    End Function

    Public Shared Function GetCachedString4116() As String
        Return NameOf(GetCachedString4116)
    End Function

    Public Shared Function GetCachedString4117() As String
        Return NameOf(GetCachedString4117)
    End Function

    Public Shared Function GetCachedString4118() As String
        Return NameOf(GetCachedString4118)
    End Function

    Public Shared Function GetCachedString4119() As String
        Return NameOf(GetCachedString4119)
    End Function

    Public Shared Function GetCachedString4120() As String
        Return New String("~"c, 10)
    End Function

    Public Shared Function GetCachedString4121() As String
        Return NameOf(GetCachedString4121)
    End Function

    Public Shared Function GetCachedString4122() As String
        Return NameOf(GetCachedString4122)
    End Function

    Public Shared Function GetCachedString4123() As String
        Return NameOf(GetCachedString4123)
    End Function

    Public Shared Function GetCachedString4124() As String
        Return NameOf(GetCachedString4124)
    End Function

    Public Shared Function GetCachedString4125() As String
        Return NameOf(GetCachedString4125)
    End Function

    Public Shared Function GetCachedString4126() As String
        Return NameOf(GetCachedString4126)
    End Function

    Public Shared Function GetCachedString4127() As String
        Return NameOf(GetCachedString4127)
    End Function

    Public Shared Function GetCachedString4128() As String
        Return NameOf(GetCachedString4128)
    End Function

    Public Shared Function GetCachedString4129() As String
        Return NameOf(GetCachedString4129)
    End Function

    Public Shared Function GetCachedString4130() As String
        Return NameOf(GetCachedString4130)
    End Function

    Public Shared Function GetCachedString4131() As String
        Return NameOf(GetCachedString4131)
    End Function

    Public Shared Function GetCachedString4132() As String
        Return NameOf(GetCachedString4132)
    End Function

    Public Shared Function GetCachedString4133() As String
        Return NameOf(GetCachedString4133)
    End Function

    Public Shared Function GetCachedString4134() As String
        Return NameOf(GetCachedString4134)
    End Function

    Public Shared Function GetCachedString4135() As String
        Return NameOf(GetCachedString4135)
    End Function

    Public Shared Function GetCachedString4136() As String
        Return NameOf(GetCachedString4136)
    End Function

    Public Shared Function GetCachedString4137() As String
        Return NameOf(GetCachedString4137)
    End Function

    Public Shared Function GetCachedString4138() As String
        Return NameOf(GetCachedString4138)
    End Function

    Public Shared Function GetCachedString4139() As String
        Return NameOf(GetCachedString4139)
    End Function

    Public Shared Function GetCachedString4140() As String
        Return NameOf(GetCachedString4140)
    End Function

    Public Shared Function GetCachedString4141() As String
        Return NameOf(GetCachedString4141)
    End Function

    Public Shared Function GetCachedString4142() As String
        Return NameOf(GetCachedString4142)
    End Function

    Public Shared Function GetCachedString4143() As String
        Return NameOf(GetCachedString4143)
    End Function

    Public Shared Function GetCachedString4144() As String
        Return NameOf(GetCachedString4144)
    End Function

    Public Shared Function GetCachedString4145() As String
        Return NameOf(GetCachedString4145)
    End Function

    Public Shared Function GetCachedString4146() As String
        Return NameOf(GetCachedString4146)
    End Function

    Public Shared Function GetCachedString4147() As String
        Return NameOf(GetCachedString4147)
    End Function

    Public Shared Function GetCachedString4148() As String
        Return NameOf(GetCachedString4148)
    End Function

    Public Shared Function GetCachedString4149() As String
        Return NameOf(GetCachedString4149)
    End Function

    Public Shared Function GetCachedString4150() As String
        Return NameOf(GetCachedString4150)
    End Function

    Public Shared Function GetCachedString4151() As String
        Return NameOf(GetCachedString4151)
    End Function

    Public Shared Function GetCachedString4152() As String
        Return NameOf(GetCachedString4152)
    End Function

    Public Shared Function GetCachedString4153() As String
        Return NameOf(GetCachedString4153)
    End Function

    Public Shared Function GetCachedString4154() As String
        Return NameOf(GetCachedString4154)
    End Function

    Public Shared Function GetCachedString4155() As String
        Return "0"
    End Function

    Public Shared Function GetCachedString4156() As String
        Return NameOf(GetCachedString4156)
    End Function

    Public Shared Function GetCachedString4157() As String
        Return NameOf(GetCachedString4157)
    End Function

    Public Shared Function GetCachedString4158() As String
        Return NameOf(GetCachedString4158)
    End Function

    Public Shared Function GetCachedString4159() As String
        Return NameOf(GetCachedString4159)
    End Function

    Public Shared Function GetCachedString4160() As String
        Return NameOf(GetCachedString4160)
    End Function

    Public Shared Function GetCachedString4161() As String
        Return NameOf(GetCachedString4161)
    End Function

    Public Shared Function GetCachedString4162() As String
        Return NameOf(GetCachedString4162)
    End Function

    Public Shared Function GetCachedString4163() As String
        Return NameOf(GetCachedString4163)
    End Function

    Public Shared Function GetCachedString4164() As String
        Return "row"
    End Function

    Public Shared Function GetCachedString4165() As String
        Return NameOf(GetCachedString4165)
    End Function

    Public Shared Function GetCachedString4166() As String
        Return NameOf(GetCachedString4166)
    End Function

    Public Shared Function GetCachedString4167() As String
        Return "header"
    End Function

    Public Shared Function GetCachedString4168() As String
        Return NameOf(GetCachedString4168)
    End Function

    Public Shared Function GetCachedString4169() As String
        Return NameOf(GetCachedString4169)
    End Function

    Public Shared Function GetCachedString4170() As String
        Return "\d+$"
    End Function

    Public Shared Function GetCachedString4171() As String
        Return NameOf(GetCachedString4171)
    End Function

    Public Shared Function GetCachedString4172() As String
        Return NameOf(GetCachedString4172)
    End Function

    Public Shared Function GetCachedString4173() As String
        Return NameOf(GetCachedString4173)
    End Function

    Public Shared Function GetCachedString4174() As String
        Return NameOf(GetCachedString4174)
    End Function

    Public Shared Function GetCachedString4175() As String
        Return NameOf(GetCachedString4175)
    End Function

    Public Shared Function GetCachedString4176() As String
        Return NameOf(GetCachedString4176)
    End Function

    Public Shared Function GetCachedString4177() As String
        Return NameOf(GetCachedString4177)
    End Function

    Public Shared Function GetCachedString4178() As String
        Return NameOf(GetCachedString4178)
    End Function

    Public Shared Function GetCachedString4179() As String
        Return NameOf(GetCachedString4179)
    End Function

    Public Shared Function GetCachedString4180() As String
        Return NameOf(GetCachedString4180)
    End Function

    Public Shared Function GetCachedString4181() As String
        Return NameOf(GetCachedString4181)
    End Function

    Public Shared Function GetCachedString4182() As String
        Return "max"
    End Function

    Public Shared Function GetCachedString4183() As String
        Return NameOf(GetCachedString4183)
    End Function

    Public Shared Function GetCachedString4184() As String
        Return NameOf(GetCachedString4184)
    End Function

    Public Shared Function GetCachedString4185() As String
        Return NameOf(GetCachedString4185)
    End Function

    Public Shared Function GetCachedString4186() As String
        Return NameOf(GetCachedString4186)
    End Function

    Public Shared Function GetCachedString4187() As String
        Return NameOf(GetCachedString4187)
    End Function

    Public Shared Function GetCachedString4188() As String
        Return NameOf(GetCachedString4188)
    End Function

    Public Shared Function GetCachedString4189() As String
        Return NameOf(GetCachedString4189)
    End Function

    Public Shared Function GetCachedString4190() As String
        Return NameOf(GetCachedString4190)
    End Function

    Public Shared Function GetCachedString4191() As String
        Return NameOf(GetCachedString4191)
    End Function

    Public Shared Function GetCachedString4192() As String
        Return NameOf(GetCachedString4192)
    End Function

    Public Shared Function GetCachedString4193() As String
        Return NameOf(GetCachedString4193)
    End Function

    Public Shared Function GetCachedString4194() As String
        Return NameOf(GetCachedString4194)
    End Function

    Public Shared Function GetCachedString4195() As String
        Return NameOf(GetCachedString4195)
    End Function

    Public Shared Function GetCachedString4196() As String
        Return NameOf(GetCachedString4196)
    End Function

    Public Shared Function GetCachedString4197() As String
        Return NameOf(GetCachedString4197)
    End Function

    Public Shared Function GetCachedString4198() As String
        Return NameOf(GetCachedString4198)
    End Function

    Public Shared Function GetCachedString4199() As String
        Return NameOf(GetCachedString4199)
    End Function

    Public Shared Function GetCachedString4200() As String
        Return NameOf(GetCachedString4200)
    End Function

    Public Shared Function GetCachedString4201() As String
        Return NameOf(GetCachedString4201)
    End Function

    Public Shared Function GetCachedString4202() As String
        Return NameOf(GetCachedString4202)
    End Function

    Public Shared Function GetCachedString4203() As String
        Return NameOf(GetCachedString4203)
    End Function

    Public Shared Function GetCachedString4204() As String
        Return NameOf(GetCachedString4204)
    End Function

    Public Shared Function GetCachedString4205() As String
        Return NameOf(GetCachedString4205)
    End Function

    Public Shared Function GetCachedString4206() As String
        Return NameOf(GetCachedString4206)
    End Function

    Public Shared Function GetCachedString4207() As String
        Return NameOf(GetCachedString4207)
    End Function

    Public Shared Function GetCachedString4208() As String
        Return NameOf(GetCachedString4208)
    End Function

    Public Shared Function GetCachedString4209() As String
        Return GetCachedString287() & "1"
    End Function

    Public Shared Function GetCachedString4210() As String
        Return GetCachedString287() & "2"
    End Function

    Public Shared Function GetCachedString4211() As String
        Return GetCachedString4171() & "2"
    End Function

    Public Shared Function GetCachedString4212() As String
        Return GetCachedString287() & "3"
    End Function

    Public Shared Function GetCachedString4213() As String
        Return GetCachedString4171() & "3"
    End Function

    Public Shared Function GetCachedString4214() As String
        Return GetCachedString287() & "4"
    End Function

    Public Shared Function GetCachedString4215() As String
        Return GetCachedString4171() & "4"
    End Function

    Public Shared Function GetCachedString4216() As String
        Return GetCachedString287() & "5"
    End Function

    Public Shared Function GetCachedString4217() As String
        Return GetCachedString4171() & "5"
    End Function

    Public Shared Function GetCachedString4218() As String
        Return GetCachedString287() & "6"
    End Function

    Public Shared Function GetCachedString4219() As String
        Return GetCachedString4171() & "6"
    End Function

    Public Shared Function GetCachedString4220() As String
        Return NameOf(GetCachedString4220)
    End Function

    Public Shared Function GetCachedString4221() As String
        Return "0.00"
    End Function

    Public Shared Function GetCachedString4222() As String
        Return "N0"
    End Function

    Public Shared Function GetCachedString4223() As String
        Return NameOf(GetCachedString4223)
    End Function

    Public Shared Function GetCachedString4224() As String
        Return "00"
    End Function

    Public Shared Function GetCachedString4225() As String
        Return NameOf(GetCachedString4225)
    End Function

    Public Shared Function GetCachedString4226() As String
        Return NameOf(GetCachedString4226)
    End Function

    Public Shared Function GetCachedString4227() As String
        Return "txt"
    End Function

    Public Shared Function GetCachedString4228() As String
        Return NameOf(GetCachedString4228)
    End Function

    Public Shared Function GetCachedString4229() As String
        Return NameOf(GetCachedString4229)
    End Function

    Public Shared Function GetCachedString4230() As String
        Return ".xlsx"
    End Function

    Public Shared Function GetCachedString4231() As String
        Return NameOf(GetCachedString4231)
    End Function

    Public Shared Function GetCachedString4232() As String
        Return "yyyyMMddHHmmss"
    End Function

    Public Shared Function GetCachedString4233() As String
        Return "xlsx"
    End Function

    Public Shared Function GetCachedString4234() As String
        Return NameOf(GetCachedString4234)
    End Function

    Public Shared Function GetCachedString4235() As String
        Return "*.xlsx"
    End Function

    Public Shared Function GetCachedString4236() As String
        Return NameOf(GetCachedString4236)
    End Function

    Public Shared Function GetCachedString4237() As String
        Return NameOf(GetCachedString4237)
    End Function

    Public Shared Function GetCachedString4238() As String
        Return NameOf(GetCachedString4238)
    End Function

    Public Shared Function GetCachedString4239() As String
        Return NameOf(GetCachedString4239)
    End Function

    Public Shared Function GetCachedString4240() As String
        Return NameOf(GetCachedString4240)
    End Function

    Public Shared Function GetCachedString4241() As String
        Return NameOf(GetCachedString4241)
    End Function

    Public Shared Function GetCachedString4242() As String
        Return NameOf(GetCachedString4242)
    End Function

    Public Shared Function GetCachedString4243() As String
        Return NameOf(GetCachedString4243)
    End Function

    Public Shared Function GetCachedString4244() As String
        Return NameOf(GetCachedString4244)
    End Function

    Public Shared Function GetCachedString4245() As String
        Return NameOf(GetCachedString4245)
    End Function

    Public Shared Function GetCachedString4246() As String
        Return NameOf(GetCachedString4246)
    End Function

    Public Shared Function GetCachedString4247() As String
        Return NameOf(GetCachedString4247)
    End Function

    Public Shared Function GetCachedString4248() As String
        Return "^" & GetCachedString287() & "\d+$"
    End Function

    Public Shared Function GetCachedString4249() As String
        Return NameOf(GetCachedString4249)
    End Function

    Public Shared Function GetCachedString4250() As String
        Return NameOf(GetCachedString4250)
    End Function

    Public Shared Function GetCachedString4251() As String
        Return NameOf(GetCachedString4251)
    End Function

    Public Shared Function GetCachedString4252() As String
        Return NameOf(GetCachedString4252)
    End Function

    Public Shared Function GetCachedString4253() As String
        Return "R"
    End Function

    Public Shared Function GetCachedString4254() As String
        Return NameOf(GetCachedString4254)
    End Function

    Public Shared Function GetCachedString4255() As String
        Return NameOf(GetCachedString4255)
    End Function

    Public Shared Function GetCachedString4282() As String
        Return ","
    End Function

    Public Shared Function GetCachedString4302() As String
        Return NameOf(GetCachedString4302)
    End Function

    Public Shared Function GetCachedString4306() As String
        Return ".tmp"
    End Function

    Public Shared Function GetCachedString4307() As String
        Return "*.xml"
    End Function

    Public Shared Function GetCachedString4308() As String
        Return "yyyy-MM-dd HH:mm"
    End Function

    Public Shared Function GetCachedString4309() As String
        Return NameOf(GetCachedString4309)
    End Function

    Public Shared Function GetCachedString4310() As String
        Return ".lock"
    End Function

    Public Shared Function GetCachedString4311() As String
        Return ".tmp"
    End Function

    Public Shared Function GetCachedString4312() As String
        Return NameOf(GetCachedString4312)
    End Function

    Public Shared Function GetCachedString4313() As String
        Return "o"
    End Function

    Public Shared Function GetCachedString4314() As String
        Return NameOf(GetCachedString4314)
    End Function

    Public Shared Function GetCachedString4315() As String
        Return NameOf(GetCachedString4315)
    End Function

    Public Shared Function GetCachedString4316() As String
        Return NameOf(GetCachedString4316)
    End Function

    Public Shared Function GetCachedString4317() As String
        Return ".xml"
    End Function

    Public Shared Function GetCachedString4318() As String
        Return NameOf(GetCachedString4318)
    End Function

    Public Shared Function GetCachedString4320() As String
        Return "0.00"
    End Function

    Public Shared Function GetCachedString4321() As String
        Return NameOf(GetCachedString4321)
    End Function

    Public Shared Function GetCachedString4322() As String
        Return NameOf(GetCachedString4322)
    End Function

    Public Shared Function GetCachedString4323() As String
        Return NameOf(GetCachedString4323)
    End Function

    Public Shared Function GetCachedString4324() As String
        Return NameOf(GetCachedString4324)
    End Function

    Public Shared Function GetCachedString4325() As String
        Return NameOf(GetCachedString4325)
    End Function

    Public Shared Function GetCachedString4326() As String
        Return NameOf(GetCachedString4326)
    End Function

    Public Shared Function GetCachedString4327() As String
        Return NameOf(GetCachedString4327)
    End Function

    Public Shared Function GetCachedString4328() As String
        Return NameOf(GetCachedString4328)
    End Function

    Public Shared Function GetCachedString4329() As String
        Return NameOf(GetCachedString4329)
    End Function

    Public Shared Function GetCachedString4330() As String
        Return NameOf(GetCachedString4330)
    End Function

    Public Shared Function GetCachedString4331() As String
        Return NameOf(GetCachedString4331)
    End Function

    Public Shared Function GetCachedString4332() As String
        Return NameOf(GetCachedString4332)
    End Function

    Public Shared Function GetCachedString4333() As String
        Return NameOf(GetCachedString4333)
    End Function

    Public Shared Function GetCachedString4334() As String
        Return NameOf(GetCachedString4334)
    End Function

    Public Shared Function GetCachedString4335() As String
        Return NameOf(GetCachedString4335)
    End Function

    Public Shared Function GetCachedString4336() As String
        Return NameOf(GetCachedString4336)
    End Function

    Public Shared Function GetCachedString4337() As String
        Return NameOf(GetCachedString4337)
    End Function

    Public Shared Function GetCachedString4338() As String
        Return "t"
    End Function

    Public Shared Function GetCachedString4339() As String
        Return NameOf(GetCachedString4339)
    End Function

    Public Shared Function GetCachedString4340() As String
        Return NameOf(GetCachedString4340)
    End Function

    Public Shared Function GetCachedString4341() As String
        Return PdfPrinting.PdfPrinterName
    End Function

    Public Shared Function GetCachedString4342() As String
        Return "pdf"
    End Function

    Public Shared Function GetCachedString4343() As String
        Return ".pdf"
    End Function

    Public Shared Function GetCachedString4453() As String
        Return ","
    End Function

    Public Shared Function GetCachedString4465() As String
        Return NameOf(GetCachedString4465)
    End Function

    Public Shared Function GetCachedString4466() As String
        Return NameOf(GetCachedString4466)
    End Function

    Public Shared Function GetCachedString4467() As String
        Return NameOf(GetCachedString4467)
    End Function

    Public Shared Function GetCachedString4468() As String
        Return NameOf(GetCachedString4468)
    End Function

    Public Shared Function GetCachedString4469() As String
        Return NameOf(GetCachedString4469)
    End Function
End Class
End Namespace
