' Gives other code in the same assembly Friend access to the form's menu items, toolbar buttons,
' labels and group boxes, and each getter simply returns the control field it names. ScaleValue
' converts a length designed at 96 DPI into pixels for the current screen. It reads the DPI once
' from a desktop Graphics and caches it in _screenDpi for later calls. SetElapsedLabel is the one
' setter here; it swaps the label held in ElapsedLabel, which GetElapsedLabel then returns.
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Holds the horizontal screen DPI, and zero means it has not been read yet. It is assigned
    ''' only when it is still zero, so once set it keeps that value and a later DPI change is not
    ''' picked up.
    ''' </summary>
    Private _screenDpi As Single

    ''' <summary>
    ''' Scales a length given at 96 DPI to the screen's DPI; at 96 DPI it returns its argument.
    ''' </summary>
    Friend Function ScaleValue(ByVal value As Integer) As Integer
        ' Graphics.FromHwnd with IntPtr.Zero gives a Graphics for the whole screen, and Using
        ' disposes it right after DpiX is read. Only DpiX is used, so both widths and heights
        ' scale by the horizontal DPI.
        If _screenDpi = 0 Then
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                _screenDpi = g.DpiX
            End Using
        End If
        ' Multiplies before dividing in Single arithmetic, then rounds half to even. At 144 DPI a
        ' value of 10 gives 15, while at 120 DPI 10 gives 12.5, which Math.Round takes to 12.
        ' Negative values scale the same way.
        Return CInt(Math.Round(value * _screenDpi / 96.0F))
    End Function

    ''' <summary>
    ''' The getters return the live control references rather than new controls, so any change a
    ''' caller makes appears on the form at once.
    ''' </summary>
    Friend Function GetAI2ToolButton() As ToolStripButton
        Return AI2ToolButton
    End Function

    Friend Function GetAddCaptionLabel() As Label
        Return AddCaptionLabel
    End Function

    Friend Function GetBarLengthLabel() As Label
        Return BarLengthLabel
    End Function

    Friend Function GetCalculationsLabel() As Label
        Return CalculationsLabel
    End Function

    Friend Function GetColorCaptionLabel() As Label
        Return ColorCaptionLabel
    End Function

    Friend Function GetDimCaptionLabel() As Label
        Return DimCaptionLabel
    End Function

    Friend Function GetElapsedLabel() As Label
        Return ElapsedLabel
    End Function

    Friend Function GetEvalCalcCaptionLabel() As Label
        Return EvalCalcCaptionLabel
    End Function

    Friend Function GetEvalBarsCaptionLabel() As Label
        Return EvalBarsCaptionLabel
    End Function

    Friend Function GetEvalWasteCaptionLabel() As Label
        Return EvalWasteCaptionLabel
    End Function

    Friend Function GetEvalWasteCountCaptionLabel() As Label
        Return EvalWasteCountCaptionLabel
    End Function

    Friend Function GetEvalYieldCaptionLabel() As Label
        Return EvalYieldCaptionLabel
    End Function

    Friend Function GetEvaluationGroup() As GroupBox
        Return EvaluationGroup
    End Function

    Friend Function GetExcelMenuItem() As ToolStripMenuItem
        Return ExcelMenuItem
    End Function

    Friend Function GetExcelToolButton() As ToolStripButton
        Return ExcelToolButton
    End Function

    Friend Function GetFileMenuItem() As ToolStripMenuItem
        Return FileMenuItem
    End Function

    Friend Function GetInfoMenuItem() As ToolStripMenuItem
        Return InfoMenuItem
    End Function

    Friend Function GetInputGroup() As GroupBox
        Return InputGroup
    End Function

    Friend Function GetKerfLabel() As Label
        Return KerfLabel
    End Function

    Friend Function GetMaxToolButton() As ToolStripButton
        Return MaxToolButton
    End Function

    Friend Function GetMinRemnantLabel() As Label
        Return MinRemnantLabel
    End Function

    Friend Function GetNameCaptionLabel() As Label
        Return NameCaptionLabel
    End Function

    Friend Function GetNewMenuItem() As ToolStripMenuItem
        Return NewMenuItem
    End Function

    Friend Function GetNewToolButton() As ToolStripButton
        Return NewToolButton
    End Function

    Friend Function GetOpenMenuItem() As ToolStripMenuItem
        Return OpenMenuItem
    End Function

    Friend Function GetOpenToolButton() As ToolStripButton
        Return OpenToolButton
    End Function

    Friend Function GetOptToolButton() As ToolStripButton
        Return OptToolButton
    End Function

    Friend Function GetOptimizeMaxMenuItem() As ToolStripMenuItem
        Return OptimizeMaxMenuItem
    End Function

    Friend Function GetOptimizeMenuItem() As ToolStripMenuItem
        Return OptimizeMenuItem
    End Function

    Friend Function GetOrderCaptionLabel() As Label
        Return OrderCaptionLabel
    End Function

    Friend Function GetOrderGroup() As GroupBox
        Return OrderGroup
    End Function

    Friend Function GetParametersMenuItem() As ToolStripMenuItem
        Return ParametersMenuItem
    End Function

    Friend Function GetParamsButton() As ToolStripButton
        Return paramsButton
    End Function

    Friend Function GetPrintButton() As ToolStripButton
        Return printButton
    End Function

    Friend Function GetPrintMenuItem() As ToolStripMenuItem
        Return PrintMenuItem
    End Function

    Friend Function GetSaveMenuItem() As ToolStripMenuItem
        Return SaveMenuItem
    End Function

    Friend Function GetSaveToolButton() As ToolStripButton
        Return SaveToolButton
    End Function

    Friend Function GetSettingsMenuItem() As ToolStripMenuItem
        Return SettingsMenuItem
    End Function

    Friend Function GetStatusLabel() As Label
        Return StatusLabel
    End Function

    ''' <summary>
    ''' Only reassigns the field. The passed label is not added to the form's Controls here, and the
    ''' previous label is neither removed nor disposed.
    ''' </summary>
    Friend Sub SetElapsedLabel(ByVal label As Label)
        ElapsedLabel = label
    End Sub
End Class
