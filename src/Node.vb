Friend NotInheritable Class Node
    Private _children As List(Of Record)
    Private _id As Long
    Private _depth As Integer
    Private _weight As Double
    Private _timestamp As Long

    ''' <summary>
    ''' Id, depth, weight and timestamp start at zero.
    ''' </summary>
    Public Sub New()
        Me.SetChildren(New List(Of Record)())
    End Sub

    ''' <summary>
    ''' Returns the stored list itself, so caller edits change this node's children.
    ''' </summary>
    Public Function GetChildren() As List(Of Record)
        Return _children
    End Function

    ''' <summary>
    ''' Stores the reference as given; Nothing is accepted and then returned by GetChildren.
    ''' </summary>
    Public Sub SetChildren(n As List(Of Record))
        _children = n
    End Sub

    Public Function GetId() As Long
        Return _id
    End Function

    Public Sub SetId(n As Long)
        _id = n
    End Sub

    Public Function GetDepth() As Integer
        Return _depth
    End Function

    Public Sub SetDepth(n As Integer)
        _depth = n
    End Sub

    Public Function GetWeight() As Double
        Return _weight
    End Function

    Public Sub SetWeight(n As Double)
        _weight = n
    End Sub

    Public Function GetTimestamp() As Long
        Return _timestamp
    End Function

    Public Sub SetTimestamp(n As Long)
        _timestamp = n
    End Sub
End Class
