Friend Enum StateKind
    None
    Activated
    Expired
End Enum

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
    Public Property License As LicenseInfo
    Public Property Details As LicenseInfo
    Public Property Subscription As LicenseInfo
    Public Property Detail As String
    Public Property DaysRemaining As Integer

    Public Function IsTrial() As Boolean
        Throw New NotImplementedException()
    End Function

    Public Function bed() As MachineStatus
        Throw New NotImplementedException()
    End Function
End Class
