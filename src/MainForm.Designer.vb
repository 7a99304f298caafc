Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblYield As Label
    Friend WithEvents CalculationsLabel As Label
    Friend StatusLabel As Label
    Friend WithEvents ElapsedLabel As Label
    Friend WithEvents BarLengthLabel As Label
    Friend WithEvents KerfLabel As Label
    Friend WithEvents MinRemnantLabel As Label
    Friend WithEvents MaxWasteLabel As Label
    Friend WithEvents EvaluationGroup As GroupBox
    Friend WithEvents OrderGroup As GroupBox
    Friend WithEvents InputGroup As GroupBox
    Friend WithEvents ResultGroup As GroupBox
    Friend WithEvents EvalBarsCaptionLabel As Label
    Friend WithEvents EvalWasteCaptionLabel As Label
    Friend WithEvents EvalWasteCountCaptionLabel As Label
    Friend WithEvents EvalYieldCaptionLabel As Label
    Friend WithEvents EvalCalcCaptionLabel As Label
    Friend WithEvents DimCaptionLabel As Label
    Friend WithEvents QtyCaptionLabel As Label
    Friend WithEvents AddCaptionLabel As Label
    Friend WithEvents OrderCaptionLabel As Label
    Friend WithEvents NameCaptionLabel As Label
    Friend WithEvents ColorCaptionLabel As Label
    Friend WithEvents FileMenuItem As ToolStripMenuItem
    Friend WithEvents NewMenuItem As ToolStripMenuItem
    Friend WithEvents OpenMenuItem As ToolStripMenuItem
    Friend WithEvents SaveMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsMenuItem As ToolStripMenuItem
    Friend WithEvents ExcelMenuItem As ToolStripMenuItem
    Friend WithEvents PrintMenuItem As ToolStripMenuItem
    Friend WithEvents CloseMenuItem As ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As ToolStripMenuItem
    Friend WithEvents ParametersMenuItem As ToolStripMenuItem
    Friend WithEvents OptimizeMenuItem As ToolStripMenuItem
    Friend WithEvents OptimizeStartMenuItem As ToolStripMenuItem
    Friend WithEvents OptimizeAI2MenuItem As ToolStripMenuItem
    Friend WithEvents OptimizeMaxMenuItem As ToolStripMenuItem
    Friend WithEvents InfoMenuItem As ToolStripMenuItem
    Friend WithEvents AboutMenuItem As ToolStripMenuItem
    Friend WithEvents NewToolButton As ToolStripButton
    Friend WithEvents OpenToolButton As ToolStripButton
    Friend WithEvents SaveToolButton As ToolStripButton
    Friend WithEvents OptToolButton As ToolStripButton
    Friend WithEvents AI2ToolButton As ToolStripButton
    Friend WithEvents MaxToolButton As ToolStripButton
    Friend WithEvents ExcelToolButton As ToolStripButton
End Class
