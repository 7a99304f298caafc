Partial Class ChartForm
    Inherits Form

    Private ReadOnly canvas As New DoubleBufferedPanel
    Private ReadOnly tip As New ToolTip With {.InitialDelay = 150, .ReshowDelay = 50, .AutoPopDelay = 8000}

End Class
