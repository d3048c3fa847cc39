' Acts as a SOAP client for a remote quote service, offering each remote operation in three forms:
' a blocking call, a Begin/End pair built on IAsyncResult, and an event-based Async form that
' raises a Completed event. All three forms pass the arguments to the base protocol as an object
' array keyed by operation name, and read the single reply value from index 0 of the returned
' array. Url and UseDefaultCredentials shadow the base properties so that a private flag records
' whether credentials were chosen by the caller. When the endpoint moves from localhost to a
' remote host, default credentials are cleared only if they were not chosen that way.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Quotepersist2
    
    ''' <summary>
    ''' Inherits the HTTP transport, SOAP serialization and async plumbing from
    ''' SoapHttpClientProtocol. The binding attribute gives the namespace that every operation's
    ''' SoapDocumentMethod attribute repeats for its request and response elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="QuotePersist2Soap", [Namespace]:="http://exchange.co.uk/")>  _
    Public Class QuotePersist2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds one cached delegate per operation, created on the first Async call and reused
        ''' afterwards. Each delegate points at the private handler that turns the raw
        ''' InvokeCompletedEventArgs into the typed Completed event.
        ''' </summary>
        Private ClientGetInsuranceQuoteInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DataSentToExchangeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PrintLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersistXMLQuoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PersistQuoteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTheWholeStoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LastErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once a caller assigns UseDefaultCredentials, or at construction when the
        ''' starting endpoint is not localhost. While it is False, the Url setter may turn default
        ''' credentials off when the client is pointed away from localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Every instance starts at the endpoint in the application settings; assign Url
            ' afterwards to target another server.
            Me.Url = Global.My.MySettings.Default.GalnoRix_Integration_Exchange2_Quotepersist2_QuotePersist2
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above, because the shadowed UseDefaultCredentials
                ' setter sets the flag to True. Resetting it here keeps the choice automatic, so
                ' the Url setter can still undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start counts as an explicit choice, so no later Url assignment on
                ' this instance changes UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url only to add the credential reset. Code holding this object through
        ''' a base-class reference calls the base property and skips that reset.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through the shadowed setter would mark the choice as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through this type is remembered
        ''' as the caller's own decision.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter leaves credentials unchanged whatever endpoint is
                ' assigned.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ClientGetInsuranceQuoteInfoCompleted As ClientGetInsuranceQuoteInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event DataSentToExchangeCompleted As DataSentToExchangeCompletedEventHandler
        
        '''<remarks/>
        Public Event HasSessionCompleted As HasSessionCompletedEventHandler
        
        '''<remarks/>
        Public Event PrintLocationCompleted As PrintLocationCompletedEventHandler
        
        '''<remarks/>
        Public Event PersistXMLQuoteCompleted As PersistXMLQuoteCompletedEventHandler
        
        '''<remarks/>
        Public Event PersistQuoteCompleted As PersistQuoteCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTheWholeStoryCompleted As GetTheWholeStoryCompletedEventHandler
        
        '''<remarks/>
        Public Event LastErrorCompleted As LastErrorCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/ClientGetInsuranceQuoteInfo", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientGetInsuranceQuoteInfo(ByVal SessionName As System.Guid) As QuoteInfo
            ' Invoke finds the operation by the name of the method carrying the SoapDocumentMethod
            ' attribute and blocks until the reply or a SOAP fault arrives; a fault surfaces here
            ' as an exception. The object array must list the arguments in that method's parameter
            ' order.
            Dim results() As Object = Me.Invoke("ClientGetInsuranceQuoteInfo", New Object() {SessionName})
            ' The wrapped response yields one return value at index 0. With Option Strict Off,
            ' CType converts it to the declared return type.
            Return CType(results(0),QuoteInfo)
        End Function
        
        '''<remarks/>
        Public Function BeginClientGetInsuranceQuoteInfo(ByVal SessionName As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the request
            ' finishes, and asyncState comes back through the returned IAsyncResult.
            Return Me.BeginInvoke("ClientGetInsuranceQuoteInfo", New Object() {SessionName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndClientGetInsuranceQuoteInfo(ByVal asyncResult As System.IAsyncResult) As QuoteInfo
            ' Must receive the IAsyncResult from the matching Begin call. EndInvoke waits if the
            ' reply has not yet arrived, and a failed request throws here rather than in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),QuoteInfo)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClientGetInsuranceQuoteInfoAsync(ByVal SessionName As System.Guid)
            ' Forwards to the overload below with no user state, so the Completed event reports
            ' UserState as Nothing.
            Me.ClientGetInsuranceQuoteInfoAsync(SessionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ClientGetInsuranceQuoteInfoAsync(ByVal SessionName As System.Guid, ByVal userState As Object)
            ' The delegate is built once per instance and then reused by every later
            ' ClientGetInsuranceQuoteInfoAsync call.
            If (Me.ClientGetInsuranceQuoteInfoOperationCompleted Is Nothing) Then
                Me.ClientGetInsuranceQuoteInfoOperationCompleted = AddressOf Me.OnClientGetInsuranceQuoteInfoOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the cached delegate is posted
            ' through the synchronization context captured for this call, so handlers run on the
            ' caller's context, such as a UI thread, when one exists.
            Me.InvokeAsync("ClientGetInsuranceQuoteInfo", New Object() {SessionName}, Me.ClientGetInsuranceQuoteInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnClientGetInsuranceQuoteInfoOperationCompleted(ByVal arg As Object)
            ' ClientGetInsuranceQuoteInfoCompletedEvent is the hidden field Visual Basic declares
            ' for the event. Checking it skips building event arguments when no handler is
            ' attached, so an unobserved result or error goes nowhere.
            If (Not (Me.ClientGetInsuranceQuoteInfoCompletedEvent) Is Nothing) Then
                ' The value posted back by InvokeAsync is an InvokeCompletedEventArgs. Its
                ' Results, Error, Cancelled and UserState are handed to the typed arguments
                ' unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClientGetInsuranceQuoteInfoCompleted(Me, New ClientGetInsuranceQuoteInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/DataSentToExchange", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataSentToExchange(ByVal SessionName As System.Guid, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String) As Integer
            ' Values are serialized by position under the declared parameter names. The array must
            ' keep the order SessionName, Message, UserName, IsInTestMode, LocationRef, or two
            ' strings would silently trade places.
            Dim results() As Object = Me.Invoke("DataSentToExchange", New Object() {SessionName, Message, UserName, IsInTestMode, LocationRef})
            ' If results(0) is Nothing, CType to Integer yields 0 rather than throwing, so an
            ' empty reply reads as zero.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginDataSentToExchange(ByVal SessionName As System.Guid, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form repeats the argument array, so any parameter change must be made
            ' here, in the blocking method and in both Async overloads alike.
            Return Me.BeginInvoke("DataSentToExchange", New Object() {SessionName, Message, UserName, IsInTestMode, LocationRef}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDataSentToExchange(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Nothing-to-zero conversion as the blocking form.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DataSentToExchangeAsync(ByVal SessionName As System.Guid, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String)
            Me.DataSentToExchangeAsync(SessionName, Message, UserName, IsInTestMode, LocationRef, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DataSentToExchangeAsync(ByVal SessionName As System.Guid, ByVal Message As String, ByVal UserName As String, ByVal IsInTestMode As Boolean, ByVal LocationRef As String, ByVal userState As Object)
            ' Lazily binds the handler that raises DataSentToExchangeCompleted; the binding is
            ' kept for later calls.
            If (Me.DataSentToExchangeOperationCompleted Is Nothing) Then
                Me.DataSentToExchangeOperationCompleted = AddressOf Me.OnDataSentToExchangeOperationCompleted
            End If
            Me.InvokeAsync("DataSentToExchange", New Object() {SessionName, Message, UserName, IsInTestMode, LocationRef}, Me.DataSentToExchangeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDataSentToExchangeOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply, including any error, is not surfaced anywhere.
            If (Not (Me.DataSentToExchangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataSentToExchangeCompleted(Me, New DataSentToExchangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/HasSession", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HasSession(ByVal SessionName As System.Guid) As Boolean
            Dim results() As Object = Me.Invoke("HasSession", New Object() {SessionName})
            ' CType turns a Nothing value into False, so a reply without a value reads as no
            ' session.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginHasSession(ByVal SessionName As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HasSession", New Object() {SessionName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasSession(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Ends the call started by BeginHasSession and applies the same Boolean conversion.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasSessionAsync(ByVal SessionName As System.Guid)
            Me.HasSessionAsync(SessionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasSessionAsync(ByVal SessionName As System.Guid, ByVal userState As Object)
            ' The handler delegate is created once and shared by every HasSessionAsync call on
            ' this instance.
            If (Me.HasSessionOperationCompleted Is Nothing) Then
                Me.HasSessionOperationCompleted = AddressOf Me.OnHasSessionOperationCompleted
            End If
            Me.InvokeAsync("HasSession", New Object() {SessionName}, Me.HasSessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasSessionOperationCompleted(ByVal arg As Object)
            ' Typed arguments are built only when a HasSessionCompleted handler exists.
            If (Not (Me.HasSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HasSessionCompleted(Me, New HasSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/PrintLocation", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrintLocation(ByVal alertMsg As String) As String
            ' A string reply passes through CType unchanged, and a Nothing reply stays Nothing.
            Dim results() As Object = Me.Invoke("PrintLocation", New Object() {alertMsg})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPrintLocation(ByVal alertMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PrintLocation", New Object() {alertMsg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPrintLocation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PrintLocationAsync(ByVal alertMsg As String)
            Me.PrintLocationAsync(alertMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PrintLocationAsync(ByVal alertMsg As String, ByVal userState As Object)
            If (Me.PrintLocationOperationCompleted Is Nothing) Then
                Me.PrintLocationOperationCompleted = AddressOf Me.OnPrintLocationOperationCompleted
            End If
            ' Each InvokeAsync call starts a separate request, and the Completed event fires once
            ' per call. When several calls overlap, userState is the value that tells them apart
            ' in the handler.
            Me.InvokeAsync("PrintLocation", New Object() {alertMsg}, Me.PrintLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrintLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.PrintLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrintLocationCompleted(Me, New PrintLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/PersistXMLQuote", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersistXMLQuote(ByVal alertMsg As String) As String
            ' PersistXMLQuote has the same signature as PrintLocation. Only the operation name and
            ' its SOAPAction differ, so this name string decides which server operation runs.
            Dim results() As Object = Me.Invoke("PersistXMLQuote", New Object() {alertMsg})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPersistXMLQuote(ByVal alertMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PersistXMLQuote", New Object() {alertMsg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPersistXMLQuote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PersistXMLQuoteAsync(ByVal alertMsg As String)
            Me.PersistXMLQuoteAsync(alertMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PersistXMLQuoteAsync(ByVal alertMsg As String, ByVal userState As Object)
            If (Me.PersistXMLQuoteOperationCompleted Is Nothing) Then
                Me.PersistXMLQuoteOperationCompleted = AddressOf Me.OnPersistXMLQuoteOperationCompleted
            End If
            ' Shares the pattern of the other Async overloads: one cached delegate, one request
            ' per call.
            Me.InvokeAsync("PersistXMLQuote", New Object() {alertMsg}, Me.PersistXMLQuoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersistXMLQuoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersistXMLQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PersistXMLQuoteCompleted(Me, New PersistXMLQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/PersistQuote", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PersistQuote(ByVal origoMsg As String) As String
            ' Parameter names become the wrapped request element names, so renaming origoMsg
            ' changes what the server receives.
            Dim results() As Object = Me.Invoke("PersistQuote", New Object() {origoMsg})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPersistQuote(ByVal origoMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PersistQuote", New Object() {origoMsg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPersistQuote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PersistQuoteAsync(ByVal origoMsg As String)
            Me.PersistQuoteAsync(origoMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PersistQuoteAsync(ByVal origoMsg As String, ByVal userState As Object)
            If (Me.PersistQuoteOperationCompleted Is Nothing) Then
                Me.PersistQuoteOperationCompleted = AddressOf Me.OnPersistQuoteOperationCompleted
            End If
            ' Passes the cached delegate so completion is routed to
            ' OnPersistQuoteOperationCompleted.
            Me.InvokeAsync("PersistQuote", New Object() {origoMsg}, Me.PersistQuoteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPersistQuoteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PersistQuoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises PersistQuoteCompleted with the reply array, error, cancellation flag and
                ' user state of this call.
                RaiseEvent PersistQuoteCompleted(Me, New PersistQuoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/GetTheWholeStory", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTheWholeStory(ByVal SessionName As String) As System.Data.DataSet
            ' Unlike the Guid-based operations above, this one and LastError take the session name
            ' as a String, so a caller holding a Guid must convert it first, for example with
            ' ToString.
            Dim results() As Object = Me.Invoke("GetTheWholeStory", New Object() {SessionName})
            ' The reply is deserialized into a DataSet whose tables and schema come from the
            ' service response.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTheWholeStory(ByVal SessionName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTheWholeStory", New Object() {SessionName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTheWholeStory(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The asynchronous end returns the same DataSet form as the blocking call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTheWholeStoryAsync(ByVal SessionName As String)
            Me.GetTheWholeStoryAsync(SessionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTheWholeStoryAsync(ByVal SessionName As String, ByVal userState As Object)
            ' Binds the GetTheWholeStory completion handler on first use.
            If (Me.GetTheWholeStoryOperationCompleted Is Nothing) Then
                Me.GetTheWholeStoryOperationCompleted = AddressOf Me.OnGetTheWholeStoryOperationCompleted
            End If
            Me.InvokeAsync("GetTheWholeStory", New Object() {SessionName}, Me.GetTheWholeStoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTheWholeStoryOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no GetTheWholeStoryCompleted handler is attached.
            If (Not (Me.GetTheWholeStoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTheWholeStoryCompleted(Me, New GetTheWholeStoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://exchange.co.uk/LastError", RequestNamespace:="http://exchange.co.uk/", ResponseNamespace:="http://exchange.co.uk/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LastError(ByVal SessionName As String) As String
            ' Takes the session as a String and returns the service's string reply; a Nothing
            ' reply stays Nothing after CType.
            Dim results() As Object = Me.Invoke("LastError", New Object() {SessionName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLastError(ByVal SessionName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LastError", New Object() {SessionName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLastError(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 of the asynchronous reply in the same way as the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LastErrorAsync(ByVal SessionName As String)
            Me.LastErrorAsync(SessionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LastErrorAsync(ByVal SessionName As String, ByVal userState As Object)
            ' Binds the LastError completion handler on first use.
            If (Me.LastErrorOperationCompleted Is Nothing) Then
                Me.LastErrorOperationCompleted = AddressOf Me.OnLastErrorOperationCompleted
            End If
            Me.InvokeAsync("LastError", New Object() {SessionName}, Me.LastErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnLastErrorOperationCompleted(ByVal arg As Object)
            ' Typed arguments for LastErrorCompleted are built only when a handler exists.
            If (Not (Me.LastErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LastErrorCompleted(Me, New LastErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the base method and forwards userState unchanged. The token must be the
            ' userState passed to one of the Async overloads for a pending call to be matched.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports True only for host localhost, compared without regard to case, on port 1024 or
        ''' higher. The constructor and the Url setter use it to decide credential handling.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException on a relative or malformed url, and
            ' that exception reaches whoever called the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a port below 1024, falls through to False.
            Return false
        End Function
    End Class
    
End Namespace
