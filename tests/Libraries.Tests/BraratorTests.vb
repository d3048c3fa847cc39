Imports System.IO
Imports System.Net
Imports System.Threading
Imports GalnoRix.Integration.Brarator.WSBrarator

Public Class BraratorTests

    ''' <summary>
    ''' The Brarator client's job: an operation goes out as the service's SOAP request and its
    ''' reply comes back typed, here through the asynchronous call and its Completed event.
    ''' </summary>
    <Fact>
    Public Sub GetIndividualAsyncReturnsTheServicesReply()
        Dim port As Integer
        ' Binding to port 0 lets the operating system choose a free port. The listener is stopped
        ' at once so HttpListener can take the same port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        ' Both are written on the server thread and read only after WaitOne. The Completed event
        ' can fire only after the reply, which is sent after they are set.
        Dim soapAction As String = Nothing
        Dim requestBody As String = Nothing
        Dim server As New Thread(
            Sub()
                ' GetContext blocks until one request arrives, so this thread serves exactly one
                ' call and then ends.
                Dim context = listener.GetContext()
                soapAction = context.Request.Headers("SOAPAction")
                requestBody = New StreamReader(context.Request.InputStream).ReadToEnd()
                ' A hand-written SOAP envelope in the service's namespace, so the client can read
                ' it into GetIndividualResult with ID 42 and surname Smith.
                Dim reply = Text.Encoding.UTF8.GetBytes(
                    "<?xml version=""1.0"" encoding=""utf-8""?>" &
                    "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                    "<GetIndividualResponse xmlns=""http://brarator.co.uk/webservices/""><GetIndividualResult>" &
                    "<LogonTokenAccepted>true</LogonTokenAccepted><Success>true</Success><ID>42</ID>" &
                    "<Username>asmith</Username><Surname>Smith</Surname>" &
                    "</GetIndividualResult></GetIndividualResponse></soap:Body></soap:Envelope>")
                context.Response.ContentType = "text/xml; charset=utf-8"
                context.Response.OutputStream.Write(reply, 0, reply.Length)
                context.Response.Close()
            End Sub)
        server.Start()

        Dim client As New Service1()
        client.Url = "http://127.0.0.1:" & port & "/webservices/Service1.asmx"
        Dim completed As New ManualResetEvent(False)
        Dim args As GetIndividualCompletedEventArgs = Nothing
        AddHandler client.GetIndividualCompleted,
            Sub(sender, e)
                args = e
                completed.Set()
            End Sub
        client.GetIndividualAsync("token-1")
        Dim done = completed.WaitOne(30000)
        listener.Close()

        Assert.True(done)
        Assert.Null(args.Error)
        Assert.Equal(42, args.Result.ID)
        Assert.Equal("Smith", args.Result.Surname)
        Assert.True(args.Result.LogonTokenAccepted)
        ' SOAP 1.1 sends the action URI in double quotes inside the SOAPAction header.
        Assert.Equal("""http://brarator.co.uk/webservices/GetIndividual""", soapAction)
        ' The token given to GetIndividualAsync must appear in the request body as its LogonToken
        ' element.
        Assert.Contains("<LogonToken>token-1</LogonToken>", requestBody)
    End Sub

End Class
