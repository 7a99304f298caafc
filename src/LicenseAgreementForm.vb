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
        Dim agreementBox As New TextBox() With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .BackColor = Color.White,
                                                .Text = Translation.Translate(StringTable.AgreementText()), .Location = New Point(12, 12), .Size = New Size(536, 350),
                                                .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        Dim acceptButton As New Button() With {.Text = Translation.Translate(StringTable.AgreementAcceptText()), .DialogResult = DialogResult.OK,
                                               .AutoSize = True, .MinimumSize = New Size(110, 30), .Location = New Point(316, 376)}
        Dim declineButton As New Button() With {.Text = Translation.Translate(StringTable.AgreementDeclineText()), .DialogResult = DialogResult.Cancel,
                                                .AutoSize = True, .MinimumSize = New Size(110, 30), .Location = New Point(438, 376)}
        Controls.Add(agreementBox)
        Controls.Add(acceptButton)
        Controls.Add(declineButton)
        AcceptButton = acceptButton
        CancelButton = declineButton
        ActiveControl = acceptButton
    End Sub
End Class
