Namespace Text
Partial Friend Class StringTable
    Public Shared Function DialogTitle1() As String
        Return NameOf(DialogTitle1)
    End Function

    Public Shared Function DialogTitle2() As String
        Return NameOf(DialogTitle2)
    End Function

    Public Shared Function DialogTitle3() As String
        Return NameOf(DialogTitle3)
    End Function

    Public Shared Function DialogTitle4() As String
        Return NameOf(DialogTitle4)
    End Function

    Public Shared Function DialogTitle5() As String
        Return NameOf(DialogTitle5)
    End Function

    Public Shared Function DialogTitle6() As String
        Return NameOf(DialogTitle6)
    End Function

    Public Shared Function DialogDimensions1() As String
        Return NameOf(DialogDimensions1)
    End Function

    Public Shared Function DialogDimensions2() As String
        Return NameOf(DialogDimensions2)
    End Function

    Public Shared Function DialogDimensions3() As String
        Return NameOf(DialogDimensions3)
    End Function

    Public Shared Function DialogDimensions4() As String
        Return NameOf(DialogDimensions4)
    End Function

    Public Shared Function DialogDimensions5() As String
        Return NameOf(DialogDimensions5)
    End Function

    Public Shared Function DialogDimensions6() As String
        Return NameOf(DialogDimensions6)
    End Function

    Public Shared Function DialogStrategy1() As String
        Return NameOf(DialogStrategy1)
    End Function

    Public Shared Function DialogStrategy2() As String
        Return NameOf(DialogStrategy2)
    End Function

    Public Shared Function DialogStrategy3() As String
        Return NameOf(DialogStrategy3)
    End Function

    Public Shared Function DialogStrategy4() As String
        Return NameOf(DialogStrategy4)
    End Function

    Public Shared Function DialogStrategy5() As String
        Return NameOf(DialogStrategy5)
    End Function

    Public Shared Function DialogStrategy6() As String
        Return NameOf(DialogStrategy6)
    End Function

    Public Shared Function DialogStockLengths1() As String
        Return NameOf(DialogStockLengths1)
    End Function

    Public Shared Function DialogStockLengths2() As String
        Return NameOf(DialogStockLengths2)
    End Function

    Public Shared Function DialogStockLengths3() As String
        Return NameOf(DialogStockLengths3)
    End Function

    Public Shared Function DialogStockLengths4() As String
        Return NameOf(DialogStockLengths4)
    End Function

    Public Shared Function DialogStockLengths5() As String
        Return NameOf(DialogStockLengths5)
    End Function

    Public Shared Function DialogStockLengths6() As String
        Return NameOf(DialogStockLengths6)
    End Function

    Public Shared Function DialogLengthWarning1() As String
        Return NameOf(DialogLengthWarning1)
    End Function

    Public Shared Function DialogLengthWarning2() As String
        Return NameOf(DialogLengthWarning2)
    End Function

    Public Shared Function DialogLengthWarning3() As String
        Return NameOf(DialogLengthWarning3)
    End Function

    Public Shared Function DialogLengthWarning4() As String
        Return NameOf(DialogLengthWarning4)
    End Function

    Public Shared Function DialogLengthWarning5() As String
        Return NameOf(DialogLengthWarning5)
    End Function

    Public Shared Function DialogLengthWarning6() As String
        Return NameOf(DialogLengthWarning6)
    End Function

    Public Shared Function DialogBladeWidth1() As String
        Return NameOf(DialogBladeWidth1)
    End Function

    Public Shared Function DialogBladeWidth2() As String
        Return NameOf(DialogBladeWidth2)
    End Function

    Public Shared Function DialogBladeWidth3() As String
        Return NameOf(DialogBladeWidth3)
    End Function

    Public Shared Function DialogBladeWidth4() As String
        Return NameOf(DialogBladeWidth4)
    End Function

    Public Shared Function DialogBladeWidth5() As String
        Return NameOf(DialogBladeWidth5)
    End Function

    Public Shared Function DialogBladeWidth6() As String
        Return NameOf(DialogBladeWidth6)
    End Function

    Public Shared Function DialogMaxLength1() As String
        Return NameOf(DialogMaxLength1)
    End Function

    Public Shared Function DialogMaxLength2() As String
        Return NameOf(DialogMaxLength2)
    End Function

    Public Shared Function DialogMaxLength3() As String
        Return NameOf(DialogMaxLength3)
    End Function

    Public Shared Function DialogMaxLength4() As String
        Return NameOf(DialogMaxLength4)
    End Function

    Public Shared Function DialogMaxLength5() As String
        Return NameOf(DialogMaxLength5)
    End Function

    Public Shared Function DialogMaxLength6() As String
        Return NameOf(DialogMaxLength6)
    End Function

    Public Shared Function DialogTrimAtEnd1() As String
        Return NameOf(DialogTrimAtEnd1)
    End Function

    Public Shared Function DialogTrimAtEnd2() As String
        Return NameOf(DialogTrimAtEnd2)
    End Function

    Public Shared Function DialogTrimAtEnd3() As String
        Return NameOf(DialogTrimAtEnd3)
    End Function

    Public Shared Function DialogTrimAtEnd4() As String
        Return NameOf(DialogTrimAtEnd4)
    End Function

    Public Shared Function DialogTrimAtEnd5() As String
        Return NameOf(DialogTrimAtEnd5)
    End Function

    Public Shared Function DialogTrimAtEnd6() As String
        Return NameOf(DialogTrimAtEnd6)
    End Function

    Public Shared Function DialogFewestPieces1() As String
        Return NameOf(DialogFewestPieces1)
    End Function

    Public Shared Function DialogFewestPieces2() As String
        Return NameOf(DialogFewestPieces2)
    End Function

    Public Shared Function DialogFewestPieces3() As String
        Return NameOf(DialogFewestPieces3)
    End Function

    Public Shared Function DialogFewestPieces4() As String
        Return NameOf(DialogFewestPieces4)
    End Function

    Public Shared Function DialogFewestPieces5() As String
        Return NameOf(DialogFewestPieces5)
    End Function

    Public Shared Function DialogFewestPieces6() As String
        Return NameOf(DialogFewestPieces6)
    End Function

    Public Shared Function DialogLargestOffcuts1() As String
        Return NameOf(DialogLargestOffcuts1)
    End Function

    Public Shared Function DialogLargestOffcuts2() As String
        Return NameOf(DialogLargestOffcuts2)
    End Function

    Public Shared Function DialogLargestOffcuts3() As String
        Return NameOf(DialogLargestOffcuts3)
    End Function

    Public Shared Function DialogLargestOffcuts4() As String
        Return NameOf(DialogLargestOffcuts4)
    End Function

    Public Shared Function DialogLargestOffcuts5() As String
        Return NameOf(DialogLargestOffcuts5)
    End Function

    Public Shared Function DialogLargestOffcuts6() As String
        Return NameOf(DialogLargestOffcuts6)
    End Function

    Public Shared Function DialogDistribute1() As String
        Return NameOf(DialogDistribute1)
    End Function

    Public Shared Function DialogDistribute2() As String
        Return NameOf(DialogDistribute2)
    End Function

    Public Shared Function DialogDistribute3() As String
        Return NameOf(DialogDistribute3)
    End Function

    Public Shared Function DialogDistribute4() As String
        Return NameOf(DialogDistribute4)
    End Function

    Public Shared Function DialogDistribute5() As String
        Return NameOf(DialogDistribute5)
    End Function

    Public Shared Function DialogDistribute6() As String
        Return NameOf(DialogDistribute6)
    End Function

    Public Shared Function DialogOk1() As String
        Return NameOf(DialogOk1)
    End Function

    Public Shared Function DialogOk2() As String
        Return NameOf(DialogOk2)
    End Function

    Public Shared Function DialogOk3() As String
        Return NameOf(DialogOk3)
    End Function

    Public Shared Function DialogOk4() As String
        Return NameOf(DialogOk4)
    End Function

    Public Shared Function DialogOk5() As String
        Return NameOf(DialogOk5)
    End Function

    Public Shared Function DialogOk6() As String
        Return NameOf(DialogOk6)
    End Function

    Public Shared Function DialogCancel1() As String
        Return NameOf(DialogCancel1)
    End Function

    Public Shared Function DialogCancel2() As String
        Return NameOf(DialogCancel2)
    End Function

    Public Shared Function DialogCancel3() As String
        Return NameOf(DialogCancel3)
    End Function

    Public Shared Function DialogCancel4() As String
        Return NameOf(DialogCancel4)
    End Function

    Public Shared Function DialogCancel5() As String
        Return NameOf(DialogCancel5)
    End Function

    Public Shared Function DialogCancel6() As String
        Return NameOf(DialogCancel6)
    End Function

    Public Shared Function DialogTrimHint1() As String
        Return NameOf(DialogTrimHint1)
    End Function

    Public Shared Function DialogTrimHint2() As String
        Return NameOf(DialogTrimHint2)
    End Function

    Public Shared Function DialogTrimHint3() As String
        Return NameOf(DialogTrimHint3)
    End Function

    Public Shared Function DialogTrimHint4() As String
        Return NameOf(DialogTrimHint4)
    End Function

    Public Shared Function DialogTrimHint5() As String
        Return NameOf(DialogTrimHint5)
    End Function

    Public Shared Function DialogTrimHint6() As String
        Return NameOf(DialogTrimHint6)
    End Function

    Public Shared Function DialogRtl1() As String
        Return NameOf(DialogRtl1)
    End Function

    Public Shared Function DialogRtl2() As String
        Return NameOf(DialogRtl2)
    End Function

    Public Shared Function DialogRtl3() As String
        Return NameOf(DialogRtl3)
    End Function

    Public Shared Function DialogRtl4() As String
        Return NameOf(DialogRtl4)
    End Function

    Public Shared Function DialogRtl5() As String
        Return NameOf(DialogRtl5)
    End Function

    Public Shared Function DialogRtl6() As String
        Return NameOf(DialogRtl6)
    End Function

    Public Shared Function DialogRtlHint1() As String
        Return NameOf(DialogRtlHint1)
    End Function

    Public Shared Function DialogRtlHint2() As String
        Return NameOf(DialogRtlHint2)
    End Function

    Public Shared Function DialogRtlHint3() As String
        Return NameOf(DialogRtlHint3)
    End Function

    Public Shared Function DialogRtlHint4() As String
        Return NameOf(DialogRtlHint4)
    End Function

    Public Shared Function DialogRtlHint5() As String
        Return NameOf(DialogRtlHint5)
    End Function

    Public Shared Function DialogRtlHint6() As String
        Return NameOf(DialogRtlHint6)
    End Function

    Public Shared Function DialogErrMax1() As String
        Return NameOf(DialogErrMax1)
    End Function

    Public Shared Function DialogErrMax2() As String
        Return NameOf(DialogErrMax2)
    End Function

    Public Shared Function DialogErrMax3() As String
        Return NameOf(DialogErrMax3)
    End Function

    Public Shared Function DialogErrMax4() As String
        Return NameOf(DialogErrMax4)
    End Function

    Public Shared Function DialogErrMax5() As String
        Return NameOf(DialogErrMax5)
    End Function

    Public Shared Function DialogErrMax6() As String
        Return NameOf(DialogErrMax6)
    End Function

    Public Shared Function DialogErrKerf1() As String
        Return NameOf(DialogErrKerf1) & " {0}"
    End Function

    Public Shared Function DialogErrKerf2() As String
        Return NameOf(DialogErrKerf2) & " {0}"
    End Function

    Public Shared Function DialogErrKerf3() As String
        Return NameOf(DialogErrKerf3) & " {0}"
    End Function

    Public Shared Function DialogErrKerf4() As String
        Return NameOf(DialogErrKerf4) & " {0}"
    End Function

    Public Shared Function DialogErrKerf5() As String
        Return NameOf(DialogErrKerf5) & " {0}"
    End Function

    Public Shared Function DialogErrKerf6() As String
        Return NameOf(DialogErrKerf6) & " {0}"
    End Function

    Public Shared Function DialogErrMin1() As String
        Return NameOf(DialogErrMin1)
    End Function

    Public Shared Function DialogErrMin2() As String
        Return NameOf(DialogErrMin2)
    End Function

    Public Shared Function DialogErrMin3() As String
        Return NameOf(DialogErrMin3)
    End Function

    Public Shared Function DialogErrMin4() As String
        Return NameOf(DialogErrMin4)
    End Function

    Public Shared Function DialogErrMin5() As String
        Return NameOf(DialogErrMin5)
    End Function

    Public Shared Function DialogErrMin6() As String
        Return NameOf(DialogErrMin6)
    End Function

    Public Shared Function DialogErrTrim1() As String
        Return NameOf(DialogErrTrim1)
    End Function

    Public Shared Function DialogErrTrim2() As String
        Return NameOf(DialogErrTrim2)
    End Function

    Public Shared Function DialogErrTrim3() As String
        Return NameOf(DialogErrTrim3)
    End Function

    Public Shared Function DialogErrTrim4() As String
        Return NameOf(DialogErrTrim4)
    End Function

    Public Shared Function DialogErrTrim5() As String
        Return NameOf(DialogErrTrim5)
    End Function

    Public Shared Function DialogErrTrim6() As String
        Return NameOf(DialogErrTrim6)
    End Function
End Class
End Namespace
