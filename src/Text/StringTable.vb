Namespace Text
Partial Friend Class StringTable
    ''' <summary>
    ''' Every accessor reads StringCache, but it is never assigned here. It must already be an array
    ''' of at least 3069 elements before the first call. A Nothing array throws
    ''' NullReferenceException, and a shorter array throws IndexOutOfRangeException.
    ''' </summary>
    Friend Shared StringCache As String()

    ''' <summary>
    ''' The first argument to LoadText must equal the slot index read from StringCache. If they
    ''' differ, the slot being checked is not the slot the index names.
    ''' </summary>
    Public Shared Function CachedText2737() As String
        ' The offsets and lengths in this part form one unbroken chain: each offset equals the
        ' previous offset plus the previous length. Here 143885 + 66 = 143951, which is the offset
        ' CachedText2738 uses.
        Return If(StringCache(2737), LoadText(2737, 143885, 66))
    End Function

    ''' <summary>
    ''' Here the chain continues: 143951 + 73 = 144024, the offset of CachedText2739.
    ''' </summary>
    Public Shared Function CachedText2738() As String
        ' If reads StringCache(2738) once. Any String already in that slot, a zero-length one
        ' included, is returned as it is, and LoadText's arguments are never evaluated. Only a
        ' Nothing slot leads to the call, and whatever LoadText returns, Nothing included, goes
        ' straight back to the caller.
        Return If(StringCache(2738), LoadText(2738, 143951, 73))
    End Function

    ''' <summary>
    ''' No statement in this accessor writes StringCache(2739). While that slot stays Nothing, every
    ''' call repeats LoadText(2739, 144024, 77). A call skips the load only when the slot already
    ''' held a value before the call.
    ''' </summary>
    Public Shared Function CachedText2739() As String
        Return If(StringCache(2739), LoadText(2739, 144024, 77))
    End Function

    ''' <summary>
    ''' Worked case: with StringCache(2740) Nothing, the call is LoadText(2740, 144101, 6), which
    ''' covers 144101 up to but not including 144107. CachedText2741 has the same length, 6, but
    ''' starts at 144107, so the two spans touch without overlapping.
    ''' </summary>
    Public Shared Function CachedText2740() As String
        Return If(StringCache(2740), LoadText(2740, 144101, 6))
    End Function

    ''' <summary>
    ''' No lock guards the slot test and the LoadText call. Two threads that both find
    ''' StringCache(2741) Nothing will both call LoadText(2741, 144107, 6), so the same entry can be
    ''' requested more than once.
    ''' </summary>
    Public Shared Function CachedText2741() As String
        Return If(StringCache(2741), LoadText(2741, 144107, 6))
    End Function

    ''' <summary>
    ''' Each call reads StringCache through the shared field rather than from a local copy.
    ''' Assigning a new array to the field therefore changes what this accessor and its neighbours
    ''' return from the next call on.
    ''' </summary>
    Public Shared Function CachedText2742() As String
        Return If(StringCache(2742), LoadText(2742, 144113, 9))
    End Function

    ''' <summary>
    ''' 2742 and 2743 both have length 9, at 144113 and 144122. Their offsets differ by exactly 9,
    ''' the first one's length, and that is what keeps consecutive equal-length entries from sharing
    ''' any position.
    ''' </summary>
    Public Shared Function CachedText2743() As String
        Return If(StringCache(2743), LoadText(2743, 144122, 9))
    End Function

    ''' <summary>
    ''' Changing this length from 10 to 11 would make the span run to 144142. It would then take in
    ''' 144141, the first position of CachedText2745, unless every later offset were also raised by
    ''' one.
    ''' </summary>
    Public Shared Function CachedText2744() As String
        Return If(StringCache(2744), LoadText(2744, 144131, 10))
    End Function

    ''' <summary>
    ''' Entries 2745 through 2747 step 144141 → 144149 → 144159 → 144171, adding the lengths 8, 10
    ''' and 12. So any entry's offset is the first offset of the chain plus the sum of all the
    ''' lengths before it.
    ''' </summary>
    Public Shared Function CachedText2745() As String
        Return If(StringCache(2745), LoadText(2745, 144141, 8))
    End Function

    Public Shared Function CachedText2746() As String
        Return If(StringCache(2746), LoadText(2746, 144149, 10))
    End Function

    ''' <summary>
    ''' From 144101 to 144409, the thirty-five entries 2740 through 2774 take 308 units in total, an
    ''' average of 8.8 per entry.
    ''' </summary>
    Public Shared Function CachedText2747() As String
        Return If(StringCache(2747), LoadText(2747, 144159, 12))
    End Function

    Public Shared Function CachedText2748() As String
        Return If(StringCache(2748), LoadText(2748, 144171, 11))
    End Function

    ''' <summary>
    ''' Trace for 2749: the slot is Nothing, so LoadText(2749, 144182, 11) is called. 144182 is
    ''' 144171 + 11, the end of CachedText2748, and this entry in turn ends at 144193, where
    ''' CachedText2750 starts.
    ''' </summary>
    Public Shared Function CachedText2749() As String
        Return If(StringCache(2749), LoadText(2749, 144182, 11))
    End Function

    Public Shared Function CachedText2750() As String
        Return If(StringCache(2750), LoadText(2750, 144193, 9))
    End Function

    ''' <summary>
    ''' A new accessor copied from this one needs five edits: the method name, the subscript 2751,
    ''' the first LoadText argument, the offset 144202 and the length 8. Leaving any one unchanged
    ''' pairs the name with the wrong slot or span.
    ''' </summary>
    Public Shared Function CachedText2751() As String
        Return If(StringCache(2751), LoadText(2751, 144202, 8))
    End Function

    Public Shared Function CachedText2752() As String
        Return If(StringCache(2752), LoadText(2752, 144210, 11))
    End Function

    ''' <summary>
    ''' 2753 and 2754 both have length 9, at 144221 and 144230. Entries 2758 through 2760 repeat
    ''' length 9 three more times, at 144267, 144276 and 144285. Each step of 9 comes from the
    ''' previous length, not from a fixed stride.
    ''' </summary>
    Public Shared Function CachedText2753() As String
        Return If(StringCache(2753), LoadText(2753, 144221, 9))
    End Function

    Public Shared Function CachedText2754() As String
        Return If(StringCache(2754), LoadText(2754, 144230, 9))
    End Function

    Public Shared Function CachedText2755() As String
        Return If(StringCache(2755), LoadText(2755, 144239, 10))
    End Function

    ''' <summary>
    ''' A Nothing or too-short StringCache fails at the subscript read, which is the first thing
    ''' this line evaluates. In that case LoadText is never reached for slot 2756, and nothing is
    ''' loaded.
    ''' </summary>
    Public Shared Function CachedText2756() As String
        Return If(StringCache(2756), LoadText(2756, 144249, 10))
    End Function

    Public Shared Function CachedText2757() As String
        Return If(StringCache(2757), LoadText(2757, 144259, 8))
    End Function

    Public Shared Function CachedText2758() As String
        Return If(StringCache(2758), LoadText(2758, 144267, 9))
    End Function

    ''' <summary>
    ''' Worked number: CachedText2759 covers 144276 through 144284, nine positions. 144285, one past
    ''' its last position, is where CachedText2760 begins.
    ''' </summary>
    Public Shared Function CachedText2759() As String
        Return If(StringCache(2759), LoadText(2759, 144276, 9))
    End Function

    Public Shared Function CachedText2760() As String
        Return If(StringCache(2760), LoadText(2760, 144285, 9))
    End Function

    Public Shared Function CachedText2761() As String
        Return If(StringCache(2761), LoadText(2761, 144294, 11))
    End Function

    ''' <summary>
    ''' Swapping the lengths of 2761 and 2762 (11 and 9) without moving any offset would do two
    ''' things. It would leave a two-position gap before 144305, and it would make 2762 end at
    ''' 144316, running into CachedText2763 at 144314.
    ''' </summary>
    Public Shared Function CachedText2762() As String
        Return If(StringCache(2762), LoadText(2762, 144305, 9))
    End Function

    Public Shared Function CachedText2763() As String
        Return If(StringCache(2763), LoadText(2763, 144314, 6))
    End Function

    ''' <summary>
    ''' From 2763 to 2774 the lengths stay between 5 and 11. The method body is the same for short
    ''' and long entries, so the length value alone decides how much LoadText is asked for.
    ''' </summary>
    Public Shared Function CachedText2764() As String
        Return If(StringCache(2764), LoadText(2764, 144320, 9))
    End Function

    Public Shared Function CachedText2765() As String
        Return If(StringCache(2765), LoadText(2765, 144329, 7))
    End Function

    Public Shared Function CachedText2766() As String
        Return If(StringCache(2766), LoadText(2766, 144336, 9))
    End Function

    Public Shared Function CachedText2767() As String
        Return If(StringCache(2767), LoadText(2767, 144345, 9))
    End Function

    Public Shared Function CachedText2768() As String
        Return If(StringCache(2768), LoadText(2768, 144354, 7))
    End Function

    ''' <summary>
    ''' CachedText2769, at length 5, ends at 144366. CachedText2770 starts exactly there and takes
    ''' 11 positions, ending at 144377.
    ''' </summary>
    Public Shared Function CachedText2769() As String
        Return If(StringCache(2769), LoadText(2769, 144361, 5))
    End Function

    Public Shared Function CachedText2770() As String
        Return If(StringCache(2770), LoadText(2770, 144366, 11))
    End Function

    Public Shared Function CachedText2771() As String
        Return If(StringCache(2771), LoadText(2771, 144377, 10))
    End Function

    Public Shared Function CachedText2772() As String
        Return If(StringCache(2772), LoadText(2772, 144387, 8))
    End Function

    ''' <summary>
    ''' 2773 ends at 144395 + 6 = 144401, the offset of 2774 just below. Together the two cover 14
    ''' positions before the longer entries begin at 144409.
    ''' </summary>
    Public Shared Function CachedText2773() As String
        Return If(StringCache(2773), LoadText(2773, 144395, 6))
    End Function

    Public Shared Function CachedText2774() As String
        Return If(StringCache(2774), LoadText(2774, 144401, 8))
    End Function

    ''' <summary>
    ''' The lengths grow to between 21 and 36 from here on, and the chain still holds: 144401 + 8 =
    ''' 144409.
    ''' </summary>
    Public Shared Function CachedText2775() As String
        ' The twelve entries 2775 through 2786 cover 144409 to 144717, 308 positions in all. That
        ' is the same total as the thirty-five short entries before them.
        Return If(StringCache(2775), LoadText(2775, 144409, 22))
    End Function

    Public Shared Function CachedText2776() As String
        Return If(StringCache(2776), LoadText(2776, 144431, 23))
    End Function

    Public Shared Function CachedText2777() As String
        Return If(StringCache(2777), LoadText(2777, 144454, 25))
    End Function

    ''' <summary>
    ''' CachedText2778 has the smallest length among 2775 through 2786, at 21. Its span runs from
    ''' 144479 to 144500, where the 28-long entry 2779 starts.
    ''' </summary>
    Public Shared Function CachedText2778() As String
        Return If(StringCache(2778), LoadText(2778, 144479, 21))
    End Function

    Public Shared Function CachedText2779() As String
        Return If(StringCache(2779), LoadText(2779, 144500, 28))
    End Function

    Public Shared Function CachedText2780() As String
        Return If(StringCache(2780), LoadText(2780, 144528, 23))
    End Function

    Public Shared Function CachedText2781() As String
        Return If(StringCache(2781), LoadText(2781, 144551, 26))
    End Function

    ''' <summary>
    ''' Trace for 2782: with the slot Nothing, LoadText(2782, 144577, 31) is called. 144577 + 31 =
    ''' 144608 is the offset CachedText2783 uses, and 2783's own length of 26 brings the chain to
    ''' 144634.
    ''' </summary>
    Public Shared Function CachedText2782() As String
        Return If(StringCache(2782), LoadText(2782, 144577, 31))
    End Function

    Public Shared Function CachedText2783() As String
        Return If(StringCache(2783), LoadText(2783, 144608, 26))
    End Function

    Public Shared Function CachedText2784() As String
        Return If(StringCache(2784), LoadText(2784, 144634, 23))
    End Function

    Public Shared Function CachedText2785() As String
        Return If(StringCache(2785), LoadText(2785, 144657, 33))
    End Function

    Public Shared Function CachedText2786() As String
        Return If(StringCache(2786), LoadText(2786, 144690, 27))
    End Function

    ''' <summary>
    ''' At 2787 and 2788 the lengths fall to 13 and 12, at offsets 144717 and 144730, then climb
    ''' back through the teens. The chain rule still holds across the change: 144717 + 13 = 144730.
    ''' </summary>
    Public Shared Function CachedText2787() As String
        Return If(StringCache(2787), LoadText(2787, 144717, 13))
    End Function

    Public Shared Function CachedText2788() As String
        Return If(StringCache(2788), LoadText(2788, 144730, 12))
    End Function

    Public Shared Function CachedText2789() As String
        Return If(StringCache(2789), LoadText(2789, 144742, 16))
    End Function

    Public Shared Function CachedText2790() As String
        Return If(StringCache(2790), LoadText(2790, 144758, 15))
    End Function

    ''' <summary>
    ''' Entries 2790 through 2796 stay between 15 and 19 in length, and each offset is still the
    ''' running total. For example, 144773 + 18 = 144791 and 144791 + 16 = 144807.
    ''' </summary>
    Public Shared Function CachedText2791() As String
        Return If(StringCache(2791), LoadText(2791, 144773, 18))
    End Function

    Public Shared Function CachedText2792() As String
        Return If(StringCache(2792), LoadText(2792, 144791, 16))
    End Function

    Public Shared Function CachedText2793() As String
        Return If(StringCache(2793), LoadText(2793, 144807, 18))
    End Function

    Public Shared Function CachedText2794() As String
        Return If(StringCache(2794), LoadText(2794, 144825, 17))
    End Function

    Public Shared Function CachedText2795() As String
        Return If(StringCache(2795), LoadText(2795, 144842, 19))
    End Function

    ''' <summary>
    ''' For 2796, a Nothing slot sends LoadText 2796, 144861 and 18. The returned String is handed
    ''' back directly, with no check that its length matches 18.
    ''' </summary>
    Public Shared Function CachedText2796() As String
        Return If(StringCache(2796), LoadText(2796, 144861, 18))
    End Function

    Public Shared Function CachedText2797() As String
        Return If(StringCache(2797), LoadText(2797, 144879, 21))
    End Function

    Public Shared Function CachedText2798() As String
        Return If(StringCache(2798), LoadText(2798, 144900, 19))
    End Function

    Public Shared Function CachedText2799() As String
        Return If(StringCache(2799), LoadText(2799, 144919, 23))
    End Function

    Public Shared Function CachedText2800() As String
        Return If(StringCache(2800), LoadText(2800, 144942, 22))
    End Function

    ''' <summary>
    ''' 2801 and 2802 have lengths 24 and 23 and together span 144964 to 145011, 47 positions.
    ''' Editing 2801's length moves 2802's offset and every later offset. Editing 2802's length
    ''' moves only the offsets from 2803 on.
    ''' </summary>
    Public Shared Function CachedText2801() As String
        Return If(StringCache(2801), LoadText(2801, 144964, 24))
    End Function

    Public Shared Function CachedText2802() As String
        Return If(StringCache(2802), LoadText(2802, 144988, 23))
    End Function

    Public Shared Function CachedText2803() As String
        Return If(StringCache(2803), LoadText(2803, 145011, 26))
    End Function

    Public Shared Function CachedText2804() As String
        Return If(StringCache(2804), LoadText(2804, 145037, 24))
    End Function

    Public Shared Function CachedText2805() As String
        Return If(StringCache(2805), LoadText(2805, 145061, 27))
    End Function

    Public Shared Function CachedText2806() As String
        Return If(StringCache(2806), LoadText(2806, 145088, 21))
    End Function

    ''' <summary>
    ''' At 33, 2807 is longer than its neighbours. It runs from 145109 to 145142, where
    ''' CachedText2808 starts with length 25.
    ''' </summary>
    Public Shared Function CachedText2807() As String
        Return If(StringCache(2807), LoadText(2807, 145109, 33))
    End Function

    Public Shared Function CachedText2808() As String
        Return If(StringCache(2808), LoadText(2808, 145142, 25))
    End Function

    Public Shared Function CachedText2809() As String
        Return If(StringCache(2809), LoadText(2809, 145167, 30))
    End Function

    Public Shared Function CachedText2810() As String
        Return If(StringCache(2810), LoadText(2810, 145197, 21))
    End Function

    Public Shared Function CachedText2811() As String
        Return If(StringCache(2811), LoadText(2811, 145218, 30))
    End Function

    Public Shared Function CachedText2812() As String
        Return If(StringCache(2812), LoadText(2812, 145248, 24))
    End Function

    ''' <summary>
    ''' CachedText2813, with length 36, runs from 145272 to 145308. No entry from 2775 through 2818
    ''' is longer. 2819, shortly after, exceeds it with 41.
    ''' </summary>
    Public Shared Function CachedText2813() As String
        Return If(StringCache(2813), LoadText(2813, 145272, 36))
    End Function

    Public Shared Function CachedText2814() As String
        Return If(StringCache(2814), LoadText(2814, 145308, 28))
    End Function

    Public Shared Function CachedText2815() As String
        Return If(StringCache(2815), LoadText(2815, 145336, 33))
    End Function

    Public Shared Function CachedText2816() As String
        Return If(StringCache(2816), LoadText(2816, 145369, 24))
    End Function

    Public Shared Function CachedText2817() As String
        Return If(StringCache(2817), LoadText(2817, 145393, 35))
    End Function

    Public Shared Function CachedText2818() As String
        Return If(StringCache(2818), LoadText(2818, 145428, 29))
    End Function

    ''' <summary>
    ''' 2819 has length 41 at 145457, so its span ends at 145498, the offset CachedText2820 uses.
    ''' The next two entries, 33 and 38 long, bring the chain to 145569.
    ''' </summary>
    Public Shared Function CachedText2819() As String
        Return If(StringCache(2819), LoadText(2819, 145457, 41))
    End Function

    Public Shared Function CachedText2820() As String
        Return If(StringCache(2820), LoadText(2820, 145498, 33))
    End Function

    Public Shared Function CachedText2821() As String
        Return If(StringCache(2821), LoadText(2821, 145531, 38))
    End Function

    Public Shared Function CachedText2822() As String
        Return If(StringCache(2822), LoadText(2822, 145569, 29))
    End Function

    ''' <summary>
    ''' 2823, at 145598, has length 22 and is followed by 2824 at 145620 with length 35. The two
    ''' offsets differ by exactly 22, the length of 2823.
    ''' </summary>
    Public Shared Function CachedText2823() As String
        Return If(StringCache(2823), LoadText(2823, 145598, 22))
    End Function

    Public Shared Function CachedText2824() As String
        Return If(StringCache(2824), LoadText(2824, 145620, 35))
    End Function

    Public Shared Function CachedText2825() As String
        Return If(StringCache(2825), LoadText(2825, 145655, 29))
    End Function

    Public Shared Function CachedText2826() As String
        Return If(StringCache(2826), LoadText(2826, 145684, 32))
    End Function

    ''' <summary>
    ''' Trace: when its slot is Nothing, CachedText2827 calls LoadText(2827, 145716, 31). If
    ''' StringCache(2827) already holds a String, that String is returned, and neither 145716 nor 31
    ''' is used.
    ''' </summary>
    Public Shared Function CachedText2827() As String
        Return If(StringCache(2827), LoadText(2827, 145716, 31))
    End Function

    Public Shared Function CachedText2828() As String
        Return If(StringCache(2828), LoadText(2828, 145747, 27))
    End Function

    Public Shared Function CachedText2829() As String
        Return If(StringCache(2829), LoadText(2829, 145774, 24))
    End Function

    Public Shared Function CachedText2830() As String
        Return If(StringCache(2830), LoadText(2830, 145798, 33))
    End Function

    Public Shared Function CachedText2831() As String
        Return If(StringCache(2831), LoadText(2831, 145831, 29))
    End Function

    Public Shared Function CachedText2832() As String
        Return If(StringCache(2832), LoadText(2832, 145860, 24))
    End Function

    Public Shared Function CachedText2833() As String
        Return If(StringCache(2833), LoadText(2833, 145884, 30))
    End Function

    Public Shared Function CachedText2834() As String
        Return If(StringCache(2834), LoadText(2834, 145914, 29))
    End Function

    Public Shared Function CachedText2835() As String
        Return If(StringCache(2835), LoadText(2835, 145943, 23))
    End Function

    ''' <summary>
    ''' CachedText2836 is 39 long, from 145966 to 146005. With 2837 at length 26, the next boundary
    ''' is 146031.
    ''' </summary>
    Public Shared Function CachedText2836() As String
        Return If(StringCache(2836), LoadText(2836, 145966, 39))
    End Function

    Public Shared Function CachedText2837() As String
        Return If(StringCache(2837), LoadText(2837, 146005, 26))
    End Function

    Public Shared Function CachedText2838() As String
        Return If(StringCache(2838), LoadText(2838, 146031, 29))
    End Function

    Public Shared Function CachedText2839() As String
        Return If(StringCache(2839), LoadText(2839, 146060, 34))
    End Function

    ''' <summary>
    ''' From 144409, where 2775 starts, to 146131, where this entry ends, there are 1722 positions
    ''' across the 66 entries 2775 through 2840.
    ''' </summary>
    Public Shared Function CachedText2840() As String
        Return If(StringCache(2840), LoadText(2840, 146094, 37))
    End Function

    ''' <summary>
    ''' A run of lengths between 45 and 61 starts here. The preceding entry ends exactly at this
    ''' offset: 146094 + 37 = 146131.
    ''' </summary>
    Public Shared Function CachedText2841() As String
        ' The twelve entries 2841 through 2852 cover 146131 to 146759, 628 positions. After that,
        ' 2853 has length 30, and the next few entries fall back into the 30s and 40s.
        Return If(StringCache(2841), LoadText(2841, 146131, 52))
    End Function

    Public Shared Function CachedText2842() As String
        Return If(StringCache(2842), LoadText(2842, 146183, 46))
    End Function

    Public Shared Function CachedText2843() As String
        Return If(StringCache(2843), LoadText(2843, 146229, 48))
    End Function

    Public Shared Function CachedText2844() As String
        Return If(StringCache(2844), LoadText(2844, 146277, 45))
    End Function

    Public Shared Function CachedText2845() As String
        Return If(StringCache(2845), LoadText(2845, 146322, 54))
    End Function

    Public Shared Function CachedText2846() As String
        Return If(StringCache(2846), LoadText(2846, 146376, 50))
    End Function

    Public Shared Function CachedText2847() As String
        Return If(StringCache(2847), LoadText(2847, 146426, 48))
    End Function

    ''' <summary>
    ''' At 61, CachedText2848 is the longest of 2841 through 2852. It starts at 146474 = 146426 + 48
    ''' and ends at 146535.
    ''' </summary>
    Public Shared Function CachedText2848() As String
        Return If(StringCache(2848), LoadText(2848, 146474, 61))
    End Function

    Public Shared Function CachedText2849() As String
        Return If(StringCache(2849), LoadText(2849, 146535, 50))
    End Function

    Public Shared Function CachedText2850() As String
        Return If(StringCache(2850), LoadText(2850, 146585, 54))
    End Function

    Public Shared Function CachedText2851() As String
        Return If(StringCache(2851), LoadText(2851, 146639, 60))
    End Function

    ''' <summary>
    ''' 2851 and 2852 both have length 60, at 146639 and 146699. As with every equal-length pair
    ''' here, the step between them is the first entry's length.
    ''' </summary>
    Public Shared Function CachedText2852() As String
        Return If(StringCache(2852), LoadText(2852, 146699, 60))
    End Function

    ''' <summary>
    ''' After two 60s the length drops to 30 at 146759. The accessor does not depend on the
    ''' neighbouring lengths, only on its own literal offset and length.
    ''' </summary>
    Public Shared Function CachedText2853() As String
        Return If(StringCache(2853), LoadText(2853, 146759, 30))
    End Function

    Public Shared Function CachedText2854() As String
        Return If(StringCache(2854), LoadText(2854, 146789, 47))
    End Function

    Public Shared Function CachedText2855() As String
        Return If(StringCache(2855), LoadText(2855, 146836, 38))
    End Function

    Public Shared Function CachedText2856() As String
        Return If(StringCache(2856), LoadText(2856, 146874, 35))
    End Function

    Public Shared Function CachedText2857() As String
        Return If(StringCache(2857), LoadText(2857, 146909, 40))
    End Function

    Public Shared Function CachedText2858() As String
        Return If(StringCache(2858), LoadText(2858, 146949, 31))
    End Function

    ''' <summary>
    ''' 2859 and 2860 share length 18, at 146980 and 146998. 2862 is also 18, at 147033, after
    ''' 2861's 17 from 147016.
    ''' </summary>
    Public Shared Function CachedText2859() As String
        Return If(StringCache(2859), LoadText(2859, 146980, 18))
    End Function

    Public Shared Function CachedText2860() As String
        Return If(StringCache(2860), LoadText(2860, 146998, 18))
    End Function

    Public Shared Function CachedText2861() As String
        Return If(StringCache(2861), LoadText(2861, 147016, 17))
    End Function

    Public Shared Function CachedText2862() As String
        Return If(StringCache(2862), LoadText(2862, 147033, 18))
    End Function

    Public Shared Function CachedText2863() As String
        Return If(StringCache(2863), LoadText(2863, 147051, 21))
    End Function

    Public Shared Function CachedText2864() As String
        Return If(StringCache(2864), LoadText(2864, 147072, 20))
    End Function

    ''' <summary>
    ''' 2865 is only 10 long: 147092 + 10 = 147102, the start of 2866. Shortening it would leave
    ''' positions before 147102 that no accessor in this part requests.
    ''' </summary>
    Public Shared Function CachedText2865() As String
        Return If(StringCache(2865), LoadText(2865, 147092, 10))
    End Function

    Public Shared Function CachedText2866() As String
        Return If(StringCache(2866), LoadText(2866, 147102, 19))
    End Function

    Public Shared Function CachedText2867() As String
        Return If(StringCache(2867), LoadText(2867, 147121, 15))
    End Function

    Public Shared Function CachedText2868() As String
        Return If(StringCache(2868), LoadText(2868, 147136, 23))
    End Function

    Public Shared Function CachedText2869() As String
        Return If(StringCache(2869), LoadText(2869, 147159, 16))
    End Function

    Public Shared Function CachedText2870() As String
        Return If(StringCache(2870), LoadText(2870, 147175, 17))
    End Function

    ''' <summary>
    ''' Trace for 2871: a Nothing in StringCache(2871) leads to LoadText(2871, 147192, 10). The
    ''' entry occupies 147192 through 147201.
    ''' </summary>
    Public Shared Function CachedText2871() As String
        Return If(StringCache(2871), LoadText(2871, 147192, 10))
    End Function

    Public Shared Function CachedText2872() As String
        Return If(StringCache(2872), LoadText(2872, 147202, 21))
    End Function

    Public Shared Function CachedText2873() As String
        Return If(StringCache(2873), LoadText(2873, 147223, 16))
    End Function

    Public Shared Function CachedText2874() As String
        Return If(StringCache(2874), LoadText(2874, 147239, 22))
    End Function

    Public Shared Function CachedText2875() As String
        Return If(StringCache(2875), LoadText(2875, 147261, 13))
    End Function

    Public Shared Function CachedText2876() As String
        Return If(StringCache(2876), LoadText(2876, 147274, 13))
    End Function

    ''' <summary>
    ''' 2877, at length 24, leads into 2878 and 2879, which are both 33 long, at 147311 and 147344.
    ''' Their offsets are 33 apart.
    ''' </summary>
    Public Shared Function CachedText2877() As String
        Return If(StringCache(2877), LoadText(2877, 147287, 24))
    End Function

    Public Shared Function CachedText2878() As String
        Return If(StringCache(2878), LoadText(2878, 147311, 33))
    End Function

    Public Shared Function CachedText2879() As String
        Return If(StringCache(2879), LoadText(2879, 147344, 33))
    End Function

    Public Shared Function CachedText2880() As String
        Return If(StringCache(2880), LoadText(2880, 147377, 31))
    End Function

    Public Shared Function CachedText2881() As String
        Return If(StringCache(2881), LoadText(2881, 147408, 31))
    End Function

    Public Shared Function CachedText2882() As String
        Return If(StringCache(2882), LoadText(2882, 147439, 29))
    End Function

    ''' <summary>
    ''' 2883 begins another stretch of long entries. Entries 2883 through 2894 span 147468 to
    ''' 148118, 650 positions, with lengths from 47 to 59.
    ''' </summary>
    Public Shared Function CachedText2883() As String
        Return If(StringCache(2883), LoadText(2883, 147468, 47))
    End Function

    Public Shared Function CachedText2884() As String
        Return If(StringCache(2884), LoadText(2884, 147515, 52))
    End Function

    Public Shared Function CachedText2885() As String
        Return If(StringCache(2885), LoadText(2885, 147567, 56))
    End Function

    Public Shared Function CachedText2886() As String
        Return If(StringCache(2886), LoadText(2886, 147623, 56))
    End Function

    Public Shared Function CachedText2887() As String
        Return If(StringCache(2887), LoadText(2887, 147679, 52))
    End Function

    Public Shared Function CachedText2888() As String
        Return If(StringCache(2888), LoadText(2888, 147731, 53))
    End Function

    Public Shared Function CachedText2889() As String
        Return If(StringCache(2889), LoadText(2889, 147784, 50))
    End Function

    Public Shared Function CachedText2890() As String
        Return If(StringCache(2890), LoadText(2890, 147834, 55))
    End Function

    ''' <summary>
    ''' 2891 and 2892 both have length 59, at 147889 and 147948. They are the two longest of 2883
    ''' through 2894.
    ''' </summary>
    Public Shared Function CachedText2891() As String
        Return If(StringCache(2891), LoadText(2891, 147889, 59))
    End Function

    Public Shared Function CachedText2892() As String
        Return If(StringCache(2892), LoadText(2892, 147948, 59))
    End Function

    Public Shared Function CachedText2893() As String
        Return If(StringCache(2893), LoadText(2893, 148007, 55))
    End Function

    Public Shared Function CachedText2894() As String
        Return If(StringCache(2894), LoadText(2894, 148062, 56))
    End Function

    ''' <summary>
    ''' The drop from 56 to 13 at 2895 changes nothing in the method's shape. 148062 + 56 = 148118
    ''' is still this entry's offset.
    ''' </summary>
    Public Shared Function CachedText2895() As String
        Return If(StringCache(2895), LoadText(2895, 148118, 13))
    End Function

    Public Shared Function CachedText2896() As String
        Return If(StringCache(2896), LoadText(2896, 148131, 11))
    End Function

    Public Shared Function CachedText2897() As String
        Return If(StringCache(2897), LoadText(2897, 148142, 12))
    End Function

    Public Shared Function CachedText2898() As String
        Return If(StringCache(2898), LoadText(2898, 148154, 13))
    End Function

    Public Shared Function CachedText2899() As String
        Return If(StringCache(2899), LoadText(2899, 148167, 11))
    End Function

    ''' <summary>
    ''' 2900 and 2905 are both 19 long, at 148178 and 148250. 2906, at 20 from 148269, is the
    ''' longest of 2895 through 2915.
    ''' </summary>
    Public Shared Function CachedText2900() As String
        Return If(StringCache(2900), LoadText(2900, 148178, 19))
    End Function

    Public Shared Function CachedText2901() As String
        Return If(StringCache(2901), LoadText(2901, 148197, 10))
    End Function

    Public Shared Function CachedText2902() As String
        Return If(StringCache(2902), LoadText(2902, 148207, 14))
    End Function

    Public Shared Function CachedText2903() As String
        Return If(StringCache(2903), LoadText(2903, 148221, 12))
    End Function

    Public Shared Function CachedText2904() As String
        Return If(StringCache(2904), LoadText(2904, 148233, 17))
    End Function

    Public Shared Function CachedText2905() As String
        Return If(StringCache(2905), LoadText(2905, 148250, 19))
    End Function

    ''' <summary>
    ''' Trace for 2906: LoadText(2906, 148269, 20) runs only when the slot is Nothing. Its span ends
    ''' at 148289, the offset of 2907.
    ''' </summary>
    Public Shared Function CachedText2906() As String
        Return If(StringCache(2906), LoadText(2906, 148269, 20))
    End Function

    Public Shared Function CachedText2907() As String
        Return If(StringCache(2907), LoadText(2907, 148289, 11))
    End Function

    Public Shared Function CachedText2908() As String
        Return If(StringCache(2908), LoadText(2908, 148300, 14))
    End Function

    Public Shared Function CachedText2909() As String
        Return If(StringCache(2909), LoadText(2909, 148314, 15))
    End Function

    Public Shared Function CachedText2910() As String
        Return If(StringCache(2910), LoadText(2910, 148329, 15))
    End Function

    Public Shared Function CachedText2911() As String
        Return If(StringCache(2911), LoadText(2911, 148344, 11))
    End Function

    Public Shared Function CachedText2912() As String
        Return If(StringCache(2912), LoadText(2912, 148355, 17))
    End Function

    Public Shared Function CachedText2913() As String
        Return If(StringCache(2913), LoadText(2913, 148372, 15))
    End Function

    Public Shared Function CachedText2914() As String
        Return If(StringCache(2914), LoadText(2914, 148387, 15))
    End Function

    Public Shared Function CachedText2915() As String
        Return If(StringCache(2915), LoadText(2915, 148402, 12))
    End Function

    ''' <summary>
    ''' At 2916 the lengths jump from 12 to 65, and 148402 + 12 = 148414 is this entry's offset.
    ''' Entries 2916 through 2922 cover 148414 to 148859, 445 positions.
    ''' </summary>
    Public Shared Function CachedText2916() As String
        Return If(StringCache(2916), LoadText(2916, 148414, 65))
    End Function

    Public Shared Function CachedText2917() As String
        Return If(StringCache(2917), LoadText(2917, 148479, 63))
    End Function

    Public Shared Function CachedText2918() As String
        Return If(StringCache(2918), LoadText(2918, 148542, 65))
    End Function

    Public Shared Function CachedText2919() As String
        Return If(StringCache(2919), LoadText(2919, 148607, 53))
    End Function

    Public Shared Function CachedText2920() As String
        Return If(StringCache(2920), LoadText(2920, 148660, 53))
    End Function

    Public Shared Function CachedText2921() As String
        Return If(StringCache(2921), LoadText(2921, 148713, 66))
    End Function

    ''' <summary>
    ''' At 80, 2922 is longer than every earlier entry in this part. The previous maximum was 77, at
    ''' 2739.
    ''' </summary>
    Public Shared Function CachedText2922() As String
        Return If(StringCache(2922), LoadText(2922, 148779, 80))
    End Function

    ''' <summary>
    ''' Lengths above 100 first appear here. The previous entry ends at 148779 + 80 = 148859, which
    ''' is where this one starts.
    ''' </summary>
    Public Shared Function CachedText2923() As String
        ' Entries 2923 through 2939 cover 148859 to 150544, 1685 positions across 17 entries, an
        ' average just over 99 per entry.
        Return If(StringCache(2923), LoadText(2923, 148859, 110))
    End Function

    Public Shared Function CachedText2924() As String
        Return If(StringCache(2924), LoadText(2924, 148969, 100))
    End Function

    Public Shared Function CachedText2925() As String
        Return If(StringCache(2925), LoadText(2925, 149069, 110))
    End Function

    ''' <summary>
    ''' CachedText2926 is 127 long from 149179, ending at 149306. Only 2935 in this part is longer.
    ''' </summary>
    Public Shared Function CachedText2926() As String
        Return If(StringCache(2926), LoadText(2926, 149179, 127))
    End Function

    Public Shared Function CachedText2927() As String
        Return If(StringCache(2927), LoadText(2927, 149306, 109))
    End Function

    ''' <summary>
    ''' Trace: if StringCache(2928) is Nothing, LoadText gets 2928, 149415 and 75. The entry ends at
    ''' 149490, where 2929 begins with length 97.
    ''' </summary>
    Public Shared Function CachedText2928() As String
        Return If(StringCache(2928), LoadText(2928, 149415, 75))
    End Function

    Public Shared Function CachedText2929() As String
        Return If(StringCache(2929), LoadText(2929, 149490, 97))
    End Function

    Public Shared Function CachedText2930() As String
        Return If(StringCache(2930), LoadText(2930, 149587, 74))
    End Function

    Public Shared Function CachedText2931() As String
        Return If(StringCache(2931), LoadText(2931, 149661, 82))
    End Function

    Public Shared Function CachedText2932() As String
        Return If(StringCache(2932), LoadText(2932, 149743, 86))
    End Function

    Public Shared Function CachedText2933() As String
        Return If(StringCache(2933), LoadText(2933, 149829, 83))
    End Function

    Public Shared Function CachedText2934() As String
        Return If(StringCache(2934), LoadText(2934, 149912, 81))
    End Function

    ''' <summary>
    ''' This is the longest entry in this part, at 138. It ends at 149993 + 138 = 150131, the offset
    ''' of CachedText2936.
    ''' </summary>
    Public Shared Function CachedText2935() As String
        ' 2935's span of 138 positions from 149993 is looked up the same way as a five-position
        ' one. The accessor does not treat long entries differently.
        Return If(StringCache(2935), LoadText(2935, 149993, 138))
    End Function

    Public Shared Function CachedText2936() As String
        Return If(StringCache(2936), LoadText(2936, 150131, 98))
    End Function

    Public Shared Function CachedText2937() As String
        Return If(StringCache(2937), LoadText(2937, 150229, 96))
    End Function

    ''' <summary>
    ''' 2938 and 2939, at 112 and 107, are the last entries above 100 in this part. Starting at
    ''' 150325, they carry the chain to 150544.
    ''' </summary>
    Public Shared Function CachedText2938() As String
        Return If(StringCache(2938), LoadText(2938, 150325, 112))
    End Function

    Public Shared Function CachedText2939() As String
        Return If(StringCache(2939), LoadText(2939, 150437, 107))
    End Function

    ''' <summary>
    ''' 2940 at 59 and 2941 at 48 begin the return to shorter entries: 150544 + 59 = 150603, and
    ''' 150603 + 48 = 150651.
    ''' </summary>
    Public Shared Function CachedText2940() As String
        Return If(StringCache(2940), LoadText(2940, 150544, 59))
    End Function

    Public Shared Function CachedText2941() As String
        Return If(StringCache(2941), LoadText(2941, 150603, 48))
    End Function

    ''' <summary>
    ''' 2942 and 2943, at 24 and 25, are short compared with the entries around them. 150651 + 24 =
    ''' 150675 is the start of 2943.
    ''' </summary>
    Public Shared Function CachedText2942() As String
        Return If(StringCache(2942), LoadText(2942, 150651, 24))
    End Function

    Public Shared Function CachedText2943() As String
        Return If(StringCache(2943), LoadText(2943, 150675, 25))
    End Function

    Public Shared Function CachedText2944() As String
        Return If(StringCache(2944), LoadText(2944, 150700, 49))
    End Function

    Public Shared Function CachedText2945() As String
        Return If(StringCache(2945), LoadText(2945, 150749, 48))
    End Function

    Public Shared Function CachedText2946() As String
        Return If(StringCache(2946), LoadText(2946, 150797, 56))
    End Function

    Public Shared Function CachedText2947() As String
        Return If(StringCache(2947), LoadText(2947, 150853, 46))
    End Function

    Public Shared Function CachedText2948() As String
        Return If(StringCache(2948), LoadText(2948, 150899, 27))
    End Function

    Public Shared Function CachedText2949() As String
        Return If(StringCache(2949), LoadText(2949, 150926, 30))
    End Function

    Public Shared Function CachedText2950() As String
        Return If(StringCache(2950), LoadText(2950, 150956, 47))
    End Function

    Public Shared Function CachedText2951() As String
        Return If(StringCache(2951), LoadText(2951, 151003, 47))
    End Function

    ''' <summary>
    ''' 2950 and 2951 share length 47, at 150956 and 151003. 2952 then runs 69 positions to 151119.
    ''' </summary>
    Public Shared Function CachedText2952() As String
        Return If(StringCache(2952), LoadText(2952, 151050, 69))
    End Function

    Public Shared Function CachedText2953() As String
        Return If(StringCache(2953), LoadText(2953, 151119, 64))
    End Function

    ''' <summary>
    ''' CachedText2954 and CachedText2955 both have length 5 but different offsets, 151183 and
    ''' 151188. Equal lengths do not mean the entries are the same.
    ''' </summary>
    Public Shared Function CachedText2954() As String
        ' From 151183 to 151862, every entry from 2954 through 3009 is 22 or shorter. The offsets
        ' rise by those small lengths, for example 151183, 151188, 151193.
        Return If(StringCache(2954), LoadText(2954, 151183, 5))
    End Function

    Public Shared Function CachedText2955() As String
        Return If(StringCache(2955), LoadText(2955, 151188, 5))
    End Function

    Public Shared Function CachedText2956() As String
        Return If(StringCache(2956), LoadText(2956, 151193, 8))
    End Function

    Public Shared Function CachedText2957() As String
        Return If(StringCache(2957), LoadText(2957, 151201, 7))
    End Function

    Public Shared Function CachedText2958() As String
        Return If(StringCache(2958), LoadText(2958, 151208, 7))
    End Function

    ''' <summary>
    ''' 2957 and 2958 are both 7 long, at 151201 and 151208. 2959 is 6 long at 151215 and ends at
    ''' 151221.
    ''' </summary>
    Public Shared Function CachedText2959() As String
        Return If(StringCache(2959), LoadText(2959, 151215, 6))
    End Function

    Public Shared Function CachedText2960() As String
        Return If(StringCache(2960), LoadText(2960, 151221, 9))
    End Function

    Public Shared Function CachedText2961() As String
        Return If(StringCache(2961), LoadText(2961, 151230, 9))
    End Function

    Public Shared Function CachedText2962() As String
        Return If(StringCache(2962), LoadText(2962, 151239, 8))
    End Function

    Public Shared Function CachedText2963() As String
        Return If(StringCache(2963), LoadText(2963, 151247, 9))
    End Function

    Public Shared Function CachedText2964() As String
        Return If(StringCache(2964), LoadText(2964, 151256, 11))
    End Function

    ''' <summary>
    ''' Trace for 2965: the slot is read first, and only a Nothing leads to LoadText(2965, 151267,
    ''' 15). Its span ends at 151282.
    ''' </summary>
    Public Shared Function CachedText2965() As String
        Return If(StringCache(2965), LoadText(2965, 151267, 15))
    End Function

    Public Shared Function CachedText2966() As String
        Return If(StringCache(2966), LoadText(2966, 151282, 11))
    End Function

    Public Shared Function CachedText2967() As String
        Return If(StringCache(2967), LoadText(2967, 151293, 12))
    End Function

    Public Shared Function CachedText2968() As String
        Return If(StringCache(2968), LoadText(2968, 151305, 10))
    End Function

    Public Shared Function CachedText2969() As String
        Return If(StringCache(2969), LoadText(2969, 151315, 16))
    End Function

    Public Shared Function CachedText2970() As String
        Return If(StringCache(2970), LoadText(2970, 151331, 17))
    End Function

    Public Shared Function CachedText2971() As String
        Return If(StringCache(2971), LoadText(2971, 151348, 13))
    End Function

    ''' <summary>
    ''' At 21, 2972 is the longest entry from 2954 through 3003. It runs from 151361 to 151382.
    ''' </summary>
    Public Shared Function CachedText2972() As String
        Return If(StringCache(2972), LoadText(2972, 151361, 21))
    End Function

    Public Shared Function CachedText2973() As String
        Return If(StringCache(2973), LoadText(2973, 151382, 14))
    End Function

    Public Shared Function CachedText2974() As String
        Return If(StringCache(2974), LoadText(2974, 151396, 12))
    End Function

    Public Shared Function CachedText2975() As String
        Return If(StringCache(2975), LoadText(2975, 151408, 14))
    End Function

    Public Shared Function CachedText2976() As String
        Return If(StringCache(2976), LoadText(2976, 151422, 20))
    End Function

    Public Shared Function CachedText2977() As String
        Return If(StringCache(2977), LoadText(2977, 151442, 15))
    End Function

    Public Shared Function CachedText2978() As String
        Return If(StringCache(2978), LoadText(2978, 151457, 17))
    End Function

    Public Shared Function CachedText2979() As String
        Return If(StringCache(2979), LoadText(2979, 151474, 13))
    End Function

    ''' <summary>
    ''' Entries 2980 through 2990 stay between 11 and 19 in length. They take 151487 to 151644, 157
    ''' positions.
    ''' </summary>
    Public Shared Function CachedText2980() As String
        Return If(StringCache(2980), LoadText(2980, 151487, 11))
    End Function

    Public Shared Function CachedText2981() As String
        Return If(StringCache(2981), LoadText(2981, 151498, 12))
    End Function

    Public Shared Function CachedText2982() As String
        Return If(StringCache(2982), LoadText(2982, 151510, 17))
    End Function

    Public Shared Function CachedText2983() As String
        Return If(StringCache(2983), LoadText(2983, 151527, 19))
    End Function

    Public Shared Function CachedText2984() As String
        Return If(StringCache(2984), LoadText(2984, 151546, 17))
    End Function

    Public Shared Function CachedText2985() As String
        Return If(StringCache(2985), LoadText(2985, 151563, 19))
    End Function

    Public Shared Function CachedText2986() As String
        Return If(StringCache(2986), LoadText(2986, 151582, 13))
    End Function

    Public Shared Function CachedText2987() As String
        Return If(StringCache(2987), LoadText(2987, 151595, 11))
    End Function

    Public Shared Function CachedText2988() As String
        Return If(StringCache(2988), LoadText(2988, 151606, 13))
    End Function

    Public Shared Function CachedText2989() As String
        Return If(StringCache(2989), LoadText(2989, 151619, 11))
    End Function

    Public Shared Function CachedText2990() As String
        ' 2990 is 14 long from 151630. The 4-long entry 2991 starts exactly where it ends.
        Return If(StringCache(2990), LoadText(2990, 151630, 14))
    End Function

    ''' <summary>
    ''' This is one of the two shortest entries in this part, at length 4. It ends at 151644 + 4 =
    ''' 151648, the next offset.
    ''' </summary>
    Public Shared Function CachedText2991() As String
        ' An entry as short as 4 goes through the same If and LoadText path. Nothing in the
        ' accessor rejects or pads short entries.
        Return If(StringCache(2991), LoadText(2991, 151644, 4))
    End Function

    Public Shared Function CachedText2992() As String
        Return If(StringCache(2992), LoadText(2992, 151648, 9))
    End Function

    Public Shared Function CachedText2993() As String
        Return If(StringCache(2993), LoadText(2993, 151657, 9))
    End Function

    Public Shared Function CachedText2994() As String
        Return If(StringCache(2994), LoadText(2994, 151666, 11))
    End Function

    ''' <summary>
    ''' 2995 is 5 long at 151677, like 2769, 2954 and 2955, which are also 5 long. It ends at
    ''' 151682.
    ''' </summary>
    Public Shared Function CachedText2995() As String
        Return If(StringCache(2995), LoadText(2995, 151677, 5))
    End Function

    Public Shared Function CachedText2996() As String
        Return If(StringCache(2996), LoadText(2996, 151682, 11))
    End Function

    Public Shared Function CachedText2997() As String
        Return If(StringCache(2997), LoadText(2997, 151693, 10))
    End Function

    Public Shared Function CachedText2998() As String
        Return If(StringCache(2998), LoadText(2998, 151703, 15))
    End Function

    Public Shared Function CachedText2999() As String
        Return If(StringCache(2999), LoadText(2999, 151718, 8))
    End Function

    ''' <summary>
    ''' CachedText3000 is 6 long from 151726 and ends at 151732, where 3001 begins with length 10.
    ''' </summary>
    Public Shared Function CachedText3000() As String
        Return If(StringCache(3000), LoadText(3000, 151726, 6))
    End Function

    Public Shared Function CachedText3001() As String
        Return If(StringCache(3001), LoadText(3001, 151732, 10))
    End Function

    Public Shared Function CachedText3002() As String
        Return If(StringCache(3002), LoadText(3002, 151742, 11))
    End Function

    Public Shared Function CachedText3003() As String
        Return If(StringCache(3003), LoadText(3003, 151753, 10))
    End Function

    ''' <summary>
    ''' At 22 from 151763, 3004 is the longest of 2954 through 3024. It ends at 151785.
    ''' </summary>
    Public Shared Function CachedText3004() As String
        Return If(StringCache(3004), LoadText(3004, 151763, 22))
    End Function

    Public Shared Function CachedText3005() As String
        Return If(StringCache(3005), LoadText(3005, 151785, 18))
    End Function

    Public Shared Function CachedText3006() As String
        Return If(StringCache(3006), LoadText(3006, 151803, 14))
    End Function

    Public Shared Function CachedText3007() As String
        Return If(StringCache(3007), LoadText(3007, 151817, 21))
    End Function

    Public Shared Function CachedText3008() As String
        Return If(StringCache(3008), LoadText(3008, 151838, 20))
    End Function

    ''' <summary>
    ''' This is the other entry of length 4: 151858 + 4 = 151862.
    ''' </summary>
    Public Shared Function CachedText3009() As String
        ' Trace for 3009: with the slot Nothing, LoadText(3009, 151858, 4) is called. The entry
        ' before it, 3008, ends at 151838 + 20 = 151858.
        Return If(StringCache(3009), LoadText(3009, 151858, 4))
    End Function

    Public Shared Function CachedText3010() As String
        Return If(StringCache(3010), LoadText(3010, 151862, 10))
    End Function

    Public Shared Function CachedText3011() As String
        Return If(StringCache(3011), LoadText(3011, 151872, 8))
    End Function

    Public Shared Function CachedText3012() As String
        Return If(StringCache(3012), LoadText(3012, 151880, 7))
    End Function

    Public Shared Function CachedText3013() As String
        Return If(StringCache(3013), LoadText(3013, 151887, 12))
    End Function

    Public Shared Function CachedText3014() As String
        ' 3014 and 3015 are both 6, at 151899 and 151905. 3016 and 3017 are both 8, at 151911 and
        ' 151919. That makes two equal-length pairs in a row.
        Return If(StringCache(3014), LoadText(3014, 151899, 6))
    End Function

    Public Shared Function CachedText3015() As String
        Return If(StringCache(3015), LoadText(3015, 151905, 6))
    End Function

    Public Shared Function CachedText3016() As String
        Return If(StringCache(3016), LoadText(3016, 151911, 8))
    End Function

    Public Shared Function CachedText3017() As String
        Return If(StringCache(3017), LoadText(3017, 151919, 8))
    End Function

    Public Shared Function CachedText3018() As String
        Return If(StringCache(3018), LoadText(3018, 151927, 11))
    End Function

    Public Shared Function CachedText3019() As String
        Return If(StringCache(3019), LoadText(3019, 151938, 16))
    End Function

    Public Shared Function CachedText3020() As String
        ' 3019 and 3020 share length 16, at 151938 and 151954. 3021, at 14, follows from 151970.
        Return If(StringCache(3020), LoadText(3020, 151954, 16))
    End Function

    Public Shared Function CachedText3021() As String
        Return If(StringCache(3021), LoadText(3021, 151970, 14))
    End Function

    Public Shared Function CachedText3022() As String
        Return If(StringCache(3022), LoadText(3022, 151984, 18))
    End Function

    Public Shared Function CachedText3023() As String
        Return If(StringCache(3023), LoadText(3023, 152002, 15))
    End Function

    Public Shared Function CachedText3024() As String
        Return If(StringCache(3024), LoadText(3024, 152017, 14))
    End Function

    Public Shared Function CachedText3025() As String
        ' 3025 and 3026, at 22 and 23, lift the lengths again: 152031 + 22 = 152053, and 152053 +
        ' 23 = 152076.
        Return If(StringCache(3025), LoadText(3025, 152031, 22))
    End Function

    Public Shared Function CachedText3026() As String
        Return If(StringCache(3026), LoadText(3026, 152053, 23))
    End Function

    Public Shared Function CachedText3027() As String
        Return If(StringCache(3027), LoadText(3027, 152076, 20))
    End Function

    Public Shared Function CachedText3028() As String
        Return If(StringCache(3028), LoadText(3028, 152096, 19))
    End Function

    Public Shared Function CachedText3029() As String
        Return If(StringCache(3029), LoadText(3029, 152115, 19))
    End Function

    Public Shared Function CachedText3030() As String
        Return If(StringCache(3030), LoadText(3030, 152134, 15))
    End Function

    Public Shared Function CachedText3031() As String
        Return If(StringCache(3031), LoadText(3031, 152149, 13))
    End Function

    Public Shared Function CachedText3032() As String
        ' Entries 3030 through 3034 alternate between 15 and 13, then end with 16. Their offsets
        ' are 152134, 152149, 152162, 152177 and 152190, and 152190 + 16 = 152206 starts the run
        ' of sevens.
        Return If(StringCache(3032), LoadText(3032, 152162, 15))
    End Function

    Public Shared Function CachedText3033() As String
        Return If(StringCache(3033), LoadText(3033, 152177, 13))
    End Function

    Public Shared Function CachedText3034() As String
        Return If(StringCache(3034), LoadText(3034, 152190, 16))
    End Function

    ''' <summary>
    ''' Five accessors in a row have length 7, at offsets 152206, 152213, 152220, 152227 and 152234.
    ''' Each starts 7 past the previous one, so they stay distinct.
    ''' </summary>
    Public Shared Function CachedText3035() As String
        ' The five sevens take 35 positions in all, from 152206 to 152241. 152241 is exactly where
        ' the run of thirteens starts.
        Return If(StringCache(3035), LoadText(3035, 152206, 7))
    End Function

    Public Shared Function CachedText3036() As String
        Return If(StringCache(3036), LoadText(3036, 152213, 7))
    End Function

    Public Shared Function CachedText3037() As String
        Return If(StringCache(3037), LoadText(3037, 152220, 7))
    End Function

    Public Shared Function CachedText3038() As String
        Return If(StringCache(3038), LoadText(3038, 152227, 7))
    End Function

    Public Shared Function CachedText3039() As String
        ' Reordering the accessors in the source would not change any result, because each one
        ' carries its own literal offset. Only the offset and length values have to keep the
        ' chain.
        Return If(StringCache(3039), LoadText(3039, 152234, 7))
    End Function

    ''' <summary>
    ''' The four accessors from here on all have length 13, and each offset steps by 13: 152241,
    ''' 152254, 152267, 152280.
    ''' </summary>
    Public Shared Function CachedText3040() As String
        ' The four thirteens cover 52 positions, from 152241 to 152293. 3044 resumes at 152293
        ' with length 12.
        Return If(StringCache(3040), LoadText(3040, 152241, 13))
    End Function

    Public Shared Function CachedText3041() As String
        Return If(StringCache(3041), LoadText(3041, 152254, 13))
    End Function

    Public Shared Function CachedText3042() As String
        Return If(StringCache(3042), LoadText(3042, 152267, 13))
    End Function

    Public Shared Function CachedText3043() As String
        Return If(StringCache(3043), LoadText(3043, 152280, 13))
    End Function

    ''' <summary>
    ''' Entries 3044 through 3051 stay between 8 and 17 in length. They cover 152293 to 152392, 99
    ''' positions.
    ''' </summary>
    Public Shared Function CachedText3044() As String
        Return If(StringCache(3044), LoadText(3044, 152293, 12))
    End Function

    Public Shared Function CachedText3045() As String
        Return If(StringCache(3045), LoadText(3045, 152305, 17))
    End Function

    Public Shared Function CachedText3046() As String
        Return If(StringCache(3046), LoadText(3046, 152322, 10))
    End Function

    Public Shared Function CachedText3047() As String
        Return If(StringCache(3047), LoadText(3047, 152332, 12))
    End Function

    Public Shared Function CachedText3048() As String
        Return If(StringCache(3048), LoadText(3048, 152344, 8))
    End Function

    Public Shared Function CachedText3049() As String
        Return If(StringCache(3049), LoadText(3049, 152352, 14))
    End Function

    Public Shared Function CachedText3050() As String
        Return If(StringCache(3050), LoadText(3050, 152366, 12))
    End Function

    Public Shared Function CachedText3051() As String
        Return If(StringCache(3051), LoadText(3051, 152378, 14))
    End Function

    ''' <summary>
    ''' 3052, at 37, begins the last group of longer entries. Entries 3052 through 3068 cover 152392
    ''' to 153052, 660 positions.
    ''' </summary>
    Public Shared Function CachedText3052() As String
        Return If(StringCache(3052), LoadText(3052, 152392, 37))
    End Function

    Public Shared Function CachedText3053() As String
        ' At 50 from 152429, 3053 is the longest entry in that group apart from 3065, which is 58.
        Return If(StringCache(3053), LoadText(3053, 152429, 50))
    End Function

    Public Shared Function CachedText3054() As String
        Return If(StringCache(3054), LoadText(3054, 152479, 39))
    End Function

    Public Shared Function CachedText3055() As String
        Return If(StringCache(3055), LoadText(3055, 152518, 38))
    End Function

    Public Shared Function CachedText3056() As String
        Return If(StringCache(3056), LoadText(3056, 152556, 43))
    End Function

    Public Shared Function CachedText3057() As String
        ' 3056 and 3057 are both 43 long, at 152556 and 152599. Together they reach 152642.
        Return If(StringCache(3057), LoadText(3057, 152599, 43))
    End Function

    Public Shared Function CachedText3058() As String
        Return If(StringCache(3058), LoadText(3058, 152642, 34))
    End Function

    Public Shared Function CachedText3059() As String
        Return If(StringCache(3059), LoadText(3059, 152676, 31))
    End Function

    Public Shared Function CachedText3060() As String
        Return If(StringCache(3060), LoadText(3060, 152707, 30))
    End Function

    Public Shared Function CachedText3061() As String
        Return If(StringCache(3061), LoadText(3061, 152737, 32))
    End Function

    Public Shared Function CachedText3062() As String
        Return If(StringCache(3062), LoadText(3062, 152769, 38))
    End Function

    Public Shared Function CachedText3063() As String
        Return If(StringCache(3063), LoadText(3063, 152807, 29))
    End Function

    Public Shared Function CachedText3064() As String
        Return If(StringCache(3064), LoadText(3064, 152836, 31))
    End Function

    ''' <summary>
    ''' Trace for 3065: LoadText(3065, 152867, 58) runs only when the slot is Nothing. 152867 is
    ''' 152836 + 31, the end of 3064, and this entry ends at 152925.
    ''' </summary>
    Public Shared Function CachedText3065() As String
        Return If(StringCache(3065), LoadText(3065, 152867, 58))
    End Function

    Public Shared Function CachedText3066() As String
        Return If(StringCache(3066), LoadText(3066, 152925, 41))
    End Function

    Public Shared Function CachedText3067() As String
        ' 3067, 37 long from 152966, ends at 153003. That is the offset passed by the final
        ' accessor below.
        Return If(StringCache(3067), LoadText(3067, 152966, 37))
    End Function

    ''' <summary>
    ''' This is the last accessor in this part. Its entry ends at 153003 + 49 = 153052. The whole
    ''' run spans 153052 − 143885 = 9167 units.
    ''' </summary>
    Public Shared Function CachedText3068() As String
        ' An accessor added after this one would take offset 153052 = 153003 + 49 and slot 3069.
        ' The 3069-element minimum in the field comment does not cover that slot, so the array
        ' would then need at least 3070 elements.
        Return If(StringCache(3068), LoadText(3068, 153003, 49))
    End Function
End Class
End Namespace
