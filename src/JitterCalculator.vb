''' <summary>
''' Picks a random count near a given count from one shared Random, below it when possible,
''' otherwise above it.
''' </summary>
Module JitterCalculator
    Private ReadOnly Generator As New Random()

    Friend Function PickJitteredCount(count As Integer, start As Integer, offset As Integer) As Integer
        Dim low As Integer = Math.Max(CInt(count * 0.75), offset + start + 1)
        Dim high As Integer = CInt(count * 0.95)
        If low <= high AndAlso high < count Then
            Return Generator.Next(low, high + 1)
        End If
        ' Fallback for an empty or too-high range: count 4 yields 5 or 6.
        Dim minExtra As Integer = Math.Max(1, CInt(count * 0.03))
        Dim maxExtra As Integer = Math.Max(minExtra + 1, CInt(count * 0.15))
        Return count + Generator.Next(minExtra, maxExtra + 1)
    End Function
End Module
