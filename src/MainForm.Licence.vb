' Adds the licence and release-info flow to the main form. It includes a release-notes dialog and
' asynchronous handlers that refresh licence state, show trial and activation prompts, re-validate
' a key and offer updates. OnHelpClickedAsync drives the chain: it refreshes the server date, gets
' a trial message, may open the activation dialog through SyncDataAsync, shows the message, then
' awaits WaitForDismissAsync and checks for updates through SubmitReportAsync. SyncDataAsync can
' lead to ValidateKeyAsync, which can start PollStatusAsync, and _isLoading keeps just one polling
' loop running at a time. Exceptions from licence calls in the help-click chain are mostly caught
' and dropped.
Imports System.ComponentModel
Imports System.Globalization
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    Partial Friend NotInheritable Class ConfirmDialog2
        Inherits Form

#Region "Declarations"
        ''' <summary>
        ''' Created even when hidden, so the button row's first column always holds a control and
        ''' DoNotShowAgain can read Checked after the dialog has closed.
        ''' </summary>
        Private ReadOnly _dontShowCheckBox As CheckBox
        Private ReadOnly _checkBoxShown As Boolean
#End Region

        Public Sub New(parentForm As MainForm, showCheckBox As Boolean)
            ' --- External Data --- '
            Text = StringTable.GetAppTitle()
            _checkBoxShown = showCheckBox


            ' --- Form Properties --- '
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            BackColor = Color.White
            Font = New Font(StringTable.GetFontName(), 9.5F)

            ' With GrowAndShrink the form sizes itself to the layout plus this padding, so no
            ' ClientSize is set and extra notes or longer translations enlarge the dialog
            ' automatically.
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink
            Padding = New Padding(
                parentForm.ScaleValue(22),
                parentForm.ScaleValue(16),
                parentForm.ScaleValue(22),
                parentForm.ScaleValue(14)
            )

            ' --- Layout --- '
            Dim maxWidth As Integer = parentForm.ScaleValue(500)

            Dim layout As New TableLayoutPanel With {
                .AutoSize = True,
                .AutoSizeMode = AutoSizeMode.GrowAndShrink,
                .ColumnCount = 1,
                .Dock = DockStyle.Fill
            }
            Controls.Add(layout)

            ' The translated format receives ReleaseVersion as its {0} argument.
            layout.Controls.Add(New Label With {
                .Text = String.Format(Translation.Translate(StringTable.GetVersionTitleFormat()), ReleaseVersion),
                .AutoSize = True,
                .Font = New Font(StringTable.GetFontName(), 13, FontStyle.Bold),
                .ForeColor = Color.FromArgb(15, 26, 36),
                .Margin = New Padding(0, 0, 0, parentForm.ScaleValue(10))
            })

            ' Builds one two-column row per note, with a marker label in column 0 and the
            ' translated note in column 1. An empty ReleaseNotes leaves just the title and the
            ' button row.
            For Each note As String In ReleaseNotes
                Dim row As New TableLayoutPanel With {
                    .AutoSize = True,
                    .ColumnCount = 2,
                    .Margin = New Padding(0, 0, 0, parentForm.ScaleValue(6))
                }
                ' The negative top margin raises the larger 11-point bold marker by a scaled 2
                ' pixels relative to the note text beside it.
                row.Controls.Add(New Label With {
                    .Text = StringTable.GetCachedString4466(),
                    .AutoSize = True,
                    .ForeColor = AcceptColor,
                    .Font = New Font(StringTable.GetFontName(), 11, FontStyle.Bold),
                    .Margin = New Padding(0, parentForm.ScaleValue(-2), parentForm.ScaleValue(6), 0)
                }, 0, 0)
                ' Width is capped at maxWidth, and a height of 0 leaves the height unbounded. A
                ' long note therefore wraps at the scaled 500 pixels and grows downward instead of
                ' widening the dialog.
                row.Controls.Add(New Label() With {
                    .Text = Translation.Translate(note),
                    .AutoSize = True,
                    .MaximumSize = New Size(maxWidth, 0),
                    .ForeColor = Color.FromArgb(31, 41, 51),
                    .Margin = Padding.Empty
                }, 1, 0)
                layout.Controls.Add(row)
            Next

            Dim buttons As New TableLayoutPanel With {
                .AutoSize = True,
                .ColumnCount = 3,
                .Dock = DockStyle.Fill,
                .Margin = New Padding(0, parentForm.ScaleValue(12), 0, 0)
            }
            ' Column 0 takes all spare width while the two button columns size to their content.
            ' This pushes both buttons to the right edge and keeps the checkbox on the left.
            buttons.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            buttons.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            buttons.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))

            _dontShowCheckBox = New CheckBox With {
               .Text = Translation.Translate(StringTable.GetDontShowAgainText()),
               .AutoSize = True,
               .ForeColor = Color.FromArgb(90, 103, 116),
               .Anchor = AnchorStyles.Left,
               .Visible = showCheckBox
            }
            buttons.Controls.Add(_dontShowCheckBox, 0, 0)

            Dim tourButton As Button = CreateButton(parentForm, Translation.Translate(StringTable.GetOptionButtonText()), False)
            ' The tour button is the only place here that sets TourRequested, and it does so
            ' before closing so the caller sees the flag after ShowDialog returns.
            AddHandler tourButton.Click, Sub()
                                             TourRequested = True
                                             Close()
                                         End Sub
            buttons.Controls.Add(tourButton, 1, 0)

            Dim closeButton As Button = CreateButton(parentForm, Translation.Translate(StringTable.GetCloseButtonText()), True)
            AddHandler closeButton.Click, Sub() Close()
            buttons.Controls.Add(closeButton, 2, 0)
            layout.Controls.Add(buttons)

            ' Enter and Escape both trigger the close button, so closing from the keyboard never
            ' sets TourRequested.
            AcceptButton = closeButton
            CancelButton = closeButton
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property DoNotShowAgain As Boolean
            Get
                ' A hidden checkbox never counts, so a checked state left over while the box is
                ' hidden cannot suppress the dialog. The flag, not Visible, tells this, so it still
                ' holds after the dialog has closed.
                Return _checkBoxShown AndAlso _dontShowCheckBox.Checked
            End Get
        End Property

        ''' <summary>
        ''' Builds a flat, auto-sized button whose padding, left margin and 30-pixel minimum height
        ''' are scaled by parentForm. isPrimary selects the accent colours; otherwise the button is
        ''' white with a grey border.
        ''' </summary>
        Private Shared Function CreateButton(parentForm As MainForm, caption As String, isPrimary As Boolean) As Button
            Dim btn = New Button With {
                .Text = caption,
                .AutoSize = True,
                .AutoSizeMode = AutoSizeMode.GrowAndShrink,
                .FlatStyle = FlatStyle.Flat,
                .Cursor = Cursors.Hand,
                .Padding = New Padding(
                    parentForm.ScaleValue(10),
                    parentForm.ScaleValue(2),
                    parentForm.ScaleValue(10),
                    parentForm.ScaleValue(2)
                ),
                .Margin = New Padding(
                    parentForm.ScaleValue(8),
                    0,
                    0,
                    0
                ),
                .MinimumSize = New Size(0, parentForm.ScaleValue(30))
            }

            If isPrimary Then
                btn.BackColor = AcceptColor
                btn.ForeColor = Color.White
                btn.FlatAppearance.BorderColor = AcceptColor
                btn.FlatAppearance.MouseOverBackColor = AcceptHoverColor
            Else
                btn.BackColor = Color.White
                btn.ForeColor = Color.FromArgb(31, 41, 51)
                btn.FlatAppearance.BorderColor = Color.FromArgb(197, 206, 216)
                btn.FlatAppearance.MouseOverBackColor = Color.FromArgb(235, 239, 243)
            End If

            Return btn
        End Function
    End Class


    ''' <summary>
    ''' Because ShowDialog is modal, an unawaited call runs synchronously through the whole dialog
    ''' and hands control back to its caller only at the first Await that has not completed.
    ''' </summary>
    Private Async Sub SyncDataAsync(forceShow As Boolean)
        ' Captured before the dialog, so a licence that was already Licensed skips the follow-up
        ' validation.
        Dim wasLicensed As Boolean = LicenseManager2.GetCurrentLicense().Edition = LicenseEdition.Licensed

        Using dialog As New ActivationForm(forceShow)
            dialog.ShowDialog(Me)
        End Using
        RefreshStatusLabel()

        ' Validation runs only when the licence was not Licensed beforehand, its edition is still
        ' 0 after the dialog, and _statusTimer exists.
        If wasLicensed OrElse LicenseManager2.GetCurrentLicense().Edition <> 0 OrElse _statusTimer Is Nothing Then Return

        Try
            Await ValidateKeyAsync(StringTable.GetCachedString4467())
        Catch ex As Exception
        End Try
    End Sub

    Private Async Sub OnHelpClickedAsync(sender As Object, e As EventArgs)
        Try
            Await LicenseManager2.RefreshServerDateAsync()
            RefreshStatusLabel()
        Catch ex As Exception
        End Try

        Dim license As LicenseState = LicenseManager2.GetCurrentLicense()
        ' Only a trial with a subscription whose status is Active or Grace fetches its message
        ' early. Every other licence fetches it later, with False as the second argument.
        Dim showMessage As Boolean = license.IsTrial() AndAlso license.Subscription IsNot Nothing AndAlso (
                license.Status = MachineStatus.Active OrElse license.Status = MachineStatus.Grace)

        Dim message As String = Nothing
        If showMessage Then
            Try
                message = Await LicenseManager2.GetTrialMessageAsync(False, True)
                RefreshStatusLabel()  'Update Button UI
            Catch ex As Exception
            End Try
        End If

        ' This unawaited Async Sub call returns only after the modal activation dialog has closed.
        If LicenseManager2.GetCurrentLicense().IsTrial() Then SyncDataAsync(True)

        Try
            ' When showMessage was true the earlier message is reused. If fetching it failed,
            ' message stays Nothing and no box is shown.
            Dim shownText As String = message
            If Not showMessage Then
                shownText = Await LicenseManager2.GetTrialMessageAsync(False, False)
            End If

            RefreshStatusLabel()
            If Not String.IsNullOrEmpty(shownText) Then MessageBox.Show(
               Me, shownText,
               StringTable.GetAppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information
           )

            ' The update check starts only after WaitForDismissAsync completes. With interactive
            ' False, it shows nothing when no update info comes back.
            Await WaitForDismissAsync()
            Await SubmitReportAsync(False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On a successful validation, either starts the retry loop or switches the status label to the
    ''' tag text in dim grey. If the validation call throws, it returns with nothing changed.
    ''' </summary>
    Private Async Function ValidateKeyAsync(target As String) As Task
        Dim isValid As Boolean

        Try
            isValid = Await LicenseManager2.ValidateKeyAsync(target)
        Catch ex As Exception
            Return
        End Try

        If isValid Then
            RefreshStatusLabel()
            ' Any last known key other than StringTable.GetEmptyText() sends control to
            ' PollStatusAsync.
            If LicenseManager2.GetLastKnownKey() <> StringTable.GetEmptyText() Then
                PollStatusAsync()
            Else
                SetTextProvider(AddressOf DelegateCache.Instance.GetTagText)
                GetStatusLabel().ForeColor = Color.DimGray
            End If
        End If
    End Function

    ''' <summary>
    ''' Prompts with the last known key for as long as one remains. Each Retry re-runs validation
    ''' and refreshes the label, while Cancel or closing the box ends the loop.
    ''' </summary>
    Private Async Sub PollStatusAsync()
        ' A second call returns at once while a loop is running. Finally clears the flag even when
        ' validation throws, so a later call can start again.
        If _isLoading Then Return
        _isLoading = True

        Try
            Do While LicenseManager2.GetLastKnownKey() <> StringTable.GetEmptyText()
                Dim prompt As String = String.Format(Translation.Translate(StringTable.GetCachedString973()), LicenseManager2.GetLastKnownKey()) &
                    Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.GetCachedString975())
                If MessageBox.Show(
                    Me, prompt,
                    StringTable.GetAppTitle(), MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning
                    ) <> DialogResult.Retry Then Exit Do

                ' The validation result is ignored here; only whether GetLastKnownKey still
                ' differs from the empty text decides whether the loop asks again.
                Await LicenseManager2.ValidateKeyAsync(StringTable.GetCachedString4467())
                RefreshStatusLabel()
            Loop
        Finally
            _isLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' With no update info, only an interactive call reacts, showing the about box when activated
    ''' and otherwise an information message. With update info, it offers a download link, an about
    ''' box, or a renewal link that carries the subscription key.
    ''' </summary>
    Private Async Function SubmitReportAsync(interactive As Boolean) As Task
        Dim info As UpdateInfo = Await LicenseManager2.GetUpdateInfoAsync(interactive)

        If info Is Nothing Then
            If interactive Then
                If LicenseManager2.GetIsActivated() Then
                    ShowAboutBox()
                Else
                    MessageBox.Show(
                        Me,
                        String.Format(Translation.Translate(StringTable.GetCachedString961()), StringTable.GetCachedString4121()),
                        StringTable.GetAppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information
                    )
                End If
            End If
        Else
            ' Non-blank notes get two line breaks in front. Blank or whitespace notes become the
            ' empty text, so the prompt has no stray gap.
            Dim notes = If(
                String.IsNullOrWhiteSpace(info.Notes),
                StringTable.GetEmptyText(),
                Environment.NewLine & Environment.NewLine & info.Notes
            )

            If LicenseManager2.IsDateValid(info.ReleaseDate) Then
                Dim prompt = String.Format(Translation.Translate(StringTable.GetCachedString965()), info.Version) & notes &
                    Environment.NewLine & Environment.NewLine &
                    Translation.Translate(StringTable.GetCachedString967())
                If MessageBox.Show(
                    Me, prompt,
                    StringTable.GetAppTitle(), MessageBoxButtons.YesNo, MessageBoxIcon.Information
                ) = DialogResult.Yes Then ActivationForm.OpenUrl(info.DownloadUrl)

            ElseIf info.ReleaseDate = Nothing OrElse LicenseManager2.GetCurrentLicense().Subscription Is Nothing Then
                ' When there is no release date or no subscription, only an interactive check
                ' shows the about box; a background check stays silent.
                If interactive Then ShowAboutBox()
            Else
                ' The invariant culture keeps the expiry in the StringTable date format whatever
                ' the user's regional settings are.
                Dim expiry = LicenseManager2.GetCurrentLicense().Subscription.GetExpiryDate().ToString(
                    StringTable.GetDateFormat(), CultureInfo.InvariantCulture
                )
                Dim prompt = String.Format(Translation.Translate(StringTable.GetCachedString965()), info.Version) & notes &
                    Environment.NewLine & Environment.NewLine &
                    String.Format(Translation.Translate(StringTable.GetCachedString969()), expiry)

                ' Uri.EscapeDataString percent-encodes the key, so a key such as "AB C+1" goes
                ' into the query as "AB%20C%2B1" and cannot split the URL.
                If MessageBox.Show(
                    Me, prompt,
                    StringTable.GetAppTitle(), MessageBoxButtons.YesNo, MessageBoxIcon.Information
                ) = DialogResult.Yes Then ActivationForm.OpenUrl(LicenseClient.GetPlaceholderMessage() & StringTable.GetKeyQueryText() &
                                                                 Uri.EscapeDataString(
                                                                     LicenseManager2.GetCurrentLicense().Subscription.Key)
                                                                )
            End If
        End If
    End Function

End Class
