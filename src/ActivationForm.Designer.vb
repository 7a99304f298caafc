Partial Class ActivationForm
    Inherits Form

    Private ReadOnly statusPanel As New Panel()
    Private ReadOnly statusTitleLabel As New Label()
    Private ReadOnly statusTextLabel As New Label()
    Private ReadOnly registerGroup As New GroupBox()
    Private ReadOnly keyTextBox As New TextBox()
    Private ReadOnly activateButton As New Button()
    Private ReadOnly offlineGroup As New GroupBox()
    Private ReadOnly machineIdTextBox As New TextBox()
    Private ReadOnly copyButton As New Button()
    Private ReadOnly importButton As New Button()
    Private ReadOnly purchaseLink As New LinkLabel()
    Private ReadOnly manageButton As New Button()
    Private ReadOnly recheckButton As New Button()
    Private ReadOnly deactivateButton As New Button()
    Private ReadOnly closeButton As New Button()
End Class
