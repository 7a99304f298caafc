Imports System.Net
Imports App
Imports App.Text
Imports Microsoft.Win32
Imports Org.BouncyCastle.Crypto.Generators
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security

' The licence side through LicenseFile, LicenseManager2 and LicenseClient, with the test's own
' EC P-256 key pair (never one for the embedded public key), a temporary licence folder and the
' stand-in server.
Public Class LicenseTests
    Implements IDisposable

    Private ReadOnly privateKeyPem As String
    Private ReadOnly savedFolder As String = LicenseManager2.LicenseFolder

    Public Sub New()
        Dim generator As New ECKeyPairGenerator()
        generator.Init(New ECKeyGenerationParameters(Org.BouncyCastle.Asn1.Sec.SecObjectIdentifiers.SecP256r1, New SecureRandom()))
        Dim pair = generator.GenerateKeyPair()
        LicenseFile.PublicKeyOverride = Convert.ToBase64String(Org.BouncyCastle.X509.SubjectPublicKeyInfoFactory.CreateSubjectPublicKeyInfo(pair.Public).GetDerEncoded())
        Dim writer As New IO.StringWriter()
        Dim pem As New Org.BouncyCastle.OpenSsl.PemWriter(writer)
        pem.WriteObject(pair.Private)
        pem.Writer.Flush()
        privateKeyPem = writer.ToString()
        LicenseManager2.LicenseFolder = IO.Path.Combine(IO.Path.GetTempPath(), "licence-test-" & Guid.NewGuid().ToString("N"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        LicenseManager2.RemoveLicenseFiles()
        LicenseManager2.LicenseFolder = savedFolder
        LicenseFile.PublicKeyOverride = Nothing
    End Sub

    Private Function Sign(product As String) As String
        Return LicenseFile.SignLicense(New LicenseInfo With {.Product = product, .Customer = "Test customer", .LicenseKey = "TEST-KEY-1",
            .MachineId = LicenseManager2.GetMachineId(), .UpdatesUntil = LicenseInfo.FormatDate(Date.Today.AddYears(1)), .Issued = LicenseInfo.FormatDate(Date.Today)}, privateKeyPem)
    End Function

    <Fact>
    Public Sub SignedLicenseParsesAndActivates()
        Dim text = Sign(StringTable.CachedString1122())
        Dim info As LicenseInfo = Nothing
        Assert.Equal(LicenseFile.LicenseStatus.Valid, LicenseFile.ParseLicense(text, info))
        Assert.Equal("TEST-KEY-1", info.LicenseKey)
        Dim message As String = "unset"
        Assert.True(LicenseManager2.ActivateLicense(text, message))
        Assert.Null(message)
        Dim state = LicenseManager2.GetCurrentLicense()
        Assert.Equal(MachineStatus.Licensed, state.Status)
        Assert.Equal("Test customer", state.Details.OwnerName)
        Assert.False(LicenseManager2.NeedsActivation())
        LicenseManager2.RemoveLicenseFiles()
        Assert.Null(LicenseManager2.GetCurrentLicense().License)
    End Sub

    <Fact>
    Public Sub BadLicencesAreRefusedWithTheirReason()
        ' Tampered: the signed payload is changed after signing.
        Dim lines = Sign(StringTable.CachedString1122()).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim prefix = StringTable.CachedString1133()
        Dim index = Array.FindIndex(lines, Function(l) l.StartsWith(prefix))
        Dim json = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(lines(index).Substring(prefix.Length)))
        lines(index) = prefix & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(json.Replace("Test customer", "Other customer")))
        Dim cases = {
            (String.Join(vbLf, lines), StringTable.LicenseBadSignatureMessage()),
            (Sign("another product"), StringTable.LicenseWrongProductMessage()),
            ("not a licence", StringTable.LicenseMalformedMessage())}
        For Each c In cases
            Dim message As String = Nothing
            Assert.False(LicenseManager2.ActivateLicense(c.Item1, message))
            Assert.Equal(Translation.Translate(c.Item2), message)
            Assert.Null(LicenseManager2.GetCurrentLicense().License)
        Next
    End Sub

    <Fact>
    Public Sub TrialFollowsTheStoredStartDate()
        Dim name = StringTable.TrialStartValueName()
        Using key = Registry.CurrentUser.CreateSubKey(StringTable.aC())
            Dim saved = key.GetValue(name)
            Try
                key.SetValue(name, LicenseInfo.FormatDate(Date.Today.AddDays(-10)))
                Dim state = LicenseManager2.GetCurrentLicense()
                Assert.Equal(MachineStatus.Trial, state.Status)
                Assert.Equal(LicenseManager2.TrialDays - 10, state.DaysRemaining)
                Assert.False(LicenseManager2.NeedsActivation())

                key.SetValue(name, LicenseInfo.FormatDate(Date.Today.AddDays(-LicenseManager2.TrialDays)))
                state = LicenseManager2.GetCurrentLicense()
                Assert.Equal(MachineStatus.TrialEnded, state.Status)
                Assert.Equal(Date.Today, state.Details.GetExpiryDate())
                Assert.True(LicenseManager2.NeedsActivation())

                ' A start stored in the future counts as a trial long over.
                key.SetValue(name, LicenseInfo.FormatDate(Date.Today.AddDays(5)))
                state = LicenseManager2.GetCurrentLicense()
                Assert.Equal((MachineStatus.TrialEnded, 0), (state.Status, state.DaysRemaining))
            Finally
                If saved Is Nothing Then key.DeleteValue(name, False) Else key.SetValue(name, saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedByTheStandInAndTellsWhenItIsDown()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim address = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Dim variable = StringTable.LicenseServerVariable()
        Dim saved = Environment.GetEnvironmentVariable(variable)
        Environment.SetEnvironmentVariable(variable, address)
        Try
            Dim result As SetupOptions
            Using server = StandIn.LicenseStandIn.Start(address)
                result = Global.LicenseClient.ActivateAsync("TEST-KEY-1", LicenseManager2.GetMachineId()).Result
            End Using
            Assert.False(result.IsAccepted)
            Assert.Equal(Translation.Translate(StringTable.ServerRefusedMessage()) & Environment.NewLine & StandIn.LicenseStandIn.RefusalTitle, Global.LicenseClient.GetErrorMessage(result))

            ' With the stand-in down, the same request ends at once with the unreachable message.
            result = Global.LicenseClient.ActivateAsync("TEST-KEY-1", LicenseManager2.GetMachineId()).Result
            Assert.True(result.IsVisible)
            Assert.StartsWith(Translation.Translate(StringTable.ServerUnreachableMessage()), Global.LicenseClient.GetErrorMessage(result))
        Finally
            Environment.SetEnvironmentVariable(variable, saved)
        End Try
    End Sub
End Class
