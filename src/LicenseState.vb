Friend Enum StateKind
    None
    Activated
    Expired
End Enum

''' <summary>
''' The status callers compare with (MainForm, ActivationForm). Active and Grace are states of a
''' server subscription, which the stand-in server never grants.
''' </summary>
Friend Enum MachineStatus
    None
    Trial
    TrialEnded
    NotActivated
    Licensed
    Active
    Grace
End Enum

Friend Enum LicenseEdition
    None
    Licensed
End Enum

''' <summary>
''' The licence as LicenseManager2 sees it now.
''' </summary>
Friend NotInheritable Class LicenseState
    Public Property Kind As StateKind
    Public Property Status As MachineStatus
    Public Property Edition As LicenseEdition
    ''' <summary>The stored licence, Nothing during and after the trial.</summary>
    Public Property License As LicenseInfo
    ''' <summary>The licence, or during and after the trial its end date as Expires.</summary>
    Public Property Details As LicenseInfo
    ''' <summary>Expiry date of an expired licence, formatted for display.</summary>
    Public Property Detail As String
    Public Property DaysRemaining As Integer

    Public ReadOnly Property Subscription As LicenseInfo
        Get
            Return License
        End Get
    End Property

    ''' <summary>True for everything but an activated licence.</summary>
    Public Function IsTrial() As Boolean
        Return Kind <> StateKind.Activated
    End Function

    Public Function bed() As MachineStatus
        Return Status
    End Function
End Class
