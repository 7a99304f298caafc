''' <summary>
''' A stand-in for the licence server, which cannot be had. It answers every request the
''' program's LicenseClient makes (activation, deactivation, key validation, messages, update
''' check, server date) with a refusal: no licence, no message, no update.
''' Start: mono LicenseStandIn.exe [prefix], the prefix by default http://127.0.0.1:8765/.
''' </summary>
Friend Module LicenseStandIn
    Friend Const DefaultPrefix As String = "http://127.0.0.1:8765/"
    ' The reply to every request, in the JSON form LicenseClient reads (SetupOptions).
    Friend Const RefusalTitle As String = "refused"
    Private ReadOnly Refusal As String = "{""isAccepted"":false,""isVisible"":false,""title"":""" & RefusalTitle & """,""footer"":null}"

    Friend Sub Main(ByVal args As String())
        Dim prefix As String = If(args.Length > 0, args(0), DefaultPrefix)
        Start(prefix)
        Console.WriteLine("License stand-in refusing every request at " & prefix)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Listens at prefix on a background thread until the listener is stopped.</summary>
    Friend Function Start(ByVal prefix As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener)) With {.IsBackground = True}
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener)
        Do While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch
                Return
            End Try
            Try
                context.Request.InputStream.CopyTo(Stream.Null)
                Dim body() As Byte = Encoding.UTF8.GetBytes(Refusal)
                context.Response.ContentType = "application/json"
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            Catch
                ' A client that went away is no concern of the stand-in.
            End Try
        Loop
    End Sub
End Module
