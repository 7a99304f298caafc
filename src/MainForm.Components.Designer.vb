Imports App.Text

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents printButton As ToolStripButton
    Friend WithEvents paramsButton As ToolStripButton
    Friend WithEvents aboutButton As ToolStripButton

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.EvaluationGroup = New System.Windows.Forms.GroupBox()
        Me.OrderGroup = New System.Windows.Forms.GroupBox()
        Me.InputGroup = New System.Windows.Forms.GroupBox()
        Me.ResultGroup = New System.Windows.Forms.GroupBox()
        Me.GridInput = New System.Windows.Forms.DataGridView()
        Me.GridResult = New System.Windows.Forms.DataGridView()
        Me.TxtDimension = New System.Windows.Forms.TextBox()
        Me.TxtQuantity = New System.Windows.Forms.TextBox()
        Me.TxtOrderNumber = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.TxtColor = New System.Windows.Forms.TextBox()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnRemove = New System.Windows.Forms.Button()
        Me.BtnUp = New System.Windows.Forms.Button()
        Me.BtnDown = New System.Windows.Forms.Button()
        Me.BtnOptimize = New System.Windows.Forms.Button()
        Me.BtnCancelOptimization = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LblPercent = New System.Windows.Forms.Label()
        Me.ElapsedLabel = New System.Windows.Forms.Label()
        Me.LblBarCount = New System.Windows.Forms.Label()
        Me.LblWaste = New System.Windows.Forms.Label()
        Me.LblWasteCount = New System.Windows.Forms.Label()
        Me.LblYield = New System.Windows.Forms.Label()
        Me.CalculationsLabel = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.BarLengthLabel = New System.Windows.Forms.Label()
        Me.KerfLabel = New System.Windows.Forms.Label()
        Me.MinRemnantLabel = New System.Windows.Forms.Label()
        Me.MaxWasteLabel = New System.Windows.Forms.Label()
        Me.EvalBarsCaptionLabel = New System.Windows.Forms.Label()
        Me.EvalWasteCaptionLabel = New System.Windows.Forms.Label()
        Me.EvalWasteCountCaptionLabel = New System.Windows.Forms.Label()
        Me.EvalYieldCaptionLabel = New System.Windows.Forms.Label()
        Me.EvalCalcCaptionLabel = New System.Windows.Forms.Label()
        Me.DimCaptionLabel = New System.Windows.Forms.Label()
        Me.QtyCaptionLabel = New System.Windows.Forms.Label()
        Me.AddCaptionLabel = New System.Windows.Forms.Label()
        Me.OrderCaptionLabel = New System.Windows.Forms.Label()
        Me.NameCaptionLabel = New System.Windows.Forms.Label()
        Me.ColorCaptionLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        CType(Me.GridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridResult, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(245, 245, 247)
        Me.ClientSize = New System.Drawing.Size(1320, 860)
        Me.MinimumSize = New System.Drawing.Size(1260, 760)
        Me.Font = New System.Drawing.Font(StringTable.GetFontName(), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Name = StringTable.GetCachedString4122()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetAppTitle()

        'MenuStrip
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetFileText())
        Me.NewMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetNewText())
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetOpenText())
        Me.SaveMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetSaveText())
        Me.SaveAsMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetSaveAsText())
        Me.ExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetExcelText())
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetPrintText())
        Me.CloseMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetCloseText())
        Me.FileMenuItem.DropDownItems.Add(Me.NewMenuItem)
        Me.FileMenuItem.DropDownItems.Add(Me.OpenMenuItem)
        Me.FileMenuItem.DropDownItems.Add(Me.SaveMenuItem)
        Me.FileMenuItem.DropDownItems.Add(Me.SaveAsMenuItem)
        Me.FileMenuItem.DropDownItems.Add(New System.Windows.Forms.ToolStripSeparator())
        Me.FileMenuItem.DropDownItems.Add(Me.ExcelMenuItem)
        Me.FileMenuItem.DropDownItems.Add(Me.PrintMenuItem)
        Me.FileMenuItem.DropDownItems.Add(New System.Windows.Forms.ToolStripSeparator())
        Me.FileMenuItem.DropDownItems.Add(Me.CloseMenuItem)

        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetSettingsText())
        Me.ParametersMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetParametersText())
        Me.SettingsMenuItem.DropDownItems.Add(Me.ParametersMenuItem)

        Me.OptimizeMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetOptimizeText())
        Me.OptimizeStartMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetOptimizeStartText())
        Me.OptimizeMenuItem.DropDownItems.Add(Me.OptimizeStartMenuItem)
        Me.OptimizeAI2MenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetOptimizeAI2Text())
        Me.OptimizeMenuItem.DropDownItems.Add(Me.OptimizeAI2MenuItem)
        Me.OptimizeMaxMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetOptimizeMaxText())
        Me.OptimizeMenuItem.DropDownItems.Add(Me.OptimizeMaxMenuItem)

        Me.InfoMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetInfoText())
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem(StringTable.GetAboutText())
        Me.InfoMenuItem.DropDownItems.Add(Me.AboutMenuItem)

        Me.MenuStrip.Items.Add(Me.FileMenuItem)
        Me.MenuStrip.Items.Add(Me.SettingsMenuItem)
        Me.MenuStrip.Items.Add(Me.OptimizeMenuItem)
        Me.MenuStrip.Items.Add(Me.InfoMenuItem)
        Me.MenuStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip.Name = StringTable.GetCachedString4123()
        Me.MainMenuStrip = Me.MenuStrip

        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(8, 5, 8, 5)
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Height = 48
        Me.ToolStrip.Name = StringTable.GetCachedString4124()

        Me.NewToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetNewText())
        Me.OpenToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetOpenText())
        Me.SaveToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetSaveText())
        Me.ExcelToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetExcelButtonText())
        Me.printButton = New System.Windows.Forms.ToolStripButton(StringTable.GetPrintButtonText())
        Me.OptToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetOptimizeStartText())
        Me.AI2ToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetOptimizeAI2Text())
        Me.MaxToolButton = New System.Windows.Forms.ToolStripButton(StringTable.GetOptimizeMaxText())
        Me.paramsButton = New System.Windows.Forms.ToolStripButton(StringTable.GetParametersText())
        Me.aboutButton = New System.Windows.Forms.ToolStripButton(StringTable.GetInfoText())

        Me.ToolStrip.Items.Add(Me.NewToolButton)
        Me.ToolStrip.Items.Add(Me.OpenToolButton)
        Me.ToolStrip.Items.Add(Me.SaveToolButton)
        Me.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator())
        Me.ToolStrip.Items.Add(Me.ExcelToolButton)
        Me.ToolStrip.Items.Add(Me.printButton)
        Me.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator())
        Me.ToolStrip.Items.Add(Me.OptToolButton)
        Me.ToolStrip.Items.Add(Me.AI2ToolButton)
        Me.ToolStrip.Items.Add(Me.MaxToolButton)
        Me.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator())
        Me.ToolStrip.Items.Add(Me.paramsButton)

        'EvaluationGroup
        Me.EvaluationGroup.Text = StringTable.GetEvaluationText()
        Me.EvaluationGroup.Location = New System.Drawing.Point(12, 88)
        Me.EvaluationGroup.Size = New System.Drawing.Size(350, 245)
        Me.EvaluationGroup.Name = StringTable.GetCachedString4125()

        'EvalBarsCaptionLabel
        Me.EvalBarsCaptionLabel.Text = StringTable.GetBarsCaptionText()
        Me.EvalBarsCaptionLabel.Location = New System.Drawing.Point(12, 32)
        Me.EvalBarsCaptionLabel.Size = New System.Drawing.Size(205, 28)
        'LblBarCount
        Me.LblBarCount.Text = StringTable.GetCachedString1032()
        Me.LblBarCount.Location = New System.Drawing.Point(220, 32)
        Me.LblBarCount.Size = New System.Drawing.Size(105, 28)
        Me.LblBarCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        'EvalWasteCaptionLabel
        Me.EvalWasteCaptionLabel.Text = StringTable.GetWasteCaptionText()
        Me.EvalWasteCaptionLabel.Location = New System.Drawing.Point(12, 70)
        Me.EvalWasteCaptionLabel.Size = New System.Drawing.Size(205, 28)
        'LblWaste
        Me.LblWaste.Text = StringTable.GetCachedString1032()
        Me.LblWaste.Location = New System.Drawing.Point(220, 70)
        Me.LblWaste.Size = New System.Drawing.Size(105, 28)
        Me.LblWaste.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        'EvalWasteCountCaptionLabel
        Me.EvalWasteCountCaptionLabel.Text = StringTable.GetWasteCountCaptionText()
        Me.EvalWasteCountCaptionLabel.Location = New System.Drawing.Point(12, 108)
        Me.EvalWasteCountCaptionLabel.Size = New System.Drawing.Size(205, 28)
        'LblWasteCount
        Me.LblWasteCount.Text = StringTable.GetCachedString1032()
        Me.LblWasteCount.Location = New System.Drawing.Point(220, 108)
        Me.LblWasteCount.Size = New System.Drawing.Size(105, 28)
        Me.LblWasteCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        'EvalYieldCaptionLabel
        Me.EvalYieldCaptionLabel.Text = StringTable.GetYieldCaptionText()
        Me.EvalYieldCaptionLabel.Location = New System.Drawing.Point(12, 146)
        Me.EvalYieldCaptionLabel.Size = New System.Drawing.Size(205, 28)
        'LblYield
        Me.LblYield.Text = StringTable.GetCachedString1032()
        Me.LblYield.Location = New System.Drawing.Point(220, 146)
        Me.LblYield.Size = New System.Drawing.Size(105, 28)
        Me.LblYield.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        'EvalCalcCaptionLabel
        Me.EvalCalcCaptionLabel.Text = StringTable.GetCalculationsCaptionText()
        Me.EvalCalcCaptionLabel.Location = New System.Drawing.Point(12, 184)
        Me.EvalCalcCaptionLabel.Size = New System.Drawing.Size(205, 28)
        'CalculationsLabel
        Me.CalculationsLabel.Text = StringTable.GetCachedString1032()
        Me.CalculationsLabel.Location = New System.Drawing.Point(220, 184)
        Me.CalculationsLabel.Size = New System.Drawing.Size(105, 28)
        Me.CalculationsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight

        Me.EvaluationGroup.Controls.Add(Me.EvalBarsCaptionLabel)
        Me.EvaluationGroup.Controls.Add(Me.LblBarCount)
        Me.EvaluationGroup.Controls.Add(Me.EvalWasteCaptionLabel)
        Me.EvaluationGroup.Controls.Add(Me.LblWaste)
        Me.EvaluationGroup.Controls.Add(Me.EvalWasteCountCaptionLabel)
        Me.EvaluationGroup.Controls.Add(Me.LblWasteCount)
        Me.EvaluationGroup.Controls.Add(Me.EvalYieldCaptionLabel)
        Me.EvaluationGroup.Controls.Add(Me.LblYield)
        Me.EvaluationGroup.Controls.Add(Me.EvalCalcCaptionLabel)
        Me.EvaluationGroup.Controls.Add(Me.CalculationsLabel)

        'OrderGroup
        Me.OrderGroup.Text = StringTable.GetOrderText()
        Me.OrderGroup.Location = New System.Drawing.Point(372, 88)
        Me.OrderGroup.Size = New System.Drawing.Size(440, 245)
        Me.OrderGroup.Name = StringTable.GetCachedString4126()

        'OrderCaptionLabel
        Me.OrderCaptionLabel.Text = StringTable.GetOrderText()
        Me.OrderCaptionLabel.Location = New System.Drawing.Point(12, 32)
        Me.OrderCaptionLabel.Size = New System.Drawing.Size(80, 28)
        'TxtOrderNumber
        Me.TxtOrderNumber.Location = New System.Drawing.Point(100, 32)
        Me.TxtOrderNumber.Size = New System.Drawing.Size(320, 28)
        Me.TxtOrderNumber.Name = StringTable.GetCachedString4127()

        'NameCaptionLabel
        Me.NameCaptionLabel.Text = StringTable.GetNameCaptionText()
        Me.NameCaptionLabel.Location = New System.Drawing.Point(12, 70)
        Me.NameCaptionLabel.Size = New System.Drawing.Size(80, 28)
        'TxtName
        Me.TxtName.Location = New System.Drawing.Point(100, 70)
        Me.TxtName.Size = New System.Drawing.Size(320, 28)
        Me.TxtName.Name = StringTable.GetCachedString4128()

        'ColorCaptionLabel
        Me.ColorCaptionLabel.Text = StringTable.GetColorCaptionText()
        Me.ColorCaptionLabel.Location = New System.Drawing.Point(12, 108)
        Me.ColorCaptionLabel.Size = New System.Drawing.Size(80, 28)
        'TxtColor
        Me.TxtColor.Location = New System.Drawing.Point(100, 108)
        Me.TxtColor.Size = New System.Drawing.Size(320, 28)
        Me.TxtColor.Name = StringTable.GetCachedString4129()

        'AddCaptionLabel
        Me.AddCaptionLabel.Text = StringTable.GetAddCaptionText()
        Me.AddCaptionLabel.Location = New System.Drawing.Point(12, 150)
        Me.AddCaptionLabel.Size = New System.Drawing.Size(86, 44)
        'DimCaptionLabel
        Me.DimCaptionLabel.Text = StringTable.GetDimensionCaptionText()
        Me.DimCaptionLabel.Location = New System.Drawing.Point(100, 145)
        Me.DimCaptionLabel.Size = New System.Drawing.Size(125, 22)
        'QtyCaptionLabel
        Me.QtyCaptionLabel.Text = StringTable.GetQuantityCaptionText()
        Me.QtyCaptionLabel.Location = New System.Drawing.Point(230, 145)
        Me.QtyCaptionLabel.Size = New System.Drawing.Size(45, 22)

        'TxtDimension
        Me.TxtDimension.Location = New System.Drawing.Point(100, 169)
        Me.TxtDimension.Size = New System.Drawing.Size(125, 28)
        Me.TxtDimension.Name = StringTable.GetCachedString4130()
        Me.TxtDimension.TextAlign = HorizontalAlignment.Right

        'TxtQuantity
        Me.TxtQuantity.Location = New System.Drawing.Point(230, 169)
        Me.TxtQuantity.Size = New System.Drawing.Size(45, 28)
        Me.TxtQuantity.Name = StringTable.GetCachedString4131()
        Me.TxtQuantity.TextAlign = HorizontalAlignment.Center

        'BtnAdd
        Me.BtnAdd.Text = StringTable.GetAddText()
        Me.BtnAdd.Location = New System.Drawing.Point(285, 167)
        Me.BtnAdd.Size = New System.Drawing.Size(135, 32)
        Me.BtnAdd.Name = StringTable.GetCachedString4132()

        Me.OrderGroup.Controls.Add(Me.OrderCaptionLabel)
        Me.OrderGroup.Controls.Add(Me.TxtOrderNumber)
        Me.OrderGroup.Controls.Add(Me.NameCaptionLabel)
        Me.OrderGroup.Controls.Add(Me.TxtName)
        Me.OrderGroup.Controls.Add(Me.ColorCaptionLabel)
        Me.OrderGroup.Controls.Add(Me.TxtColor)
        Me.OrderGroup.Controls.Add(Me.AddCaptionLabel)
        Me.OrderGroup.Controls.Add(Me.DimCaptionLabel)
        Me.OrderGroup.Controls.Add(Me.QtyCaptionLabel)
        Me.OrderGroup.Controls.Add(Me.TxtDimension)
        Me.OrderGroup.Controls.Add(Me.TxtQuantity)
        Me.OrderGroup.Controls.Add(Me.BtnAdd)

        'InputGroup
        Me.InputGroup.Text = StringTable.GetInputText()
        Me.InputGroup.Location = New System.Drawing.Point(822, 88)
        Me.InputGroup.Size = New System.Drawing.Size(478, 245)
        Me.InputGroup.Name = StringTable.GetCachedString4133()

        'GridInput
        Me.GridInput.Location = New System.Drawing.Point(12, 28)
        Me.GridInput.Size = New System.Drawing.Size(335, 200)
        Me.GridInput.Name = StringTable.GetCachedString4134()

        'BtnRemove
        Me.BtnRemove.Text = StringTable.GetRemoveText()
        Me.BtnRemove.Location = New System.Drawing.Point(355, 30)
        Me.BtnRemove.Size = New System.Drawing.Size(105, 32)
        Me.BtnRemove.Name = StringTable.GetCachedString4135()

        'BtnUp
        Me.BtnUp.Text = StringTable.GetMoveUpText()
        Me.BtnUp.Location = New System.Drawing.Point(355, 70)
        Me.BtnUp.Size = New System.Drawing.Size(105, 32)
        Me.BtnUp.Name = StringTable.GetCachedString4136()

        'BtnDown
        Me.BtnDown.Text = StringTable.GetMoveDownText()
        Me.BtnDown.Location = New System.Drawing.Point(355, 110)
        Me.BtnDown.Size = New System.Drawing.Size(105, 32)
        Me.BtnDown.Name = StringTable.GetCachedString4137()

        'BtnOptimize
        Me.BtnOptimize.Text = StringTable.GetOptimizeButtonText()
        Me.BtnOptimize.Location = New System.Drawing.Point(355, 160)
        Me.BtnOptimize.Size = New System.Drawing.Size(105, 38)
        Me.BtnOptimize.Name = StringTable.GetCachedString4138()

        'BarLengthLabel
        Me.BarLengthLabel.Text = StringTable.GetCachedString4139()
        Me.BarLengthLabel.Location = New System.Drawing.Point(355, 153)
        Me.BarLengthLabel.Size = New System.Drawing.Size(105, 32)
        Me.BarLengthLabel.Font = New System.Drawing.Font(StringTable.GetFontName(), 8.0!)
        Me.BarLengthLabel.Name = StringTable.GetCachedString4140()
        Me.BarLengthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BarLengthLabel.AutoSize = False
        'KerfLabel
        Me.KerfLabel.Text = StringTable.GetCachedString4141()
        Me.KerfLabel.Location = New System.Drawing.Point(355, 184)
        Me.KerfLabel.Size = New System.Drawing.Size(105, 32)
        Me.KerfLabel.Font = New System.Drawing.Font(StringTable.GetFontName(), 8.0!)
        Me.KerfLabel.Name = StringTable.GetCachedString4142()
        Me.KerfLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KerfLabel.AutoSize = False

        Me.InputGroup.Controls.Add(Me.GridInput)
        Me.InputGroup.Controls.Add(Me.BtnRemove)
        Me.InputGroup.Controls.Add(Me.BtnUp)
        Me.InputGroup.Controls.Add(Me.BtnDown)
        Me.InputGroup.Controls.Add(Me.BarLengthLabel)
        Me.InputGroup.Controls.Add(Me.KerfLabel)

        'ResultGroup
        Me.ResultGroup.Text = StringTable.GetResultText()
        Me.ResultGroup.Location = New System.Drawing.Point(12, 343)
        Me.ResultGroup.Size = New System.Drawing.Size(1288, 455)
        Me.ResultGroup.Name = StringTable.GetCachedString4143()
        'GridResult
        Me.GridResult.Location = New System.Drawing.Point(10, 24)
        Me.GridResult.Size = New System.Drawing.Size(1265, 415)
        Me.GridResult.Name = StringTable.GetCachedString4144()

        Me.ResultGroup.Controls.Add(Me.GridResult)

        'StatusLabel
        Me.StatusLabel.Text = StringTable.GetStatusText()
        Me.StatusLabel.Location = New System.Drawing.Point(12, 810)
        Me.StatusLabel.Size = New System.Drawing.Size(700, 25)
        Me.StatusLabel.Name = StringTable.GetCachedString4145()
        'ElapsedLabel
        Me.ElapsedLabel.Text = StringTable.GetCachedString4146()
        Me.ElapsedLabel.Location = New System.Drawing.Point(715, 810)
        Me.ElapsedLabel.Size = New System.Drawing.Size(75, 25)
        Me.ElapsedLabel.Name = StringTable.GetCachedString4147()
        Me.ElapsedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ElapsedLabel.ForeColor = System.Drawing.Color.DimGray
        'LblPercent
        Me.LblPercent.Text = StringTable.GetCachedString4148()
        Me.LblPercent.Location = New System.Drawing.Point(795, 810)
        Me.LblPercent.Size = New System.Drawing.Size(65, 25)
        Me.LblPercent.Name = StringTable.GetCachedString4149()
        Me.LblPercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        'ProgressBar
        Me.ProgressBar.Location = New System.Drawing.Point(865, 812)
        Me.ProgressBar.Size = New System.Drawing.Size(315, 20)
        Me.ProgressBar.Name = StringTable.GetCachedString4150()
        Me.ProgressBar.Minimum = 0
        Me.ProgressBar.Maximum = 100
        Me.ProgressBar.Style = ProgressBarStyle.Continuous
        'BtnCancelOptimization
        Me.BtnCancelOptimization.Text = StringTable.GetCancelText()
        Me.BtnCancelOptimization.Location = New System.Drawing.Point(1190, 808)
        Me.BtnCancelOptimization.Size = New System.Drawing.Size(110, 28)
        Me.BtnCancelOptimization.Name = StringTable.GetCachedString4151()
        Me.BtnCancelOptimization.Enabled = False
        Me.BtnCancelOptimization.Visible = True
        Me.BtnCancelOptimization.TabIndex = 99
        '
        'MainForm
        '
        Me.Controls.Add(Me.EvaluationGroup)
        Me.Controls.Add(Me.OrderGroup)
        Me.Controls.Add(Me.InputGroup)
        Me.Controls.Add(Me.ResultGroup)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ElapsedLabel)
        Me.Controls.Add(Me.LblPercent)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.BtnCancelOptimization)
        Me.BtnCancelOptimization.BringToFront()
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        CType(Me.GridInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
