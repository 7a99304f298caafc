Imports App.Text

''' <summary>
''' The licence agreement shown at start: Accept closes with OK, Decline (or closing the window)
''' with Cancel, which ends the program.
''' </summary>
Friend Class LicenseAgreementForm
    Inherits Form

    Public Sub New()
        Text = Translation.Translate(StringTable.AgreementTitle())
        Font = New Font(StringTable.GetFontName(), 9.0F)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(560, 420)
        Padding = New Padding(12, 12, 12, 0)
        Dim agreementBox As New TextBox() With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .BackColor = Color.White,
                                                .Text = Translation.Translate(StringTable.AgreementText()), .Dock = DockStyle.Fill}
        Dim buttonFlow As New FlowLayoutPanel() With {.FlowDirection = FlowDirection.RightToLeft, .AutoSize = True, .Dock = DockStyle.Bottom, .Padding = New Padding(8)}
        Dim acceptButton As New Button() With {.Text = Translation.Translate(StringTable.AgreementAcceptText()), .DialogResult = DialogResult.OK, .AutoSize = True, .MinimumSize = New Size(110, 30)}
        Dim declineButton As New Button() With {.Text = Translation.Translate(StringTable.AgreementDeclineText()), .DialogResult = DialogResult.Cancel, .AutoSize = True, .MinimumSize = New Size(110, 30)}
        ' Right to left: Decline sits at the far right, Accept left of it.
        buttonFlow.Controls.Add(declineButton)
        buttonFlow.Controls.Add(acceptButton)
        Controls.Add(agreementBox)
        Controls.Add(buttonFlow)
        AcceptButton = acceptButton
        CancelButton = declineButton
        ActiveControl = acceptButton
    End Sub
End Class
