Friend NotInheritable Class Record

    Private _count As Integer
    Private _leftover As Integer
    Private _length As Integer
    Private _isRemnant As Boolean
    Private _pieces As List(Of Integer)

    Public Sub New()
        ' Starts empty so GetPieces never yields Nothing until SetPieces passes it.
        SetPieces(New List(Of Integer)())
    End Sub

    Public Function GetCount() As Integer
        Return _count
    End Function

    Public Sub SetCount(ByVal n As Integer)
        _count = n
    End Sub

    Public Function GetLeftover() As Integer
        Return _leftover
    End Function

    Public Sub SetLeftover(ByVal n As Integer)
        _leftover = n
    End Sub

    Public Function GetLength() As Integer
        Return _length
    End Function

    Public Sub SetLength(ByVal n As Integer)
        _length = n
    End Sub

    Public Function IsRemnant() As Boolean
        Return _isRemnant
    End Function

    Public Sub SetRemnant(ByVal n As Boolean)
        _isRemnant = n
    End Sub

    ''' <summary>
    ''' Returns the live list, so edits by callers change this record.
    ''' </summary>
    Public Function GetPieces() As List(Of Integer)
        Return _pieces
    End Function

    ''' <summary>
    ''' Keeps the caller's list itself, not a copy; Nothing is accepted and later returned.
    ''' </summary>
    Public Sub SetPieces(ByVal n As List(Of Integer))
        _pieces = n
    End Sub

End Class
