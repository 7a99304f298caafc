Friend NotInheritable Class Record

    Private _rank As Integer
    Private _ordinal As Integer
    Private _depth As Integer
    Private _isActive As Boolean
    Private _members As List(Of Integer)

    Public Sub New()
        ' Starts empty so GetMembers never yields Nothing until SetMembers passes it.
        SetMembers(New List(Of Integer)())
    End Sub

    Public Function GetRank() As Integer
        Return _rank
    End Function

    Public Sub SetRank(ByVal n As Integer)
        _rank = n
    End Sub

    Public Function GetOrdinal() As Integer
        Return _ordinal
    End Function

    Public Sub SetOrdinal(ByVal n As Integer)
        _ordinal = n
    End Sub

    Public Function GetDepth() As Integer
        Return _depth
    End Function

    Public Sub SetDepth(ByVal n As Integer)
        _depth = n
    End Sub

    Public Function IsActive() As Boolean
        Return _isActive
    End Function

    Public Sub SetActive(ByVal n As Boolean)
        _isActive = n
    End Sub

    ''' <summary>
    ''' Returns the live list, so edits by callers change this record.
    ''' </summary>
    Public Function GetMembers() As List(Of Integer)
        Return _members
    End Function

    ''' <summary>
    ''' Keeps the caller's list itself, not a copy; Nothing is accepted and later returned.
    ''' </summary>
    Public Sub SetMembers(ByVal n As List(Of Integer))
        _members = n
    End Sub

End Class
