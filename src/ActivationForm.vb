' Builds and drives a license dialog with four stacked rows: a colored status banner, a key
' activation panel, an offline panel with the machine id and license-file import, and a row of
' action buttons. The constructor lays out the controls once and wires their handlers, then calls
' RefreshStatus. RefreshStatus reads the current state from LicenseManager2 and decides the banner
' color and text and which panels and buttons are visible. The activate, import, recheck and
' deactivate handlers change the stored license through LicenseManager2 or LicenseClient and then
' call RefreshStatus, so the view always follows the new state. The awaiting handlers wrap their
' requests in SetBusy, and in standalone mode a successful activation closes the dialog with OK.
Imports System.Globalization
Imports App.Text

Friend Class ActivationForm

    ''' <summary>
    ''' Set once in the constructor; it decides the taskbar entry, the close button caption, and
    ''' whether a successful activation or import ends the dialog with DialogResult.OK.
    ''' </summary>
    Private ReadOnly isStandalone As Boolean

    ''' <summary>
    ''' Width cap in pixels for wrapping text. Labels inside the group boxes use ContentWidth - 20
    ''' (540) so they stay inside the groups' 10-pixel left and right padding.
    ''' </summary>
    Private Const ContentWidth As Integer = 560

    ''' <summary>
    ''' Rows are added to a single-column TableLayoutPanel, so the order of the layout.Controls.Add
    ''' calls is the order of the rows on screen.
    ''' </summary>
    Public Sub New(Optional standalone As Boolean = False)
        isStandalone = standalone
        Text = Translation.Translate(StringTable.GetTitleText()) & StringTable.GetTitleSuffix()
        Font = New Font(StringTable.GetFontName(), 9.0F)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ' Standalone, the dialog needs its own taskbar entry; otherwise it is a child dialog
        ' centered on its parent.
        ShowInTaskbar = isStandalone
        StartPosition = FormStartPosition.CenterParent
        ' With GrowAndShrink the form resizes to its content, so when RefreshStatus hides the
        ' register and offline groups the dialog shrinks instead of leaving a gap.
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        AutoScaleMode = AutoScaleMode.Dpi
        BackColor = Color.White
        Dim layout As TableLayoutPanel = New TableLayoutPanel() With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .ColumnCount = 1,
                                                                      .Padding = New Padding(0, 0, 0, 12), .Location = New Point(0, 0)}

        ' ===== Rad 1: status =====
        statusPanel.AutoSize = True
        statusPanel.AutoSizeMode = AutoSizeMode.GrowAndShrink
        statusPanel.Padding = New Padding(16, 14, 16, 14)
        statusPanel.Margin = New Padding(0)
        statusPanel.Dock = DockStyle.Fill
        Dim statusFlow As FlowLayoutPanel = New FlowLayoutPanel() With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .Dock = DockStyle.Fill, .BackColor = Color.Transparent}
        statusTitleLabel.AutoSize = True
        ' A zero height in MaximumSize lets the AutoSize label wrap at ContentWidth and grow
        ' downward as needed.
        statusTitleLabel.MaximumSize = New Size(ContentWidth, 0)
        statusTitleLabel.Font = New Font(StringTable.GetFontName(), 12.0F, FontStyle.Bold)
        statusTitleLabel.Margin = New Padding(0, 0, 0, 6)
        statusTextLabel.AutoSize = True
        statusTextLabel.MaximumSize = New Size(ContentWidth, 0)
        ' Matching minimum and maximum widths keep the status text a fixed 560 pixels wide, so the
        ' banner background spans the full row even for short messages.
        statusTextLabel.MinimumSize = New Size(ContentWidth, 0)
        statusFlow.Controls.Add(statusTitleLabel)
        statusFlow.Controls.Add(statusTextLabel)
        statusPanel.Controls.Add(statusFlow)
        layout.Controls.Add(statusPanel)

        ' ===== Rad 2: registrera dator =====
        registerGroup.Text = Translation.Translate(StringTable.GetRegisterGroupText())
        registerGroup.AutoSize = True
        registerGroup.AutoSizeMode = AutoSizeMode.GrowAndShrink
        registerGroup.Margin = New Padding(16, 12, 16, 0)
        registerGroup.Padding = New Padding(10, 6, 10, 10)
        ' A GroupBox does no layout of its own, so the flow panel is placed at the group's
        ' DisplayRectangle origin to sit below the caption.
        Dim registerFlow As FlowLayoutPanel = New FlowLayoutPanel() With {.AutoSize = True, .WrapContents = True, .Location = registerGroup.DisplayRectangle.Location, .MaximumSize = New Size(ContentWidth - 20, 0)}
        Dim registerLabel As Label = New Label() With {.AutoSize = True, .MaximumSize = New Size(ContentWidth - 20, 0), .Text = Translation.Translate(StringTable.GetRegisterHelpText()), .Margin = New Padding(0, 4, 0, 8)}
        ' The flow break puts the key box and the activate button on a line below the help text.
        registerFlow.SetFlowBreak(registerLabel, True)
        keyTextBox.Width = 300
        keyTextBox.Font = New Font(StringTable.GetKeyFontName(), 11.0F)
        ' Typed keys are upper-cased as they are entered and capped at 40 characters;
        ' LicenseKeys.NormalizeLicenseKey still validates them on activation.
        keyTextBox.CharacterCasing = CharacterCasing.Upper
        keyTextBox.MaxLength = 40
        ' The ToolTip is not kept in a field; it only serves as a hover hint for the key box.
        Call New ToolTip().SetToolTip(keyTextBox, StringTable.GetKeyPlaceholderText())
        keyTextBox.Margin = New Padding(0, 0, 8, 0)
        activateButton.Text = Translation.Translate(StringTable.GetActivateButtonText())
        activateButton.AutoSize = True
        activateButton.MinimumSize = New Size(110, 30)
        AddHandler activateButton.Click, AddressOf OnActivateClicked
        registerFlow.Controls.Add(registerLabel)
        registerFlow.Controls.Add(keyTextBox)
        registerFlow.Controls.Add(activateButton)
        registerGroup.Controls.Add(registerFlow)
        layout.Controls.Add(registerGroup)

        ' ===== Rad 3: egenservice =====
        offlineGroup.Text = Translation.Translate(StringTable.GetOfflineGroupText())
        offlineGroup.AutoSize = True
        offlineGroup.AutoSizeMode = AutoSizeMode.GrowAndShrink
        offlineGroup.Margin = New Padding(16, 12, 16, 0)
        offlineGroup.Padding = New Padding(10, 6, 10, 10)
        Dim offlineFlow As FlowLayoutPanel = New FlowLayoutPanel() With {.AutoSize = True, .WrapContents = True, .Location = offlineGroup.DisplayRectangle.Location, .MaximumSize = New Size(ContentWidth - 20, 0)}
        Dim offlineLabel As Label = New Label() With {.AutoSize = True, .MaximumSize = New Size(ContentWidth - 20, 0), .Text = Translation.Translate(StringTable.GetOfflineHelpText()), .Margin = New Padding(0, 4, 0, 4)}
        offlineFlow.Controls.Add(offlineLabel)
        offlineFlow.SetFlowBreak(offlineLabel, True)
        purchaseLink.Text = LicenseClient.GetSecondaryMessage()
        purchaseLink.AutoSize = True
        purchaseLink.Margin = New Padding(0, 0, 0, 8)
        ' The link displays and opens the same value, which is read again from GetSecondaryMessage
        ' at click time.
        AddHandler purchaseLink.LinkClicked, Sub() OpenUrl(LicenseClient.GetSecondaryMessage())
        offlineFlow.Controls.Add(purchaseLink)
        offlineFlow.SetFlowBreak(purchaseLink, True)
        Dim machineIdLabel As Label = New Label() With {.AutoSize = True, .Text = Translation.Translate(StringTable.GetMachineIdPromptText()), .Margin = New Padding(0, 7, 8, 0)}
        offlineFlow.Controls.Add(machineIdLabel)
        machineIdTextBox.ReadOnly = True
        machineIdTextBox.Font = New Font(StringTable.GetKeyFontName(), 11.0F)
        machineIdTextBox.Width = 170
        ' The text box shows the id read at construction, while the copy handler reads it again
        ' when clicked.
        machineIdTextBox.Text = LicenseManager2.GetMachineId()
        machineIdTextBox.Margin = New Padding(0, 0, 8, 0)
        offlineFlow.Controls.Add(machineIdTextBox)
        copyButton.Text = Translation.Translate(StringTable.GetCopyButtonText())
        copyButton.AutoSize = True
        copyButton.MinimumSize = New Size(90, 30)
        ' Clipboard access can throw when another process holds the clipboard; the empty Catch
        ' makes the click do nothing in that case rather than fail.
        AddHandler copyButton.Click, Sub()
                                         Try
                                             Clipboard.SetText(LicenseManager2.GetMachineId())
                                         Catch
                                         End Try
                                     End Sub
        offlineFlow.Controls.Add(copyButton)
        offlineFlow.SetFlowBreak(copyButton, True)
        Dim importLabel As Label = New Label() With {.AutoSize = True, .MaximumSize = New Size(ContentWidth - 20, 0), .Text = Translation.Translate(StringTable.GetImportHelpText()), .Margin = New Padding(0, 12, 0, 4)}
        offlineFlow.Controls.Add(importLabel)
        offlineFlow.SetFlowBreak(importLabel, True)
        importButton.Text = Translation.Translate(StringTable.GetImportButtonText())
        importButton.AutoSize = True
        importButton.MinimumSize = New Size(180, 30)
        AddHandler importButton.Click, AddressOf OnImportClicked
        offlineFlow.Controls.Add(importButton)
        offlineGroup.Controls.Add(offlineFlow)
        layout.Controls.Add(offlineGroup)

        ' ===== Rad 4: knapprad =====
        Dim buttonFlow As FlowLayoutPanel = New FlowLayoutPanel() With {.FlowDirection = FlowDirection.RightToLeft, .AutoSize = True, .Dock = DockStyle.Fill, .Margin = New Padding(16, 16, 16, 0), .WrapContents = False}
        For Each button As Button In New Button() {closeButton, manageButton, deactivateButton, recheckButton}
            button.AutoSize = True
            button.MinimumSize = New Size(110, 32)
            button.Margin = New Padding(8, 0, 0, 0)
            buttonFlow.Controls.Add(button)
        Next
        closeButton.Text = If(isStandalone, Translation.Translate(StringTable.GetContinueButtonText()), Translation.Translate(StringTable.GetCloseButtonText()))
        ' A Cancel DialogResult closes a modal dialog without a handler, and CancelButton maps the
        ' Escape key to the same button.
        closeButton.DialogResult = DialogResult.Cancel
        CancelButton = closeButton
        recheckButton.Text = Translation.Translate(StringTable.GetRecheckButtonText())
        deactivateButton.Text = Translation.Translate(StringTable.GetDeactivateButtonText())
        ' The target URL is chosen at click time: NotActivated opens GetLicenseUrl, and any other
        ' state opens GetPrimaryMessage, matching the renew or buy caption RefreshStatus gives
        ' this button.
        AddHandler manageButton.Click, Sub() OpenUrl(If(LicenseManager2.GetCurrentLicense().Status = MachineStatus.NotActivated, GetLicenseUrl(), LicenseClient.GetPrimaryMessage()))
        AddHandler recheckButton.Click, AddressOf OnRecheckClicked
        AddHandler deactivateButton.Click, AddressOf OnDeactivateClicked
        layout.Controls.Add(buttonFlow)
        Controls.Add(layout)
        ' Enter in the key box starts activation; RefreshStatus clears AcceptButton again whenever
        ' a license exists.
        AcceptButton = activateButton
        RefreshStatus()
    End Sub

    ''' <summary>
    ''' Returns the placeholder base alone when no license is stored; otherwise it appends the key
    ''' query text and the escaped key. Uri.EscapeDataString turns a key such as AB+C into AB%2BC,
    ''' so reserved characters cannot break the query.
    ''' </summary>
    Private Shared Function GetLicenseUrl() As String
        Dim license As LicenseInfo = LicenseManager2.GetCurrentLicense().License
        Return If(license IsNot Nothing, LicenseClient.GetPlaceholderMessage() & StringTable.GetKeyQueryText() & Uri.EscapeDataString(license.LicenseKey), LicenseClient.GetPlaceholderMessage())
    End Function

    ''' <summary>
    ''' The invariant culture keeps month names and separators from changing with the user's locale.
    ''' </summary>
    Private Shared Function FormatDate(value As DateTime) As String
        Return value.ToString(StringTable.GetDateFormat(), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Branches first on state.Kind (Activated, Expired, anything else) and, in the last case, on
    ''' state.Status. Each branch sets the banner color (light green, light orange or light red),
    ''' the title and the message. The visibility rules at the end depend only on whether a License
    ''' object exists, not on the branch taken.
    ''' </summary>
    Private Sub RefreshStatus()
        Dim state As LicenseState = LicenseManager2.GetCurrentLicense()
        Dim message As String
        Select Case state.Kind
            Case StateKind.Activated
                statusPanel.BackColor = Color.FromArgb(230, 244, 234)
                statusTitleLabel.Text = Translation.Translate(StringTable.GetLicensedToText()) & StringTable.GetFieldSeparator() & state.License.Customer
                message = Translation.Translate(StringTable.GetLicenseKeyCaption()) & StringTable.GetFieldSeparator() & state.License.LicenseKey & Environment.NewLine & Translation.Translate(StringTable.GetMachineIdCaption()) & StringTable.GetFieldSeparator() & LicenseManager2.GetMachineId() & Environment.NewLine & Translation.Translate(StringTable.GetUpdatesUntilCaption()) & StringTable.GetFieldSeparator() & FormatDate(state.License.GetUpdatesUntil())
                ' Date.MaxValue marks a license with no expiry, so the expiry line is added only
                ' when a real date is stored.
                If state.License.GetExpiryDate() <> Date.MaxValue Then message &= Environment.NewLine & Translation.Translate(StringTable.GetExpiresCaption()) & StringTable.GetFieldSeparator() & FormatDate(state.License.GetExpiryDate())
            Case StateKind.Expired
                statusPanel.BackColor = Color.FromArgb(255, 244, 226)
                statusTitleLabel.Text = String.Format(Translation.Translate(StringTable.GetExpiredTitleFormat()), state.Detail)
                message = Translation.Translate(StringTable.GetExpiredText())
            Case Else
                statusPanel.BackColor = Color.FromArgb(252, 233, 231)
                Select Case state.Status
                    Case MachineStatus.NotActivated
                        statusTitleLabel.Text = Translation.Translate(StringTable.GetNotActivatedTitle())
                        ' The message format receives two dates: the license's updates-until date
                        ' and LicenseClient.ExpiryDate.
                        message = String.Format(Translation.Translate(StringTable.GetNotActivatedTextFormat()), FormatDate(state.License.GetUpdatesUntil()), FormatDate(LicenseClient.ExpiryDate))
                    Case MachineStatus.TrialEnded
                        statusTitleLabel.Text = Translation.Translate(StringTable.GetTrialEndedTitle())
                        message = String.Format(Translation.Translate(StringTable.GetTrialEndedTextFormat()), FormatDate(state.Details.GetExpiryDate()))
                    Case Else
                        statusTitleLabel.Text = Translation.Translate(StringTable.GetNoLicenseTitle())
                        message = Translation.Translate(StringTable.GetNoLicenseText())
                End Select
        End Select
        ' In every non-activated state, a stored activation key is appended after a blank line.
        If state.Kind <> StateKind.Activated AndAlso Not String.IsNullOrEmpty(LicenseManager2.GetActivationKey()) Then message &= Environment.NewLine & Environment.NewLine & LicenseManager2.GetActivationKey()
        statusTextLabel.Text = message

        ' A missing License object shows the register and offline groups and hides deactivate and
        ' recheck. An expired license that still exists therefore keeps the activation groups
        ' hidden.
        Dim noLicense As Boolean = state.License Is Nothing
        registerGroup.Visible = noLicense
        offlineGroup.Visible = noLicense
        deactivateButton.Visible = Not noLicense
        recheckButton.Visible = Not noLicense
        manageButton.Visible = state.Kind <> StateKind.Activated
        manageButton.Text = If(state.Status = MachineStatus.NotActivated, Translation.Translate(StringTable.GetRenewButtonText()), Translation.Translate(StringTable.GetBuyButtonText()))
        ' Clearing AcceptButton when a license exists stops Enter from triggering the hidden
        ' activate button.
        AcceptButton = If(noLicense, activateButton, Nothing)
    End Sub

    ''' <summary>
    ''' Disables every action button except copy and shows the wait cursor, so a second request
    ''' cannot start while one is awaited.
    ''' </summary>
    Private Sub SetBusy(busy As Boolean)
        UseWaitCursor = busy
        For Each button As Button In New Button() {activateButton, importButton, recheckButton, deactivateButton, manageButton, closeButton}
            button.Enabled = Not busy
        Next
    End Sub

    ''' <summary>
    ''' Invalid input, where NormalizeLicenseKey returns Nothing, shows a warning, refocuses the box
    ''' and sends nothing. A valid key is written back so the user sees its normalized form.
    ''' </summary>
    Private Async Sub OnActivateClicked(sender As Object, e As EventArgs)
        Dim key As String = LicenseKeys.NormalizeLicenseKey(keyTextBox.Text)
        If key Is Nothing Then
            MessageBox.Show(Translation.Translate(StringTable.GetCachedString931()), Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            keyTextBox.Focus()
            Return
        End If
        keyTextBox.Text = key
        SetBusy(True)
        Dim result As SetupOptions
        Try
            result = Await Global.LicenseClient.ActivateAsync(key, LicenseManager2.GetMachineId())
        Finally
            SetBusy(False)
        End Try
        ' Success needs both an accepted result and a non-blank Footer; the Footer is then handed
        ' to the same LicenseManager2.ActivateLicense used for imported files, which reports
        ' failure through its message argument.
        If result.IsAccepted AndAlso Not String.IsNullOrWhiteSpace(result.Footer) Then
            Dim message As String = Nothing
            If LicenseManager2.ActivateLicense(result.Footer, message) Then
                RefreshStatus()
                MessageBox.Show(Translation.Translate(StringTable.GetActivatedMessage()), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If isStandalone Then DialogResult = DialogResult.OK
            Else
                MessageBox.Show(message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim message As String = Global.LicenseClient.GetErrorMessage(result)
            ' When result.IsVisible is set, an extra translated line is appended and the icon
            ' changes from Error to Warning.
            If result.IsVisible Then message &= Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.GetCachedString882())
            MessageBox.Show(message, Text, MessageBoxButtons.OK, If(result.IsVisible, MessageBoxIcon.Warning, MessageBoxIcon.Error))
        End If
    End Sub

    Private Sub OnImportClicked(sender As Object, e As EventArgs)
        ' The Using block disposes the file dialog on every return path, including the cancel and
        ' read-error returns.
        Using dialog As OpenFileDialog = New OpenFileDialog() With {.Filter = Translation.Translate(StringTable.GetLicenseFilterName()) & StringTable.GetLicenseFilterPattern() & Translation.Translate(StringTable.GetAllFilesFilterName()) & StringTable.GetAllFilesFilterPattern(), .Title = Translation.Translate(StringTable.GetImportButtonText())}
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            Dim content As String
            Try
                ' Read failures such as a missing file or denied access show the exception message
                ' and leave the license state unchanged.
                content = IO.File.ReadAllText(dialog.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            Dim message As String = Nothing
            ' The file's full text goes through the same validation as the online path, so a bad
            ' file shows ActivateLicense's message as an error.
            If LicenseManager2.ActivateLicense(content, message) Then
                RefreshStatus()
                MessageBox.Show(Translation.Translate(StringTable.GetActivatedMessage()), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If isStandalone Then DialogResult = DialogResult.OK
            Else
                MessageBox.Show(message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' RefreshStatus runs after the busy state is cleared whatever the message is; a message box
    ''' appears only when the returned message is non-empty.
    ''' </summary>
    Private Async Sub OnRecheckClicked(sender As Object, e As EventArgs)
        SetBusy(True)
        Dim message As String
        Try
            message = Await LicenseManager2.GetTrialMessageAsync(True, False)
        Finally
            SetBusy(False)
        End Try
        RefreshStatus()
        If Not String.IsNullOrEmpty(message) Then MessageBox.Show(message, Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Async Sub OnDeactivateClicked(sender As Object, e As EventArgs)
        Dim license As LicenseInfo = LicenseManager2.GetCurrentLicense().License
        ' Returns when no license is stored or the user answers anything but Yes; Button2 makes No
        ' the default, so pressing Enter does not deactivate.
        If license Is Nothing OrElse MessageBox.Show(Translation.Translate(StringTable.GetCachedString936()), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return
        SetBusy(True)
        Dim result As SetupOptions
        Try
            result = Await Global.LicenseClient.DeactivateAsync(license.LicenseKey, LicenseManager2.GetMachineId())
        Finally
            SetBusy(False)
        End Try
        ' The license counts as released when the server accepts, or when result.Title equals
        ' either of two StringTable values; in all three cases the local license files are
        ' removed.
        If result.IsAccepted OrElse result.Title = StringTable.GetCachedString1452() OrElse result.Title = StringTable.GetCachedString1448() Then
            LicenseManager2.RemoveLicenseFiles()
            RefreshStatus()
            MessageBox.Show(Translation.Translate(StringTable.GetCachedString938()), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not result.IsVisible Then
            MessageBox.Show(Global.LicenseClient.GetErrorMessage(result), Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf MessageBox.Show(Translation.Translate(StringTable.GetCachedString878()) & Environment.NewLine & Environment.NewLine & Global.LicenseClient.GetOfflineHelp() & Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.GetCachedString940()), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The signature and details come from the license captured when the method started, so
            ' removing the files afterward does not change them.
            Dim signature As String = LicenseKeys.SignPayload(license.LicenseKey, LicenseManager2.GetMachineId())
            Dim details As String = Translation.Translate(StringTable.GetLicenseKeyCaption()) & StringTable.GetFieldSeparator() & license.LicenseKey & Environment.NewLine & Translation.Translate(StringTable.GetMachineIdCaption()) & StringTable.GetFieldSeparator() & LicenseManager2.GetMachineId() & Environment.NewLine & Translation.Translate(StringTable.GetCachedString942()) & StringTable.GetFieldSeparator() & signature
            LicenseManager2.RemoveLicenseFiles()
            RefreshStatus()
            ' A clipboard failure is ignored because the message box below also shows the details
            ' for manual copying.
            Try
                Clipboard.SetText(details)
            Catch
            End Try
            MessageBox.Show(Translation.Translate(StringTable.GetCachedString944()) & Environment.NewLine & Environment.NewLine & String.Format(Translation.Translate(StringTable.GetCachedString946()), LicenseClient.GetSecondaryMessage()) & Environment.NewLine & Environment.NewLine & details & Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.GetCachedString948()),
                            Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' UseShellExecute lets the shell open a URL in the default browser, which on .NET Core and
    ''' later is off by default. Any failure to launch is swallowed, so a bad or empty URL makes the
    ''' click do nothing.
    ''' </summary>
    Friend Shared Sub OpenUrl(url As String)
        Try
            Process.Start(New ProcessStartInfo(url) With {.UseShellExecute = True})
        Catch
        End Try
    End Sub
End Class
