' Calls a remote SOAP service over HTTP through QuotePersist, which offers six operations, each in
' a blocking form, a Begin/End pair and an event-based form, and maps the XML replies onto
' QuoteInfo, Quote and ZipFile objects. A caller creates QuotePersist, may change Url, and then
' calls an operation. Blocking and End calls return the first element of the reply array, cast to
' the declared type. Event-based calls go through a cached SendOrPostCallback per operation to a
' private handler. That handler wraps the base class's completion data in a per-operation
' EventArgs class, whose Result throws if the call failed or was cancelled. Url,
' UseDefaultCredentials and a private flag share state, so default credentials used for a local
' endpoint are not carried over to a remote one unless the caller set them explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace thekeywebService

    ''' <summary>
    ''' The binding name and namespace given here combine with each method's
    ''' SoapDocumentMethodAttribute to set the XML element namespaces and SOAP actions the
    ''' serializer writes. They must agree with the service's description for requests to match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="QuotePersistSoap", [Namespace]:="http://exchange.co.uk/")>  _
    Public Class QuotePersist
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each operation has one completion callback field like this one. The delegate is created
        ''' on the first event-based call and reused afterwards, so repeated calls don't create new
        ''' delegates.
        ''' </summary>
        Private ClientGetInsuranceQuoteInfoOperationCompleted As System.Threading.SendOrPostCallback

        Private ClientSentRequestToExchangeOperationCompleted As System.Threading.SendOrPostCallback

        Private ClientCheckResponseFromExchangeOperationCompleted As System.Threading.SendOrPostCallback

        Private PrintLocationOperationCompleted As System.Threading.SendOrPostCallback

        Private PersistXMLQuoteOperationCompleted As System.Threading.SendOrPostCallback

        Private PersistQuoteOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Becomes True once credentials are chosen on purpose, either by the caller through the
        ''' shadowed setter or by the constructor for a non-local endpoint. While it is True, the
        ''' Url setter never clears UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The endpoint comes from the application settings. To target another service, set Url
        ''' after construction, which also applies the credential rule.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = Global.My.MySettings.Default.thekeywebService_QuotePersist
            ' When Me.Url is set above, MyBase.Url is still Nothing, so the setter's condition
            ' fails and nothing is cleared. The check here uses the configured endpoint. For an
            ' endpoint that is not local, the flag becomes True and later Url changes leave
            ' credentials alone.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the flag to True. The next
                ' line must therefore come after it, so the choice is recorded as automatic rather
                ' than explicit.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' This is Shadows, not Overrides, so the credential rule applies only when Url is set
        ''' through a QuotePersist-typed reference. Code holding the object as
        ''' SoapHttpClientProtocol sets the base Url directly and bypasses this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so this automatic change does not mark the setting as
                    ' explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check, so the test above compares the old endpoint with the
                ' new one.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadowed like Url. Any assignment through this class counts as an explicit choice, even
        ''' one that sets the same value again.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Only the constructor ever sets this flag back to False. After any explicit
                ' assignment, the Url setter leaves credentials alone for the rest of the object's
                ' life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when the matching Async call completes, through the synchronization context
        ''' captured when the call started. Handlers should check e.Error and e.Cancelled before
        ''' reading e.Result, which throws in either case.
        ''' </summary>
        Public Event ClientGetInsuranceQuoteInfoCompleted As ClientGetInsuranceQuoteInfoCompletedEventHandler

        Public Event ClientSentRequestToExchangeCompleted As ClientSentRequestToExchangeCompletedEventHandler

        Public Event ClientCheckResponseFromExchangeCompleted As ClientCheckResponseFromExchangeCompletedEventHandler

        Public Event PrintLocationCompleted As PrintLocationCompletedEventHandler

        Public Event PersistXMLQuoteCompleted As PersistXMLQuoteCompletedEventHandler

        Public Event PersistQuoteCompleted As PersistQuoteCompletedEventHandler

        ''' <summary>
        ''' The SOAP action and the wrapped literal style fix the request element's name and
        ''' namespace. The string passed to Invoke must equal this method's name, because the base
        ''' class finds the method and its attributes by that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/ClientGetInsuranceQuoteInfo", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientGetInsuranceQuoteInfo(ByVal SessionName As String) As QuoteInfo
            ' Blocks until the reply arrives. A SOAP fault from the service is raised here as a
            ' SoapException, and HTTP or network failures as a WebException.
            Dim results() As Object = Me.Invoke("ClientGetInsuranceQuoteInfo", New Object() {SessionName})
            ' In the reply array, index 0 holds the deserialized return value. No ByRef parameters
            ' exist, so there is nothing else to read.
            Return CType(results(0),QuoteInfo)
        End Function

        ''' <summary>
        ''' Starts the call without blocking. The callback runs when the reply arrives, and
        ''' asyncState comes back through the IAsyncResult. Pair each Begin with one call to
        ''' EndClientGetInsuranceQuoteInfo on the same result.
        ''' </summary>
        Public Function BeginClientGetInsuranceQuoteInfo(ByVal SessionName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientGetInsuranceQuoteInfo", New Object() {SessionName}, callback, asyncState)
        End Function

        Public Function EndClientGetInsuranceQuoteInfo(ByVal asyncResult As System.IAsyncResult) As QuoteInfo
            ' Waits if the call is still running. Any error from the request is thrown here rather
            ' than in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),QuoteInfo)
        End Function

        ''' <summary>
        ''' Shorthand that passes Nothing as userState. Use the other overload when several calls
        ''' are in flight and the completed handler must tell them apart.
        ''' </summary>
        Public Overloads Sub ClientGetInsuranceQuoteInfoAsync(ByVal SessionName As String)
            Me.ClientGetInsuranceQuoteInfoAsync(SessionName, Nothing)
        End Sub

        Public Overloads Sub ClientGetInsuranceQuoteInfoAsync(ByVal SessionName As String, ByVal userState As Object)
            ' The delegate is created once per instance and kept in the field for later calls.
            If (Me.ClientGetInsuranceQuoteInfoOperationCompleted Is Nothing) Then
                Me.ClientGetInsuranceQuoteInfoOperationCompleted = AddressOf Me.OnClientGetInsuranceQuoteInfoOperationCompleted
            End If
            ' Returns at once. The outcome reaches the handler below, and the argument array must
            ' list values in the same order as the method's parameters.
            Me.InvokeAsync("ClientGetInsuranceQuoteInfo", New Object() {SessionName}, Me.ClientGetInsuranceQuoteInfoOperationCompleted, userState)
        End Sub

        Private Sub OnClientGetInsuranceQuoteInfoOperationCompleted(ByVal arg As Object)
            ' The cast and allocation are skipped when no handler is attached to the event.
            If (Not (Me.ClientGetInsuranceQuoteInfoCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs carrying the results,
                ' the error, the cancellation flag and userState. This cast unpacks them into the
                ' typed event arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientGetInsuranceQuoteInfoCompleted(Me, New ClientGetInsuranceQuoteInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same wrapped literal style as the other operations. IsInTestMode is written as
        ''' an XML boolean, and the Integer reply is read from results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/ClientSentRequestToExchange", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientSentRequestToExchange(ByVal SessionName As String, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String) As Integer
            ' The serializer maps these values by position. Their order must stay SessionName,
            ' Message, UserName, IsInTestMode, LocationRef, matching the parameter list.
            Dim results() As Object = Me.Invoke("ClientSentRequestToExchange", New Object() {SessionName, Message, UserName, IsInTestMode, LocationRef})
            ' Unboxes the reply. An Integer cannot be Nothing, so the caller always gets a number
            ' back when no exception is thrown.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Takes the same five request values as the blocking form, in the same order, plus the
        ''' callback and state arguments of the Begin/End pattern.
        ''' </summary>
        Public Function BeginClientSentRequestToExchange(ByVal SessionName As String, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientSentRequestToExchange", New Object() {SessionName, Message, UserName, IsInTestMode, LocationRef}, callback, asyncState)
        End Function

        Public Function EndClientSentRequestToExchange(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Rethrows any request failure here. The Integer is unboxed only after a successful
            ' reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub ClientSentRequestToExchangeAsync(ByVal SessionName As String, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String)
            Me.ClientSentRequestToExchangeAsync(SessionName, Message, UserName, IsInTestMode, LocationRef, Nothing)
        End Sub

        ''' <summary>
        ''' The event-based form follows the same pattern as ClientGetInsuranceQuoteInfoAsync. A
        ''' second call made before the first completes reuses the same callback, so userState is
        ''' how handlers tell the calls apart.
        ''' </summary>
        Public Overloads Sub ClientSentRequestToExchangeAsync(ByVal SessionName As String, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String, ByVal userState As Object)
            If (Me.ClientSentRequestToExchangeOperationCompleted Is Nothing) Then
                Me.ClientSentRequestToExchangeOperationCompleted = AddressOf Me.OnClientSentRequestToExchangeOperationCompleted
            End If
            Me.InvokeAsync("ClientSentRequestToExchange", New Object() {SessionName, Message, UserName, IsInTestMode, LocationRef}, Me.ClientSentRequestToExchangeOperationCompleted, userState)
        End Sub

        Private Sub OnClientSentRequestToExchangeOperationCompleted(ByVal arg As Object)
            ' Same guard as the other completion handlers: with no subscriber, no event args are
            ' built.
            If (Not (Me.ClientSentRequestToExchangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientSentRequestToExchangeCompleted(Me, New ClientSentRequestToExchangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends only SessionName, the same parameter name ClientSentRequestToExchange sends first.
        ''' Under wrapped style, both requests therefore carry a SessionName element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/ClientCheckResponseFromExchange", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientCheckResponseFromExchange(ByVal SessionName As String) As Integer
            ' The single argument becomes the only child element of the wrapped request.
            Dim results() As Object = Me.Invoke("ClientCheckResponseFromExchange", New Object() {SessionName})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginClientCheckResponseFromExchange(ByVal SessionName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientCheckResponseFromExchange", New Object() {SessionName}, callback, asyncState)
        End Function

        Public Function EndClientCheckResponseFromExchange(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, as the other one-argument Async overloads do.
        ''' </summary>
        Public Overloads Sub ClientCheckResponseFromExchangeAsync(ByVal SessionName As String)
            Me.ClientCheckResponseFromExchangeAsync(SessionName, Nothing)
        End Sub

        Public Overloads Sub ClientCheckResponseFromExchangeAsync(ByVal SessionName As String, ByVal userState As Object)
            If (Me.ClientCheckResponseFromExchangeOperationCompleted Is Nothing) Then
                Me.ClientCheckResponseFromExchangeOperationCompleted = AddressOf Me.OnClientCheckResponseFromExchangeOperationCompleted
            End If
            ' Reply handling follows the same path as the other operations: the cached callback,
            ' the handler below, then the event.
            Me.InvokeAsync("ClientCheckResponseFromExchange", New Object() {SessionName}, Me.ClientCheckResponseFromExchangeOperationCompleted, userState)
        End Sub

        Private Sub OnClientCheckResponseFromExchangeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClientCheckResponseFromExchangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientCheckResponseFromExchangeCompleted(Me, New ClientCheckResponseFromExchangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' One string in and one string out. Under wrapped style, the parameter name alertMsg
        ''' becomes the request element's name, so renaming it changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/PrintLocation", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrintLocation(ByVal alertMsg As String) As String
            Dim results() As Object = Me.Invoke("PrintLocation", New Object() {alertMsg})
            Return CType(results(0),String)
        End Function

        Public Function BeginPrintLocation(ByVal alertMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PrintLocation", New Object() {alertMsg}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the reply string as deserialized. A missing or nil element can leave it as
        ''' Nothing.
        ''' </summary>
        Public Function EndPrintLocation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub PrintLocationAsync(ByVal alertMsg As String)
            Me.PrintLocationAsync(alertMsg, Nothing)
        End Sub

        Public Overloads Sub PrintLocationAsync(ByVal alertMsg As String, ByVal userState As Object)
            If (Me.PrintLocationOperationCompleted Is Nothing) Then
                Me.PrintLocationOperationCompleted = AddressOf Me.OnPrintLocationOperationCompleted
            End If
            ' The request element and the result handling match the blocking PrintLocation. Only
            ' the delivery path differs.
            Me.InvokeAsync("PrintLocation", New Object() {alertMsg}, Me.PrintLocationOperationCompleted, userState)
        End Sub

        Private Sub OnPrintLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.PrintLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrintLocationCompleted(Me, New PrintLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same parameter name alertMsg as PrintLocation but a different SOAP action and
        ''' method name, so the two calls go to different service operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/PersistXMLQuote", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersistXMLQuote(ByVal alertMsg As String) As String
            Dim results() As Object = Me.Invoke("PersistXMLQuote", New Object() {alertMsg})
            Return CType(results(0),String)
        End Function

        Public Function BeginPersistXMLQuote(ByVal alertMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PersistXMLQuote", New Object() {alertMsg}, callback, asyncState)
        End Function

        Public Function EndPersistXMLQuote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub PersistXMLQuoteAsync(ByVal alertMsg As String)
            Me.PersistXMLQuoteAsync(alertMsg, Nothing)
        End Sub

        Public Overloads Sub PersistXMLQuoteAsync(ByVal alertMsg As String, ByVal userState As Object)
            If (Me.PersistXMLQuoteOperationCompleted Is Nothing) Then
                Me.PersistXMLQuoteOperationCompleted = AddressOf Me.OnPersistXMLQuoteOperationCompleted
            End If
            ' Uses its own callback field and handler, so completions of PrintLocationAsync and
            ' PersistXMLQuoteAsync never raise each other's events.
            Me.InvokeAsync("PersistXMLQuote", New Object() {alertMsg}, Me.PersistXMLQuoteOperationCompleted, userState)
        End Sub

        Private Sub OnPersistXMLQuoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersistXMLQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PersistXMLQuoteCompleted(Me, New PersistXMLQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The parameter name origoMsg becomes the request element's name under wrapped style, so
        ''' renaming it changes the XML on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/PersistQuote", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersistQuote(ByVal origoMsg As String) As String
            Dim results() As Object = Me.Invoke("PersistQuote", New Object() {origoMsg})
            Return CType(results(0),String)
        End Function

        Public Function BeginPersistQuote(ByVal origoMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PersistQuote", New Object() {origoMsg}, callback, asyncState)
        End Function

        Public Function EndPersistQuote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub PersistQuoteAsync(ByVal origoMsg As String)
            Me.PersistQuoteAsync(origoMsg, Nothing)
        End Sub

        Public Overloads Sub PersistQuoteAsync(ByVal origoMsg As String, ByVal userState As Object)
            If (Me.PersistQuoteOperationCompleted Is Nothing) Then
                Me.PersistQuoteOperationCompleted = AddressOf Me.OnPersistQuoteOperationCompleted
            End If
            ' Follows the same asynchronous path as the other operations, keyed by the method name
            ' PersistQuote.
            Me.InvokeAsync("PersistQuote", New Object() {origoMsg}, Me.PersistQuoteOperationCompleted, userState)
        End Sub

        Private Sub OnPersistQuoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersistQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PersistQuoteCompleted(Me, New PersistQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels a pending event-based call started with this userState. Its completed event is
        ''' still raised with Cancelled set, so reading Result in the handler then throws. Blocking
        ''' calls and Begin/End calls are not tracked by userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats an endpoint as local only when its host is localhost, in any letter case, and its
        ''' port is 1024 or higher. Nothing gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException.
            ' That exception passes out of the Url setter and the class constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' The reply type of ClientGetInsuranceQuoteInfo. XmlSerializer fills it through the implicit
    ''' parameterless constructor and the public properties, so both must remain public and
    ''' writable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://exchange.co.uk/")>  _
    Public Class QuoteInfo

        ''' <summary>
        ''' The same ZipFile type is used here and inside each Quote, so files can appear both at
        ''' the top level and per quote.
        ''' </summary>
        Private filesField() As ZipFile

        Private quotesField() As Quote

        ''' <summary>
        ''' Returns the stored array itself, so changes to its elements are seen by every holder of
        ''' this QuoteInfo.
        ''' </summary>
        Public Property Files() As ZipFile()
            Get
                Return Me.filesField
            End Get
            Set
                Me.filesField = value
            End Set
        End Property

        Public Property Quotes() As Quote()
            Get
                Return Me.quotesField
            End Get
            Set
                Me.quotesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one file: a download URL string, a file name, a description, a creation time and,
    ''' optionally, its contents as bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://exchange.co.uk/")>  _
    Public Class ZipFile

        Private downLoadUrlField As String

        Private fileNameField As String

        Private descriptionField As String

        ''' <summary>
        ''' Date is a value type, so an element missing from the XML leaves the default Date value
        ''' rather than Nothing.
        ''' </summary>
        Private dateCreatedField As Date

        Private zipFileBytesField() As Byte

        Public Property DownLoadUrl() As String
            Get
                Return Me.downLoadUrlField
            End Get
            Set
                Me.downLoadUrlField = value
            End Set
        End Property

        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Return Me.dateCreatedField
            End Get
            Set
                Me.dateCreatedField = value
            End Set
        End Property

        ''' <summary>
        ''' The base64Binary data type makes the serializer write the bytes as base64 text. That
        ''' text is about four thirds the size of the raw bytes, which grows the message for large
        ''' files.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property ZipFileBytes() As Byte()
            Get
                Return Me.zipFileBytesField
            End Get
            Set
                Me.zipFileBytesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One quote, pairing its own list of files with client data kept as untyped XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3053"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://exchange.co.uk/")>  _
    Public Class Quote

        Private filesField() As ZipFile

        ''' <summary>
        ''' Kept as a raw XmlNode, so the serializer does not map its content to a typed class.
        ''' Callers read it with the System.Xml APIs.
        ''' </summary>
        Private clientInfoField As System.Xml.XmlNode

        Public Property Files() As ZipFile()
            Get
                Return Me.filesField
            End Get
            Set
                Me.filesField = value
            End Set
        End Property

        Public Property ClientInfo() As System.Xml.XmlNode
            Get
                Return Me.clientInfoField
            End Get
            Set
                Me.clientInfoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of ClientGetInsuranceQuoteInfoAsync. Its constructor is Friend, so only
    ''' code in this assembly, here the completion handler, creates it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientGetInsuranceQuoteInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The raw reply array taken from InvokeCompletedEventArgs. Index 0 holds the return value
        ''' when the call succeeded.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As QuoteInfo
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, and an
                ' InvalidOperationException if it was cancelled. The results are read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),QuoteInfo)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as ClientGetInsuranceQuoteInfoCompletedEventArgs, but Result is an Integer,
    ''' unboxed from the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientSentRequestToExchangeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only when the check above did not throw. An Integer result cannot be
                ' Nothing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of ClientCheckResponseFromExchangeAsync, with the same error and cancellation checks
    ''' before the Integer is unboxed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ClientCheckResponseFromExchangeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of PrintLocationAsync. Result is the reply string, which can be Nothing if the reply
    ''' element was empty or nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PrintLocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of PersistXMLQuoteAsync, shaped like PrintLocationCompletedEventArgs with a String
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PersistXMLQuoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of PersistQuoteAsync. Reading Result follows the same rule as the other classes:
    ''' check Error and Cancelled first, or the getter throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PersistQuoteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
