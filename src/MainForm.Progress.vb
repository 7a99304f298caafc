Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' A progress report of the solver (0 to 100) moves the bar and the percent label. Like the
    ''' timer's curve, it never moves the bar backwards.
    ''' </summary>
    Private Sub ShowProgress(ByVal value As Integer)
        If Not _isBusy Then Return
        Me.ProgressBar.Value = Math.Max(Me.ProgressBar.Value, Math.Min(100, Math.Max(0, value)))
        LblPercent.Text = Me.ProgressBar.Value.ToString & StringTable.PercentSuffix()
    End Sub

    ''' <summary>
    ''' The Start item of the Optimise menu runs the preview mode, the one mode no tool button
    ''' offers.
    ''' </summary>
    Private Async Sub OnRunPreviewSearchAsync(ByVal sender As Object, ByVal e As EventArgs)
        Await RunOptimisationAsync(True, False, False)
    End Sub

    ''' <summary>
    ''' The AI2 item of the Optimise menu runs the compact mode, like the AI2 tool button.
    ''' </summary>
    Private Async Sub OnRunCompactSearchAsync(ByVal sender As Object, ByVal e As EventArgs)
        Await RunOptimisationAsync(False, True, False)
    End Sub
End Class
