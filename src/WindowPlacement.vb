Friend Class WindowPlacement
    Inherits Form

    Public Sub New()
        Throw New NotImplementedException()
    End Sub

    Friend Shared Sub Apply(ByVal form As Form)
        Throw New NotImplementedException()
    End Sub
End Class
