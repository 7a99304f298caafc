<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class OptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents LengthBox As System.Windows.Forms.TextBox
    Friend WithEvents TrimBox As System.Windows.Forms.TextBox
    Friend WithEvents TrimLabel As System.Windows.Forms.Label
    Friend WithEvents KerfBox As System.Windows.Forms.TextBox
    Friend WithEvents MinBox As System.Windows.Forms.TextBox
    Friend WithEvents SmallestWasteRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LargestDimensionsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SortByWasteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents DimensionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MethodGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MinLabel As System.Windows.Forms.Label
    Friend WithEvents ScrapHintLabel As System.Windows.Forms.Label
    Friend WithEvents KerfLabel As System.Windows.Forms.Label
    Friend WithEvents LengthLabel As System.Windows.Forms.Label

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LengthBox = New System.Windows.Forms.TextBox()
        Me.TrimBox = New System.Windows.Forms.TextBox()
        Me.TrimLabel = New System.Windows.Forms.Label()
        Me.KerfBox = New System.Windows.Forms.TextBox()
        Me.MinBox = New System.Windows.Forms.TextBox()
        Me.SmallestWasteRadio = New System.Windows.Forms.RadioButton()
        Me.LargestDimensionsRadio = New System.Windows.Forms.RadioButton()
        Me.SortByWasteCheck = New System.Windows.Forms.CheckBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.DimensionsGroup = New System.Windows.Forms.GroupBox()
        Me.MethodGroup = New System.Windows.Forms.GroupBox()
        Me.MinLabel = New System.Windows.Forms.Label()
        Me.ScrapHintLabel = New System.Windows.Forms.Label()
        Me.KerfLabel = New System.Windows.Forms.Label()
        Me.LengthLabel = New System.Windows.Forms.Label()
        Me.DimensionsGroup.SuspendLayout()
        Me.MethodGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'DimensionsGroup
        '
        Me.DimensionsGroup.Controls.Add(Me.MinLabel)
        Me.DimensionsGroup.Controls.Add(Me.MinBox)
        Me.DimensionsGroup.Controls.Add(Me.ScrapHintLabel)
        Me.DimensionsGroup.Controls.Add(Me.KerfLabel)
        Me.DimensionsGroup.Controls.Add(Me.KerfBox)
        Me.DimensionsGroup.Controls.Add(Me.LengthLabel)
        Me.DimensionsGroup.Controls.Add(Me.LengthBox)
        Me.DimensionsGroup.Controls.Add(Me.TrimLabel)
        Me.DimensionsGroup.Controls.Add(Me.TrimBox)
        Me.DimensionsGroup.Location = New System.Drawing.Point(20, 18)
        Me.DimensionsGroup.Name = "grpDimensions"
        Me.DimensionsGroup.Size = New System.Drawing.Size(430, 202)
        Me.DimensionsGroup.TabIndex = 0
        Me.DimensionsGroup.TabStop = False
        Me.DimensionsGroup.Text = "Dimensions"
        '
        'MethodGroup
        '
        Me.MethodGroup.Controls.Add(Me.SmallestWasteRadio)
        Me.MethodGroup.Controls.Add(Me.LargestDimensionsRadio)
        Me.MethodGroup.Location = New System.Drawing.Point(20, 232)
        Me.MethodGroup.Name = "grpMethod"
        Me.MethodGroup.Size = New System.Drawing.Size(430, 104)
        Me.MethodGroup.TabIndex = 1
        Me.MethodGroup.TabStop = False
        Me.MethodGroup.Text = "Cutting Strategy"
        '
        'MinLabel
        '
        Me.MinLabel.AutoSize = True
        Me.MinLabel.Location = New System.Drawing.Point(18, 32)
        Me.MinLabel.Name = "lblMin"
        Me.MinLabel.Size = New System.Drawing.Size(150, 15)
        Me.MinLabel.TabIndex = 0
        Me.MinLabel.Text = "Stock lengths to consider:"
        '
        'ScrapHintLabel
        '
        Me.ScrapHintLabel.AutoSize = False
        Me.ScrapHintLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ScrapHintLabel.Location = New System.Drawing.Point(18, 52)
        Me.ScrapHintLabel.Name = "lblScrapHint"
        Me.ScrapHintLabel.Size = New System.Drawing.Size(392, 34)
        Me.ScrapHintLabel.TabIndex = 2
        Me.ScrapHintLabel.Text = "WARNING: If the maximum length is smaller than any piece length, then no solution" &
            " will be found."
        '
        'KerfLabel
        '
        Me.KerfLabel.AutoSize = True
        Me.KerfLabel.Location = New System.Drawing.Point(18, 96)
        Me.KerfLabel.Name = "lblKerf"
        Me.KerfLabel.Size = New System.Drawing.Size(73, 15)
        Me.KerfLabel.TabIndex = 4
        Me.KerfLabel.Text = "Blade width:"
        '
        'MinBox
        '
        Me.MinBox.Location = New System.Drawing.Point(286, 28)
        Me.MinBox.Name = "minBox"
        Me.MinBox.Size = New System.Drawing.Size(112, 23)
        Me.MinBox.TabIndex = 1
        '
        'KerfBox
        '
        Me.KerfBox.Location = New System.Drawing.Point(286, 92)
        Me.KerfBox.Name = "kerfBox"
        Me.KerfBox.Size = New System.Drawing.Size(112, 23)
        Me.KerfBox.TabIndex = 5
        '
        'LengthLabel
        '
        Me.LengthLabel.AutoSize = True
        Me.LengthLabel.Location = New System.Drawing.Point(18, 128)
        Me.LengthLabel.Name = "lblLength"
        Me.LengthLabel.Size = New System.Drawing.Size(63, 15)
        Me.LengthLabel.TabIndex = 6
        Me.LengthLabel.Text = "Max length:"
        '
        'LengthBox
        '
        Me.LengthBox.Location = New System.Drawing.Point(286, 124)
        Me.LengthBox.Name = "lengthBox"
        Me.LengthBox.Size = New System.Drawing.Size(112, 23)
        Me.LengthBox.TabIndex = 7
        '
        'TrimLabel
        '
        Me.TrimLabel.AutoSize = True
        Me.TrimLabel.Location = New System.Drawing.Point(18, 160)
        Me.TrimLabel.Name = "lblTrim"
        Me.TrimLabel.TabIndex = 8
        Me.TrimLabel.Text = "Trim at end:"
        '
        'TrimBox
        '
        Me.TrimBox.Location = New System.Drawing.Point(286, 156)
        Me.TrimBox.Name = "trimBox"
        Me.TrimBox.Size = New System.Drawing.Size(112, 23)
        Me.TrimBox.TabIndex = 9
        '
        'SmallestWasteRadio
        '
        Me.SmallestWasteRadio.AutoSize = True
        Me.SmallestWasteRadio.Location = New System.Drawing.Point(18, 27)
        Me.SmallestWasteRadio.Name = "smallestWaste"
        Me.SmallestWasteRadio.Size = New System.Drawing.Size(180, 19)
        Me.SmallestWasteRadio.TabIndex = 0
        Me.SmallestWasteRadio.Text = "Fewest stock pieces"
        '
        'LargestDimensionsRadio
        '
        Me.LargestDimensionsRadio.AutoSize = True
        Me.LargestDimensionsRadio.Location = New System.Drawing.Point(18, 61)
        Me.LargestDimensionsRadio.Name = "largestDimensions"
        Me.LargestDimensionsRadio.Size = New System.Drawing.Size(183, 19)
        Me.LargestDimensionsRadio.TabIndex = 1
        Me.LargestDimensionsRadio.Text = "Largest usable offcuts"
        '
        'SortByWasteCheck
        '
        Me.SortByWasteCheck.AutoSize = True
        Me.SortByWasteCheck.Location = New System.Drawing.Point(20, 348)
        Me.SortByWasteCheck.Name = "sortByWaste"
        Me.SortByWasteCheck.Size = New System.Drawing.Size(256, 19)
        Me.SortByWasteCheck.TabIndex = 3
        Me.SortByWasteCheck.Text = "Distribute pieces to maximise offcut usability"
        Me.SortByWasteCheck.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(258, 392)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(90, 32)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(358, 392)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(90, 32)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'OptionsForm
        '
        Me.AcceptButton = Me.OkButton
        MyBase.CancelButton = Me.CancelButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 445)
        Me.Controls.Add(Me.DimensionsGroup)
        Me.Controls.Add(Me.MethodGroup)
        Me.Controls.Add(Me.SortByWasteCheck)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dgCuttingStock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cutting Report Settings"
        Me.DimensionsGroup.ResumeLayout(False)
        Me.DimensionsGroup.PerformLayout()
        Me.MethodGroup.ResumeLayout(False)
        Me.MethodGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
