Imports System.Security.Cryptography
Imports System.Text

Friend Module LicenseKeys
    ''' <summary>
    ''' Upper-cases the key and drops white space. Returns Nothing for an empty key or one with
    ''' characters other than letters, digits and dashes.
    ''' </summary>
    Friend Function NormalizeLicenseKey(ByVal text As String) As String
        If text Is Nothing Then Return Nothing
        Dim builder As New StringBuilder()
        For Each c As Char In text.Trim().ToUpperInvariant()
            If Char.IsWhiteSpace(c) Then Continue For
            If Not (Char.IsLetterOrDigit(c) OrElse c = "-"c) Then Return Nothing
            builder.Append(c)
        Next
        If builder.Length = 0 Then Return Nothing
        Return builder.ToString()
    End Function

    ''' <summary>
    ''' A short code over key and machine id that the user passes on when releasing a licence
    ''' offline, so the vendor can match the two.
    ''' </summary>
    Friend Function SignPayload(ByVal key As String, ByVal machineId As String) As String
        Return HashCode(key & vbLf & machineId)
    End Function

    ''' <summary>Four groups of four hex digits of the SHA-256 of the text.</summary>
    Friend Function HashCode(ByVal text As String) As String
        Dim hash() As Byte
        Using sha As SHA256 = SHA256.Create()
            hash = sha.ComputeHash(Encoding.UTF8.GetBytes(text))
        End Using
        Dim hex As String = BitConverter.ToString(hash, 0, 8).Replace("-", "")
        Return String.Join("-", Enumerable.Range(0, 4).Select(Function(i) hex.Substring(i * 4, 4)))
    End Function
End Module
