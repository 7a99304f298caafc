Imports System.Globalization
Imports System.IO
Imports Microsoft.Win32
Imports App.Text

''' <summary>
''' The licence as the program sees it: a signed licence file stored in LicenseFolder, or else a
''' trial of TrialDays days from the first run, whose start is kept in the registry.
''' </summary>
Friend Module LicenseManager2
    Friend Const TrialDays As Integer = 30
    ' Where activated licences are stored, so they hold across restarts.
    Friend LicenseFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), StringTable.LicenseFolderName())
    Private ReadOnly stateHandlers As New List(Of Action)()
    ' The key of the stored licence when the server last refused it, else the empty text.
    Private lastKnownKey As String = StringTable.GetEmptyText()

    ' Today by this clock, or by the server's when that is ahead, so turning the clock back
    ' does not lengthen the trial while the server can be reached.
    Private Function GetToday() As DateTime
        Return DateTime.Now.AddTicks(Math.Max(0, LicenseClient.ServerClockOffset.Ticks)).Date
    End Function

    Private Function GetLicensePath() As String
        Return Path.Combine(LicenseFolder, StringTable.LicenseFileName())
    End Function

    ''' <summary>Stores the trial's start at the first run; later runs keep it.</summary>
    Friend Sub UpdateTrialWindow()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(StringTable.aC())
            If key.GetValue(StringTable.TrialStartValueName()) Is Nothing Then key.SetValue(StringTable.TrialStartValueName(), LicenseInfo.FormatDate(GetToday()))
        End Using
        RaiseStateChanged()
    End Sub

    Private Function GetTrialStart() As DateTime
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(StringTable.aC())
            Dim text As String = TryCast(key?.GetValue(StringTable.TrialStartValueName()), String)
            ' Before the first run has stored it, the trial starts today.
            If text Is Nothing Then Return GetToday()
            Dim value As DateTime
            ' An unreadable start, or one later than today, counts as a trial long over.
            If Not DateTime.TryParseExact(text, StringTable.LicenseDateFormat(), CultureInfo.InvariantCulture, DateTimeStyles.None, value) OrElse value > GetToday() Then Return Date.MinValue
            Return value
        End Using
    End Function

    ' The stored licence when it still verifies and is for this machine, else Nothing.
    Private Function LoadLicense() As LicenseInfo
        Try
            If Not File.Exists(GetLicensePath()) Then Return Nothing
            Dim info As LicenseInfo = Nothing
            If LicenseFile.ParseLicense(File.ReadAllText(GetLicensePath()), info) = LicenseFile.LicenseStatus.Valid AndAlso IsThisMachine(info) Then Return info
        Catch
        End Try
        Return Nothing
    End Function

    Private Function IsThisMachine(info As LicenseInfo) As Boolean
        Return String.IsNullOrEmpty(info.MachineId) OrElse String.Equals(info.MachineId, GetMachineId(), StringComparison.OrdinalIgnoreCase)
    End Function

    Friend Function GetCurrentLicense() As LicenseState
        Dim today As DateTime = GetToday()
        Dim license As LicenseInfo = LoadLicense()
        If license IsNot Nothing Then
            Dim state As New LicenseState With {.License = license, .Details = license}
            If license.GetExpiryDate() < today Then
                state.Kind = StateKind.Expired
                state.Detail = license.GetExpiryDate().ToString(StringTable.GetDateFormat(), CultureInfo.InvariantCulture)
            ElseIf license.GetUpdatesUntil() < LicenseClient.ExpiryDate Then
                ' The licence's updates ended before this version was built.
                state.Status = MachineStatus.NotActivated
            Else
                state.Kind = StateKind.Activated
                state.Status = MachineStatus.Licensed
                state.Edition = LicenseEdition.Licensed
            End If
            Return state
        End If
        Dim trialEnd As DateTime = GetTrialStart().AddDays(TrialDays)
        Dim daysLeft As Integer = CInt(Math.Min(TrialDays, (trialEnd - today).TotalDays))
        Return New LicenseState With {.Status = If(daysLeft > 0, MachineStatus.Trial, MachineStatus.TrialEnded), .DaysRemaining = Math.Max(0, daysLeft),
                                      .Details = New LicenseInfo With {.Expires = LicenseInfo.FormatDate(trialEnd)}}
    End Function

    Friend Sub AddStateChanged(ByVal handler As Action)
        stateHandlers.Add(handler)
    End Sub

    Private Sub RaiseStateChanged()
        For Each handler As Action In stateHandlers.ToArray()
            Try
                handler()
            Catch
            End Try
        Next
    End Sub

    Friend Function GetMachineId() As String
        Return LicenseKeys.HashCode(Environment.MachineName.ToUpperInvariant())
    End Function

    ''' <summary>
    ''' Checks a licence text (an imported file or the server's reply) and stores it. On failure
    ''' message tells why and nothing changes.
    ''' </summary>
    Friend Function ActivateLicense(ByVal content As String, ByRef message As String) As Boolean
        Dim info As LicenseInfo = Nothing
        Select Case LicenseFile.ParseLicense(content, info)
            Case LicenseFile.LicenseStatus.Malformed
                message = Translation.Translate(StringTable.LicenseMalformedMessage())
            Case LicenseFile.LicenseStatus.BadSignature
                message = Translation.Translate(StringTable.LicenseBadSignatureMessage())
            Case LicenseFile.LicenseStatus.WrongProduct
                message = Translation.Translate(StringTable.LicenseWrongProductMessage())
            Case Else
                If Not IsThisMachine(info) Then
                    message = Translation.Translate(StringTable.LicenseOtherMachineMessage())
                ElseIf info.GetExpiryDate() < GetToday() Then
                    message = Translation.Translate(StringTable.LicenseExpiredMessage())
                Else
                    Try
                        Directory.CreateDirectory(LicenseFolder)
                        File.WriteAllText(GetLicensePath(), content)
                    Catch ex As Exception
                        message = Translation.Translate(StringTable.LicenseNotStoredMessage()) & Environment.NewLine & ex.Message
                        Return False
                    End Try
                    message = Nothing
                    lastKnownKey = StringTable.GetEmptyText()
                    RaiseStateChanged()
                    Return True
                End If
        End Select
        Return False
    End Function

    ''' <summary>The key of a stored licence that is not in force, shown with its status.</summary>
    Friend Function GetActivationKey() As String
        Return If(GetCurrentLicense().License?.LicenseKey, String.Empty)
    End Function

    Friend Sub RemoveLicenseFiles()
        Try
            If File.Exists(GetLicensePath()) Then File.Delete(GetLicensePath())
        Catch
        End Try
        lastKnownKey = StringTable.GetEmptyText()
        RaiseStateChanged()
    End Sub

    Friend Function NeedsActivation() As Boolean
        Dim status As MachineStatus = GetCurrentLicense().Status
        Return status <> MachineStatus.Licensed AndAlso status <> MachineStatus.Trial
    End Function

    Friend Function GetIsActivated() As Boolean
        Return GetCurrentLicense().Kind = StateKind.Activated
    End Function

    ''' <summary>True when the licence's updates cover a release of that date.</summary>
    Friend Function IsDateValid(ByVal value As DateTime) As Boolean
        Dim license As LicenseInfo = GetCurrentLicense().License
        Return license IsNot Nothing AndAlso value <> Nothing AndAlso value <= license.GetUpdatesUntil()
    End Function

    Friend Function GetLastKnownKey() As String
        Return lastKnownKey
    End Function

    ' Asks the server about the stored licence's key; Nothing without a licence.
    Private Async Function CheckKeyAsync(ByVal target As String) As Task(Of SetupOptions)
        Dim license As LicenseInfo = GetCurrentLicense().License
        If license Is Nothing Then Return Nothing
        Dim reply As SetupOptions = Await LicenseClient.PostAsync(target, license.LicenseKey, GetMachineId())
        ' Without an answer (IsVisible) nothing changes.
        If Not reply.IsVisible Then
            lastKnownKey = If(reply.IsAccepted, StringTable.GetEmptyText(), license.LicenseKey)
            RaiseStateChanged()
        End If
        Return reply
    End Function

    ''' <summary>True when the server answered; GetLastKnownKey then tells whether it refused.</summary>
    Friend Async Function ValidateKeyAsync(ByVal target As String) As Task(Of Boolean)
        Dim reply As SetupOptions = Await CheckKeyAsync(target)
        Return reply IsNot Nothing AndAlso Not reply.IsVisible
    End Function

    Friend Async Function RefreshServerDateAsync() As Task
        ' Any reply carries the server's date.
        Await LicenseClient.PostAsync(StringTable.ServerDatePath(), GetActivationKey(), GetMachineId())
        RaiseStateChanged()
    End Function

    ''' <summary>
    ''' Interactive (the Recheck button): the server checks the stored key, and a refusal or no
    ''' answer is told. Otherwise the server's message for this user, Nothing when it has none.
    ''' </summary>
    Friend Async Function GetTrialMessageAsync(ByVal interactive As Boolean, ByVal fromServer As Boolean) As Task(Of String)
        Dim reply As SetupOptions
        If interactive Then
            reply = Await CheckKeyAsync(StringTable.GetCachedString4467())
            If reply Is Nothing Then Return Nothing
            Return If(reply.IsAccepted, reply.Footer, LicenseClient.GetErrorMessage(reply))
        End If
        reply = Await LicenseClient.PostAsync(If(fromServer, StringTable.TrialMessagePath(), StringTable.MessagePath()), GetActivationKey(), GetMachineId())
        Return If(reply.IsAccepted AndAlso Not String.IsNullOrWhiteSpace(reply.Footer), reply.Footer, Nothing)
    End Function

    ''' <summary>Nothing when there is no update or the server cannot be asked.</summary>
    Friend Function GetUpdateInfoAsync(ByVal interactive As Boolean) As Task(Of UpdateInfo)
        Return LicenseClient.GetUpdateAsync(GetActivationKey(), GetMachineId())
    End Function
End Module
