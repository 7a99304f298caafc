''' <summary>
''' Dialog that loads bar length, kerf, minimum remnant, end trim and ordering flags from
''' RegistrySettings into its controls, and writes them back only when the OK handler accepts every
''' number. Checks run in the order length, kerf, minimum, trim, because later checks compare
''' against the already parsed length and kerf. Any failure goes through RejectInput, which sets
''' DialogResult to None so the dialog stays open. The started-metres checkbox is created in the
''' constructor, and the buttons and client height are shifted down 28 pixels to make room for it.
''' </summary>
Friend Class OptionsForm

    Friend Sub New()
        InitializeComponent()
        Translation.TranslateControl(Me)

        LengthBox.Text = RegistrySettings.BarLength.ToString()
        KerfBox.Text = RegistrySettings.Kerf.ToString()
        MinBox.Text = RegistrySettings.MinimumRemnant.ToString()
        TrimBox.Text = RegistrySettings.EndTrim.ToString()

        Dim trimToolTip As New ToolTip()
        trimToolTip.SetToolTip(TrimBox, Translation.Translate("slOptionsHints"))
        trimToolTip.SetToolTip(TrimLabel, Translation.Translate("slOptionsHints"))

        ' Both radios mirror one stored boolean, so exactly one of them starts checked.
        SmallestWasteRadio.Checked = Not RegistrySettings.LargestDimensionsFirst
        LargestDimensionsRadio.Checked = RegistrySettings.LargestDimensionsFirst
        SortByWasteCheck.Checked = RegistrySettings.SortByWaste

        ' Placed 28 pixels below SortByWasteCheck, matching the shift applied to the buttons and
        ' form height below.
        StartedMetresCheck = New CheckBox()
        StartedMetresCheck.AutoSize = True
        StartedMetresCheck.Location = New Point(SortByWasteCheck.Left, SortByWasteCheck.Top + 28)
        StartedMetresCheck.TabIndex = SortByWasteCheck.TabIndex
        StartedMetresCheck.Text = Translation.Translate("slOptionsRtl")
        StartedMetresCheck.Checked = RegistrySettings.ShowStartedMetres
        StartedMetresCheck.UseVisualStyleBackColor = True

        Me.Controls.Add(StartedMetresCheck)
        Dim startedMetresToolTip As New ToolTip()
        startedMetresToolTip.SetToolTip(StartedMetresCheck, Translation.Translate("slOptionsRtlHint"))

        OkButton.Top += 28
        CancelButton.Top += 28
        Me.ClientSize = New Size(Me.ClientSize.Width, Me.ClientSize.Height + 28)

        UiHelpers.ConfigureTextBox(LengthBox, 6)
        UiHelpers.ConfigureTextBox(KerfBox, 3)
        UiHelpers.ConfigureTextBox(MinBox, 6)
        UiHelpers.ConfigureTextBox(TrimBox, 4)
    End Sub

    Private Sub OK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim newLength As Integer
        ' Length must parse and be positive, so "0" or non-numeric text is rejected before any
        ' other box is checked.
        If Not (Integer.TryParse(LengthBox.Text, newLength) AndAlso newLength > 0) Then
            RejectInput(LengthBox, Translation.Translate("slErrMaxNA"))
            Return
        End If
        ' If ConfirmLongLength returns False, the dialog stays open without showing an error
        ' message.
        If Not UiHelpers.ConfirmLongLength(Me, newLength) Then
            DialogResult = DialogResult.None
            LengthBox.Focus()
            LengthBox.SelectAll()
            Return
        End If

        Dim newKerf As Integer
        ' Kerf must be 0 to 100 and below the length; with a length of 50, a kerf of 60 fails.
        If Not (Integer.TryParse(KerfBox.Text, newKerf) AndAlso newKerf >= 0 AndAlso newKerf <= 100 AndAlso newKerf < newLength) Then
            RejectInput(KerfBox, String.Format(Translation.Translate("slErrKerfNA"), 100))
            Return
        End If

        Dim newMin As Integer
        If Not (Integer.TryParse(MinBox.Text, newMin) AndAlso newMin >= 0 AndAlso newMin < newLength) Then
            RejectInput(MinBox, Translation.Translate("slErrMinNA"))
            Return
        End If

        Dim newTrim As Integer
        ' A trim of 0 skips the length comparison; otherwise, with length 6000 and kerf 3, a trim
        ' of 10 passes because 13 < 6000.
        If Not (Integer.TryParse(If(TrimBox.Text.Trim = "slUnconstrain", Integer.MaxValue.ToString, TrimBox.Text), newTrim) _
                AndAlso newTrim >= 0 AndAlso newTrim <= 1000 AndAlso (newTrim = 0 OrElse (newTrim + newKerf < newLength))) Then
            RejectInput(TrimBox, Translation.Translate("slErrTrimNA"))
            Return
        End If

        ' Settings are stored only after all four checks pass, so a rejected entry never partly
        ' saves.
        RegistrySettings.BarLength = newLength
        RegistrySettings.EndTrim = newTrim
        RegistrySettings.Kerf = newKerf
        RegistrySettings.MinimumRemnant = newMin

        RegistrySettings.LargestDimensionsFirst = LargestDimensionsRadio.Checked
        RegistrySettings.SortByWaste = SortByWasteCheck.Checked
        RegistrySettings.ShowStartedMetres = StartedMetresCheck.Checked
    End Sub

    Private Sub RejectInput(ByVal box As TextBox, ByVal message As String)
        MessageBox.Show(Me, message, Translation.Translate("Cutting Report Settings"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        DialogResult = DialogResult.None
        ' Focusing and selecting the offending box lets the user retype the value at once.
        box.Focus()
        box.SelectAll()
    End Sub

    Private StartedMetresCheck As CheckBox
End Class
