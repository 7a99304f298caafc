Partial Public Class MainForm
    Inherits Form

    Private Sub Progress_(ByVal value As Integer)
        Throw New NotImplementedException()
    End Sub

    Private Sub OnStartAsync(ByVal sender As Object, ByVal e As EventArgs)
        Throw New NotImplementedException()
    End Sub

    Private Sub OnRefreshAsync2(ByVal sender As Object, ByVal e As EventArgs)
        Throw New NotImplementedException()
    End Sub
End Class
