''' <summary>
''' Dialog that loads its fields from RegistrySettings and writes them back only after every check
''' in OK passes.
''' </summary>
Friend Class OptionsForm

    Friend Sub New()
        InitializeComponent()
        Translation.TranslateControl(Me)

        LengthBox.Text = RegistrySettings.BarLength.ToString()
        KerfBox.Text = RegistrySettings.Kerf.ToString()
        MinBox.Text = RegistrySettings.MinimumRemnant.ToString()
        TrimBox.Text = RegistrySettings.EndTrim.ToString()

        Dim t As New ToolTip()
        t.SetToolTip(TrimBox, Translation.Translate("slOptionsHints"))
        t.SetToolTip(TrimLabel, Translation.Translate("slOptionsHints"))

        SmallestWasteRadio.Checked = Not RegistrySettings.LargestDimensionsFirst
        LargestDimensionsRadio.Checked = RegistrySettings.LargestDimensionsFirst
        SortByWasteCheck.Checked = RegistrySettings.SortByWaste

        ' This checkbox is built here rather than in the designer and sits 28 pixels below
        ' SortByWasteCheck.
        Dim rtlOpacity As New CheckBox()
        rtlOpacity.AutoSize = True
        rtlOpacity.Location = New Point(SortByWasteCheck.Left, SortByWasteCheck.Top + 28)
        rtlOpacity.TabIndex = SortByWasteCheck.TabIndex
        rtlOpacity.Text = Translation.Translate("slOptionsRtl")
        rtlOpacity.Checked = RegistrySettings.ShowStartedMetres
        rtlOpacity.UseVisualStyleBackColor = True
        rtl = rtlOpacity

        Me.Controls.Add(rtl)
        Dim t1 As New ToolTip()
        t1.SetToolTip(rtl, Translation.Translate("slOptionsRtlHint"))

        ' The buttons move down and the form grows by the same 28 pixels, so the added checkbox
        ' does not overlap them.
        Dim newOKTop As Integer = OkButton.Top + 28
        Dim newCancelTop As Integer = CancelButton.Top + 28
        OkButton.Top = newOKTop
        CancelButton.Top = newCancelTop
        Me.ClientSize = New Size(Me.ClientSize.Width, Me.ClientSize.Height + 28)

        UiHelpers.ConfigureTextBox(LengthBox, 6)
        UiHelpers.ConfigureTextBox(KerfBox, 3)
        UiHelpers.ConfigureTextBox(MinBox, 6)
        UiHelpers.ConfigureTextBox(TrimBox, 4)
    End Sub

    ''' <summary>
    ''' OkButton closes the dialog with OK by default, so each failed check must set DialogResult to
    ''' None to keep it open. Length is checked first because the later limits depend on it.
    ''' </summary>
    Private Sub OK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim newLength As Integer
        If Not (Integer.TryParse(LengthBox.Text, newLength) AndAlso newLength > 0) Then
            invalid(LengthBox, Translation.Translate("slErrMaxNA"))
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
        If Not (Integer.TryParse(KerfBox.Text, newKerf) AndAlso newKerf >= 0 AndAlso newKerf <= 100 AndAlso newKerf < newLength) Then
            invalid(KerfBox, String.Format(Translation.Translate("slErrKerfNA"), 100))
            Return
        End If

        Dim newMin As Integer
        If Not (Integer.TryParse(MinBox.Text, newMin) AndAlso newMin >= 0 AndAlso newMin < newLength) Then
            invalid(MinBox, Translation.Translate("slErrMinNA"))
            Return
        End If

        Dim newTrim As Integer
        ' A nonzero trim plus the kerf must be below the length. With length 500 and kerf 3, a
        ' trim of 496 passes and 497 fails. Because the trim is capped at 1000 first, the sum
        ' cannot overflow.
        If Not (Integer.TryParse(If(TrimBox.Text.Trim = "slUnconstrain", Integer.MaxValue.ToString, TrimBox.Text), newTrim) _
                AndAlso newTrim >= 0 AndAlso newTrim <= 1000 AndAlso (newTrim = 0 OrElse (newTrim + newKerf < newLength))) Then
            invalid(TrimBox, Translation.Translate("slErrTrimNA"))
            Return
        End If

        RegistrySettings.BarLength = newLength
        RegistrySettings.EndTrim = newTrim
        RegistrySettings.Kerf = newKerf
        RegistrySettings.MinimumRemnant = newMin

        RegistrySettings.LargestDimensionsFirst = LargestDimensionsRadio.Checked
        RegistrySettings.SortByWaste = SortByWasteCheck.Checked
        RegistrySettings.ShowStartedMetres = rtl.Checked
    End Sub

    Private Sub invalid(ByVal box As TextBox, ByVal message As String)
        MessageBox.Show(Me, message, Translation.Translate("Cutting Report Settings"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        DialogResult = DialogResult.None
        box.Focus()
        box.SelectAll()
    End Sub

    Private rtl As CheckBox
End Class
