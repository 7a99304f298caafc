Imports App.Text

''' <summary>
''' Translates interface strings into the language named by RegistrySettings.LanguageCode and
''' applies the results across Windows Forms control trees. Translate normalises the setting and
''' passes text through unchanged for codes it does not support. It sends one language pair through
''' ResourceMapping and a pattern before borrowing the CachedString66 wording, and hands every other
''' supported code to TranslateForLanguage. That method tries ControlTranslations, the six-column
''' LookupTranslation table, a two-column block for two pairs, a four-column table and a pattern in
''' turn, and returns the input when none answers. TranslateControl walks a control, its grid
''' columns, children and tool strip items depth first, saving each original caption in a Tag behind
''' the GetCachedString4120 marker so later passes start from the original. Every table is a
''' dictionary built afresh on each call; the only state kept between calls is in those Tag values.
''' </summary>
Module Translation
    ''' <summary>
    ''' Fourteen codes in seven pairs. A setting outside this list is never translated. Contains
    ''' compares ordinally against the already lower-cased setting, so an entry with any upper-case
    ''' letter could never match. For six of the pairs, both codes share one Case in
    ''' LookupTranslation and SelectForLanguage, and so the same column. Adding a language needs an
    ''' entry here, a Case in both selectors, and a new column in every LookupTranslation array.
    ''' Without these, its lookups return Nothing and its texts fall through unchanged.
    ''' </summary>
    Private ReadOnly SupportedLanguages As String() = {
        StringTable.CachedString66, StringTable.CachedString1075,
        StringTable.CachedString67, StringTable.CachedString1069,
        StringTable.CachedString68, StringTable.CachedString1073,
        StringTable.CachedString65, StringTable.CachedString1072,
        StringTable.CachedString69, StringTable.CachedString1071,
        StringTable.CachedString70, StringTable.CachedString1070,
        StringTable.CachedString71, StringTable.CachedString1074
    }

    ''' <summary>
    ''' Returns text in the language chosen in the settings, or text itself when that language is
    ''' not translated. Never throws for an unknown language; it just passes the text through.
    ''' </summary>
    Friend Function Translate(ByVal text As String) As String
        ' If supplies CachedStringU when the setting is Nothing. Trim and ToLowerInvariant make a
        ' stored value with padding or capitals match the same entry. The setting is read again on
        ' every call rather than held here, so a change applies to the next call.
        Dim language As String = If(RegistrySettings.LanguageCode, StringTable.CachedStringU).Trim().ToLowerInvariant()

        ' CachedString64 is tested on its own before the list. For that code, and for any code not
        ' in SupportedLanguages, text is returned exactly as given.
        If language = StringTable.CachedString64 OrElse Not SupportedLanguages.Contains(language) Then Return text

        ' The branch is chosen only between the CachedString71 pair and everything else. The list
        ' check above guarantees the code is one of the fourteen supported codes and not
        ' CachedString64, so Case Else receives one of the twelve codes outside the CachedString71
        ' pair.
        Select Case language
            ' The CachedString71/CachedString1074 pair has no column in LookupTranslation or
            ' SelectForLanguage. It uses ResourceMapping and a pattern first, and then borrows the
            ' CachedString66 wording.
            Case StringTable.CachedString71, StringTable.CachedString1074
                ' This is the same compound rule as in TranslateForLanguage. Here, though, the
                ' inner lookup goes through Translate, so it follows this pair's own chain,
                ' ResourceMapping included.
                If text = StringTable.CachedString162 Then Return StringTable.CachedString1952 & Translate(StringTable.CachedString168)
                ' Nothing from ResourceMapping means no entry. Any other value wins over the
                ' pattern and the borrowed tables.
                Dim mapped As String = ResourceMapping.Translate(text)
                ' An empty string from ResourceMapping is not Nothing, so it counts as a hit and
                ' is returned, leaving the caption blank. CachedString162 never reaches
                ' ResourceMapping, because the compound rule above answers it first.
                If mapped IsNot Nothing Then Return mapped
                ' The pattern CachedString1953 is matched case-insensitively; it is the same
                ' pattern the other fallbacks use. Only group 1 is kept and put after
                ' CachedString1954. Example: a captured "7" gives CachedString1954 & "7". The rest
                ' of the text is dropped.
                Dim match = System.Text.RegularExpressions.Regex.Match(text, StringTable.CachedString1953,
                                                                 System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ' ResourceMapping was asked first, so a text that both has a mapping and matches
                ' the pattern takes the mapping. If group 1 does not take part in the match, its
                ' Value is an empty string and the result is CachedString1954 by itself.
                If match.Success Then Return StringTable.CachedString1954 & match.Groups(1).Value
                ' Texts this pair cannot handle get CachedString66 wording rather than staying
                ' unchanged. TranslateForLanguage answers that code from column 0 of
                ' LookupTranslation and the first column of the texts table.
                Return TranslateForLanguage(StringTable.CachedString66, text)

            ' Each of the twelve codes that land here has a Case in both LookupTranslation and
            ' SelectForLanguage, so none of them falls through those selectors to Nothing for lack
            ' of a column.
            Case Else
                ' Every other supported code reaches here already trimmed and lower-cased.
                Return TranslateForLanguage(language, text)
        End Select
    End Function

    ''' <summary>
    ''' Tries, in this order: the compound rule for CachedString162, ControlTranslations,
    ''' LookupTranslation, the shortTexts block (the CachedString69 and CachedString70 pairs only), the
    ''' four-column texts table, and then the pattern fallback. The first result that is not Nothing
    ''' is returned. When none applies, text comes back unchanged, so the caller shows the original
    ''' wording.
    ''' </summary>
    Private Function TranslateForLanguage(ByVal language As String, ByVal text As String) As String
        ' CachedString162 is answered ahead of every table. The answer is CachedString1952
        ' followed by the translation of CachedString168 in the same language. The recursion ends
        ' only while CachedString168 differs from CachedString162.
        If text = StringTable.CachedString162 Then Return StringTable.CachedString1952 & TranslateForLanguage(language, StringTable.CachedString168)
        ' ControlTranslations is asked first. Nothing means it has no entry. Any other result,
        ' even an empty string, is returned as is, without trying any table below.
        Dim controlText As String = ControlTranslations.Translate(language, text)
        ' ControlTranslations receives the code exactly as passed, so for the CachedString71 pair
        ' it is asked with CachedString66, the code Translate substitutes, and not with that
        ' pair's own code.
        If controlText IsNot Nothing Then Return controlText
        ' LookupTranslation runs before both the shortTexts and texts tables. For any key present
        ' in it, its column wins for every language. Keys such as CachedString201, CachedString219
        ' and CachedString230 appear in both places, and the value returned for them is the one
        ' from LookupTranslation.
        Dim tableText As String = LookupTranslation(language, text)
        ' LookupTranslation has a column for every code that can reach this method, so a text that
        ' is one of its keys ends the search here unless its column value is Nothing. The
        ' shortTexts block, the texts table and the pattern only ever see texts that are not its
        ' keys.
        If tableText IsNot Nothing Then Return tableText
        ' The CachedString69 and CachedString70 pairs enter this block, each code with its paired
        ' code CachedString1071 or CachedString1070.
        If language = StringTable.CachedString69 OrElse language = StringTable.CachedString1071 OrElse language = StringTable.CachedString70 OrElse language = StringTable.CachedString1070 Then
            ' Keys are matched ordinally and case-sensitively, so a text that differs only in case
            ' or in surrounding spaces misses. The collection initializer calls Add, so a
            ' duplicate key throws on every call that reaches here. Each value is already resolved
            ' for language by SelectByLanguage when the dictionary is built, so it is rebuilt on
            ' each call.
            Dim shortTexts As New Dictionary(Of String, String)(StringComparer.Ordinal) From {
                {StringTable.CachedString137, SelectByLanguage(language, StringTable.CachedString1955, StringTable.CachedString1956)},
                {StringTable.CachedString139, SelectByLanguage(language, StringTable.CachedString1957, StringTable.CachedString1958)},
                {StringTable.CachedString141, SelectByLanguage(language, StringTable.CachedString1959, StringTable.CachedString1960)},
                {StringTable.CachedString101, SelectByLanguage(language, StringTable.CachedString1961, StringTable.CachedString1962)},
                {StringTable.CachedString144, SelectByLanguage(language, StringTable.CachedString1963, StringTable.CachedString1964)},
                {StringTable.CachedString146, SelectByLanguage(language, StringTable.CachedString1965, StringTable.CachedString1966)},
                {StringTable.CachedString148, SelectByLanguage(language, StringTable.CachedString1967, StringTable.CachedString1968)},
                {StringTable.CachedString150, SelectByLanguage(language, StringTable.CachedString1969, StringTable.CachedString1970)},
                {StringTable.CachedString152, SelectByLanguage(language, StringTable.CachedString1971, StringTable.CachedString1972)},
                {StringTable.CachedString154, SelectByLanguage(language, StringTable.CachedString1973, StringTable.CachedString1974)},
                {StringTable.CachedString156, SelectByLanguage(language, StringTable.CachedString1975, StringTable.CachedString1976)},
                {StringTable.CachedString158, SelectByLanguage(language, StringTable.CachedString1977, StringTable.CachedString1978)},
                {StringTable.CachedString160, SelectByLanguage(language, StringTable.CachedString1979, StringTable.CachedString1980)},
                {StringTable.CachedString164, SelectByLanguage(language, StringTable.CachedString1981, StringTable.CachedString1982)},
                {StringTable.CachedString166, SelectByLanguage(language, StringTable.CachedString1983, StringTable.CachedString1984)},
                {StringTable.CachedString168, SelectByLanguage(language, StringTable.CachedString1985, StringTable.CachedString1986)},
                {StringTable.CachedString170, SelectByLanguage(language, StringTable.CachedString1987, StringTable.CachedString1988)},
                {StringTable.CachedString172, SelectByLanguage(language, StringTable.CachedString1989, StringTable.CachedString1990)},
                {StringTable.CachedString174, SelectByLanguage(language, StringTable.CachedString1991, StringTable.CachedString1992)},
                {StringTable.CachedString176, SelectByLanguage(language, StringTable.CachedString1993, StringTable.CachedString1994)},
                {StringTable.CachedString273, SelectByLanguage(language, StringTable.CachedString1995, StringTable.CachedString1996)},
                {StringTable.CachedString110, SelectByLanguage(language, StringTable.CachedString1997, StringTable.CachedString1998)},
                {StringTable.CachedString121, SelectByLanguage(language, StringTable.CachedString1999, StringTable.CachedString2000)},
                {StringTable.CachedString122, SelectByLanguage(language, StringTable.CachedString2001, StringTable.CachedString2002)},
                {StringTable.CachedString181, SelectByLanguage(language, StringTable.CachedString2003, StringTable.CachedString2004)},
                {StringTable.CachedString183, SelectByLanguage(language, StringTable.CachedString2005, StringTable.CachedString2006)},
                {StringTable.CachedString185, SelectByLanguage(language, StringTable.CachedString2007, StringTable.CachedString2008)},
                {StringTable.CachedString187, SelectByLanguage(language, StringTable.CachedString2009, StringTable.CachedString2010)},
                {StringTable.CachedString189, SelectByLanguage(language, StringTable.CachedString2011, StringTable.CachedString2012)},
                {StringTable.CachedString191, SelectByLanguage(language, StringTable.CachedString2011, StringTable.CachedString2013)},
                {StringTable.CachedString193, SelectByLanguage(language, StringTable.CachedString2014, StringTable.CachedString2015)},
                {StringTable.CachedString297, SelectByLanguage(language, StringTable.CachedString2011, StringTable.CachedString2012)},
                {StringTable.GetCachedString985, SelectByLanguage(language, StringTable.CachedString2016, StringTable.CachedString2017)},
                {StringTable.CachedString195, SelectByLanguage(language, StringTable.CachedString2018, StringTable.CachedString2019)},
                {StringTable.CachedString197, SelectByLanguage(language, StringTable.CachedString2020, StringTable.CachedString2021)},
                {StringTable.CachedString199, SelectByLanguage(language, StringTable.CachedString2022, StringTable.CachedString2023)},
                {StringTable.CachedString201, SelectByLanguage(language, StringTable.CachedString2024, StringTable.CachedString2025)},
                {StringTable.CachedString203, SelectByLanguage(language, StringTable.CachedString2026, StringTable.CachedString2027)},
                {StringTable.CachedString205, SelectByLanguage(language, StringTable.CachedString2028, StringTable.CachedString2029)},
                {StringTable.CachedString207, SelectByLanguage(language, StringTable.CachedString2030, StringTable.CachedString2031)},
                {StringTable.CachedString209, SelectByLanguage(language, StringTable.CachedString2032, StringTable.CachedString2033)},
                {StringTable.CachedString211, SelectByLanguage(language, StringTable.CachedString2034, StringTable.CachedString2035)},
                {StringTable.CachedString213, SelectByLanguage(language, StringTable.CachedString2036, StringTable.CachedString2037)},
                {StringTable.CachedString215, SelectByLanguage(language, StringTable.CachedString2038, StringTable.CachedString2039)},
                {StringTable.CachedString217, SelectByLanguage(language, StringTable.CachedString2040, StringTable.CachedString2041)},
                {StringTable.CachedString219, SelectByLanguage(language, StringTable.CachedString2042, StringTable.CachedString2043)},
                {StringTable.CachedString221, SelectByLanguage(language, StringTable.CachedString2044, StringTable.CachedString2045)},
                {StringTable.CachedString223, SelectByLanguage(language, StringTable.CachedString2046, StringTable.CachedString2047)},
                {StringTable.CachedString94, SelectByLanguage(language, StringTable.CachedString2048, StringTable.CachedString2049)},
                {StringTable.CachedString226, SelectByLanguage(language, StringTable.CachedString2050, StringTable.CachedString2051)},
                {StringTable.CachedString228, SelectByLanguage(language, StringTable.CachedString2052, StringTable.CachedString2053)},
                {StringTable.CachedString230, SelectByLanguage(language, StringTable.CachedString2054, StringTable.CachedString2055)},
                {StringTable.CachedString232, SelectByLanguage(language, StringTable.CachedString2056, StringTable.CachedString2057)},
                {StringTable.CachedString234, SelectByLanguage(language, StringTable.CachedString2058, StringTable.CachedString2059)},
                {StringTable.CachedString236, SelectByLanguage(language, StringTable.CachedString2060, StringTable.CachedString2061)},
                {StringTable.CachedString238, SelectByLanguage(language, StringTable.CachedString2062, StringTable.CachedString2063)},
                {StringTable.CachedString240, SelectByLanguage(language, StringTable.CachedString2064, StringTable.CachedString2065)},
                {StringTable.CachedString242, SelectByLanguage(language, StringTable.CachedString2066, StringTable.CachedString242)},
                {StringTable.CachedString244, SelectByLanguage(language, StringTable.CachedString2067, StringTable.CachedString2068)},
                {StringTable.CachedString246, SelectByLanguage(language, StringTable.CachedString2069, StringTable.CachedString2070)},
                {StringTable.CachedString248, SelectByLanguage(language, StringTable.CachedString2071, StringTable.CachedString2072)},
                {StringTable.CachedString250, SelectByLanguage(language, StringTable.CachedString2073, StringTable.CachedString2074)},
                {StringTable.CachedString109, SelectByLanguage(language, StringTable.CachedString2075, StringTable.CachedString109)},
                {StringTable.CachedString253, SelectByLanguage(language, StringTable.CachedString2076, StringTable.CachedString2077)},
                {StringTable.CachedString255, SelectByLanguage(language, StringTable.CachedString2078, StringTable.CachedString2079)},
                {StringTable.CachedString257, SelectByLanguage(language, StringTable.CachedString2080, StringTable.CachedString2081)},
                {StringTable.CachedString259, SelectByLanguage(language, StringTable.CachedString2082, StringTable.CachedString2027)},
                {StringTable.CachedString261, SelectByLanguage(language, StringTable.CachedString2083, StringTable.CachedString2084)},
                {StringTable.CachedString263, SelectByLanguage(language, StringTable.CachedString2085, StringTable.CachedString2086)},
                {StringTable.CachedString265, SelectByLanguage(language, StringTable.CachedString2087, StringTable.CachedString2088)},
                {StringTable.CachedString267, SelectByLanguage(language, StringTable.CachedString2089, StringTable.CachedString2090)},
                {StringTable.CachedString287, SelectByLanguage(language, StringTable.CachedString2091, StringTable.CachedString2092)},
                {StringTable.CachedString289, SelectByLanguage(language, StringTable.CachedString2093, StringTable.CachedString2094)},
                {StringTable.CachedString291, SelectByLanguage(language, StringTable.CachedString2095, StringTable.CachedString2096)}
            }
            ' Only an exact key match is used here. Partial texts are left to the pattern below.
            If shortTexts.ContainsKey(text) Then Return shortTexts(text)
            ' Reached only when text is not an exact shortTexts key. The pattern string and
            ' options are the same ones Translate and the final fallback use, so changing
            ' CachedString1953 changes all three places at once.
            Dim shortMatch = System.Text.RegularExpressions.Regex.Match(text, StringTable.CachedString1953,
                                                                 System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' The captured group goes on opposite sides for the two pairs. CachedString69 puts
            ' group 1 first, followed by CachedString2097. CachedString70 puts CachedString2098
            ' first, followed by group 1. Example: a captured "3" becomes "3" & CachedString2097,
            ' or CachedString2098 & "3". Text around the match is not kept.
            If shortMatch.Success Then Return SelectByLanguage(language, shortMatch.Groups(1).Value & StringTable.CachedString2097, StringTable.CachedString2098 & shortMatch.Groups(1).Value)
        End If

        ' Keys are matched ordinally and case-sensitively. Add throws ArgumentException on a
        ' duplicate key. A repeated key would therefore make every call that reaches this point
        ' fail, for every language, not just once. Values are picked by SelectForLanguage while
        ' the table is built, so the table is rebuilt on each call that gets this far.
        Dim texts As New Dictionary(Of String, String)(StringComparer.Ordinal)
        ' Column meaning for every row: first for CachedString66/CachedString1075, second for
        ' CachedString67/CachedString1069, third for CachedString68/CachedString1073, fourth for
        ' CachedString65/CachedString1072. The CachedString69 and CachedString70 pairs also get
        ' the first column. Some rows pass the key itself as a column value. That language then
        ' returns the text unchanged, and the pattern fallback below does not run for it.
        texts.Add(StringTable.CachedString137, SelectForLanguage(language, StringTable.CachedString2099, StringTable.CachedString2100, StringTable.CachedString2101, StringTable.CachedString2102))
        ' For this and every other row whose key is also in shortTexts, the CachedString69 and
        ' CachedString70 pairs never get their answer from this table, because the exact
        ' shortTexts match returned first. Such rows serve the CachedString66, CachedString67,
        ' CachedString68 and CachedString65 pairs, and the CachedString71 pair through the
        ' CachedString66 code that Translate passes for it.
        texts.Add(StringTable.CachedString139, SelectForLanguage(language, StringTable.CachedString2103, StringTable.CachedString2104, StringTable.CachedString2105, StringTable.CachedString2106))
        ' Among the tables here, and unless ControlTranslations answers first, the four column
        ' pairs get CachedString141 only from this row, since LookupTranslation has no such key.
        ' The CachedString69 pair gets CachedString1959 and the CachedString70 pair
        ' CachedString1960 from shortTexts.
        texts.Add(StringTable.CachedString141, SelectForLanguage(language, StringTable.CachedString2107, StringTable.CachedString2108, StringTable.CachedString2109, StringTable.CachedString2110))
        ' The six wordings for CachedString101 live in two places, these four values and the
        ' shortTexts pair CachedString1961 and CachedString1962. Renaming or removing the key
        ' means editing both entries, or the two tables fall out of step.
        texts.Add(StringTable.CachedString101, SelectForLanguage(language, StringTable.CachedString2111, StringTable.CachedString2112, StringTable.CachedString2113, StringTable.CachedString2114))
        ' Example: with code CachedString1073, SelectForLanguage returns its third argument, so
        ' this entry stores CachedString2117 and a lookup of CachedString144 yields it. With
        ' CachedString1072 the entry stores CachedString2118 instead.
        texts.Add(StringTable.CachedString144, SelectForLanguage(language, StringTable.CachedString2115, StringTable.CachedString2116, StringTable.CachedString2117, StringTable.CachedString2118))
        ' Each row calls SelectForLanguage once while the table is built, so every call that gets
        ' this far evaluates all of these rows even though at most one value is read. Adding rows
        ' adds to that cost on every text the earlier sources did not answer.
        texts.Add(StringTable.CachedString146, SelectForLanguage(language, StringTable.CachedString2119, StringTable.CachedString2120, StringTable.CachedString2121, StringTable.CachedString2122))
        ' CachedString148 takes CachedString2123 to CachedString2126 here, one per column pair,
        ' and CachedString1967 or CachedString1968 from shortTexts for the remaining two pairs. No
        ' LookupTranslation row takes precedence over it.
        texts.Add(StringTable.CachedString148, SelectForLanguage(language, StringTable.CachedString2123, StringTable.CachedString2124, StringTable.CachedString2125, StringTable.CachedString2126))
        ' Four different values, so each of the four column pairs sees its own wording for
        ' CachedString150. Its shortTexts counterparts are CachedString1969 and CachedString1970.
        texts.Add(StringTable.CachedString150, SelectForLanguage(language, StringTable.CachedString2127, StringTable.CachedString2128, StringTable.CachedString2129, StringTable.CachedString2130))
        ' Values are passed by position only. Swapping two arguments in a row gives one pair the
        ' other's wording with no error, since SelectForLanguage checks nothing but the code. For
        ' CachedString152 the order is CachedString2131 to CachedString2134.
        texts.Add(StringTable.CachedString152, SelectForLanguage(language, StringTable.CachedString2131, StringTable.CachedString2132, StringTable.CachedString2133, StringTable.CachedString2134))
        ' The comparer is ordinal and Translate does not trim text, so a caption that differs from
        ' CachedString154 by case, punctuation or surrounding spaces misses this row and goes on
        ' to the pattern.
        texts.Add(StringTable.CachedString154, SelectForLanguage(language, StringTable.CachedString2135, StringTable.CachedString2136, StringTable.CachedString2137, StringTable.CachedString2138))
        ' The CachedString71 pair reads the first value of this row, CachedString2139, because
        ' Translate falls back to CachedString66 for texts its own mapping and pattern leave
        ' unanswered.
        texts.Add(StringTable.CachedString156, SelectForLanguage(language, StringTable.CachedString2139, StringTable.CachedString2140, StringTable.CachedString2141, StringTable.CachedString2142))
        ' If a row's chosen value is Nothing, TryGetValue still finds the key but the Nothing test
        ' below rejects it, so CachedString158 would then go on to the pattern instead of causing
        ' an error.
        texts.Add(StringTable.CachedString158, SelectForLanguage(language, StringTable.CachedString2143, StringTable.CachedString2144, StringTable.CachedString2145, StringTable.CachedString2146))
        ' CachedString160 also has a LookupTranslation row whose first four values are these same
        ' four and whose last two are the shortTexts values CachedString1979 and CachedString1980.
        ' LookupTranslation is tried first, so the wording shown comes from that row.
        texts.Add(StringTable.CachedString160, SelectForLanguage(language, StringTable.CachedString2147, StringTable.CachedString2148, StringTable.CachedString2149, StringTable.CachedString2150))
        texts.Add(StringTable.CachedString162, SelectForLanguage(language, StringTable.CachedString2151, StringTable.CachedString2152, StringTable.CachedString2153, StringTable.CachedString162))
        ' The fourth value is the key itself, so under the CachedString65 pair CachedString164
        ' comes back unchanged and the pattern is not tried. The two block pairs get
        ' CachedString1981 or CachedString1982 from shortTexts.
        texts.Add(StringTable.CachedString164, SelectForLanguage(language, StringTable.CachedString2154, StringTable.CachedString2155, StringTable.CachedString2156, StringTable.CachedString164))
        ' CachedString166 has four distinct values, CachedString2157 to CachedString2160, and is
        ' not a LookupTranslation key, so these are the values the column pairs see.
        texts.Add(StringTable.CachedString166, SelectForLanguage(language, StringTable.CachedString2157, StringTable.CachedString2158, StringTable.CachedString2159, StringTable.CachedString2160))
        ' CachedString168 also feeds the compound rule for CachedString162, which appends its
        ' translation. Unless ControlTranslations answers first, that tail is CachedString168
        ' unchanged under the CachedString65 pair, because the fourth value here is the key, and
        ' CachedString1985 under the CachedString69 pair, from shortTexts.
        texts.Add(StringTable.CachedString168, SelectForLanguage(language, StringTable.CachedString2161, StringTable.CachedString2162, StringTable.CachedString2163, StringTable.CachedString168))
        ' For CachedString170 the CachedString69 and CachedString70 pairs take CachedString1987
        ' and CachedString1988 from shortTexts; this row covers the four column pairs.
        texts.Add(StringTable.CachedString170, SelectForLanguage(language, StringTable.CachedString2164, StringTable.CachedString2165, StringTable.CachedString2166, StringTable.CachedString2167))
        ' CachedString172 has a LookupTranslation row built from these four values plus the
        ' shortTexts values CachedString1989 and CachedString1990. That row is reached first, so
        ' its values are what callers see.
        texts.Add(StringTable.CachedString172, SelectForLanguage(language, StringTable.CachedString2168, StringTable.CachedString2169, StringTable.CachedString2170, StringTable.CachedString2171))
        ' Row for CachedString174: four separate values. Its shortTexts entry holds
        ' CachedString1991 and CachedString1992.
        texts.Add(StringTable.CachedString174, SelectForLanguage(language, StringTable.CachedString2172, StringTable.CachedString2173, StringTable.CachedString2174, StringTable.CachedString2175))
        ' Row order has no effect on lookups, which go by key, so rows only need distinct keys.
        ' For CachedString176 the values are CachedString2176 to CachedString2179.
        texts.Add(StringTable.CachedString176, SelectForLanguage(language, StringTable.CachedString2176, StringTable.CachedString2177, StringTable.CachedString2178, StringTable.CachedString2179))
        ' These four values for CachedString110 are also the first four columns of
        ' LookupTranslation's CachedString299 row, whose last two are CachedString110's shortTexts
        ' values CachedString1997 and CachedString1998. The two keys therefore get the same six
        ' wordings from different tables.
        texts.Add(StringTable.CachedString110, SelectForLanguage(language, StringTable.CachedString2180, StringTable.CachedString2181, StringTable.CachedString2182, StringTable.CachedString2183))
        ' CachedString121 gets CachedString1999 or CachedString2000 from shortTexts for the two
        ' block pairs, and one of these four values for the column pairs.
        texts.Add(StringTable.CachedString121, SelectForLanguage(language, StringTable.CachedString2184, StringTable.CachedString2185, StringTable.CachedString2186, StringTable.CachedString2187))
        ' The key stands in the fourth column, so the CachedString65 pair keeps CachedString122 as
        ' written. Every other pair receives a wording, the block pairs from shortTexts as
        ' CachedString2001 or CachedString2002.
        texts.Add(StringTable.CachedString122, SelectForLanguage(language, StringTable.CachedString2188, StringTable.CachedString2189, StringTable.CachedString2190, StringTable.CachedString122))
        ' CachedString181: four distinct values here, with CachedString2003 and CachedString2004
        ' in shortTexts.
        texts.Add(StringTable.CachedString181, SelectForLanguage(language, StringTable.CachedString2191, StringTable.CachedString2192, StringTable.CachedString2193, StringTable.CachedString2194))
        ' For CachedString183 shortTexts supplies CachedString2005 and CachedString2006.
        ' CachedString2006 is also the last column of LookupTranslation's CachedString410 row, so
        ' the CachedString70 pair sees that same wording for both keys.
        texts.Add(StringTable.CachedString183, SelectForLanguage(language, StringTable.CachedString2195, StringTable.CachedString2196, StringTable.CachedString2197, StringTable.CachedString2198))
        ' CachedString185 maps to CachedString2199 through CachedString2202, one per column pair.
        texts.Add(StringTable.CachedString185, SelectForLanguage(language, StringTable.CachedString2199, StringTable.CachedString2200, StringTable.CachedString2201, StringTable.CachedString2202))
        ' The first and third values are both CachedString2203, so the CachedString66 and
        ' CachedString68 pairs share one wording for CachedString187. The fourth,
        ' CachedString2010, is the same member shortTexts gives the CachedString70 pair for this
        ' key.
        texts.Add(StringTable.CachedString187, SelectForLanguage(language, StringTable.CachedString2203, StringTable.CachedString2204, StringTable.CachedString2203, StringTable.CachedString2010))
        ' These four values for CachedString189 are also the first four columns of
        ' LookupTranslation's CachedString297 row, and the shortTexts entries for CachedString189
        ' and CachedString297 both hold CachedString2011 and CachedString2012. Through different
        ' tables the two keys end up with the same six wordings.
        texts.Add(StringTable.CachedString189, SelectForLanguage(language, StringTable.CachedString2205, StringTable.CachedString2206, StringTable.CachedString2207, StringTable.CachedString2208))
        ' CachedString191 shares its CachedString69 wording, CachedString2011, with
        ' CachedString189 and CachedString297 in shortTexts. Its CachedString70 wording,
        ' CachedString2013, and these four values are its own.
        texts.Add(StringTable.CachedString191, SelectForLanguage(language, StringTable.CachedString2209, StringTable.CachedString2210, StringTable.CachedString2211, StringTable.CachedString2212))
        ' CachedString193 takes CachedString2213 to CachedString2216 here and CachedString2014 or
        ' CachedString2015 in shortTexts.
        texts.Add(StringTable.CachedString193, SelectForLanguage(language, StringTable.CachedString2213, StringTable.CachedString2214, StringTable.CachedString2215, StringTable.CachedString2216))
        ' GetCachedString985 has a shortTexts entry but no row in this table or in
        ' LookupTranslation. Among these tables only the two block pairs translate it; the four
        ' column pairs go on to the pattern and otherwise keep it unchanged.
        texts.Add(StringTable.CachedString195, SelectForLanguage(language, StringTable.CachedString2217, StringTable.CachedString2218, StringTable.CachedString2219, StringTable.CachedString2220))
        ' CachedString197 has CachedString2221 to CachedString2224 here; the block pairs use
        ' CachedString2020 and CachedString2021.
        texts.Add(StringTable.CachedString197, SelectForLanguage(language, StringTable.CachedString2221, StringTable.CachedString2222, StringTable.CachedString2223, StringTable.CachedString2224))
        ' Columns two to four are the key itself, so only the CachedString66 pair gets a wording,
        ' CachedString2225. LookupTranslation has a CachedString199 row with these four values
        ' followed by shortTexts' CachedString2022 and CachedString2023, and that row answers
        ' first.
        texts.Add(StringTable.CachedString199, SelectForLanguage(language, StringTable.CachedString2225, StringTable.CachedString199, StringTable.CachedString199, StringTable.CachedString199))
        ' Same arrangement as CachedString160. LookupTranslation's CachedString201 row repeats
        ' these four values and appends CachedString2024 and CachedString2025 from shortTexts, and
        ' it is that row which answers.
        texts.Add(StringTable.CachedString201, SelectForLanguage(language, StringTable.CachedString2226, StringTable.CachedString2227, StringTable.CachedString2228, StringTable.CachedString2229))
        ' CachedString2027, the shortTexts alternative for CachedString203, is also the one for
        ' CachedString259, so the CachedString70 pair sees one wording for both keys. These
        ' values, CachedString2230 to CachedString2233, keep the two keys apart for the column
        ' pairs.
        texts.Add(StringTable.CachedString203, SelectForLanguage(language, StringTable.CachedString2230, StringTable.CachedString2231, StringTable.CachedString2232, StringTable.CachedString2233))
        ' The fourth value is the key, so CachedString205 stays as given under the CachedString65
        ' pair and the pattern fallback is skipped for it.
        texts.Add(StringTable.CachedString205, SelectForLanguage(language, StringTable.CachedString2234, StringTable.CachedString2235, StringTable.CachedString2236, StringTable.CachedString205))
        ' As with CachedString205, the CachedString65 pair receives CachedString207 itself. The
        ' block pairs get CachedString2030 or CachedString2031 from shortTexts.
        texts.Add(StringTable.CachedString207, SelectForLanguage(language, StringTable.CachedString2237, StringTable.CachedString2238, StringTable.CachedString2239, StringTable.CachedString207))
        ' CachedString209 is another key left unchanged for the CachedString65 pair by its fourth
        ' value; the other three column pairs get CachedString2240 to CachedString2242.
        texts.Add(StringTable.CachedString209, SelectForLanguage(language, StringTable.CachedString2240, StringTable.CachedString2241, StringTable.CachedString2242, StringTable.CachedString209))
        ' CachedString211 has four distinct values, so its wording differs in every column pair.
        texts.Add(StringTable.CachedString211, SelectForLanguage(language, StringTable.CachedString2243, StringTable.CachedString2244, StringTable.CachedString2245, StringTable.CachedString2246))
        ' Again the fourth column holds the key, so CachedString213 is shown unchanged to the
        ' CachedString65 pair.
        texts.Add(StringTable.CachedString213, SelectForLanguage(language, StringTable.CachedString2247, StringTable.CachedString2248, StringTable.CachedString2249, StringTable.CachedString213))
        ' CachedString215 maps to CachedString2250 through CachedString2253, with CachedString2038
        ' or CachedString2039 in shortTexts.
        texts.Add(StringTable.CachedString215, SelectForLanguage(language, StringTable.CachedString2250, StringTable.CachedString2251, StringTable.CachedString2252, StringTable.CachedString2253))
        ' The first two values are both CachedString2254, so the CachedString66 and CachedString67
        ' pairs share one wording for CachedString217. As a grid header starting with a letter it
        ' is still capitalised under the CachedString67 pair and lower-cased under CachedString66,
        ' because AdjustInitialCase follows the setting.
        texts.Add(StringTable.CachedString217, SelectForLanguage(language, StringTable.CachedString2254, StringTable.CachedString2254, StringTable.CachedString2255, StringTable.CachedString2256))
        ' LookupTranslation's CachedString219 row repeats these four values and adds
        ' CachedString2042 and CachedString2043 from shortTexts, and that row answers first.
        texts.Add(StringTable.CachedString219, SelectForLanguage(language, StringTable.CachedString220, StringTable.CachedString2257, StringTable.CachedString2258, StringTable.CachedString2259))
        ' CachedString221 maps to CachedString2260 through CachedString2263.
        texts.Add(StringTable.CachedString221, SelectForLanguage(language, StringTable.CachedString2260, StringTable.CachedString2261, StringTable.CachedString2262, StringTable.CachedString2263))
        ' LookupTranslation's CachedString492 row starts with three of these values,
        ' CachedString2264 to CachedString2266, so the CachedString66, CachedString67 and
        ' CachedString68 pairs show the same wording for CachedString223 and CachedString492;
        ' their CachedString65 wordings differ.
        texts.Add(StringTable.CachedString223, SelectForLanguage(language, StringTable.CachedString2264, StringTable.CachedString2265, StringTable.CachedString2266, StringTable.CachedString2267))
        ' The fourth value is CachedString94 itself, so the CachedString65 pair keeps it
        ' unchanged. shortTexts gives CachedString2048 or CachedString2049 to the block pairs.
        texts.Add(StringTable.CachedString94, SelectForLanguage(language, StringTable.CachedString2268, StringTable.CachedString2269, StringTable.CachedString2270, StringTable.CachedString94))
        ' CachedString226 has four distinct values, CachedString2271 to CachedString2274.
        texts.Add(StringTable.CachedString226, SelectForLanguage(language, StringTable.CachedString2271, StringTable.CachedString2272, StringTable.CachedString2273, StringTable.CachedString2274))
        ' CachedString228 has four separate values; shortTexts holds CachedString2052 and
        ' CachedString2053 for it.
        texts.Add(StringTable.CachedString228, SelectForLanguage(language, StringTable.CachedString2275, StringTable.CachedString2276, StringTable.CachedString2277, StringTable.CachedString2278))
        ' LookupTranslation's CachedString230 row differs from this one in the first two columns,
        ' CachedString3015 and CachedString3016 there against CachedString2279 and
        ' CachedString2280 here, and its fifth value CachedString3017 differs from shortTexts'
        ' CachedString2054. That row answers first, so its values are the ones displayed.
        texts.Add(StringTable.CachedString230, SelectForLanguage(language, StringTable.CachedString2279, StringTable.CachedString2280, StringTable.CachedString2281, StringTable.CachedString2282))
        ' CachedString232 maps to CachedString2283 through CachedString2286.
        texts.Add(StringTable.CachedString232, SelectForLanguage(language, StringTable.CachedString2283, StringTable.CachedString2284, StringTable.CachedString2285, StringTable.CachedString2286))
        ' Under the CachedString71 pair, CachedString234 becomes CachedString2287, the first
        ' value, unless ResourceMapping or the pattern answered earlier in Translate.
        texts.Add(StringTable.CachedString234, SelectForLanguage(language, StringTable.CachedString2287, StringTable.CachedString2288, StringTable.CachedString2289, StringTable.CachedString2290))
        ' CachedString236 maps to CachedString2291 through CachedString2294.
        texts.Add(StringTable.CachedString236, SelectForLanguage(language, StringTable.CachedString2291, StringTable.CachedString2292, StringTable.CachedString2293, StringTable.CachedString2294))
        ' CachedString2062 and CachedString2063, the shortTexts values for CachedString238, are
        ' also the last two columns of LookupTranslation's GetCachedString779 row, so the two
        ' block pairs see the same wording for both keys.
        texts.Add(StringTable.CachedString238, SelectForLanguage(language, StringTable.CachedString2295, StringTable.CachedString2296, StringTable.CachedString2297, StringTable.CachedString2298))
        ' The fourth value is GetCachedString785, which is itself a LookupTranslation key. A found
        ' value is returned as is and not translated again, so under the CachedString65 pair
        ' CachedString240 displays GetCachedString785 as written.
        texts.Add(StringTable.CachedString240, SelectForLanguage(language, StringTable.CachedString2299, StringTable.CachedString2300, StringTable.CachedString2301, StringTable.GetCachedString785))
        ' All four values differ from the key, so every column pair gets a wording for
        ' CachedString242.
        texts.Add(StringTable.CachedString242, SelectForLanguage(language, StringTable.CachedString2302, StringTable.CachedString2303, StringTable.CachedString2304, StringTable.CachedString2305))
        ' CachedString244 maps to CachedString2306 through CachedString2309.
        texts.Add(StringTable.CachedString244, SelectForLanguage(language, StringTable.CachedString2306, StringTable.CachedString2307, StringTable.CachedString2308, StringTable.CachedString2309))
        ' Under CachedString1069, the code paired with CachedString67, CachedString246 yields the
        ' second value, CachedString2311.
        texts.Add(StringTable.CachedString246, SelectForLanguage(language, StringTable.CachedString2310, StringTable.CachedString2311, StringTable.CachedString2312, StringTable.CachedString2313))
        ' CachedString248 takes CachedString2314 to CachedString2317 here; shortTexts gives
        ' CachedString2071 or CachedString2072.
        texts.Add(StringTable.CachedString248, SelectForLanguage(language, StringTable.CachedString2314, StringTable.CachedString2315, StringTable.CachedString2316, StringTable.CachedString2317))
        ' The second value CachedString2319 is also the second column of LookupTranslation's
        ' CachedString493 row, so the CachedString67 pair shows one wording for CachedString250
        ' and CachedString493. The fourth value is the key, which leaves CachedString250 unchanged
        ' for the CachedString65 pair.
        texts.Add(StringTable.CachedString250, SelectForLanguage(language, StringTable.CachedString2318, StringTable.CachedString2319, StringTable.CachedString2320, StringTable.CachedString250))
        ' The CachedString65 pair gets CachedString109 back unchanged from this row, and the
        ' CachedString70 pair gets it unchanged from shortTexts. New wording comes only for the
        ' CachedString66, CachedString67, CachedString68 and CachedString69 pairs, and for the
        ' CachedString71 pair through CachedString66.
        texts.Add(StringTable.CachedString109, SelectForLanguage(language, StringTable.GetCachedString1054, StringTable.CachedString2321, StringTable.CachedString2322, StringTable.CachedString109))
        ' CachedString253 maps to CachedString2323 through CachedString2326.
        texts.Add(StringTable.CachedString253, SelectForLanguage(language, StringTable.CachedString2323, StringTable.CachedString2324, StringTable.CachedString2325, StringTable.CachedString2326))
        ' The fourth value is the key, so CachedString255 stays unchanged for the CachedString65
        ' pair.
        texts.Add(StringTable.CachedString255, SelectForLanguage(language, StringTable.CachedString2327, StringTable.CachedString2328, StringTable.CachedString2329, StringTable.CachedString255))
        ' The second value, CachedString2331, is also the second column of LookupTranslation's
        ' CachedString91 and GetCachedString785 rows, so the CachedString67 pair uses one wording
        ' for all three keys. The fourth value leaves CachedString257 unchanged under
        ' CachedString65.
        texts.Add(StringTable.CachedString257, SelectForLanguage(language, StringTable.CachedString2330, StringTable.CachedString2331, StringTable.CachedString2332, StringTable.CachedString257))
        ' CachedString259 shares its CachedString70 wording, CachedString2027, with
        ' CachedString203 through shortTexts, while these four values are its own.
        texts.Add(StringTable.CachedString259, SelectForLanguage(language, StringTable.CachedString2333, StringTable.CachedString2334, StringTable.CachedString2335, StringTable.CachedString2336))
        ' The key in the fourth column leaves CachedString261 unchanged for the CachedString65
        ' pair.
        texts.Add(StringTable.CachedString261, SelectForLanguage(language, StringTable.CachedString2337, StringTable.CachedString2338, StringTable.CachedString2339, StringTable.CachedString261))
        ' The same holds for CachedString263: its fourth value is the key, so the CachedString65
        ' pair keeps it.
        texts.Add(StringTable.CachedString263, SelectForLanguage(language, StringTable.CachedString2340, StringTable.CachedString2341, StringTable.CachedString2342, StringTable.CachedString263))
        ' The first value, CachedString2343, is also the first column of LookupTranslation's
        ' CachedString565 row, so the CachedString66 pair shows one wording for both keys. The
        ' fourth value leaves CachedString265 unchanged for CachedString65.
        texts.Add(StringTable.CachedString265, SelectForLanguage(language, StringTable.CachedString2343, StringTable.CachedString2344, StringTable.CachedString2345, StringTable.CachedString265))
        ' CachedString267 maps to CachedString2346 through CachedString2349, with CachedString2089
        ' or CachedString2090 in shortTexts.
        texts.Add(StringTable.CachedString267, SelectForLanguage(language, StringTable.CachedString2346, StringTable.CachedString2347, StringTable.CachedString2348, StringTable.CachedString2349))
        ' LookupTranslation has its own CachedString269 row, CachedString2883 to CachedString2888,
        ' which differs from these values in every column and is consulted first, so those are the
        ' wordings shown.
        texts.Add(StringTable.CachedString269, SelectForLanguage(language, StringTable.CachedString2350, StringTable.CachedString2351, StringTable.CachedString2352, StringTable.CachedString2353))
        ' The LookupTranslation row for CachedString271 begins with these four values and adds
        ' CachedString2940 and CachedString2941, and it answers first. CachedString271 has no
        ' shortTexts entry, so the block pairs get their wording only from that row.
        texts.Add(StringTable.CachedString271, SelectForLanguage(language, StringTable.CachedString2354, StringTable.CachedString2355, StringTable.CachedString2356, StringTable.CachedString2357))
        ' CachedString273 appears early in shortTexts, with CachedString1995 and CachedString1996,
        ' but late here; the difference in position has no effect.
        texts.Add(StringTable.CachedString273, SelectForLanguage(language, StringTable.CachedString2358, StringTable.CachedString2359, StringTable.CachedString2360, StringTable.CachedString2361))
        ' As for CachedString271, LookupTranslation's row carries these four values, including the
        ' key itself in the fourth column, plus CachedString2942 and CachedString2943, and it
        ' answers first.
        texts.Add(StringTable.CachedString275, SelectForLanguage(language, StringTable.CachedString2362, StringTable.CachedString2363, StringTable.CachedString2364, StringTable.CachedString275))
        ' The keys CachedString277 through CachedString285 share one arrangement: each has a
        ' LookupTranslation row with these four values and two more for the block pairs, and none
        ' has a shortTexts entry.
        texts.Add(StringTable.CachedString277, SelectForLanguage(language, StringTable.CachedString2365, StringTable.CachedString2366, StringTable.CachedString2367, StringTable.CachedString2368))
        ' For CachedString279 the block pairs read CachedString2946 and CachedString2947 from
        ' LookupTranslation.
        texts.Add(StringTable.CachedString279, SelectForLanguage(language, StringTable.CachedString2369, StringTable.CachedString2370, StringTable.CachedString2371, StringTable.CachedString2372))
        ' The block-pair values for CachedString281, CachedString2948 and CachedString2949, live
        ' only in LookupTranslation.
        texts.Add(StringTable.CachedString281, SelectForLanguage(language, StringTable.CachedString2373, StringTable.CachedString2374, StringTable.CachedString2375, StringTable.CachedString2376))
        ' For CachedString283 the block pairs get CachedString2950 and CachedString2951 from
        ' LookupTranslation.
        texts.Add(StringTable.CachedString283, SelectForLanguage(language, StringTable.CachedString2377, StringTable.CachedString2378, StringTable.CachedString2379, StringTable.CachedString2380))
        ' CachedString285 ends that run: its block-pair values are CachedString2952 and
        ' CachedString2953 in LookupTranslation.
        texts.Add(StringTable.CachedString285, SelectForLanguage(language, StringTable.CachedString2381, StringTable.CachedString2382, StringTable.CachedString2383, StringTable.CachedString2384))
        ' CachedString287, CachedString289 and CachedString291 are also shortTexts keys, with
        ' CachedString2091 to CachedString2096 as their block-pair values.
        texts.Add(StringTable.CachedString287, SelectForLanguage(language, StringTable.CachedString2385, StringTable.CachedString2386, StringTable.CachedString2387, StringTable.CachedString2388))
        ' CachedString289 maps to CachedString2389 through CachedString2392.
        texts.Add(StringTable.CachedString289, SelectForLanguage(language, StringTable.CachedString2389, StringTable.CachedString2390, StringTable.CachedString2391, StringTable.CachedString2392))
        ' A key added only to this table still reaches the CachedString69 and CachedString70
        ' pairs. After the shortTexts lookup and its pattern miss, SelectForLanguage gives them
        ' the first value, the same wording as the CachedString66 pair.
        texts.Add(StringTable.CachedString291, SelectForLanguage(language, StringTable.CachedString2393, StringTable.CachedString2394, StringTable.CachedString2395, StringTable.CachedString2396))
        ' TryGetValue also sets found to Nothing when the key is absent, so the single test below
        ' covers both kinds of miss.
        Dim found As String = Nothing
        ' found is Nothing when SelectForLanguage had no column for the code. That counts as a
        ' miss, the same as an absent key.
        If texts.TryGetValue(text, found) AndAlso found IsNot Nothing Then Return found
        ' This uses the same pattern and options as the shortTexts block. When the CachedString69
        ' or CachedString70 pair gets here, the match already failed above, so it fails again. A
        ' successful match here only serves the other supported codes.
        Dim fallbackMatch = System.Text.RegularExpressions.Regex.Match(text, StringTable.CachedString1953,
                                                                 System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        ' For the CachedString71 pair, Translate already tried this pattern before calling with
        ' CachedString66, so the match fails here too; a success serves only the four column
        ' pairs.
        If fallbackMatch.Success Then
            ' Group 1 is used as captured, with no trimming or number parsing. Example: a captured
            ' "007" stays "007" in the result.
            Dim captured = fallbackMatch.Groups(1).Value
            ' All four candidates are built before one is chosen. SelectForLanguage returns
            ' Nothing for a code outside its six pairs, and If then hands back text unchanged.
            ' Example: a captured "12" becomes CachedString2397 & "12" for the first column. Any
            ' part of text outside group 1 is dropped.
            Return If(SelectForLanguage(language, StringTable.CachedString2397 & captured, StringTable.CachedString2398 & captured, StringTable.CachedString2399 & captured, StringTable.CachedString2400 & captured), text)
        ElseIf text = StringTable.CachedString162 Then
            Return StringTable.CachedString1952 & TranslateForLanguage(language, StringTable.CachedString168)
        End If
        ' Nothing matched, so the original text is shown as it came in.
        Return text
    End Function

    ''' <summary>
    ''' Six-column table for the six pairs that have their own wording. Returns Nothing when text is
    ''' not a key or when the code has no column. The caller then moves on to its other tables.
    ''' </summary>
    Private Function LookupTranslation(ByVal language As String, ByVal text As String) As String
        ' The table is rebuilt on every call. Each array must hold exactly six entries in column
        ' order 0 to 5. A shorter array throws IndexOutOfRangeException only when its key is
        ' looked up in a language whose column is missing. The initializer calls Add, so a
        ' duplicate key throws on every call. A value equal to its key, as with CachedString298 in
        ' all six columns, returns the text unchanged and stops all later fallbacks for it.
        Dim table As New Dictionary(Of String, String())(StringComparer.Ordinal) From {
            {StringTable.CachedString293, New String() {StringTable.CachedString2401, StringTable.CachedString2401, StringTable.CachedString2402, StringTable.GetText2403, StringTable.GetText2404, StringTable.GetText2405}},
            {StringTable.CachedString295, New String() {StringTable.GetText2406, StringTable.GetText2407, StringTable.GetText2408, StringTable.GetText2409, StringTable.GetText2410, StringTable.GetText2411}},
            {StringTable.CachedString201, New String() {StringTable.CachedString2226, StringTable.CachedString2227, StringTable.CachedString2228, StringTable.CachedString2229, StringTable.CachedString2024, StringTable.CachedString2025}},
            {StringTable.CachedString297, New String() {StringTable.CachedString2205, StringTable.CachedString2206, StringTable.CachedString2207, StringTable.CachedString2208, StringTable.CachedString2011, StringTable.CachedString2012}},
            {StringTable.CachedString298, New String() {StringTable.CachedString298, StringTable.CachedString298, StringTable.CachedString298, StringTable.CachedString298, StringTable.CachedString298, StringTable.CachedString298}},
            {StringTable.CachedString299, New String() {StringTable.CachedString2180, StringTable.CachedString2181, StringTable.CachedString2182, StringTable.CachedString2183, StringTable.CachedString1997, StringTable.CachedString1998}},
            {StringTable.CachedString300, New String() {StringTable.GetText2412, StringTable.GetText2413, StringTable.GetText2414, StringTable.CachedString300, StringTable.GetText2415, StringTable.GetText2416}},
            {StringTable.CachedString302, New String() {StringTable.GetText2417, StringTable.GetText2418, StringTable.GetText2419, StringTable.GetText2420, StringTable.GetText2421, StringTable.GetText2422}},
            {StringTable.CachedString304, New String() {StringTable.GetText2423, StringTable.GetText2424, StringTable.GetText2425, StringTable.GetText2426, StringTable.GetText2427, StringTable.GetText2428}},
            {StringTable.CachedString306, New String() {StringTable.GetText2429, StringTable.GetText2430, StringTable.GetText2431, StringTable.GetText2432, StringTable.GetText2433, StringTable.GetText2434}},
            {StringTable.CachedString308, New String() {StringTable.GetText2435, StringTable.GetText2436, StringTable.GetText2437, StringTable.GetText2438, StringTable.GetText2439, StringTable.GetText2440}},
            {StringTable.CachedString310, New String() {StringTable.GetText2441, StringTable.GetText2442, StringTable.GetText2443, StringTable.GetText2444, StringTable.GetText2445, StringTable.GetText2446}},
            {StringTable.CachedString312, New String() {StringTable.GetText2447, StringTable.GetText2448, StringTable.GetText2449, StringTable.GetText2450, StringTable.GetText2451, StringTable.GetText2452}},
            {StringTable.CachedString314, New String() {StringTable.GetText2453, StringTable.GetText2454, StringTable.GetText2455, StringTable.GetText2456, StringTable.GetText2457, StringTable.GetText2458}},
            {StringTable.CachedString316, New String() {StringTable.GetText2459, StringTable.GetText2460, StringTable.GetText2461, StringTable.GetText2462, StringTable.GetText2463, StringTable.GetText2464}},
            {StringTable.CachedString318, New String() {StringTable.GetText2465, StringTable.GetText2466, StringTable.GetText2467, StringTable.GetText2468, StringTable.GetText2469, StringTable.GetText2470}},
            {StringTable.CachedString320, New String() {StringTable.GetText2471, StringTable.GetText2472, StringTable.GetText2473, StringTable.GetText2474, StringTable.GetText2475, StringTable.GetText2476}},
            {StringTable.CachedString322, New String() {StringTable.GetText2477, StringTable.GetText2478, StringTable.GetText2479, StringTable.GetText2480, StringTable.GetText2481, StringTable.GetText2482}},
            {StringTable.CachedString324, New String() {StringTable.GetText2483, StringTable.GetText2484, StringTable.GetText2485, StringTable.GetText2486, StringTable.GetText2487, StringTable.GetText2488}},
            {StringTable.CachedString326, New String() {StringTable.GetText2489, StringTable.GetText2490, StringTable.GetText2491, StringTable.GetText2492, StringTable.GetText2493, StringTable.GetText2494}},
            {StringTable.CachedString328, New String() {StringTable.GetText2495, StringTable.GetText2496, StringTable.GetText2497, StringTable.GetText2498, StringTable.GetText2499, StringTable.GetText2500}},
            {StringTable.CachedString330, New String() {StringTable.GetText2501, StringTable.GetText2502, StringTable.GetText2503, StringTable.GetText2504, StringTable.GetText2505, StringTable.GetText2506}},
            {StringTable.CachedString332, New String() {StringTable.GetText2507, StringTable.GetText2508, StringTable.GetText2509, StringTable.GetText2510, StringTable.GetText2511, StringTable.GetText2512}},
            {StringTable.CachedString334, New String() {StringTable.GetText2513, StringTable.GetText2514, StringTable.GetText2515, StringTable.GetText2516, StringTable.GetText2517, StringTable.GetText2518}},
            {StringTable.CachedString336, New String() {StringTable.GetText2519, StringTable.GetText2520, StringTable.GetText2521, StringTable.GetText2522, StringTable.GetText2523, StringTable.GetText2524}},
            {StringTable.CachedString338, New String() {StringTable.GetText2525, StringTable.GetText2526, StringTable.GetText2527, StringTable.GetText2528, StringTable.GetText2529, StringTable.GetText2530}},
            {StringTable.CachedString340, New String() {StringTable.GetText2531, StringTable.GetText2532, StringTable.GetText2533, StringTable.GetText2534, StringTable.GetText2535, StringTable.GetText2536}},
            {StringTable.CachedString342, New String() {StringTable.GetText2537, StringTable.GetText2538, StringTable.GetText2539, StringTable.GetText2540, StringTable.GetText2541, StringTable.GetText2542}},
            {StringTable.CachedString344, New String() {StringTable.GetText2543, StringTable.GetText2544, StringTable.GetText2545, StringTable.GetText2546, StringTable.GetText2547, StringTable.GetText2548}},
            {StringTable.CachedString346, New String() {StringTable.GetText2549, StringTable.GetText2550, StringTable.GetText2551, StringTable.GetText2552, StringTable.GetText2553, StringTable.GetText2554}},
            {StringTable.CachedString348, New String() {StringTable.GetText2555, StringTable.GetText2556, StringTable.GetText2557, StringTable.GetText2558, StringTable.GetText2559, StringTable.GetText2560}},
            {StringTable.CachedString350, New String() {StringTable.GetText2561, StringTable.GetText2562, StringTable.GetText2563, StringTable.GetText2564, StringTable.GetText2565, StringTable.GetText2566}},
            {StringTable.CachedString352, New String() {StringTable.GetText2567, StringTable.GetText2568, StringTable.GetText2569, StringTable.GetText2570, StringTable.GetText2571, StringTable.GetText2572}},
            {StringTable.CachedString354, New String() {StringTable.GetText2573, StringTable.GetText2574, StringTable.GetText2575, StringTable.GetText2576, StringTable.GetText2577, StringTable.GetText2578}},
            {StringTable.CachedString356, New String() {StringTable.GetText2579, StringTable.GetText2580, StringTable.GetText2581, StringTable.GetText2582, StringTable.GetText2583, StringTable.GetText2584}},
            {StringTable.CachedString358, New String() {StringTable.GetText2585, StringTable.GetText2586, StringTable.GetText2587, StringTable.GetText2588, StringTable.GetText2589, StringTable.GetText2590}},
            {StringTable.CachedString360, New String() {StringTable.GetText2591, StringTable.GetText2592, StringTable.GetText2593, StringTable.GetText2594, StringTable.GetText2595, StringTable.GetText2596}},
            {StringTable.CachedString362, New String() {StringTable.GetText2597, StringTable.GetText2598, StringTable.GetText2599, StringTable.GetText2600, StringTable.GetText2601, StringTable.GetText2602}},
            {StringTable.CachedString364, New String() {StringTable.GetText2603, StringTable.GetText2604, StringTable.GetText2605, StringTable.GetText2606, StringTable.GetText2607, StringTable.GetText2608}},
            {StringTable.CachedString366, New String() {StringTable.GetText2609, StringTable.GetText2610, StringTable.GetText2611, StringTable.GetText2612, StringTable.GetText2613, StringTable.GetText2614}},
            {StringTable.CachedString368, New String() {StringTable.GetText2615, StringTable.GetText2616, StringTable.GetText2617, StringTable.GetText2618, StringTable.GetText2619, StringTable.GetText2620}},
            {StringTable.CachedString370, New String() {StringTable.GetText2621, StringTable.GetText2622, StringTable.GetText2623, StringTable.GetText2624, StringTable.GetText2625, StringTable.GetText2626}},
            {StringTable.CachedString372, New String() {StringTable.GetText2627, StringTable.GetText2628, StringTable.GetText2629, StringTable.GetText2630, StringTable.GetText2631, StringTable.GetText2632}},
            {StringTable.CachedString374, New String() {StringTable.GetText2633, StringTable.GetText2634, StringTable.GetText2635, StringTable.GetText2636, StringTable.GetText2637, StringTable.GetText2638}},
            {StringTable.CachedString376, New String() {StringTable.GetText2639, StringTable.GetText2640, StringTable.GetText2641, StringTable.GetText2642, StringTable.GetText2643, StringTable.GetText2644}},
            {StringTable.CachedString378, New String() {StringTable.GetText2645, StringTable.GetText2646, StringTable.GetText2647, StringTable.GetText2648, StringTable.GetText2649, StringTable.GetText2650}},
            {StringTable.CachedString380, New String() {StringTable.GetText2651, StringTable.GetText2652, StringTable.GetText2653, StringTable.GetText2654, StringTable.GetText2655, StringTable.GetText2656}},
            {StringTable.CachedString382, New String() {StringTable.GetText2657, StringTable.GetText2658, StringTable.GetText2659, StringTable.GetText2660, StringTable.GetText2661, StringTable.GetText2662}},
            {StringTable.CachedString384, New String() {StringTable.GetText2663, StringTable.GetText2664, StringTable.GetText2665, StringTable.GetText2666, StringTable.GetText2667, StringTable.GetText2668}},
            {StringTable.CachedString386, New String() {StringTable.GetText2669, StringTable.GetText2670, StringTable.GetText2671, StringTable.GetText2672, StringTable.GetText2673, StringTable.GetText2674}},
            {StringTable.CachedString388, New String() {StringTable.GetText2675, StringTable.GetText2676, StringTable.GetText2677, StringTable.GetText2678, StringTable.GetText2679, StringTable.GetText2680}},
            {StringTable.CachedString390, New String() {StringTable.GetText2681, StringTable.GetText2682, StringTable.GetText2683, StringTable.GetText2684, StringTable.GetText2685, StringTable.GetText2686}},
            {StringTable.CachedString392, New String() {StringTable.GetText2687, StringTable.GetText2688, StringTable.GetText2689, StringTable.GetText2690, StringTable.GetText2691, StringTable.GetText2692}},
            {StringTable.CachedString394, New String() {StringTable.GetText2693, StringTable.GetText2694, StringTable.GetText2695, StringTable.GetText2696, StringTable.GetText2697, StringTable.GetText2698}},
            {StringTable.CachedString396, New String() {StringTable.GetText2699, StringTable.GetText2700, StringTable.GetText2701, StringTable.GetText2702, StringTable.GetText2703, StringTable.GetText2704}},
            {StringTable.CachedString398, New String() {StringTable.GetText2705, StringTable.GetText2706, StringTable.GetText2707, StringTable.GetText2708, StringTable.GetText2709, StringTable.GetText2710}},
            {StringTable.CachedString400, New String() {StringTable.GetText2711, StringTable.GetText2712, StringTable.GetText2713, StringTable.GetText2714, StringTable.GetText2715, StringTable.GetText2716}},
            {StringTable.CachedString402, New String() {StringTable.GetText2717, StringTable.GetText2718, StringTable.GetText2719, StringTable.GetText2720, StringTable.GetText2721, StringTable.GetText2722}},
            {StringTable.CachedString404, New String() {StringTable.GetText2723, StringTable.GetText2724, StringTable.GetText2725, StringTable.CachedString404, StringTable.GetText2726, StringTable.GetText2727}},
            {StringTable.CachedString406, New String() {StringTable.GetText2728, StringTable.GetText2729, StringTable.GetText2730, StringTable.GetText2731, StringTable.GetText2732, StringTable.GetText2733}},
            {StringTable.CachedString408, New String() {StringTable.GetText2734, StringTable.GetText2735, StringTable.GetText2736, StringTable.CachedText2737, StringTable.CachedText2738, StringTable.CachedText2739}},
            {StringTable.CachedString410, New String() {StringTable.CachedText2740, StringTable.CachedText2741, StringTable.CachedText2742, StringTable.CachedText2743, StringTable.CachedText2744, StringTable.CachedString2006}},
            {StringTable.CachedString412, New String() {StringTable.CachedText2745, StringTable.CachedText2746, StringTable.CachedText2747, StringTable.CachedText2748, StringTable.CachedText2749, StringTable.CachedText2750}},
            {StringTable.CachedString414, New String() {StringTable.CachedText2751, StringTable.CachedText2752, StringTable.CachedText2753, StringTable.CachedText2754, StringTable.CachedText2755, StringTable.CachedText2756}},
            {StringTable.CachedString199, New String() {StringTable.CachedString2225, StringTable.CachedString199, StringTable.CachedString199, StringTable.CachedString199, StringTable.CachedString2022, StringTable.CachedString2023}},
            {StringTable.CachedString416, New String() {StringTable.CachedText2757, StringTable.CachedText2758, StringTable.CachedText2759, StringTable.CachedText2760, StringTable.CachedText2761, StringTable.CachedText2762}},
            {StringTable.CachedString418, New String() {StringTable.CachedText2763, StringTable.CachedText2764, StringTable.CachedText2765, StringTable.CachedText2766, StringTable.CachedText2767, StringTable.CachedText2768}},
            {StringTable.CachedString420, New String() {StringTable.CachedText2769, StringTable.CachedText2770, StringTable.CachedText2771, StringTable.CachedText2772, StringTable.CachedText2773, StringTable.CachedText2774}},
            {StringTable.CachedString422, New String() {StringTable.CachedText2775, StringTable.CachedText2776, StringTable.CachedText2777, StringTable.CachedText2778, StringTable.CachedText2779, StringTable.CachedText2780}},
            {StringTable.CachedString424, New String() {StringTable.CachedText2781, StringTable.CachedText2782, StringTable.CachedText2783, StringTable.CachedText2784, StringTable.CachedText2785, StringTable.CachedText2786}},
            {StringTable.CachedString426, New String() {StringTable.CachedText2787, StringTable.CachedText2788, StringTable.CachedText2789, StringTable.CachedText2790, StringTable.CachedText2791, StringTable.CachedText2792}},
            {StringTable.CachedString428, New String() {StringTable.CachedText2793, StringTable.CachedText2794, StringTable.CachedText2795, StringTable.CachedText2796, StringTable.CachedText2797, StringTable.CachedText2798}},
            {StringTable.CachedString430, New String() {StringTable.CachedText2799, StringTable.CachedText2800, StringTable.CachedText2801, StringTable.CachedText2802, StringTable.CachedText2803, StringTable.CachedText2804}},
            {StringTable.CachedString432, New String() {StringTable.CachedText2805, StringTable.CachedText2806, StringTable.CachedText2807, StringTable.CachedText2808, StringTable.CachedText2809, StringTable.CachedText2810}},
            {StringTable.CachedString434, New String() {StringTable.CachedText2811, StringTable.CachedText2812, StringTable.CachedText2813, StringTable.CachedText2814, StringTable.CachedText2815, StringTable.CachedText2816}},
            {StringTable.CachedString436, New String() {StringTable.CachedText2817, StringTable.CachedText2818, StringTable.CachedText2819, StringTable.CachedText2820, StringTable.CachedText2821, StringTable.CachedText2822}},
            {StringTable.CachedString438, New String() {StringTable.CachedText2823, StringTable.CachedText2824, StringTable.CachedText2825, StringTable.CachedText2826, StringTable.CachedText2827, StringTable.CachedText2828}},
            {StringTable.CachedString440, New String() {StringTable.CachedText2829, StringTable.CachedText2830, StringTable.CachedText2831, StringTable.CachedText2832, StringTable.CachedText2833, StringTable.CachedText2834}},
            {StringTable.CachedString442, New String() {StringTable.CachedText2835, StringTable.CachedText2836, StringTable.CachedText2837, StringTable.CachedText2838, StringTable.CachedText2839, StringTable.CachedText2840}},
            {StringTable.CachedString444, New String() {StringTable.CachedText2841, StringTable.CachedText2842, StringTable.CachedText2843, StringTable.CachedText2844, StringTable.CachedText2845, StringTable.CachedText2846}},
            {StringTable.CachedString446, New String() {StringTable.CachedText2847, StringTable.CachedText2848, StringTable.CachedText2849, StringTable.CachedText2850, StringTable.CachedText2851, StringTable.CachedText2852}},
            {StringTable.CachedString448, New String() {StringTable.CachedText2853, StringTable.CachedText2854, StringTable.CachedText2855, StringTable.CachedText2856, StringTable.CachedText2857, StringTable.CachedText2858}},
            {StringTable.CachedString450, New String() {StringTable.CachedText2859, StringTable.CachedText2860, StringTable.CachedText2861, StringTable.CachedText2862, StringTable.CachedText2863, StringTable.CachedText2864}},
            {StringTable.CachedString452, New String() {StringTable.CachedText2865, StringTable.CachedText2866, StringTable.CachedText2867, StringTable.CachedText2868, StringTable.CachedText2869, StringTable.CachedText2870}},
            {StringTable.CachedString454, New String() {StringTable.CachedText2871, StringTable.CachedText2872, StringTable.CachedText2873, StringTable.CachedText2874, StringTable.CachedText2875, StringTable.CachedText2876}},
            {StringTable.CachedString456, New String() {StringTable.CachedText2877, StringTable.CachedText2878, StringTable.CachedText2879, StringTable.CachedText2880, StringTable.CachedText2881, StringTable.CachedText2882}},
            {StringTable.CachedString269, New String() {StringTable.CachedText2883, StringTable.CachedText2884, StringTable.CachedText2885, StringTable.CachedText2886, StringTable.CachedText2887, StringTable.CachedText2888}},
            {StringTable.CachedString458, New String() {StringTable.CachedText2889, StringTable.CachedText2890, StringTable.CachedText2891, StringTable.CachedText2892, StringTable.CachedText2893, StringTable.CachedText2894}},
            {StringTable.CachedString460, New String() {StringTable.CachedText2895, StringTable.CachedText2896, StringTable.CachedText2897, StringTable.CachedText2898, StringTable.CachedText2899, StringTable.CachedText2900}},
            {StringTable.CachedString462, New String() {StringTable.CachedText2901, StringTable.CachedText2902, StringTable.CachedText2903, StringTable.CachedText2904, StringTable.CachedText2905, StringTable.CachedText2906}},
            {StringTable.CachedString464, New String() {StringTable.CachedText2907, StringTable.CachedText2908, StringTable.CachedText2909, StringTable.CachedString464, StringTable.CachedText2910, StringTable.CachedString464}},
            {StringTable.CachedString466, New String() {StringTable.CachedText2911, StringTable.CachedText2912, StringTable.CachedText2913, StringTable.CachedString466, StringTable.CachedText2914, StringTable.CachedText2915}},
            {StringTable.CachedString468, New String() {StringTable.CachedText2916, StringTable.CachedText2917, StringTable.CachedText2918, StringTable.CachedText2919, StringTable.CachedText2920, StringTable.CachedText2921}},
            {StringTable.CachedString470, New String() {StringTable.CachedText2922, StringTable.CachedText2923, StringTable.CachedText2924, StringTable.CachedText2925, StringTable.CachedText2926, StringTable.CachedText2927}},
            {StringTable.CachedString472, New String() {StringTable.CachedText2928, StringTable.CachedText2929, StringTable.CachedText2930, StringTable.CachedText2931, StringTable.CachedText2932, StringTable.CachedText2933}},
            {StringTable.CachedString474, New String() {StringTable.CachedText2934, StringTable.CachedText2935, StringTable.CachedText2936, StringTable.CachedText2937, StringTable.CachedText2938, StringTable.CachedText2939}},
            {StringTable.CachedString271, New String() {StringTable.CachedString2354, StringTable.CachedString2355, StringTable.CachedString2356, StringTable.CachedString2357, StringTable.CachedText2940, StringTable.CachedText2941}},
            {StringTable.CachedString275, New String() {StringTable.CachedString2362, StringTable.CachedString2363, StringTable.CachedString2364, StringTable.CachedString275, StringTable.CachedText2942, StringTable.CachedText2943}},
            {StringTable.CachedString277, New String() {StringTable.CachedString2365, StringTable.CachedString2366, StringTable.CachedString2367, StringTable.CachedString2368, StringTable.CachedText2944, StringTable.CachedText2945}},
            {StringTable.CachedString279, New String() {StringTable.CachedString2369, StringTable.CachedString2370, StringTable.CachedString2371, StringTable.CachedString2372, StringTable.CachedText2946, StringTable.CachedText2947}},
            {StringTable.CachedString281, New String() {StringTable.CachedString2373, StringTable.CachedString2374, StringTable.CachedString2375, StringTable.CachedString2376, StringTable.CachedText2948, StringTable.CachedText2949}},
            {StringTable.CachedString283, New String() {StringTable.CachedString2377, StringTable.CachedString2378, StringTable.CachedString2379, StringTable.CachedString2380, StringTable.CachedText2950, StringTable.CachedText2951}},
            {StringTable.CachedString285, New String() {StringTable.CachedString2381, StringTable.CachedString2382, StringTable.CachedString2383, StringTable.CachedString2384, StringTable.CachedText2952, StringTable.CachedText2953}},
            {StringTable.CachedString476, New String() {StringTable.CachedText2954, StringTable.CachedText2955, StringTable.CachedText2956, StringTable.CachedString476, StringTable.CachedText2957, StringTable.CachedText2958}},
            {StringTable.CachedString478, New String() {StringTable.CachedText2959, StringTable.CachedText2955, StringTable.CachedText2960, StringTable.CachedString478, StringTable.CachedText2961, StringTable.CachedText2962}},
            {StringTable.CachedString480, New String() {StringTable.CachedText2963, StringTable.CachedText2964, StringTable.CachedText2965, StringTable.CachedString480, StringTable.CachedText2966, StringTable.CachedText2967}},
            {StringTable.CachedString482, New String() {StringTable.CachedText2968, StringTable.CachedText2969, StringTable.CachedText2970, StringTable.CachedText2971, StringTable.CachedText2972, StringTable.CachedText2973}},
            {StringTable.CachedString484, New String() {StringTable.CachedText2974, StringTable.CachedText2975, StringTable.CachedText2976, StringTable.CachedText2977, StringTable.CachedText2978, StringTable.CachedText2979}},
            {StringTable.CachedString486, New String() {StringTable.CachedText2980, StringTable.CachedText2981, StringTable.CachedText2982, StringTable.CachedText2983, StringTable.CachedText2984, StringTable.CachedText2985}},
            {StringTable.CachedString488, New String() {StringTable.CachedText2986, StringTable.CachedText2987, StringTable.CachedText2988, StringTable.CachedString488, StringTable.CachedText2989, StringTable.CachedText2990}},
            {StringTable.CachedString219, New String() {StringTable.CachedString220, StringTable.CachedString2257, StringTable.CachedString2258, StringTable.CachedString2259, StringTable.CachedString2042, StringTable.CachedString2043}},
            {StringTable.CachedString490, New String() {StringTable.CachedText2991, StringTable.CachedText2992, StringTable.CachedText2993, StringTable.CachedString490, StringTable.CachedText2994, StringTable.CachedText2995}},
            {StringTable.CachedString492, New String() {StringTable.CachedString2264, StringTable.CachedString2265, StringTable.CachedString2266, StringTable.CachedText2996, StringTable.CachedText2997, StringTable.CachedText2998}},
            {StringTable.CachedString493, New String() {StringTable.CachedText2999, StringTable.CachedString2319, StringTable.CachedText3000, StringTable.CachedString493, StringTable.CachedText3001, StringTable.CachedText3002}},
            {StringTable.CachedString495, New String() {StringTable.CachedText3003, StringTable.CachedText3004, StringTable.CachedText3005, StringTable.CachedText3006, StringTable.CachedText3007, StringTable.CachedText3008}},
            {StringTable.CachedString497, New String() {StringTable.CachedText3009, StringTable.CachedText3010, StringTable.CachedText3011, StringTable.CachedText3012, StringTable.CachedText3013, StringTable.CachedText3014}},
            {StringTable.CachedString230, New String() {StringTable.CachedText3015, StringTable.CachedText3016, StringTable.CachedString2281, StringTable.CachedString2282, StringTable.CachedText3017, StringTable.CachedString2055}},
            {StringTable.CachedString499, New String() {StringTable.CachedText3018, StringTable.CachedText3019, StringTable.CachedText3020, StringTable.CachedText3021, StringTable.CachedText3022, StringTable.CachedText3023}},
            {StringTable.CachedString501, New String() {StringTable.CachedText3024, StringTable.CachedText3025, StringTable.CachedText3026, StringTable.CachedText3027, StringTable.CachedText3028, StringTable.CachedText3029}},
            {StringTable.CachedString172, New String() {StringTable.CachedString2168, StringTable.CachedString2169, StringTable.CachedString2170, StringTable.CachedString2171, StringTable.CachedString1989, StringTable.CachedString1990}},
            {StringTable.CachedString160, New String() {StringTable.CachedString2147, StringTable.CachedString2148, StringTable.CachedString2149, StringTable.CachedString2150, StringTable.CachedString1979, StringTable.CachedString1980}},
            {StringTable.CachedString503, New String() {StringTable.CachedText3030, StringTable.CachedText3031, StringTable.CachedText3032, StringTable.CachedString503, StringTable.CachedText3033, StringTable.CachedText3034}},
            {StringTable.CachedString505, New String() {StringTable.CachedString506, StringTable.CachedText3035, StringTable.CachedText3036, StringTable.CachedText3037, StringTable.CachedText3038, StringTable.CachedText3039}},
            {StringTable.CachedString507, New String() {StringTable.CachedText3040, StringTable.CachedText3041, StringTable.CachedText3042, StringTable.CachedText3043, StringTable.CachedText3044, StringTable.CachedText3045}},
            {StringTable.CachedString509, New String() {StringTable.CachedText3046, StringTable.CachedText3047, StringTable.CachedText3048, StringTable.CachedText3049, StringTable.CachedText3050, StringTable.CachedText3051}},
            {StringTable.CachedString511, New String() {StringTable.CachedText3052, StringTable.CachedText3053, StringTable.CachedText3054, StringTable.CachedText3055, StringTable.CachedText3056, StringTable.CachedText3057}},
            {StringTable.CachedString513, New String() {StringTable.CachedText3058, StringTable.CachedText3059, StringTable.CachedText3060, StringTable.CachedText3061, StringTable.CachedText3062, StringTable.CachedText3063}},
            {StringTable.CachedString515, New String() {StringTable.CachedText3064, StringTable.CachedText3065, StringTable.CachedText3066, StringTable.CachedText3067, StringTable.CachedText3068, StringTable.CachedString3069}},
            {StringTable.CachedString517, New String() {StringTable.CachedString3070, StringTable.CachedString3071, StringTable.CachedString3072, StringTable.CachedString3073, StringTable.CachedString3074, StringTable.CachedString3075}},
            {StringTable.CachedString519, New String() {StringTable.CachedString3076, StringTable.CachedString3077, StringTable.CachedString3078, StringTable.CachedString3079, StringTable.CachedString3080, StringTable.CachedString3081}},
            {StringTable.CachedString521, New String() {StringTable.CachedString3082, StringTable.CachedString3083, StringTable.CachedString3084, StringTable.CachedString3085, StringTable.CachedString3086, StringTable.CachedString3087}},
            {StringTable.CachedString523, New String() {StringTable.CachedString3088, StringTable.CachedString3089, StringTable.CachedString3090, StringTable.CachedString3091, StringTable.CachedString3092, StringTable.CachedString3093}},
            {StringTable.CachedString525, New String() {StringTable.CachedString3094, StringTable.CachedString3095, StringTable.CachedString3096, StringTable.CachedString525, StringTable.CachedString3097, StringTable.CachedString3098}},
            {StringTable.CachedString527, New String() {StringTable.CachedString3099, StringTable.CachedString3100, StringTable.CachedString3101, StringTable.CachedString3102, StringTable.CachedString3103, StringTable.CachedString3104}},
            {StringTable.CachedString529, New String() {StringTable.CachedString3105, StringTable.CachedString3106, StringTable.CachedString3107, StringTable.CachedString3108, StringTable.CachedString3109, StringTable.CachedString3110}},
            {StringTable.CachedString531, New String() {StringTable.CachedString3111, StringTable.CachedString3112, StringTable.CachedString3113, StringTable.CachedString3114, StringTable.CachedString3115, StringTable.CachedString3116}},
            {StringTable.CachedString533, New String() {StringTable.CachedString3117, StringTable.CachedString3118, StringTable.CachedString3119, StringTable.CachedString3120, StringTable.CachedString3121, StringTable.CachedString3122}},
            {StringTable.CachedString535, New String() {StringTable.CachedString3123, StringTable.CachedString3124, StringTable.CachedString3125, StringTable.CachedString3126, StringTable.CachedString3127, StringTable.CachedString3128}},
            {StringTable.CachedString537, New String() {StringTable.CachedString3129, StringTable.CachedString3130, StringTable.CachedString3131, StringTable.CachedString3132, StringTable.CachedString3133, StringTable.CachedString3134}},
            {StringTable.CachedString539, New String() {StringTable.CachedString3135, StringTable.CachedString3136, StringTable.CachedString3137, StringTable.CachedString3138, StringTable.CachedString3139, StringTable.CachedString3140}},
            {StringTable.CachedString541, New String() {StringTable.CachedString3141, StringTable.CachedString3142, StringTable.CachedString3143, StringTable.CachedString541, StringTable.CachedString3144, StringTable.CachedString3145}},
            {StringTable.CachedString543, New String() {StringTable.CachedString3146, StringTable.CachedString3147, StringTable.CachedString3148, StringTable.CachedString3149, StringTable.CachedString3150, StringTable.CachedString3151}},
            {StringTable.CachedString545, New String() {StringTable.CachedString3152, StringTable.CachedString3153, StringTable.CachedString3154, StringTable.CachedString545, StringTable.CachedString3155, StringTable.CachedString3156}},
            {StringTable.CachedString547, New String() {StringTable.CachedString3157, StringTable.CachedString3158, StringTable.CachedString3159, StringTable.CachedString3160, StringTable.CachedString3161, StringTable.CachedString3162}},
            {StringTable.CachedString549, New String() {StringTable.CachedString3163, StringTable.CachedString3164, StringTable.CachedString3165, StringTable.CachedString3166, StringTable.CachedString3167, StringTable.CachedString3168}},
            {StringTable.CachedString551, New String() {StringTable.CachedString3169, StringTable.CachedString3170, StringTable.CachedString3171, StringTable.CachedString3172, StringTable.CachedString3173, StringTable.CachedString3174}},
            {StringTable.CachedString553, New String() {StringTable.CachedString3175, StringTable.CachedString3176, StringTable.CachedString3177, StringTable.CachedString3178, StringTable.CachedString3179, StringTable.CachedString3180}},
            {StringTable.CachedString555, New String() {StringTable.CachedString3181, StringTable.CachedString3182, StringTable.CachedString3183, StringTable.CachedString3184, StringTable.CachedString3185, StringTable.CachedString3186}},
            {StringTable.CachedString557, New String() {StringTable.CachedString3187, StringTable.CachedString3188, StringTable.CachedString3189, StringTable.CachedString3190, StringTable.CachedString3191, StringTable.CachedString3192}},
            {StringTable.CachedString117, New String() {StringTable.CachedString3193, StringTable.CachedString3194, StringTable.CachedString3195, StringTable.CachedString117, StringTable.CachedString3196, StringTable.CachedString3197}},
            {StringTable.CachedString116, New String() {StringTable.CachedString3198, StringTable.CachedString3199, StringTable.CachedString3200, StringTable.CachedString116, StringTable.CachedString3201, StringTable.CachedString3202}},
            {StringTable.CachedString561, New String() {StringTable.CachedString3203, StringTable.CachedString3204, StringTable.CachedString3205, StringTable.CachedString3206, StringTable.CachedString3207, StringTable.CachedString3208}},
            {StringTable.CachedString563, New String() {StringTable.CachedString3209, StringTable.CachedString3210, StringTable.CachedString3211, StringTable.CachedString3212, StringTable.CachedString3213, StringTable.CachedString3214}},
            {StringTable.CachedString565, New String() {StringTable.CachedString2343, StringTable.CachedString3215, StringTable.CachedString3216, StringTable.CachedString3217, StringTable.CachedString3218, StringTable.CachedString3219}},
            {StringTable.CachedString567, New String() {StringTable.CachedString3220, StringTable.CachedString3221, StringTable.CachedString3222, StringTable.CachedString567, StringTable.CachedString3223, StringTable.CachedString3224}},
            {StringTable.CachedString569, New String() {StringTable.CachedString3225, StringTable.CachedString3226, StringTable.CachedString3227, StringTable.CachedString3228, StringTable.CachedString3229, StringTable.CachedString3230}},
            {StringTable.CachedString571, New String() {StringTable.CachedString3231, StringTable.CachedString3232, StringTable.CachedString3233, StringTable.CachedString571, StringTable.CachedString3234, StringTable.CachedString3235}},
            {StringTable.CachedString573, New String() {StringTable.CachedString3236, StringTable.CachedString3237, StringTable.CachedString3238, StringTable.CachedString573, StringTable.CachedString3239, StringTable.CachedString3240}},
            {StringTable.CachedString575, New String() {StringTable.CachedString576, StringTable.CachedString3241, StringTable.CachedString3242, StringTable.CachedString3243, StringTable.CachedString3244, StringTable.CachedString3245}},
            {StringTable.CachedString577, New String() {StringTable.CachedString3246, StringTable.CachedString3247, StringTable.CachedString3248, StringTable.CachedString577, StringTable.CachedString3249, StringTable.CachedString3250}},
            {StringTable.CachedString579, New String() {StringTable.CachedString3251, StringTable.CachedString3252, StringTable.CachedString3253, StringTable.CachedString579, StringTable.CachedString3254, StringTable.CachedString3255}},
            {StringTable.CachedString581, New String() {StringTable.CachedString3256, StringTable.CachedString3257, StringTable.CachedString3258, StringTable.CachedString3259, StringTable.CachedString3260, StringTable.CachedString3261}},
            {StringTable.CachedString583, New String() {StringTable.CachedString3262, StringTable.CachedString3263, StringTable.CachedString3264, StringTable.CachedString3265, StringTable.CachedString3266, StringTable.CachedString3267}},
            {StringTable.CachedString585, New String() {StringTable.CachedString3268, StringTable.CachedString3269, StringTable.CachedString3270, StringTable.CachedString3271, StringTable.CachedString3272, StringTable.CachedString3273}},
            {StringTable.CachedString587, New String() {StringTable.CachedString3274, StringTable.CachedString3275, StringTable.CachedString3276, StringTable.CachedString3277, StringTable.CachedString3278, StringTable.CachedString3279}},
            {StringTable.CachedString589, New String() {StringTable.CachedString3280, StringTable.CachedString3281, StringTable.CachedString3282, StringTable.CachedString3283, StringTable.CachedString3284, StringTable.CachedString3285}},
            {StringTable.CachedString591, New String() {StringTable.CachedString3286, StringTable.CachedString3287, StringTable.CachedString3288, StringTable.CachedString3289, StringTable.CachedString3290, StringTable.CachedString3291}},
            {StringTable.CachedString593, New String() {StringTable.CachedString3292, StringTable.CachedString3293, StringTable.CachedString3294, StringTable.CachedString593, StringTable.CachedString3295, StringTable.CachedString3296}},
            {StringTable.CachedString595, New String() {StringTable.CachedString3297, StringTable.CachedString3298, StringTable.CachedString3299, StringTable.CachedString3300, StringTable.CachedString3301, StringTable.CachedString3302}},
            {StringTable.CachedString597, New String() {StringTable.CachedString3303, StringTable.CachedString3304, StringTable.CachedString3305, StringTable.CachedString3306, StringTable.CachedString3307, StringTable.CachedString3308}},
            {StringTable.CachedString599, New String() {StringTable.CachedString3309, StringTable.CachedString3118, StringTable.CachedString3310, StringTable.CachedString3311, StringTable.CachedString3312, StringTable.CachedString3313}},
            {StringTable.CachedString601, New String() {StringTable.CachedString3314, StringTable.CachedString3315, StringTable.CachedString3316, StringTable.CachedString3317, StringTable.CachedString3318, StringTable.CachedString3319}},
            {StringTable.CachedString603, New String() {StringTable.CachedString3320, StringTable.CachedString3321, StringTable.CachedString3322, StringTable.CachedString3323, StringTable.CachedString3324, StringTable.CachedString3325}},
            {StringTable.CachedString605, New String() {StringTable.CachedString3326, StringTable.CachedString3327, StringTable.CachedString3328, StringTable.CachedString3329, StringTable.CachedString3330, StringTable.CachedString3331}},
            {StringTable.CachedString607, New String() {StringTable.CachedString3332, StringTable.CachedString3333, StringTable.CachedString3334, StringTable.CachedString3335, StringTable.CachedString3336, StringTable.CachedString3337}},
            {StringTable.CachedString609, New String() {StringTable.CachedString3338, StringTable.CachedString3339, StringTable.CachedString3340, StringTable.CachedString3341, StringTable.CachedString3342, StringTable.CachedString3343}},
            {StringTable.CachedString611, New String() {StringTable.CachedString3344, StringTable.CachedString3345, StringTable.CachedString3346, StringTable.CachedString3347, StringTable.CachedString3348, StringTable.CachedString3349}},
            {StringTable.CachedString613, New String() {StringTable.CachedString3350, StringTable.CachedString3351, StringTable.CachedString3352, StringTable.CachedString3353, StringTable.CachedString3354, StringTable.CachedString3355}},
            {StringTable.CachedString615, New String() {StringTable.CachedString3356, StringTable.CachedString3357, StringTable.CachedString3358, StringTable.CachedString615, StringTable.CachedString3359, StringTable.CachedString3360}},
            {StringTable.CachedString617, New String() {StringTable.CachedString3361, StringTable.CachedString3362, StringTable.CachedString3363, StringTable.CachedString617, StringTable.CachedString3364, StringTable.CachedString3365}},
            {StringTable.CachedString619, New String() {StringTable.CachedString3366, StringTable.CachedString3367, StringTable.CachedString3368, StringTable.CachedString3369, StringTable.CachedString3370, StringTable.CachedString3371}},
            {StringTable.CachedString621, New String() {StringTable.CachedString3372, StringTable.CachedString3373, StringTable.CachedString3374, StringTable.CachedString3375, StringTable.CachedString3376, StringTable.CachedString3377}},
            {StringTable.CachedString623, New String() {StringTable.CachedString3378, StringTable.CachedString3379, StringTable.CachedString3380, StringTable.CachedString3381, StringTable.CachedString3382, StringTable.CachedString3383}},
            {StringTable.CachedString86, New String() {StringTable.CachedString3384, StringTable.CachedString3385, StringTable.CachedString3386, StringTable.CachedString3387, StringTable.CachedString3388, StringTable.CachedString3389}},
            {StringTable.CachedString626, New String() {StringTable.CachedString3390, StringTable.CachedString3391, StringTable.CachedString3392, StringTable.CachedString626, StringTable.CachedString3393, StringTable.CachedString3394}},
            {StringTable.CachedString628, New String() {StringTable.CachedString3395, StringTable.CachedString3396, StringTable.CachedString3397, StringTable.CachedString3398, StringTable.CachedString3399, StringTable.CachedString3400}},
            {StringTable.CachedString630, New String() {StringTable.CachedString3401, StringTable.CachedString3402, StringTable.CachedString3403, StringTable.CachedString3404, StringTable.CachedString3405, StringTable.CachedString3406}},
            {StringTable.CachedString632, New String() {StringTable.CachedString3407, StringTable.CachedString3408, StringTable.CachedString3409, StringTable.CachedString3410, StringTable.CachedString3411, StringTable.CachedString3412}},
            {StringTable.CachedString634, New String() {StringTable.CachedString3413, StringTable.CachedString3414, StringTable.CachedString3415, StringTable.CachedString3416, StringTable.CachedString3417, StringTable.CachedString3418}},
            {StringTable.CachedString636, New String() {StringTable.CachedString3419, StringTable.CachedString3420, StringTable.CachedString3421, StringTable.CachedString3422, StringTable.CachedString3423, StringTable.CachedString3424}},
            {StringTable.CachedString92, New String() {StringTable.CachedString3425, StringTable.CachedString3426, StringTable.CachedString3427, StringTable.CachedString92, StringTable.CachedString3428, StringTable.CachedString3429}},
            {StringTable.CachedString91, New String() {StringTable.CachedString3430, StringTable.CachedString2331, StringTable.CachedString3431, StringTable.CachedString91, StringTable.CachedString3432, StringTable.CachedString3433}},
            {StringTable.CachedString96, New String() {StringTable.CachedString3434, StringTable.CachedString3435, StringTable.CachedString3436, StringTable.CachedString3437, StringTable.CachedString3438, StringTable.CachedString3439}},
            {StringTable.CachedString97, New String() {StringTable.CachedString3440, StringTable.CachedString3441, StringTable.CachedString3442, StringTable.CachedString97, StringTable.CachedString3443, StringTable.CachedString97}},
            {StringTable.CachedString99, New String() {StringTable.CachedString3444, StringTable.CachedString3445, StringTable.CachedString3446, StringTable.CachedString3447, StringTable.CachedString3448, StringTable.CachedString3449}},
            {StringTable.CachedString104, New String() {StringTable.CachedString3450, StringTable.CachedString3451, StringTable.CachedString3452, StringTable.CachedString3453, StringTable.CachedString3454, StringTable.CachedString3455}},
            {StringTable.CachedString107, New String() {StringTable.CachedString3456, StringTable.CachedString3457, StringTable.CachedString3458, StringTable.CachedString3459, StringTable.CachedString3460, StringTable.CachedString3461}},
            {StringTable.CachedStringH, New String() {StringTable.GetCachedString1660, StringTable.GetCachedString1661, StringTable.GetCachedString1662, StringTable.GetCachedString1663, StringTable.GetCachedString1664, StringTable.GetCachedString1665}},
            {StringTable.CachedString112, New String() {StringTable.CachedString3462, StringTable.CachedString3463, StringTable.CachedString3464, StringTable.CachedString3465, StringTable.CachedString3466, StringTable.CachedString3467}},
            {StringTable.CachedString119, New String() {StringTable.CachedString3468, StringTable.CachedString3469, StringTable.CachedString3470, StringTable.CachedString3471, StringTable.CachedString3472, StringTable.CachedString3473}},
            {StringTable.CachedString120, New String() {StringTable.CachedString3474, StringTable.CachedString3475, StringTable.CachedString3476, StringTable.CachedString3477, StringTable.CachedString3478, StringTable.CachedString3479}},
            {StringTable.CachedString649, New String() {StringTable.CachedString3480, StringTable.CachedString3481, StringTable.CachedString3482, StringTable.CachedString3483, StringTable.CachedString3484, StringTable.CachedString3485}},
            {StringTable.CachedString651, New String() {StringTable.CachedString3486, StringTable.CachedString3487, StringTable.CachedString3488, StringTable.CachedString3489, StringTable.CachedString3490, StringTable.CachedString3491}},
            {StringTable.CachedString653, New String() {StringTable.CachedString3492, StringTable.CachedString3493, StringTable.CachedString3494, StringTable.CachedString3495, StringTable.CachedString3496, StringTable.CachedString3497}},
            {StringTable.CachedString655, New String() {StringTable.CachedString3498, StringTable.CachedString3499, StringTable.CachedString3500, StringTable.CachedString3501, StringTable.CachedString3502, StringTable.CachedString3503}},
            {StringTable.CachedString657, New String() {StringTable.CachedString3504, StringTable.CachedString3505, StringTable.CachedString3506, StringTable.CachedString3507, StringTable.CachedString3508, StringTable.CachedString3509}},
            {StringTable.CachedString659, New String() {StringTable.CachedString3510, StringTable.CachedString3511, StringTable.CachedString3512, StringTable.CachedString3513, StringTable.CachedString3514, StringTable.CachedString3515}},
            {StringTable.CachedString661, New String() {StringTable.CachedString3516, StringTable.CachedString3517, StringTable.CachedString3518, StringTable.CachedString3519, StringTable.CachedString3520, StringTable.CachedString3521}},
            {StringTable.CachedString663, New String() {StringTable.CachedString3522, StringTable.CachedString3523, StringTable.CachedString3524, StringTable.CachedString3525, StringTable.CachedString3526, StringTable.CachedString3527}},
            {StringTable.CachedString665, New String() {StringTable.CachedString3528, StringTable.CachedString3529, StringTable.CachedString3530, StringTable.CachedString3531, StringTable.CachedString3532, StringTable.CachedString3533}},
            {StringTable.CachedString667, New String() {StringTable.CachedString3534, StringTable.CachedString3535, StringTable.CachedString3536, StringTable.CachedString3537, StringTable.CachedString3538, StringTable.CachedString3539}},
            {StringTable.CachedString669, New String() {StringTable.CachedString3540, StringTable.CachedString3541, StringTable.CachedString3542, StringTable.CachedString3543, StringTable.CachedString3544, StringTable.CachedString3545}},
            {StringTable.CachedString671, New String() {StringTable.CachedString3546, StringTable.CachedString3547, StringTable.CachedString3548, StringTable.CachedString3549, StringTable.CachedString3550, StringTable.CachedString3551}},
            {StringTable.CachedString673, New String() {StringTable.CachedString3552, StringTable.CachedString3553, StringTable.CachedString3554, StringTable.CachedString3555, StringTable.CachedString3556, StringTable.CachedString3557}},
            {StringTable.CachedString675, New String() {StringTable.CachedString3558, StringTable.CachedString3559, StringTable.CachedString3560, StringTable.CachedString675, StringTable.CachedString3561, StringTable.CachedString3562}},
            {StringTable.CachedString677, New String() {StringTable.CachedString3563, StringTable.CachedString3564, StringTable.CachedString3565, StringTable.CachedString3566, StringTable.CachedString3567, StringTable.CachedString3568}},
            {StringTable.CachedString679, New String() {StringTable.CachedString3569, StringTable.CachedString3570, StringTable.CachedString3571, StringTable.CachedString3572, StringTable.CachedString3573, StringTable.CachedString3574}},
            {StringTable.CachedString89, New String() {StringTable.CachedString3575, StringTable.CachedString3576, StringTable.CachedString3577, StringTable.CachedString3578, StringTable.CachedString3579, StringTable.CachedString3580}},
            {StringTable.CachedString682, New String() {StringTable.CachedString3581, StringTable.CachedString3582, StringTable.CachedString3583, StringTable.CachedString3584, StringTable.CachedString3585, StringTable.CachedString3586}},
            {StringTable.CachedString684, New String() {StringTable.CachedString3587, StringTable.CachedString3588, StringTable.CachedString3589, StringTable.CachedString3590, StringTable.CachedString3591, StringTable.CachedString3592}},
            {StringTable.CachedString686, New String() {StringTable.CachedString3593, StringTable.CachedString3594, StringTable.CachedString3595, StringTable.CachedString3596, StringTable.CachedString3597, StringTable.CachedString3598}},
            {StringTable.CachedString688, New String() {StringTable.CachedString3599, StringTable.CachedString3600, StringTable.CachedString3601, StringTable.CachedString3602, StringTable.CachedString3603, StringTable.CachedString3604}},
            {StringTable.CachedString690, New String() {StringTable.CachedString3605, StringTable.CachedString3606, StringTable.CachedString3607, StringTable.CachedString3608, StringTable.CachedString3609, StringTable.CachedString3610}},
            {StringTable.CachedString118, New String() {StringTable.CachedString3611, StringTable.CachedString3612, StringTable.CachedString3613, StringTable.CachedString3614, StringTable.CachedString3615, StringTable.CachedString3616}},
            {StringTable.CachedString693, New String() {StringTable.CachedString3617, StringTable.CachedString3618, StringTable.CachedString3619, StringTable.CachedString3620, StringTable.CachedString3621, StringTable.CachedString3622}},
            {StringTable.CachedString695, New String() {StringTable.CachedString3623, StringTable.CachedString3624, StringTable.CachedString3625, StringTable.CachedString3626, StringTable.CachedString3627, StringTable.CachedString3628}},
            {StringTable.CachedString697, New String() {StringTable.CachedString3629, StringTable.CachedString3630, StringTable.CachedString3631, StringTable.CachedString3632, StringTable.CachedString3633, StringTable.CachedString3634}},
            {StringTable.CachedString105, New String() {StringTable.CachedString3635, StringTable.CachedString3636, StringTable.CachedString3637, StringTable.CachedString3638, StringTable.CachedString3639, StringTable.CachedString3640}},
            {StringTable.CachedString700, New String() {StringTable.CachedString3641, StringTable.CachedString3642, StringTable.CachedString3643, StringTable.CachedString3644, StringTable.CachedString3645, StringTable.CachedString3646}},
            {StringTable.CachedString702, New String() {StringTable.CachedString3647, StringTable.CachedString3648, StringTable.CachedString3649, StringTable.CachedString3650, StringTable.CachedString3651, StringTable.CachedString3652}},
            {StringTable.CachedString704, New String() {StringTable.CachedString3653, StringTable.CachedString3654, StringTable.CachedString3655, StringTable.CachedString3656, StringTable.CachedString3657, StringTable.CachedString3658}},
            {StringTable.CachedString706, New String() {StringTable.CachedString3659, StringTable.CachedString3660, StringTable.CachedString3661, StringTable.CachedString3662, StringTable.CachedString3663, StringTable.CachedString3664}},
            {StringTable.GetCachedString708, New String() {StringTable.CachedString3665, StringTable.CachedString3666, StringTable.CachedString3667, StringTable.GetCachedString708, StringTable.CachedString3668, StringTable.CachedString3669}},
            {StringTable.CachedString106, New String() {StringTable.CachedString3670, StringTable.CachedString3671, StringTable.CachedString3672, StringTable.CachedString106, StringTable.CachedString3673, StringTable.CachedString3674}},
            {StringTable.GetCachedString711, New String() {StringTable.CachedString3675, StringTable.CachedString3676, StringTable.CachedString3677, StringTable.CachedString3678, StringTable.CachedString3679, StringTable.CachedString3680}},
            {StringTable.GetCachedString713, New String() {StringTable.CachedString3681, StringTable.CachedString3682, StringTable.CachedString3683, StringTable.CachedString3684, StringTable.CachedString3685, StringTable.CachedString3686}},
            {StringTable.GetCachedString715, New String() {StringTable.CachedString3687, StringTable.CachedString3688, StringTable.CachedString3689, StringTable.CachedString3690, StringTable.CachedString3691, StringTable.CachedString3692}},
            {StringTable.GetCachedString717, New String() {StringTable.CachedString3693, StringTable.CachedString3694, StringTable.CachedString3695, StringTable.CachedString3696, StringTable.CachedString3697, StringTable.CachedString3698}},
            {StringTable.GetCachedString719, New String() {StringTable.CachedString3699, StringTable.CachedString3700, StringTable.CachedString3701, StringTable.CachedString3702, StringTable.CachedString3703, StringTable.CachedString3704}},
            {StringTable.GetCachedString721, New String() {StringTable.CachedString3705, StringTable.CachedString3706, StringTable.CachedString3707, StringTable.CachedString3708, StringTable.CachedString3709, StringTable.CachedString3710}},
            {StringTable.GetCachedString723, New String() {StringTable.CachedString3711, StringTable.CachedString3712, StringTable.CachedString3713, StringTable.CachedString3714, StringTable.CachedString3715, StringTable.CachedString3716}},
            {StringTable.GetCachedString725, New String() {StringTable.CachedString3717, StringTable.CachedString3718, StringTable.CachedString3719, StringTable.CachedString3720, StringTable.CachedString3721, StringTable.CachedString3722}},
            {StringTable.GetCachedString727, New String() {StringTable.CachedString3723, StringTable.CachedString3724, StringTable.CachedString3725, StringTable.CachedString3726, StringTable.CachedString3727, StringTable.CachedString3728}},
            {StringTable.GetCachedString729, New String() {StringTable.CachedString3729, StringTable.CachedString3730, StringTable.CachedString3731, StringTable.CachedString3732, StringTable.CachedString3733, StringTable.CachedString3734}},
            {StringTable.GetCachedString731, New String() {StringTable.CachedString3735, StringTable.CachedString3736, StringTable.CachedString3737, StringTable.CachedString3738, StringTable.CachedString3739, StringTable.CachedString3740}},
            {StringTable.GetCachedString733, New String() {StringTable.CachedString3741, StringTable.CachedString3742, StringTable.CachedString3743, StringTable.CachedString3744, StringTable.CachedString3745, StringTable.CachedString3746}},
            {StringTable.GetCachedString735, New String() {StringTable.CachedString3747, StringTable.CachedString3748, StringTable.CachedString3749, StringTable.CachedString3750, StringTable.CachedString3751, StringTable.CachedString3752}},
            {StringTable.GetCachedString737, New String() {StringTable.CachedString3753, StringTable.CachedString3754, StringTable.CachedString3755, StringTable.CachedString3756, StringTable.CachedString3757, StringTable.CachedString3758}},
            {StringTable.GetCachedString739, New String() {StringTable.CachedString3759, StringTable.CachedString3760, StringTable.CachedString3761, StringTable.CachedString3762, StringTable.CachedString3763, StringTable.CachedString3764}},
            {StringTable.GetCachedString741, New String() {StringTable.CachedString3765, StringTable.CachedString3766, StringTable.CachedString3767, StringTable.CachedString3768, StringTable.CachedString3769, StringTable.CachedString3770}},
            {StringTable.GetCachedString743, New String() {StringTable.CachedString3771, StringTable.CachedString3772, StringTable.CachedString3773, StringTable.CachedString3774, StringTable.CachedString3775, StringTable.CachedString3776}},
            {StringTable.GetCachedString745, New String() {StringTable.CachedString3777, StringTable.CachedString3778, StringTable.CachedString3779, StringTable.CachedString3780, StringTable.CachedString3781, StringTable.CachedString3782}},
            {StringTable.GetCachedString747, New String() {StringTable.CachedString3783, StringTable.CachedString3784, StringTable.CachedString3785, StringTable.CachedString3786, StringTable.CachedString3787, StringTable.CachedString3788}},
            {StringTable.GetCachedString749, New String() {StringTable.CachedString3789, StringTable.CachedString3790, StringTable.CachedString3791, StringTable.CachedString3792, StringTable.CachedString3793, StringTable.CachedString3794}},
            {StringTable.GetCachedString751, New String() {StringTable.CachedString3795, StringTable.CachedString3796, StringTable.CachedString3797, StringTable.CachedString3798, StringTable.CachedString3799, StringTable.CachedString3800}},
            {StringTable.GetCachedString753, New String() {StringTable.CachedString3801, StringTable.CachedString3802, StringTable.CachedString3803, StringTable.CachedString3804, StringTable.CachedString3805, StringTable.CachedString3806}},
            {StringTable.GetCachedString755, New String() {StringTable.CachedString3807, StringTable.CachedString3808, StringTable.CachedString3809, StringTable.CachedString3810, StringTable.CachedString3811, StringTable.CachedString3812}},
            {StringTable.GetCachedString757, New String() {StringTable.CachedString3813, StringTable.CachedString3814, StringTable.CachedString3815, StringTable.CachedString3816, StringTable.CachedString3817, StringTable.CachedString3818}},
            {StringTable.GetCachedString759, New String() {StringTable.CachedString3819, StringTable.CachedString3820, StringTable.CachedString3821, StringTable.CachedString3822, StringTable.CachedString3823, StringTable.CachedString3824}},
            {StringTable.GetCachedString761, New String() {StringTable.CachedString3825, StringTable.CachedString3826, StringTable.CachedString3827, StringTable.CachedString3828, StringTable.CachedString3829, StringTable.CachedString3830}},
            {StringTable.GetCachedString763, New String() {StringTable.CachedString3831, StringTable.CachedString3832, StringTable.CachedString3833, StringTable.CachedString3834, StringTable.CachedString3835, StringTable.CachedString3836}},
            {StringTable.GetCachedString765, New String() {StringTable.CachedString3837, StringTable.CachedString3838, StringTable.CachedString3839, StringTable.CachedString3840, StringTable.CachedString3841, StringTable.CachedString3842}},
            {StringTable.GetCachedString767, New String() {StringTable.CachedString3843, StringTable.CachedString3844, StringTable.CachedString3845, StringTable.CachedString3846, StringTable.CachedString3847, StringTable.CachedString3848}},
            {StringTable.GetCachedString769, New String() {StringTable.CachedString3849, StringTable.CachedString3850, StringTable.CachedString3851, StringTable.CachedString3852, StringTable.CachedString3853, StringTable.CachedString3854}},
            {StringTable.GetCachedString771, New String() {StringTable.CachedString3855, StringTable.CachedString3856, StringTable.CachedString3857, StringTable.CachedString3858, StringTable.CachedString3859, StringTable.CachedString3860}},
            {StringTable.GetCachedString773, New String() {StringTable.CachedString3861, StringTable.CachedString3862, StringTable.CachedString3863, StringTable.CachedString3864, StringTable.CachedString3865, StringTable.CachedString3866}},
            {StringTable.GetCachedString775, New String() {StringTable.CachedString3867, StringTable.CachedString3868, StringTable.CachedString3869, StringTable.CachedString3870, StringTable.CachedString3871, StringTable.CachedString3872}},
            {StringTable.GetCachedString777, New String() {StringTable.CachedString3873, StringTable.CachedString3874, StringTable.CachedString3875, StringTable.CachedString3876, StringTable.CachedString3877, StringTable.CachedString3878}},
            {StringTable.GetCachedString779, New String() {StringTable.CachedString3879, StringTable.CachedString3880, StringTable.CachedString3881, StringTable.GetCachedString779, StringTable.CachedString2062, StringTable.CachedString2063}},
            {StringTable.GetCachedString781, New String() {StringTable.CachedString3882, StringTable.CachedString3883, StringTable.CachedString3884, StringTable.CachedString3885, StringTable.CachedString3886, StringTable.CachedString3887}},
            {StringTable.GetCachedString783, New String() {StringTable.CachedString3888, StringTable.CachedString3889, StringTable.CachedText3000, StringTable.CachedString3890, StringTable.CachedString3871, StringTable.CachedString3891}},
            {StringTable.GetCachedString785, New String() {StringTable.CachedString3430, StringTable.CachedString2331, StringTable.CachedString3431, StringTable.GetCachedString785, StringTable.CachedString3892, StringTable.CachedString3893}},
            {StringTable.GetCachedString786, New String() {StringTable.CachedString3894, StringTable.CachedString3895, StringTable.CachedString3896, StringTable.CachedString3897, StringTable.CachedString3898, StringTable.CachedString3899}},
            {StringTable.GetCachedString788, New String() {StringTable.CachedString3900, StringTable.CachedString3901, StringTable.CachedString3902, StringTable.CachedString3903, StringTable.CachedString3904, StringTable.CachedString3905}},
            {StringTable.GetCachedString790, New String() {StringTable.CachedString3906, StringTable.CachedString3907, StringTable.CachedString3908, StringTable.CachedString3909, StringTable.CachedString3910, StringTable.CachedString3911}},
            {StringTable.GetCachedString792, New String() {StringTable.CachedString3912, StringTable.CachedString3913, StringTable.CachedString3914, StringTable.CachedString3915, StringTable.CachedString3916, StringTable.CachedString3917}},
            {StringTable.GetCachedString794, New String() {StringTable.GetCachedString795, StringTable.CachedString3918, StringTable.CachedString3919, StringTable.CachedString3920, StringTable.CachedString3921, StringTable.CachedString3922}},
            {StringTable.GetCachedString796, New String() {StringTable.CachedString3923, StringTable.CachedString3924, StringTable.CachedString3923, StringTable.CachedString3925, StringTable.CachedString3926, StringTable.CachedString3927}},
            {StringTable.GetCachedString798, New String() {StringTable.CachedString3928, StringTable.CachedString3929, StringTable.CachedString3930, StringTable.CachedString3931, StringTable.CachedString3932, StringTable.CachedString3933}},
            {StringTable.GetCachedString800, New String() {StringTable.CachedString3934, StringTable.CachedString3935, StringTable.CachedString3936, StringTable.CachedString3937, StringTable.CachedString3938, StringTable.CachedString3939}},
            {StringTable.GetCachedString802, New String() {StringTable.CachedString3940, StringTable.CachedString3941, StringTable.CachedString3942, StringTable.GetCachedString802, StringTable.CachedString3943, StringTable.CachedString3944}},
            {StringTable.GetCachedString804, New String() {StringTable.CachedString3945, StringTable.CachedString3946, StringTable.CachedString3946, StringTable.CachedString3947, StringTable.CachedString3948, StringTable.CachedString3949}},
            {StringTable.GetCachedString806, New String() {StringTable.CachedString3950, StringTable.CachedString3951, StringTable.CachedString3952, StringTable.CachedString3953, StringTable.CachedString3954, StringTable.CachedString3955}},
            {StringTable.GetCachedString808, New String() {StringTable.CachedString3956, StringTable.CachedString3957, StringTable.CachedString3958, StringTable.CachedString3959, StringTable.CachedString2073, StringTable.CachedString3960}},
            {StringTable.GetCachedString810, New String() {StringTable.CachedString3961, StringTable.CachedString3962, StringTable.CachedString3963, StringTable.CachedString3964, StringTable.CachedString3965, StringTable.CachedString3966}},
            {StringTable.GetCachedString812, New String() {StringTable.CachedString3967, StringTable.CachedString3968, StringTable.CachedString3969, StringTable.GetCachedString812, StringTable.CachedString3970, StringTable.CachedString3971}},
            {StringTable.GetCachedString814, New String() {StringTable.GetCachedString1055, StringTable.CachedText2955, StringTable.CachedString3972, StringTable.GetCachedString814, StringTable.CachedString3973, StringTable.CachedString3974}},
            {StringTable.GetCachedString816, New String() {StringTable.CachedString3975, StringTable.CachedString3976, StringTable.CachedString3977, StringTable.CachedString3978, StringTable.CachedString3979, StringTable.CachedString3980}},
            {StringTable.GetCachedString818, New String() {StringTable.CachedString3981, StringTable.CachedString3982, StringTable.CachedString3983, StringTable.CachedString3984, StringTable.CachedString3985, StringTable.CachedString3986}},
            {StringTable.GetCachedString820, New String() {StringTable.CachedString3987, StringTable.CachedString3988, StringTable.CachedString3989, StringTable.CachedString3990, StringTable.CachedString3991, StringTable.CachedString3992}},
            {StringTable.GetCachedString822, New String() {StringTable.CachedString3993, StringTable.CachedString3994, StringTable.CachedString3995, StringTable.CachedString3996, StringTable.CachedString3997, StringTable.CachedString3998}},
            {StringTable.GetCachedString824, New String() {StringTable.CachedString3999, StringTable.CachedString4000, StringTable.CachedString4001, StringTable.CachedString4002, StringTable.CachedString4003, StringTable.CachedString4004}},
            {StringTable.GetCachedString826, New String() {StringTable.CachedString4005, StringTable.CachedString4006, StringTable.CachedString4007, StringTable.CachedString4008, StringTable.CachedString4009, StringTable.CachedString4010}},
            {StringTable.GetCachedString828, New String() {StringTable.CachedString4011, StringTable.CachedString4012, StringTable.CachedString4013, StringTable.CachedString4014, StringTable.CachedString4015, StringTable.CachedString4016}},
            {StringTable.GetCachedString830, New String() {StringTable.CachedString4017, StringTable.CachedString4018, StringTable.CachedString4019, StringTable.CachedString4020, StringTable.CachedString4021, StringTable.CachedString4022}},
            {StringTable.GetCachedString832, New String() {StringTable.CachedString4023, StringTable.CachedString4024, StringTable.CachedString4025, StringTable.CachedString4026, StringTable.CachedString4027, StringTable.CachedString4028}},
            {StringTable.CachedString111, New String() {StringTable.CachedString4029, StringTable.CachedString4030, StringTable.CachedString4031, StringTable.CachedString4032, StringTable.CachedString4033, StringTable.CachedString4034}},
            {StringTable.GetCachedString835, New String() {StringTable.CachedString4035, StringTable.CachedString4036, StringTable.CachedString4037, StringTable.CachedString4038, StringTable.CachedString4039, StringTable.CachedString4040}},
            {StringTable.GetCachedString837, New String() {StringTable.GetCachedString838, StringTable.CachedString4041, StringTable.CachedString4042, StringTable.CachedString4043, StringTable.CachedString4044, StringTable.CachedString4045}},
            {StringTable.GetCachedString839, New String() {StringTable.CachedString4046, StringTable.CachedString4047, StringTable.CachedString4048, StringTable.CachedString4049, StringTable.CachedString4050, StringTable.CachedString4051}},
            {StringTable.GetCachedString841, New String() {StringTable.CachedString4052, StringTable.CachedString4053, StringTable.CachedString4054, StringTable.CachedString4055, StringTable.CachedString4056, StringTable.CachedString4057}},
            {StringTable.GetCachedString843, New String() {StringTable.CachedString4058, StringTable.CachedString4059, StringTable.CachedString4060, StringTable.CachedString4061, StringTable.CachedString4062, StringTable.CachedString4063}},
            {StringTable.GetCachedString845, New String() {StringTable.CachedString4064, StringTable.CachedString4065, StringTable.GetCachedString4066, StringTable.GetCachedString4067, StringTable.GetCachedString4068, StringTable.GetCachedString4069}},
            {StringTable.GetCachedString847, New String() {StringTable.GetCachedString4070, StringTable.GetCachedString4071, StringTable.GetCachedString4072, StringTable.GetCachedString4073, StringTable.GetCachedString4074, StringTable.GetCachedString4075}},
            {StringTable.GetCachedString849, New String() {StringTable.GetCachedString4076, StringTable.GetCachedString4077, StringTable.GetCachedString4077, StringTable.GetCachedString4077, StringTable.GetCachedString849, StringTable.GetCachedString4078}},
            {StringTable.GetCachedString851, New String() {StringTable.GetCachedString4079, StringTable.GetCachedString4080, StringTable.GetCachedString4081, StringTable.GetCachedString851, StringTable.GetCachedString4082, StringTable.GetCachedString851}},
            {StringTable.GetCachedString853, New String() {StringTable.GetCachedString4083, StringTable.GetCachedString4084, StringTable.GetCachedString4085, StringTable.GetCachedString4086, StringTable.GetCachedString4087, StringTable.GetCachedString4088}},
            {StringTable.GetCachedString855, New String() {StringTable.GetCachedString4089, StringTable.GetCachedString4090, StringTable.GetCachedString4091, StringTable.GetCachedString4092, StringTable.GetCachedString4093, StringTable.GetCachedString4094}},
            {StringTable.GetCachedString857, New String() {StringTable.GetCachedString4095, StringTable.GetCachedString4096, StringTable.GetCachedString4097, StringTable.GetCachedString4098, StringTable.GetCachedString4099, StringTable.GetCachedString4100}},
            {StringTable.GetCachedString859, New String() {StringTable.GetCachedString4101, StringTable.GetCachedString4102, StringTable.GetCachedString4103, StringTable.GetCachedString4104, StringTable.GetCachedString4105, StringTable.GetCachedString4106}},
            {StringTable.GetCachedString861, New String() {StringTable.GetCachedString4107, StringTable.GetCachedString4108, StringTable.GetCachedString4109, StringTable.GetCachedString4110, StringTable.GetCachedString4111, StringTable.GetCachedString4112}},
            {StringTable.GetCachedString863, New String() {StringTable.GetCachedString4113, StringTable.GetCachedString4114, StringTable.GetCachedString4115, StringTable.GetCachedString4116, StringTable.GetCachedString4117, StringTable.GetCachedString4118}}
        }

        ' Example: for key CachedString201 and code CachedString1069, TryGetValue fills values
        ' with that key's six-element array and the second Case below returns index 1,
        ' CachedString2227.
        Dim values As String() = Nothing
        ' The key is matched ordinally and exactly. A miss returns Nothing so the caller tries its
        ' next source.
        If Not table.TryGetValue(text, values) Then Return Nothing
        ' The code is lower-cased again so that a mixed-case code still finds its column. Codes
        ' coming through Translate are already lower-case.
        Select Case language.ToLowerInvariant()
            ' Column 0 also answers the CachedString71 pair, since Translate passes CachedString66
            ' for texts that pair cannot handle itself.
            Case StringTable.CachedString66, StringTable.CachedString1075 : Return values(0)
            ' Column 1. When the setting is this pair, AdjustInitialCase capitalises the first
            ' letter of grid headers built from this column; under every other setting header
            ' initials are lower-cased.
            Case StringTable.CachedString67, StringTable.CachedString1069 : Return values(1)
            ' Column 2. Within this module, this column and the third texts column are the only
            ' places holding this pair's own wording.
            Case StringTable.CachedString68, StringTable.CachedString1073 : Return values(2)
            ' Column 3. Many rows put the key itself here, for example CachedString300 and
            ' CachedString404, so this pair sees those texts unchanged and no later fallback runs.
            Case StringTable.CachedString65, StringTable.CachedString1072 : Return values(3)
            ' Column 4, for CachedString69 and CachedString1071. In rows such as CachedString201,
            ' CachedString160 and CachedString172, this and the next column repeat that key's
            ' shortTexts values.
            Case StringTable.CachedString69, StringTable.CachedString1071 : Return values(4)
            ' Column 5 is the last index; a seventh column would have to be added to every array.
            ' In rows such as CachedString464, CachedString97 and GetCachedString851 the key
            ' itself sits here, so this pair keeps that text.
            Case StringTable.CachedString70, StringTable.CachedString1070 : Return values(5)
        End Select
        ' Codes outside the six pairs have no column here.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns primary for CachedString69 and its paired code CachedString1071. Every other code
    ''' gets alternative, and within this module that can only be the CachedString70 pair. Unlike
    ''' SelectForLanguage, it does not lower-case the code. Rows that pass the key itself as
    ''' alternative, such as CachedString242 and CachedString109, leave that text unchanged for
    ''' the CachedString70 pair.
    ''' </summary>
    Private Function SelectByLanguage(ByVal language As String, ByVal primary As String, ByVal alternative As String) As String
        ' Example: for key CachedString137, code CachedString1071 yields CachedString1955 and code
        ' CachedString70 yields CachedString1956.
        If language = StringTable.CachedString69 OrElse language = StringTable.CachedString1071 Then Return primary
        ' Any code other than the two matched above ends here, so the result is Nothing only if
        ' alternative itself is Nothing.
        Return alternative
    End Function

    ''' <summary>
    ''' Picks one of four wordings by language pair. Returns Nothing for any code outside the six
    ''' pairs it lists, and callers treat that as no entry.
    ''' </summary>
    Private Function SelectForLanguage(ByVal language As String, ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        ' The Case lists match those in LookupTranslation, so for the first four columns column n
        ' of the texts table and column n of LookupTranslation serve the same pair.
        Select Case language.ToLowerInvariant()
            ' The first column serves the CachedString66 pair and, through Translate's fallback,
            ' the CachedString71 pair.
            Case StringTable.CachedString66, StringTable.CachedString1075 : Return first
            ' The second column serves the pair whose setting makes AdjustInitialCase capitalise
            ' headers.
            Case StringTable.CachedString67, StringTable.CachedString1069 : Return second
            ' Rows such as CachedString187 repeat the first column's value here, so this pair
            ' shares that wording with the CachedString66 pair.
            Case StringTable.CachedString68, StringTable.CachedString1073 : Return third
            ' Most key-valued entries of the texts table sit in this fourth column, for example
            ' CachedString164 and CachedString205.
            Case StringTable.CachedString65, StringTable.CachedString1072 : Return fourth
            ' These two pairs share the first column with CachedString66. Their own wording lives
            ' only in the shortTexts block and in columns 4 and 5 of LookupTranslation.
            Case StringTable.CachedString69, StringTable.CachedString1071 : Return first
            Case StringTable.CachedString70, StringTable.CachedString1070 : Return first
        End Select
        ' The texts table keeps this Nothing as a value. The lookup below ignores it, and the
        ' pattern fallback replaces it with text.
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets the case of the first character only, and only when it is a letter. Nothing, an empty
    ''' string, or text starting with a digit or symbol comes back unchanged.
    ''' </summary>
    Friend Function AdjustInitialCase(ByVal text As String) As String
        ' AndAlso evaluates the null-and-empty test first, so text(0) is never read for Nothing or
        ' an empty string.
        If Not String.IsNullOrEmpty(text) AndAlso Char.IsLetter(text(0)) Then
            ' The setting is trimmed and compared case-insensitively, as Translate reads it, against
            ' CachedString67 and its pair CachedString1069. A Nothing setting leads to the
            ' lower-case branch.
            Dim language As String = If(RegistrySettings.LanguageCode, StringTable.CachedStringU).Trim()
            ' The Trim above and OrdinalIgnoreCase here accept the same padded or capitalised
            ' settings that Translate's Trim and ToLowerInvariant accept, so such a setting of
            ' this pair still capitalises.
            If String.Equals(language, StringTable.CachedString67, System.StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(language, StringTable.CachedString1069, System.StringComparison.OrdinalIgnoreCase) Then
                ' Char.ToUpper and Char.ToLower follow the current culture. The rest of the string
                ' is kept as is.
                Return Char.ToUpper(text(0)) & text.Substring(1)
            End If
            ' Example: a header "Total" becomes "total" under any other setting, including
            ' settings that are not translated at all.
            Return Char.ToLower(text(0)) & text.Substring(1)
        End If
        ' Reached for Nothing, empty text, or a first character that is not a letter; the setting
        ' is not read on this path.
        Return text
    End Function

    ''' <summary>
    ''' Entry point for a form or any single control. target must not be Nothing. Call it on the
    ''' thread that owns the controls, as Windows Forms requires. Originals are kept in Tag values,
    ''' so calling it again after the setting changes translates from the original wording, and
    ''' switching to an untranslated setting brings the originals back.
    ''' </summary>
    Friend Sub TranslateControl(ByVal target As Control)
        ' The control passed in is translated itself as well as everything beneath it, since the
        ' walk starts at target and not at its children.
        TranslateControlTree(target)
    End Sub

    ''' <summary>
    ''' Translates target, then its grid columns, then every child control, then its tool strip
    ''' items. Recursion depth follows the nesting of the control tree.
    ''' </summary>
    Private Sub TranslateControlTree(ByVal target As Control)
        ' A control whose Tag equals GetCachedString4119 keeps its own Text untouched. The rest of
        ' this method still runs for it: its grid columns, child controls and tool strip items are
        ' translated as usual. TypeOf is tested before CStr, and AndAlso stops early, so a Tag of
        ' some other type is never converted.
        If Not (TypeOf target.Tag Is String AndAlso CStr(target.Tag) = StringTable.GetCachedString4119) Then
            ' A Tag is filled only when it is empty. It gets the marker GetCachedString4120
            ' followed by the current Text, so later passes start from the untranslated wording. A
            ' control that already carries its own Tag keeps it. Its Text is then translated as it
            ' stands, and after one pass that may already be translated text. If Text is empty,
            ' the saved original is empty, and the blank test below skips the control.
            If target.Tag Is Nothing Then target.Tag = StringTable.GetCachedString4120 & target.Text

            ' On a first pass the Tag was just built from this same Text, so Text and the Tag give
            ' the same string; they differ only on later passes, after Text has been translated.
            Dim text As String = target.Text
            ' Only a string Tag that starts with the marker is read back as the original. Any
            ' other Tag leaves text as the current Text.
            If (TypeOf target.Tag Is String AndAlso CStr(target.Tag).StartsWith(StringTable.GetCachedString4120)) Then
                ' The saved original is everything after the first 10 characters of the Tag. This
                ' gives back exactly the text saved above only while GetCachedString4120 is 10
                ' characters long. A marker of any other length would cut into the saved text or
                ' leave part of the marker in it. Example: a Tag made of the marker followed by
                ' "Save" yields "Save". A second pass therefore translates "Save" again, not the
                ' caption the first pass produced.
                text = CStr(target.Tag).Substring(10)
            End If
            ' Blank or whitespace text is not passed to Translate, and the control keeps its Text.
            If Not String.IsNullOrWhiteSpace(text) Then
                ' Translate returns its argument when no rule applies. The control then shows its
                ' saved original again.
                target.Text = Translate(text)
            End If
        End If

        ' DataGridView column headers
        Dim grid = TryCast(target, DataGridView)
        ' Grid columns are not controls, so the loop over Controls never reaches their headers.
        ' They are handled here instead.
        If grid IsNot Nothing Then
            ' Columns are visited in collection order. Nothing checks Visible, so hidden columns
            ' are translated and widened too.
            For Each column As DataGridViewColumn In grid.Columns
                ' Columns use the same Tag scheme as controls but have no skip marker, so every
                ' column header is translated. A column that already holds other data in its Tag
                ' has its current HeaderText translated as it stands.
                If column.Tag Is Nothing Then column.Tag = StringTable.GetCachedString4120 & column.HeaderText

                ' As with controls, on a first pass the Tag was just built from this header, so
                ' the header and the Tag give the same string.
                Dim headerText As String = column.HeaderText
                ' The TypeOf test keeps CStr away from a column Tag of another type, and the
                ' current header is then used.
                If (TypeOf column.Tag Is String AndAlso CStr(column.Tag).StartsWith(StringTable.GetCachedString4120)) Then
                    ' Same 10-character rule as for controls: this gives the saved header only
                    ' while the marker is that long.
                    headerText = CStr(column.Tag).Substring(10)
                End If
                ' AdjustInitialCase runs on every header, even when Translate returned it
                ' unchanged. Header first letters therefore change case under every setting,
                ' including untranslated ones. Empty headers are not skipped here, unlike control
                ' texts.
                column.HeaderText = AdjustInitialCase(Translate(headerText))

                ' Fill columns take their width from the grid's fill weights, so only columns in
                ' other size modes are widened here.
                If grid IsNot Nothing AndAlso column.AutoSizeMode <> DataGridViewAutoSizeColumnMode.Fill Then
                    ' The column's own header font is used when set; otherwise the grid's default
                    ' header font is used.
                    Dim headerFont As Font = If(column.HeaderCell.Style.Font, grid.ColumnHeadersDefaultCellStyle.Font)
                    ' The header is measured as just set, after translation and case change, so
                    ' the width fits the text actually shown. MeasureText with no flags measures
                    ' one line, and the fixed 18 pixels added below is the only extra room.
                    Dim textSize As Size = TextRenderer.MeasureText(column.HeaderText, headerFont)
                    ' The width only grows, never shrinks: it is the largest of the current width,
                    ' MinimumWidth, and the measured text plus 18. Example: width 80, MinimumWidth
                    ' 5 and a measured width of 95 give 113. Width 120 with the same text stays
                    ' 120.
                    column.Width = Math.Max(column.Width, Math.Max(column.MinimumWidth, textSize.Width + 18))
                End If
            Next
        End If

        ' Children are handled after this control's own text and columns. Each child applies its
        ' own skip marker and Tag.
        For Each child As Control In target.Controls
            ' Each child is finished, with its own columns, children and strip items, before the
            ' next child starts, and all children are done before this control's strip items.
            TranslateControlTree(child)
        Next

        ' ToolStrip items can have submenus
        Dim strip = TryCast(target, ToolStrip)
        ' ToolStripItem is a component, not a Control, so menu and toolbar items are never in
        ' Controls. MenuStrip and StatusStrip derive from ToolStrip and are covered here. Only
        ' strips placed inside the Controls tree are visited.
        If strip IsNot Nothing Then
            ' Items holds only the strip's top-level items; nested items are reached through the
            ' drop-down recursion in TranslateToolStripItem.
            For Each item As ToolStripItem In strip.Items
                ' An item and its whole drop-down subtree are done before the next item in Items.
                TranslateToolStripItem(item)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Translates one menu or toolbar item and then its drop-down items. Items have no skip marker,
    ''' so every item with text is translated.
    ''' </summary>
    Private Sub TranslateToolStripItem(ByVal item As ToolStripItem)
        ' The same Tag scheme as controls: an empty Tag gets the marker and the current Text. An
        ' item that already has its own Tag has its current Text translated as it stands.
        If item.Tag Is Nothing Then item.Tag = StringTable.GetCachedString4120 & item.Text

        ' text defaults to the item's current Text and is replaced by the saved original when one
        ' exists, so for items tagged here Translate receives the untranslated wording.
        Dim text As String = item.Text
        ' The TypeOf test keeps CStr from converting a Tag of another type, so such a Tag is left
        ' as it is.
        If (TypeOf item.Tag Is String AndAlso CStr(item.Tag).StartsWith(StringTable.GetCachedString4120)) Then
            ' Same 10-character rule: this gives the saved original only while the marker is that
            ' long.
            text = CStr(item.Tag).Substring(10)
        End If
        ' Separators and other items with blank text still get a Tag, but Translate is not called
        ' for them.
        If Not String.IsNullOrWhiteSpace(text) Then
            ' Translate reads the setting on each call, so every item in a pass uses the setting
            ' current at that moment; a change during the walk would leave items in different
            ' languages.
            item.Text = Translate(text)
        End If

        ' Do submenu if it exists
        Dim dropDown = TryCast(item, ToolStripDropDownItem)
        ' Only drop-down items have nested items. The recursion goes as deep as the menu nesting.
        If dropDown IsNot Nothing Then
            ' Subitems are handled after their parent, depth first, so a parent's caption changes
            ' before its children's.
            For Each subitem As ToolStripItem In dropDown.DropDownItems
                ' Each subitem goes through the same Tag scheme, so nested captions are also
                ' restored from their originals on later passes.
                TranslateToolStripItem(subitem)
            Next
        End If
    End Sub
End Module
