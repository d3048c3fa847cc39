' Stand-ins for the outside servers that the plug-ins, crmLinks and AutoUpdate call; those servers are
' not in this repository. One console program under Mono answers them all on 127.0.0.1:
'   mono Services.exe <port> <folder>
' Each service has its own path (the last part of the address the client's setting names):
'   Mi.asmx                        the MI logging and mail service (MiService)
'   quotepersist.asmx, QuotePersist2.asmx, launchquote.asp   the Exchange quote services (ExchangeService)
'   /Elmelia/...                   the Elmelia quote service (ElmeliaService)
'   /dalrefen/...                  the card-payment gateway (CardGateway)
'   ta_sms.asmx                    the TextAnywhere SMS service (SmsService)
'   addresslist.pce, addresslookup.pce   the AFD postcode lookup (AddressLookup)
'   VEx.asmx                       the VEx valuation exchange (VExService)
'   webservices/Service1.asmx      the Brarator service of 012's client (BraratorService)
' Any other GET is the update site: the file of that path under <folder>/site, except the licence
' server's keys and setups (paths with /keys/ or /setups/), which are always refused.
' The services keep what they are sent in <folder> (see each service).
Imports System.IO
Imports System.Net

Module Main

    Private m_Folder As String
    Private m_Mi As SoapService
    Private m_QuotePersist As SoapService
    Private m_QuotePersist2 As SoapService
    Private m_Sms As SoapService
    Private m_VEx As SoapService
    Private m_Brarator As SoapService
    Private m_Exchange As ExchangeService
    Private m_Elmelia As ElmeliaService
    Private m_Gateway As CardGateway
    Private m_Addresses As AddressLookup

    Function Main(ByVal args As String()) As Integer
        Dim port As Integer
        If args.Length <> 2 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: Services.exe <port> <folder>")
            Return 2
        End If
        m_Folder = Path.GetFullPath(args(1))
        Directory.CreateDirectory(Path.Combine(m_Folder, "site"))

        m_Mi = New SoapService(New MiService(m_Folder), "http://tempuri.org/Central/MI")
        m_Exchange = New ExchangeService
        m_QuotePersist = New SoapService(New QuotePersist(m_Exchange), "http://exchange.co.uk/")
        m_QuotePersist2 = New SoapService(New QuotePersist2(m_Exchange), "http://exchange.co.uk/")
        m_Sms = New SoapService(New SmsService(m_Folder), "http://ws.textanywhere.net/TA_WS")
        m_VEx = New SoapService(New VExService(m_Folder), "http://tempuri.org/")
        m_Brarator = New SoapService(New BraratorService, "http://brarator.co.uk/webservices/")
        m_Elmelia = New ElmeliaService
        m_Gateway = New CardGateway
        m_Addresses = New AddressLookup(Path.Combine(m_Folder, "addresses.txt"))

        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Services ready on http://127.0.0.1:" & port & "/")
        ' Each request on its own thread: GetRepsonse asks this server again for the gateway.
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(context))
        End While
        Return 0
    End Function

    ''' <summary>
    ''' Hands the request to the service of its path.
    ''' </summary>
    Private Sub Serve(ByVal context As HttpListenerContext)
        Dim request As HttpListenerRequest = context.Request
        ' A backslash in an address (AutoUpdate joins its zip's address with one) is a slash.
        Dim address As String = Uri.UnescapeDataString(request.Url.AbsolutePath).Replace("\"c, "/"c)
        Dim name As String = address.Substring(address.LastIndexOf("/"c) + 1).ToLowerInvariant
        Console.WriteLine(Now.ToString("HH:mm:ss") & " " & request.HttpMethod & " " & address)
        Try
            If address.IndexOf("/keys/", StringComparison.OrdinalIgnoreCase) >= 0 OrElse address.IndexOf("/setups/", StringComparison.OrdinalIgnoreCase) >= 0 Then
                ' The licence server's keys and licensed setups: always refused.
                SendText(context, 403, "text/plain", "Refused: no licence is issued here")
            ElseIf address.StartsWith("/dalrefen/", StringComparison.OrdinalIgnoreCase) Then
                m_Gateway.Handle(context)
            ElseIf address.StartsWith("/elmelia/", StringComparison.OrdinalIgnoreCase) Then
                m_Elmelia.Handle(context)
            ElseIf name = "mi.asmx" AndAlso request.HttpMethod = "GET" Then
                SendText(context, 200, "text/plain", CType(m_Mi.Service, MiService).ListLog())
            ElseIf name = "mi.asmx" Then
                m_Mi.Handle(context)
            ElseIf name = "quotepersist.asmx" Then
                m_QuotePersist.Handle(context)
            ElseIf name = "quotepersist2.asmx" Then
                m_QuotePersist2.Handle(context)
            ElseIf name = "launchquote.asp" Then
                m_Exchange.HandlePortal(context)
            ElseIf name = "ta_sms.asmx" Then
                m_Sms.Handle(context)
            ElseIf name = "vex.asmx" Then
                m_VEx.Handle(context)
            ElseIf name = "service1.asmx" Then
                m_Brarator.Handle(context)
            ElseIf name = "addresslist.pce" Then
                SendText(context, 200, "text/xml", m_Addresses.List(request.QueryString("postcode")))
            ElseIf name = "addresslookup.pce" Then
                SendText(context, 200, "text/xml", m_Addresses.Lookup(request.QueryString("postkey")))
            ElseIf request.HttpMethod = "GET" Then
                SendFile(context, address)
            Else
                SendText(context, 404, "text/plain", "No service at " & address)
            End If
        Catch ex As Exception
            ' A caller that went away before its answer does not stop the server.
            Console.WriteLine(Now.ToString("HH:mm:ss") & " " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The update site: the file under &lt;folder&gt;/site at the path asked for (the version
    ''' manifest, the release zips), or 404.
    ''' </summary>
    Private Sub SendFile(ByVal context As HttpListenerContext, ByVal address As String)
        Dim site As String = Path.Combine(m_Folder, "site")
        Dim file As String = Path.GetFullPath(Path.Combine(site, address.TrimStart("/"c)))
        If Not file.StartsWith(site & Path.DirectorySeparatorChar) OrElse Not IO.File.Exists(file) Then
            SendText(context, 404, "text/plain", "Not found: " & address)
            Return
        End If
        Send(context, 200, "application/octet-stream", IO.File.ReadAllBytes(file))
    End Sub

    Public Sub SendText(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal contentType As String, ByVal text As String)
        Send(context, status, contentType & "; charset=utf-8", New Text.UTF8Encoding(False).GetBytes(text))
    End Sub

    Public Sub Send(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal contentType As String, ByVal body As Byte())
        context.Response.StatusCode = status
        context.Response.ContentType = contentType
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.OutputStream.Close()
    End Sub

    ''' <summary>
    ''' The request's body as text.
    ''' </summary>
    Public Function ReadBody(ByVal request As HttpListenerRequest) As String
        Using reader As New StreamReader(request.InputStream, If(request.ContentEncoding, Text.Encoding.UTF8))
            Return reader.ReadToEnd()
        End Using
    End Function

End Module
