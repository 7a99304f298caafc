Namespace Text
Partial Friend Class StringTable
    ''' <summary>
    ''' Sizes StringCache for every slot of the accessors before the first call.
    ''' </summary>
    Shared Sub New()
        StringCache = New String(3068) {}
    End Sub

    ''' <summary>
    ''' Decodes nothing: the resource behind the offsets is not part of this program, so the slot
    ''' holds a stand-in that names the accessor that asked.
    ''' </summary>
    Private Shared Function LoadText(index As Integer, offset As Integer, length As Integer) As String
        StringCache(index) = "CachedText" & index
        Return StringCache(index)
    End Function
End Class
End Namespace
