Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.Json
Imports App
Imports App.Text

Namespace Global
''' <summary>
''' The HTTP client of the licence server. The server's base address is the environment
''' variable StringTable.LicenseServerVariable, else StringTable.LicenseServerDefault (this
''' machine). Requests are JSON POSTs; every failure ends in a reply, never an exception.
''' </summary>
Friend Module LicenseClient
    ' A request that gets no answer within this time counts as the server being unreachable.
    Friend TimeoutMilliseconds As Integer = 10000
    ' How far the server's clock was ahead of this one at the last reply that gave its date.
    Friend ServerClockOffset As TimeSpan = TimeSpan.Zero

    Private NotInheritable Class LicenseRequest
        Public Property Product As String
        Public Property Version As String
        Public Property LicenseKey As String
        Public Property MachineId As String
    End Class

    Friend Function GetServerAddress() As String
        Dim address As String = Environment.GetEnvironmentVariable(StringTable.LicenseServerVariable())
        If String.IsNullOrWhiteSpace(address) Then address = StringTable.LicenseServerDefault()
        address = address.Trim()
        Return If(address.EndsWith("/"), address, address & "/")
    End Function

    ''' <summary>
    ''' The date of this build: a licence covers this version when its updates run at least
    ''' until this date.
    ''' </summary>
    Friend ReadOnly Property ExpiryDate As DateTime
        Get
            Return File.GetLastWriteTime(GetType(SetupOptions).Assembly.Location).Date
        End Get
    End Property

    Friend Function ActivateAsync(ByVal key As String, ByVal machineId As String) As Task(Of App.SetupOptions)
        Return PostAsync(StringTable.ActivatePath(), key, machineId)
    End Function

    Friend Function DeactivateAsync(ByVal key As String, ByVal machineId As String) As Task(Of App.SetupOptions)
        Return PostAsync(StringTable.DeactivatePath(), key, machineId)
    End Function

    Friend Function PostAsync(ByVal path As String, ByVal key As String, ByVal machineId As String) As Task(Of App.SetupOptions)
        Return Task.Run(Function() Post(path, key, machineId))
    End Function

    ''' <summary>Nothing when there is no update or the server cannot be asked.</summary>
    Friend Function GetUpdateAsync(ByVal key As String, ByVal machineId As String) As Task(Of App.UpdateInfo)
        Return Task.Run(Function()
                            Try
                                Dim info As UpdateInfo = JsonSerializer.Deserialize(Of UpdateInfo)(Send(StringTable.UpdatePath(), key, machineId), LicenseFile.JsonOptions)
                                Return If(info Is Nothing OrElse String.IsNullOrWhiteSpace(info.Version), Nothing, info)
                            Catch
                                Return Nothing
                            End Try
                        End Function)
    End Function

    Private Function Post(ByVal path As String, ByVal key As String, ByVal machineId As String) As App.SetupOptions
        Dim text As String
        Try
            text = Send(path, key, machineId)
        Catch
            ' No answer (refused connection, timeout, bad address): the offline way is offered.
            Return New SetupOptions With {.IsVisible = True, .Title = StringTable.ServerUnreachableCode()}
        End Try
        Try
            Dim reply As SetupOptions = JsonSerializer.Deserialize(Of SetupOptions)(text, LicenseFile.JsonOptions)
            If reply IsNot Nothing Then Return reply
        Catch
        End Try
        ' An answer that is no reply counts as a refusal.
        Return New SetupOptions()
    End Function

    ' Returns the body of the server's answer, also of an HTTP error; throws when there is none.
    Private Function Send(ByVal path As String, ByVal key As String, ByVal machineId As String) As String
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create(GetServerAddress() & path), HttpWebRequest)
        request.Method = WebRequestMethods.Http.Post
        request.ContentType = StringTable.LicenseJsonContentType()
        request.Timeout = TimeoutMilliseconds
        request.ReadWriteTimeout = TimeoutMilliseconds
        Dim body() As Byte = JsonSerializer.SerializeToUtf8Bytes(New LicenseRequest With {.Product = StringTable.CachedString1122(), .Version = AppInfo.GetVersionText(), .LicenseKey = key, .MachineId = machineId}, LicenseFile.JsonOptions)
        request.ContentLength = body.Length
        Using stream As Stream = request.GetRequestStream()
            stream.Write(body, 0, body.Length)
        End Using
        Dim response As WebResponse
        Try
            response = request.GetResponse()
        Catch ex As WebException When ex.Response IsNot Nothing
            response = ex.Response
        End Try
        Using response
            Dim serverTime As DateTime
            If DateTime.TryParse(response.Headers(HttpResponseHeader.Date), CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, serverTime) Then ServerClockOffset = serverTime - DateTime.UtcNow
            Using reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function

    Friend Function GetErrorMessage(ByVal result As App.SetupOptions) As String
        If result Is Nothing OrElse result.Title = StringTable.ServerUnreachableCode() Then
            Return Translation.Translate(StringTable.ServerUnreachableMessage()) & Environment.NewLine & GetServerAddress()
        End If
        Dim message As String = Translation.Translate(StringTable.ServerRefusedMessage())
        If Not String.IsNullOrWhiteSpace(result.Title) Then message &= Environment.NewLine & result.Title
        Return message
    End Function

    Friend Function GetOfflineHelp() As String
        Return Translation.Translate(StringTable.GetOfflineHelpText())
    End Function

    ' The vendor's pages, as addresses on the licence server.
    Friend Function GetPrimaryMessage() As String
        Return GetServerAddress() & StringTable.PrimaryPath()
    End Function

    Friend Function GetSecondaryMessage() As String
        Return GetServerAddress() & StringTable.SecondaryPath()
    End Function

    Friend Function GetPlaceholderMessage() As String
        Return GetServerAddress() & StringTable.PlaceholderPath()
    End Function
End Module
End Namespace
