' Checks and writes signed license texts. ParseLicense picks a base64 payload line and a signature
' line out of the text, verifies the ECDSA signature with the override key or a built-in one, then
' reads the payload as JSON into LicenseInfo and requires a fixed product name. SignLicense
' serializes with the same JsonOptions, signs with a PEM private key and writes readable fields
' followed by the payload and the signature.
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Security
Imports System.Text
Imports System.Text.Json
Imports App.Text

Module LicenseFile
    Friend Const DefaultPublicKey As String = "MFkwEwYHKoZIzj0CAQYIKoZIzj0DAQcDQgAE7iofouqFyMssFd0goFZ8RvDVaEpMinYSuHbFK4dm0UD4V1GHDkE3qrF4JtR18yHb9kFmLTtfH+e6xrg+4c3qag=="
    ''' <summary>
    ''' When set, this replaces the built-in verification key in ParseLicense; it must be base64 of
    ''' a DER-encoded public key.
    ''' </summary>
    Friend PublicKeyOverride As String = Nothing
    ' ECDSA over SHA-256 with a DER signature, through BouncyCastle because Mono has no ECDsa.
    Private Const SignatureAlgorithm As String = "SHA-256withECDSA"

    Friend Enum LicenseStatus
        Valid
        Malformed
        BadSignature
        WrongProduct
    End Enum

    ''' <summary>
    ''' Signing writes camelCase names and parsing matches names case-insensitively, so payloads
    ''' made by SignLicense deserialize back into LicenseInfo.
    ''' </summary>
    Friend ReadOnly JsonOptions As New JsonSerializerOptions With {
        .PropertyNamingPolicy = JsonNamingPolicy.CamelCase,
        .PropertyNameCaseInsensitive = True
    }

    ''' <summary>
    ''' Returns a status and leaves info set only when the result is Valid; on every other result
    ''' info is Nothing.
    ''' </summary>
    Friend Function ParseLicense(text As String, ByRef info As LicenseInfo) As LicenseStatus
        info = Nothing
        If String.IsNullOrWhiteSpace(text) Then Return LicenseStatus.Malformed
        Dim payloadText As String = Nothing
        Dim signatureText As String = Nothing
        ' Splits on two separators and drops empty lines; if a prefix appears on several lines,
        ' the last matching line wins.
        For Each line As String In text.Split(New String() {StringTable.CachedString1060(), StringTable.CachedString1132()}, StringSplitOptions.RemoveEmptyEntries)
            Dim trimmed As String = line.Trim()
            If trimmed.StartsWith(StringTable.CachedString1133(), StringComparison.OrdinalIgnoreCase) Then payloadText = trimmed.Substring(5).Trim()
            If trimmed.StartsWith(StringTable.CachedString1134(), StringComparison.OrdinalIgnoreCase) Then signatureText = trimmed.Substring(10).Trim()
        Next
        If String.IsNullOrEmpty(payloadText) OrElse String.IsNullOrEmpty(signatureText) Then Return LicenseStatus.Malformed
        Dim payload(), signature() As Byte
        Try
            payload = Convert.FromBase64String(payloadText)
            signature = Convert.FromBase64String(signatureText)
        Catch
            Return LicenseStatus.Malformed
        End Try
        ' The signature covers the raw payload bytes and is checked before JSON parsing; any key
        ' or format error here also gives BadSignature.
        Try
            Dim verifier As ISigner = SignerUtilities.GetSigner(SignatureAlgorithm)
            verifier.Init(False, PublicKeyFactory.CreateKey(Convert.FromBase64String(If(PublicKeyOverride, StringTable.CachedString1135()))))
            verifier.BlockUpdate(payload, 0, payload.Length)
            If Not verifier.VerifySignature(signature) Then Return LicenseStatus.BadSignature
        Catch
            Return LicenseStatus.BadSignature
        End Try
        Try
            info = JsonSerializer.Deserialize(Of LicenseInfo)(payload, JsonOptions)
        Catch
            info = Nothing
        End Try
        ' A null JSON value or a deserialization error both end here as Malformed, even though the
        ' signature was valid.
        If info Is Nothing Then Return LicenseStatus.Malformed
        If Not String.Equals(info.Product, StringTable.CachedString1122(), StringComparison.Ordinal) Then
            info = Nothing
            Return LicenseStatus.WrongProduct
        End If
        Return LicenseStatus.Valid
    End Function

    Friend Function SignLicense(info As LicenseInfo, privateKeyPem As String) As String
        Dim payload() As Byte = JsonSerializer.SerializeToUtf8Bytes(info, JsonOptions)
        Dim signature() As Byte
        ' The PEM may hold a key pair or just a private key; a pair contributes its private half
        ' to the Init call.
        Dim pemKey As Object = New PemReader(New System.IO.StringReader(privateKeyPem)).ReadObject()
        Dim signer As ISigner = SignerUtilities.GetSigner(SignatureAlgorithm)
        signer.Init(True, If(TryCast(pemKey, AsymmetricCipherKeyPair)?.Private, DirectCast(pemKey, AsymmetricKeyParameter)))
        signer.BlockUpdate(payload, 0, payload.Length)
        signature = signer.GenerateSignature()
        Dim builder As New StringBuilder()
        builder.AppendLine(StringTable.CachedString1136())
        builder.AppendLine(StringTable.CachedString1137() & info.Customer)
        builder.AppendLine(StringTable.CachedString1138() & info.LicenseKey)
        builder.AppendLine(StringTable.CachedString1139() & info.MachineId)
        builder.AppendLine(StringTable.CachedString1140() & info.UpdatesUntil)
        ' Expires is optional, so its line is left out when empty, while every other field is
        ' always written.
        If Not String.IsNullOrEmpty(info.Expires) Then builder.AppendLine(StringTable.CachedString1141() & info.Expires)
        builder.AppendLine(StringTable.CachedString1142() & info.Issued)
        ' The payload is written as the exact signed byte sequence, so the verifier can check it
        ' without serializing again.
        builder.AppendLine(StringTable.CachedString1143() & Convert.ToBase64String(payload))
        builder.AppendLine(StringTable.CachedString1144() & Convert.ToBase64String(signature))
        Return builder.ToString()
    End Function
End Module
