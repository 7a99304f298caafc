Imports System.Drawing.Printing

Friend Module PrintHelper

    ''' <summary>
    ''' Shifts drawing back by the hard margins. This is skipped for preview and when
    ''' OriginAtMargins is set, and also when both margins are zero.
    ''' </summary>
    Friend Sub TranslateForHardMargins(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        If e Is Nothing Then Return
        If e.Graphics Is Nothing Then Return
        If e.PageSettings Is Nothing Then Return
        Dim printDoc As PrintDocument = TryCast(sender, PrintDocument)
        If printDoc IsNot Nothing Then
            If printDoc.OriginAtMargins Then Return
            If printDoc.PrintController IsNot Nothing Then
                If printDoc.PrintController.IsPreview Then Return
            End If
        End If

        ' Win32 increases the margin by the printer NonPrintableSize
        ' This however messes up the layout by replicating the margin size.
        ' To counter-act that:
        Dim x As Single = e.PageSettings.HardMarginX
        Dim y As Single = e.PageSettings.HardMarginY
        If x <= 0 AndAlso y <= 0 Then
            Return
        End If
        e.Graphics.TranslateTransform(-x, -y)
    End Sub

End Module
