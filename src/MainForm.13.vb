Partial Public Class MainForm
    Inherits Form

    Private Function GetGroupedCounts() As List(Of KeyValuePair(Of Integer, Integer))
        Throw New NotImplementedException()
    End Function

    Private Sub SaveDocument(ByVal sender As Object, ByVal e As EventArgs)
        Throw New NotImplementedException()
    End Sub
End Class
