Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace textanywhereWS
    
    ''' <summary>
    ''' SOAP proxy for the text-messaging gateway. Every operation comes in three forms: a blocking
    ''' method, a Begin/End pair, and an Async method that reports through a matching Completed
    ''' event. Client_ID and Client_Pass travel as ordinary message fields on each call that takes
    ''' them. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TextAnywhere_SMSSoap", [Namespace]:="http://ws.textanywhere.net/TA_WS")>  _
    Public Class TextAnywhere_SMS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one callback field, left Nothing until that operation's first Async
        ''' call.
        ''' </summary>
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate to OnSendSMSExOperationCompleted once SendSMSExAsync has run, so
        ''' later SendSMSExAsync calls reuse one delegate instead of building a new one each time.
        ''' </summary>
        Private SendSMSExOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set lazily by SMSStatusAsync and read only there, so it stays Nothing if only the
        ''' blocking or Begin/End forms of SMSStatus are used.
        ''' </summary>
        Private SMSStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SMSStatusExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReplyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnGetReplyByClientRefOperationCompleted after the first
        ''' GetReplyByClientRefAsync call; pairing it with the wrong handler would raise another
        ''' operation's event.
        ''' </summary>
        Private GetReplyByClientRefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteReplyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTextInboundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTextInboundXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by FormatNumberAsync; like the other callback fields, it is per instance, so two
        ''' proxy objects never share completion routing.
        ''' </summary>
        Private FormatNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the callback fields; ServiceTestAsync creates it on first use just like the
        ''' others.
        ''' </summary>
        Private ServiceTestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credentials setting counts as chosen, either by the constructor's
        ''' non-local branch or by a caller. While true, the Url setter never touches
        ''' UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from the application settings, then decides whether the credentials
        ''' choice counts as explicit. The Url and UseDefaultCredentials assignments here go through
        ''' the Shadows properties of this class, not the base ones, so their side effects apply.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url and UseDefaultCredentials hold
            ' their initial values when the assignment below reads them.
            MyBase.New
            ' Because Me.Url resolves to the Shadows property, this first assignment already
            ' passes through the setter's credentials check, with
            ' useDefaultCredentialsSetExplicitly still at its default of False.
            Me.Url = Global.crmLinks.My.MySettings.Default.crmLinks_textanywhereWS_TextAnywhere_SMS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the Shadows setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must stay after the line above. It undoes the flag the setter just set, so a
                ' later move of Url from this localhost address to a non-local one can still
                ' switch default credentials off. Swapping the two lines would leave the flag
                ' True, and the Url setter would then never clear the credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' The default address above is not on localhost, so this branch runs and marks the
                ' credentials choice as explicit. From then on, changing Url never clears
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. Code that holds this object as
        ''' a SoapHttpClientProtocol sets the base Url directly and skips the credentials check
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so this getter and the base property always report
                ' the same address.
                Return MyBase.Url
            End Get
            Set
                ' The test reads the old address from MyBase.Url before the assignment below, so
                ' these two steps must stay in this order. Default credentials are switched off
                ' only when moving from a localhost address to a non-local one while nobody has
                ' set UseDefaultCredentials through this class.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than Me.UseDefaultCredentials, so
                    ' useDefaultCredentialsSetExplicitly stays False and a later return to a
                    ' localhost address and away again behaves the same way.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Because AndAlso stops at the first False, the new value is parsed as a Uri only
                ' when the old address was local and the flag is False. Only in that case can a
                ' relative or malformed value throw before it is stored; otherwise it is stored
                ' unchecked.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same Shadows caveat applies here. Setting the value through this property records
        ''' the choice, so a later Url change leaves it alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value even when it was last changed by the Url setter rather
                ' than through this property.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag, so even if a caller reads both, the
                ' stored setting is in place once the flag reports an explicit choice.
                MyBase.UseDefaultCredentials = value
                ' Only the constructor's local branch ever sets the flag back to False. Any caller
                ' assignment, even one that repeats the current value, stops the Url setter from
                ' changing credentials for the rest of this object's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events fire only for calls made through the matching Async methods, never for the
        ''' blocking or Begin/End forms.
        ''' </summary>
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSendSMSExOperationCompleted, on the synchronization context that was
        ''' current when SendSMSExAsync started the call.
        ''' </summary>
        Public Event SendSMSExCompleted As SendSMSExCompletedEventHandler
        
        ''' <summary>
        ''' Carries SMSStatus results started through SMSStatusAsync; a handler attached after the
        ''' call finishes misses that result.
        ''' </summary>
        Public Event SMSStatusCompleted As SMSStatusCompletedEventHandler
        
        Public Event SMSStatusExCompleted As SMSStatusExCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnGetReplyOperationCompleted, and only if a handler is attached at the
        ''' moment completion is delivered.
        ''' </summary>
        Public Event GetReplyCompleted As GetReplyCompletedEventHandler
        
        Public Event GetReplyByClientRefCompleted As GetReplyByClientRefCompletedEventHandler
        
        ''' <summary>
        ''' Raised for DeleteReplyAsync calls; an error from the service arrives in the event
        ''' arguments instead of being thrown.
        ''' </summary>
        Public Event DeleteReplyCompleted As DeleteReplyCompletedEventHandler
        
        Public Event GetTextInboundCompleted As GetTextInboundCompletedEventHandler
        
        Public Event GetTextInboundXMLCompleted As GetTextInboundXMLCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FormatNumberAsync calls, which send no credentials.
        ''' </summary>
        Public Event FormatNumberCompleted As FormatNumberCompletedEventHandler
        
        Public Event CheckNumberCompleted As CheckNumberCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ServiceTestAsync calls; handling it is the event-based way to check the
        ''' address and account details.
        ''' </summary>
        Public Event ServiceTestCompleted As ServiceTestCompletedEventHandler
        
        ''' <summary>
        ''' Invoke, BeginInvoke and InvokeAsync find this method by the name string "SendSMS" and
        ''' read the SOAP attribute above it. The string in this method, BeginSendSMS and
        ''' SendSMSAsync must therefore match the method name, or all three forms fail. The action
        ''' URI and both namespaces must match what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/SendSMS", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal Destination As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal SMS_encoding As Integer) As Integer
            ' Arguments are matched to this method's parameters by position, so the array must
            ' follow the parameter list in order. In the wrapped style the single return value
            ' comes back as results(0).
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, Destination, Body, SMS_Type, SMS_encoding})
            ' The wrapped response holds one element, and its boxed Integer is unboxed here. With
            ' Option Strict Off, a Nothing value would convert to 0, which a caller could not tell
            ' apart from a real zero.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The array order and the "SendSMS" name must match the blocking SendSMS method, because
        ''' that method supplies the message layout.
        ''' </summary>
        Public Function BeginSendSMS(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal Destination As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal SMS_encoding As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns as soon as the request has started. The callback, if given, is invoked
            ' directly when the call finishes rather than posted through a synchronization
            ' context, so a UI caller must marshal back itself. asyncState comes back as the
            ' AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("SendSMS", New Object() {Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, Destination, Body, SMS_Type, SMS_encoding}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once, with the IAsyncResult returned by BeginSendSMS. A SOAP fault or
        ''' transport error during the call is thrown here, not from BeginSendSMS.
        ''' </summary>
        Public Function EndSendSMS(ByVal asyncResult As System.IAsyncResult) As Integer
            ' EndInvoke waits if the call has not finished yet, then returns the deserialized
            ' response parts in the same layout that Invoke returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same single-element Integer conversion as the blocking SendSMS.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the call with no user state, so the result reaches only code that handles
        ''' SendSMSCompleted.
        ''' </summary>
        Public Overloads Sub SendSMSAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal Destination As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal SMS_encoding As Integer)
            ' Passing Nothing leaves the completed event's UserState empty, so handlers cannot
            ' tell concurrent SendSMS calls apart.
            Me.SendSMSAsync(Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, Destination, Body, SMS_Type, SMS_encoding, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completed event's arguments. It is also the key
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub SendSMSAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal Destination As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal SMS_encoding As Integer, ByVal userState As Object)
            ' The callback delegate is created on first use and reused by every later SendSMSAsync
            ' call.
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            ' Completion is posted through the synchronization context that is current when this
            ' runs. When called from a Windows Forms UI thread, SendSMSCompleted is therefore
            ' raised on that UI thread.
            Me.InvokeAsync("SendSMS", New Object() {Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, Destination, Body, SMS_Type, SMS_encoding}, Me.SendSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished SendSMSAsync call. arg is the completion object that InvokeAsync
        ''' hands to the callback created in SendSMSAsync.
        ''' </summary>
        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            ' SendSMSCompletedEvent is the hidden backing field Visual Basic creates for the
            ' SendSMSCompleted event. When no handler is attached, the result and any error are
            ' dropped silently.
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes InvokeCompletedEventArgs to this callback, so the cast
                ' holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A SOAP fault or
                ' transport failure shows up in Error here and is not thrown to the caller of
                ' SendSMSAsync.
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendSMSEx returns a String where SendSMS returns an Integer. It also takes Reply_Type
        ''' and Reply_Data instead of SMS_encoding, so the two calls are not interchangeable. The
        ''' name-matching rule described for SendSMS applies here too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/SendSMSEx", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMSEx(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal DestinationEx As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal Reply_Type As Integer, ByVal Reply_Data As String) As String
            ' Argument order follows this method's parameter list: DestinationEx comes eighth, and
            ' Reply_Data comes last.
            Dim results() As Object = Me.Invoke("SendSMSEx", New Object() {Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, DestinationEx, Body, SMS_Type, Reply_Type, Reply_Data})
            ' If results(0) is Nothing, CType passes Nothing through, so callers should test for
            ' Nothing as well as for empty text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The array must match SendSMSEx's parameter list, with Reply_Type before Reply_Data,
        ''' because BeginInvoke reads the message layout from that method.
        ''' </summary>
        Public Function BeginSendSMSEx(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal DestinationEx As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal Reply_Type As Integer, ByVal Reply_Data As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A different operation name or order here would send a request the server reads as a
            ' different set of fields.
            Return Me.BeginInvoke("SendSMSEx", New Object() {Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, DestinationEx, Body, SMS_Type, Reply_Type, Reply_Data}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Use only with the IAsyncResult returned by BeginSendSMSEx; faults raised during the call
        ''' are thrown from here.
        ''' </summary>
        Public Function EndSendSMSEx(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed, then hands back the same result array Invoke would
            ' have returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String result; Nothing passes through unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without userState forwards Nothing, so the SendSMSExCompleted arguments
        ''' carry no caller state.
        ''' </summary>
        Public Overloads Sub SendSMSExAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal DestinationEx As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal Reply_Type As Integer, ByVal Reply_Data As String)
            ' Delegates to the full overload so the callback field is created in only one place.
            Me.SendSMSExAsync(Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, DestinationEx, Body, SMS_Type, Reply_Type, Reply_Data, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is echoed back in SendSMSExCompleted and is the key that CancelAsync matches.
        ''' </summary>
        Public Overloads Sub SendSMSExAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal Billing_Ref As String, ByVal Connection As Integer, ByVal Originator As String, ByVal OType As Integer, ByVal DestinationEx As String, ByVal Body As String, ByVal SMS_Type As Integer, ByVal Reply_Type As Integer, ByVal Reply_Data As String, ByVal userState As Object)
            ' The delegate is created on first use; later calls reuse the stored one.
            If (Me.SendSMSExOperationCompleted Is Nothing) Then
                ' Binds this instance's completion handler; the Async call never uses the
                ' Begin/End path.
                Me.SendSMSExOperationCompleted = AddressOf Me.OnSendSMSExOperationCompleted
            End If
            ' The operation name and argument order must match the blocking SendSMSEx.
            Me.InvokeAsync("SendSMSEx", New Object() {Client_ID, Client_Pass, Client_Ref, Billing_Ref, Connection, Originator, OType, DestinationEx, Body, SMS_Type, Reply_Type, Reply_Data}, Me.SendSMSExOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SendSMSExAsync; it turns the library's arguments into the typed
        ''' event arguments.
        ''' </summary>
        Private Sub OnSendSMSExOperationCompleted(ByVal arg As Object)
            ' SendSMSExCompletedEvent is the backing field of SendSMSExCompleted. With no handler
            ' attached, the outcome, including any error, is discarded.
            If (Not (Me.SendSMSExCompletedEvent) Is Nothing) Then
                ' The cast matches what InvokeAsync passes to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged together with the results.
                RaiseEvent SendSMSExCompleted(Me, New SendSMSExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SMSStatus returns an Integer, while SMSStatusEx below returns a String for the same
        ''' three inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/SMSStatus", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMSStatus(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String) As Integer
            ' Only credentials and Client_Ref are sent, in the order of SMSStatus's parameters.
            Dim results() As Object = Me.Invoke("SMSStatus", New Object() {Client_ID, Client_Pass, Client_Ref})
            ' A Nothing result would become 0 under Option Strict Off rather than throw.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Begin form of SMSStatus; it returns at once, and any error is thrown later from
        ''' EndSMSStatus.
        ''' </summary>
        Public Function BeginSMSStatus(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and argument order as the blocking SMSStatus.
            Return Me.BeginInvoke("SMSStatus", New Object() {Client_ID, Client_Pass, Client_Ref}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by BeginSMSStatus; it blocks until the call finishes.
        ''' </summary>
        Public Function EndSMSStatus(ByVal asyncResult As System.IAsyncResult) As Integer
            ' The result array has the same layout as Invoke's.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the single response element to Integer, matching SMSStatus.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub SMSStatusAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String)
            ' The full overload below holds the only callback setup for this operation.
            Me.SMSStatusAsync(Client_ID, Client_Pass, Client_Ref, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState must be distinct from that of any other pending call on this instance if the
        ''' calls are to be told apart or cancelled one by one.
        ''' </summary>
        Public Overloads Sub SMSStatusAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal userState As Object)
            ' Lazy creation of the completion delegate.
            If (Me.SMSStatusOperationCompleted Is Nothing) Then
                ' Binds to OnSMSStatusOperationCompleted.
                Me.SMSStatusOperationCompleted = AddressOf Me.OnSMSStatusOperationCompleted
            End If
            ' Completion is posted through the synchronization context current at this moment.
            Me.InvokeAsync("SMSStatus", New Object() {Client_ID, Client_Pass, Client_Ref}, Me.SMSStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after SMSStatusAsync finishes, on the captured context.
        ''' </summary>
        Private Sub OnSMSStatusOperationCompleted(ByVal arg As Object)
            ' Without a handler on SMSStatusCompleted, nothing further happens.
            If (Not (Me.SMSStatusCompletedEvent) Is Nothing) Then
                ' The cast matches the type InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results so handlers get SMSStatusCompletedEventArgs.
                RaiseEvent SMSStatusCompleted(Me, New SMSStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The name string "SMSStatusEx" must match this method for the blocking, Begin/End and
        ''' Async forms alike.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/SMSStatusEx", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMSStatusEx(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String) As String
            ' The same three inputs as SMSStatus, in the same order, under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("SMSStatusEx", New Object() {Client_ID, Client_Pass, Client_Ref})
            ' Nothing passes through CType to String unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation name here must be "SMSStatusEx", not "SMSStatus", or the request takes the
        ''' other operation's layout.
        ''' </summary>
        Public Function BeginSMSStatusEx(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately with a handle for EndSMSStatusEx.
            Return Me.BeginInvoke("SMSStatusEx", New Object() {Client_ID, Client_Pass, Client_Ref}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any fault or transport error from the asynchronous call.
        ''' </summary>
        Public Function EndSMSStatusEx(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if the call is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result from the wrapped response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub SMSStatusExAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String)
            ' Delegates so the callback setup lives in one overload.
            Me.SMSStatusExAsync(Client_ID, Client_Pass, Client_Ref, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of SMSStatusEx; the result arrives through SMSStatusExCompleted.
        ''' </summary>
        Public Overloads Sub SMSStatusExAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me.SMSStatusExOperationCompleted Is Nothing) Then
                ' Binds OnSMSStatusExOperationCompleted.
                Me.SMSStatusExOperationCompleted = AddressOf Me.OnSMSStatusExOperationCompleted
            End If
            ' The name string must match the SMSStatusEx method so the library finds its SOAP
            ' attribute.
            Me.InvokeAsync("SMSStatusEx", New Object() {Client_ID, Client_Pass, Client_Ref}, Me.SMSStatusExOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SMSStatusExAsync.
        ''' </summary>
        Private Sub OnSMSStatusExOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the result and any error are dropped.
            If (Not (Me.SMSStatusExCompletedEvent) Is Nothing) Then
                ' The cast is valid for arguments supplied by InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes all four completion values on unchanged.
                RaiseEvent SMSStatusExCompleted(Me, New SMSStatusExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the credentials and returns the response as one String; this client does not
        ''' parse it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/GetReply", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReply(ByVal Client_ID As String, ByVal Client_Pass As String) As String
            ' The two-element array follows the Client_ID, Client_Pass parameter order.
            Dim results() As Object = Me.Invoke("GetReply", New Object() {Client_ID, Client_Pass})
            ' If the response element is missing, callers receive Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetReply; pair it with exactly one EndGetReply call.
        ''' </summary>
        Public Function BeginGetReply(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and arguments as the blocking GetReply.
            Return Me.BeginInvoke("GetReply", New Object() {Client_ID, Client_Pass}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Faults from the call surface here.
        ''' </summary>
        Public Function EndGetReply(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if it has not completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the single String element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetReplyAsync(ByVal Client_ID As String, ByVal Client_Pass As String)
            ' The full overload below does the work.
            Me.GetReplyAsync(Client_ID, Client_Pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result and userState come back through GetReplyCompleted.
        ''' </summary>
        Public Overloads Sub GetReplyAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal userState As Object)
            ' First-use creation of the callback delegate.
            If (Me.GetReplyOperationCompleted Is Nothing) Then
                ' Binds to OnGetReplyOperationCompleted.
                Me.GetReplyOperationCompleted = AddressOf Me.OnGetReplyOperationCompleted
            End If
            ' Completion is posted to the context current at this point.
            Me.InvokeAsync("GetReply", New Object() {Client_ID, Client_Pass}, Me.GetReplyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetReplyAsync call.
        ''' </summary>
        Private Sub OnGetReplyOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when GetReplyCompleted has no handlers.
            If (Not (Me.GetReplyCompletedEvent) Is Nothing) Then
                ' The cast matches what InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed arguments from the library's completion values.
                RaiseEvent GetReplyCompleted(Me, New GetReplyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetReply, but it adds Client_Ref as a third field after the credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/GetReplyByClientRef", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReplyByClientRef(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String) As String
            ' Argument order must follow the parameter list: credentials first, then Client_Ref.
            Dim results() As Object = Me.Invoke("GetReplyByClientRef", New Object() {Client_ID, Client_Pass, Client_Ref})
            ' A missing element yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form; the result is read with EndGetReplyByClientRef.
        ''' </summary>
        Public Function BeginGetReplyByClientRef(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must match the blocking method exactly, including case.
            Return Me.BeginInvoke("GetReplyByClientRef", New Object() {Client_ID, Client_Pass, Client_Ref}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any error raised during the asynchronous call.
        ''' </summary>
        Public Function EndGetReplyByClientRef(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub GetReplyByClientRefAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String)
            ' Delegates to the full overload.
            Me.GetReplyByClientRefAsync(Client_ID, Client_Pass, Client_Ref, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call in the event and in CancelAsync.
        ''' </summary>
        Public Overloads Sub GetReplyByClientRefAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Client_Ref As String, ByVal userState As Object)
            ' The delegate is created on the first Async call only.
            If (Me.GetReplyByClientRefOperationCompleted Is Nothing) Then
                ' Binds the matching completion handler.
                Me.GetReplyByClientRefOperationCompleted = AddressOf Me.OnGetReplyByClientRefOperationCompleted
            End If
            ' The same name and arguments as the blocking GetReplyByClientRef.
            Me.InvokeAsync("GetReplyByClientRef", New Object() {Client_ID, Client_Pass, Client_Ref}, Me.GetReplyByClientRefOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetReplyByClientRefAsync.
        ''' </summary>
        Private Sub OnGetReplyByClientRefOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is discarded.
            If (Not (Me.GetReplyByClientRefCompletedEvent) Is Nothing) Then
                ' InvokeAsync always supplies this argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation and userState on unchanged.
                RaiseEvent GetReplyByClientRefCompleted(Me, New GetReplyByClientRefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDs is sent as one string field. This client does not split or check it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/DeleteReply", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteReply(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal IDs As String) As String
            ' IDs goes third, after the credentials, as the parameter list orders it.
            Dim results() As Object = Me.Invoke("DeleteReply", New Object() {Client_ID, Client_Pass, IDs})
            ' Returns the service's reply text as it arrives.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of DeleteReply; errors appear only in EndDeleteReply.
        ''' </summary>
        Public Function BeginDeleteReply(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal IDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name and array match the blocking DeleteReply.
            Return Me.BeginInvoke("DeleteReply", New Object() {Client_ID, Client_Pass, IDs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call once with the IAsyncResult returned by BeginDeleteReply.
        ''' </summary>
        Public Function EndDeleteReply(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if it is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards a Nothing userState.
        ''' </summary>
        Public Overloads Sub DeleteReplyAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal IDs As String)
            ' The full overload holds the callback setup.
            Me.DeleteReplyAsync(Client_ID, Client_Pass, IDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result is delivered through DeleteReplyCompleted, with userState echoed back.
        ''' </summary>
        Public Overloads Sub DeleteReplyAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal IDs As String, ByVal userState As Object)
            ' Lazily creates the delegate.
            If (Me.DeleteReplyOperationCompleted Is Nothing) Then
                ' Binds OnDeleteReplyOperationCompleted.
                Me.DeleteReplyOperationCompleted = AddressOf Me.OnDeleteReplyOperationCompleted
            End If
            ' Completion is posted through the synchronization context current here.
            Me.InvokeAsync("DeleteReply", New Object() {Client_ID, Client_Pass, IDs}, Me.DeleteReplyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a DeleteReplyAsync call finishes.
        ''' </summary>
        Private Sub OnDeleteReplyOperationCompleted(ByVal arg As Object)
            ' Dropped silently when nothing handles DeleteReplyCompleted.
            If (Not (Me.DeleteReplyCompletedEvent) Is Nothing) Then
                ' The cast holds for InvokeAsync's callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw values in DeleteReplyCompletedEventArgs.
                RaiseEvent DeleteReplyCompleted(Me, New DeleteReplyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials plus Inbound_Number and returns the reply as one String;
        ''' GetTextInboundXML below takes the same inputs under another operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/GetTextInbound", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTextInbound(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String) As String
            ' Argument order: Client_ID, Client_Pass, Inbound_Number.
            Dim results() As Object = Me.Invoke("GetTextInbound", New Object() {Client_ID, Client_Pass, Inbound_Number})
            ' Nothing passes through if the element is absent.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetTextInbound.
        ''' </summary>
        Public Function BeginGetTextInbound(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must stay "GetTextInbound" and not the XML variant.
            Return Me.BeginInvoke("GetTextInbound", New Object() {Client_ID, Client_Pass, Inbound_Number}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws faults raised during the call.
        ''' </summary>
        Public Function EndGetTextInbound(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetTextInboundAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String)
            ' Delegates to the full overload.
            Me.GetTextInboundAsync(Client_ID, Client_Pass, Inbound_Number, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form; the result arrives in GetTextInboundCompleted.
        ''' </summary>
        Public Overloads Sub GetTextInboundAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String, ByVal userState As Object)
            ' Creates the delegate once per instance.
            If (Me.GetTextInboundOperationCompleted Is Nothing) Then
                ' Binds the matching handler.
                Me.GetTextInboundOperationCompleted = AddressOf Me.OnGetTextInboundOperationCompleted
            End If
            ' Name and arguments match the blocking GetTextInbound.
            Me.InvokeAsync("GetTextInbound", New Object() {Client_ID, Client_Pass, Inbound_Number}, Me.GetTextInboundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetTextInboundAsync.
        ''' </summary>
        Private Sub OnGetTextInboundOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached.
            If (Not (Me.GetTextInboundCompletedEvent) Is Nothing) Then
                ' The cast matches InvokeAsync's argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four completion values pass through unchanged.
                RaiseEvent GetTextInboundCompleted(Me, New GetTextInboundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as GetTextInbound; the result is still returned as a plain String, not
        ''' parsed into XML objects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/GetTextInboundXML", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTextInboundXML(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String) As String
            ' Operation name "GetTextInboundXML" selects this method's SOAP attribute.
            Dim results() As Object = Me.Invoke("GetTextInboundXML", New Object() {Client_ID, Client_Pass, Inbound_Number})
            ' Returns the text as received; callers that need XML must parse it themselves.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetTextInboundXML.
        ''' </summary>
        Public Function BeginGetTextInboundXML(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name and array must match the blocking method.
            Return Me.BeginInvoke("GetTextInboundXML", New Object() {Client_ID, Client_Pass, Inbound_Number}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any error from the call is thrown here.
        ''' </summary>
        Public Function EndGetTextInboundXML(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if the call is still in progress.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub GetTextInboundXMLAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String)
            ' The full overload does the setup.
            Me.GetTextInboundXMLAsync(Client_ID, Client_Pass, Inbound_Number, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result and userState come back through GetTextInboundXMLCompleted.
        ''' </summary>
        Public Overloads Sub GetTextInboundXMLAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal Inbound_Number As String, ByVal userState As Object)
            ' Lazy creation of the callback delegate.
            If (Me.GetTextInboundXMLOperationCompleted Is Nothing) Then
                ' Binds OnGetTextInboundXMLOperationCompleted.
                Me.GetTextInboundXMLOperationCompleted = AddressOf Me.OnGetTextInboundXMLOperationCompleted
            End If
            ' Completion is posted to the context current when this runs.
            Me.InvokeAsync("GetTextInboundXML", New Object() {Client_ID, Client_Pass, Inbound_Number}, Me.GetTextInboundXMLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after a GetTextInboundXMLAsync call finishes.
        ''' </summary>
        Private Sub OnGetTextInboundXMLOperationCompleted(ByVal arg As Object)
            ' No handler means the result is dropped.
            If (Not (Me.GetTextInboundXMLCompletedEvent) Is Nothing) Then
                ' The cast holds for InvokeAsync's callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed event arguments.
                RaiseEvent GetTextInboundXMLCompleted(Me, New GetTextInboundXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FormatNumber and CheckNumber send only the number, with no Client_ID or Client_Pass,
        ''' unlike every other operation here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/FormatNumber", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FormatNumber(ByVal Number As String) As String
            ' A one-element array, since Number is the only parameter.
            Dim results() As Object = Me.Invoke("FormatNumber", New Object() {Number})
            ' Nothing passes through when the response has no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of FormatNumber.
        ''' </summary>
        Public Function BeginFormatNumber(ByVal Number As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single-argument array as the blocking form.
            Return Me.BeginInvoke("FormatNumber", New Object() {Number}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws faults from the asynchronous call.
        ''' </summary>
        Public Function EndFormatNumber(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards a Nothing userState.
        ''' </summary>
        Public Overloads Sub FormatNumberAsync(ByVal Number As String)
            ' Delegates to the full overload.
            Me.FormatNumberAsync(Number, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result comes back through FormatNumberCompleted.
        ''' </summary>
        Public Overloads Sub FormatNumberAsync(ByVal Number As String, ByVal userState As Object)
            ' Creates the delegate on first use.
            If (Me.FormatNumberOperationCompleted Is Nothing) Then
                ' Binds the FormatNumber completion handler.
                Me.FormatNumberOperationCompleted = AddressOf Me.OnFormatNumberOperationCompleted
            End If
            ' The name must match FormatNumber so the library finds its SOAP attribute.
            Me.InvokeAsync("FormatNumber", New Object() {Number}, Me.FormatNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for FormatNumberAsync.
        ''' </summary>
        Private Sub OnFormatNumberOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when FormatNumberCompleted has no handlers.
            If (Not (Me.FormatNumberCompletedEvent) Is Nothing) Then
                ' The cast matches InvokeAsync's argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the four completion values on unchanged.
                RaiseEvent FormatNumberCompleted(Me, New FormatNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same single input as FormatNumber and sends no credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/CheckNumber", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckNumber(ByVal Number As String) As String
            ' A one-element argument array.
            Dim results() As Object = Me.Invoke("CheckNumber", New Object() {Number})
            ' String result; Nothing passes through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of CheckNumber.
        ''' </summary>
        Public Function BeginCheckNumber(ByVal Number As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same name and argument as the blocking CheckNumber.
            Return Me.BeginInvoke("CheckNumber", New Object() {Number}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Errors from the call are thrown here.
        ''' </summary>
        Public Function EndCheckNumber(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if the call has not finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub CheckNumberAsync(ByVal Number As String)
            ' The full overload holds the setup.
            Me.CheckNumberAsync(Number, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is echoed back in CheckNumberCompleted.
        ''' </summary>
        Public Overloads Sub CheckNumberAsync(ByVal Number As String, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.CheckNumberOperationCompleted Is Nothing) Then
                ' Binds OnCheckNumberOperationCompleted.
                Me.CheckNumberOperationCompleted = AddressOf Me.OnCheckNumberOperationCompleted
            End If
            ' Completion is posted through the captured synchronization context.
            Me.InvokeAsync("CheckNumber", New Object() {Number}, Me.CheckNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished CheckNumberAsync call.
        ''' </summary>
        Private Sub OnCheckNumberOperationCompleted(ByVal arg As Object)
            ' Dropped when no handler is attached.
            If (Not (Me.CheckNumberCompletedEvent) Is Nothing) Then
                ' The cast holds for InvokeAsync's callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw values in CheckNumberCompletedEventArgs.
                RaiseEvent CheckNumberCompleted(Me, New CheckNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ServiceTest sends only the credentials, which makes it the cheapest call for checking
        ''' that the address and account details work.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.textanywhere.net/TA_WS/ServiceTest", RequestNamespace:="http://ws.textanywhere.net/TA_WS", ResponseNamespace:="http://ws.textanywhere.net/TA_WS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ServiceTest(ByVal Client_ID As String, ByVal Client_Pass As String) As String
            ' The two-element array follows Client_ID, Client_Pass.
            Dim results() As Object = Me.Invoke("ServiceTest", New Object() {Client_ID, Client_Pass})
            ' Returns the service's text unchanged; this client does not interpret it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of ServiceTest.
        ''' </summary>
        Public Function BeginServiceTest(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same name and arguments as the blocking ServiceTest.
            Return Me.BeginInvoke("ServiceTest", New Object() {Client_ID, Client_Pass}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A bad address or rejected request is thrown here rather than from BeginServiceTest.
        ''' </summary>
        Public Function EndServiceTest(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single String result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards a Nothing userState.
        ''' </summary>
        Public Overloads Sub ServiceTestAsync(ByVal Client_ID As String, ByVal Client_Pass As String)
            ' Delegates to the full overload.
            Me.ServiceTestAsync(Client_ID, Client_Pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result arrives in ServiceTestCompleted, with userState echoed back.
        ''' </summary>
        Public Overloads Sub ServiceTestAsync(ByVal Client_ID As String, ByVal Client_Pass As String, ByVal userState As Object)
            ' Creates the delegate once per instance.
            If (Me.ServiceTestOperationCompleted Is Nothing) Then
                ' Binds the ServiceTest completion handler.
                Me.ServiceTestOperationCompleted = AddressOf Me.OnServiceTestOperationCompleted
            End If
            ' Completion is posted to the context current at this point.
            Me.InvokeAsync("ServiceTest", New Object() {Client_ID, Client_Pass}, Me.ServiceTestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ServiceTestAsync.
        ''' </summary>
        Private Sub OnServiceTestOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is discarded.
            If (Not (Me.ServiceTestCompletedEvent) Is Nothing) Then
                ' InvokeAsync always supplies this argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation and userState on unchanged.
                RaiseEvent ServiceTestCompleted(Me, New ServiceTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending event-based call that was started with the same userState. Calls made
        ''' through the blocking or Begin/End forms are not reached this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The body only calls the base member, so reaching CancelAsync through a base-typed
            ' reference runs the same code.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only for the host localhost, in any letter case, on port 1024 or higher.
        ''' For example, localhost on port 8080 gives true. Localhost on the default HTTP port 80
        ''' gives false, and so does any other host.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty address counts as non-local without any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An empty or missing address gives False, so the Url setter will not clear
                ' default credentials when moving away from it.
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here instead of returning
            ' false.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' For example, LOCALHOST on port 1024 gives True, while port 1023 would give
                ' False.
                Return true
            End If
            ' Any other host, or localhost on a port below 1024, ends here.
            Return false
        End Function
    End Class
        
End Namespace
