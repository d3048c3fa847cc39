' Wraps a remote SOAP web service as a client proxy: each remote operation gets a blocking call, a
' Begin/End pair and event-based ...Async overloads. All of them pass the operation name and a
' positional argument array to the inherited Invoke, BeginInvoke or InvokeAsync. The operations
' are a server date, two log variants, two user-log variants, three mail variants and a generic
' request relay. The endpoint comes from application settings at construction. The shadowed Url
' and UseDefaultCredentials properties share one flag, so default credentials switched on
' automatically for a localhost endpoint are switched off when the endpoint moves elsewhere, but a
' caller's explicit choice is never overridden. Event-based calls reach callers through
' per-operation cached callbacks that turn the framework's completion arguments into that
' operation's Completed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sollaVik
    
    ''' <summary>
    ''' The binding attribute ties the SOAP operations below to the binding named MISoap and its
    ''' namespace. DebuggerStepThrough makes the debugger step over these members, and the "code"
    ''' designer category keeps the class out of the visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MISoap", [Namespace]:="http://tempuri.org/Central/MI")>  _
    Public Class MI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached completion callback per operation. Each stays Nothing until the first
        ''' ...Async call of that operation assigns it, and is then reused, so repeated calls do not
        ''' build a new delegate each time.
        ''' </summary>
        Private GetServerDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLog2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddUserLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddUserLog1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmail2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailWithAttachOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRepsonseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials holds the value the constructor chose
        ''' automatically for a localhost endpoint. Once a caller sets UseDefaultCredentials, or the
        ''' constructor saw a non-local endpoint, it is True and the Url setter stops touching
        ''' credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, so its credential check
            ' also applies to the configured endpoint.
            Me.Url = Global.crmDBA.My.MySettings.Default.crmDBA_sollaVik_MI
            ' For example, a localhost endpoint on port 8080 counts as local. The same host on
            ' port 80, or any other host name on any port, does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property marks the flag True, so the next line must follow
                ' it to record that this choice was automatic. Swapped, the flag would stay True
                ' and the Url setter could never clear these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint marks credentials as caller-controlled, so later
                ' Url changes leave UseDefaultCredentials as it is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides: code holding this object through a base-class reference
        ''' reaches the base Url directly and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The current endpoint is tested before it is replaced. Only a move from an
                ' automatic localhost setup to a non-local address clears default credentials.
                ' Example: localhost:8080 with the flag False, then a remote host, turns
                ' credentials off. The same move after the caller has set UseDefaultCredentials
                ' leaves them as set.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase so the flag stays False. Going through Me would mark the
                    ' choice as explicit and change later behaviour.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that every assignment, True or False, records that the caller chose the
        ''' value. Like Url, it is bypassed through a base-class reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One Completed event per operation, raised only for calls started through that
        ''' operation's ...Async overloads. Invoke and the Begin/End pairs never raise it.
        ''' </summary>
        Public Event GetServerDateCompleted As GetServerDateCompletedEventHandler
        
        Public Event AddLogCompleted As AddLogCompletedEventHandler
        
        Public Event AddLog2Completed As AddLog2CompletedEventHandler
        
        Public Event AddUserLogCompleted As AddUserLogCompletedEventHandler
        
        Public Event AddUserLog1Completed As AddUserLog1CompletedEventHandler
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        Public Event SendEmail2Completed As SendEmail2CompletedEventHandler
        
        Public Event SendEmailWithAttachCompleted As SendEmailWithAttachCompletedEventHandler
        
        Public Event GetRepsonseCompleted As GetRepsonseCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped: the request and response bodies are single elements named
        ''' after the operation in the service namespace, and the first argument is the SOAPAction
        ''' header value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetServerDate", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDate() As Date
            ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero
            ' elements. Invoke finds this method by the name string and serialises the array by
            ' position against its parameters. It throws on a SOAP fault or a transport failure,
            ' and element 0 of the result holds the return value.
            Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
            ' Under Option Strict Off the cast is checked at run time. A Nothing element converts
            ' to the default Date rather than failing.
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult must be passed to EndGetServerDate. That call blocks until the
        ''' response arrives and rethrows any error from the request.
        ''' </summary>
        Public Function BeginGetServerDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetServerDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetServerDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state, so overlapping calls started this way cannot
        ''' be told apart by UserState in the event.
        ''' </summary>
        Public Overloads Sub GetServerDateAsync()
            Me.GetServerDateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the callback on first use, then hands the empty argument array and user state to
        ''' InvokeAsync, which returns at once. Completion is delivered through the synchronization
        ''' context current at this call, such as a UI thread.
        ''' </summary>
        Public Overloads Sub GetServerDateAsync(ByVal userState As Object)
            If (Me.GetServerDateOperationCompleted Is Nothing) Then
                Me.GetServerDateOperationCompleted = AddressOf Me.OnGetServerDateOperationCompleted
            End If
            Me.InvokeAsync("GetServerDate", New Object(-1) {}, Me.GetServerDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's InvokeCompletedEventArgs into this operation's own event
        ''' arguments, passing the raw Results array with the error, cancellation flag and user
        ''' state.
        ''' </summary>
        Private Sub OnGetServerDateOperationCompleted(ByVal arg As Object)
            ' GetServerDateCompletedEvent is the hidden backing field VB creates for the event. It
            ' is Nothing when no handler is attached, and then the completion is dropped without
            ' building arguments.
            If (Not (Me.GetServerDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServerDateCompleted(Me, New GetServerDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response carries no value, so only failures come back to the caller, as exceptions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            ' The array order must match this method's parameter order, because Invoke serialises
            ' values by position against it. The Begin and Async forms below repeat the same order
            ' and must be changed together.
            Me.Invoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes})
        End Sub
        
        ''' <summary>
        ''' Sends the same positional array as AddLog. The AsyncCallback, if given, runs when the
        ''' response arrives and is the place to call EndAddLog.
        ''' </summary>
        Public Function BeginAddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Has no value to return. It only waits for completion and surfaces any error raised by
        ''' the call.
        ''' </summary>
        Public Sub EndAddLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            Me.AddLogAsync(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other ...Async overloads, with the eight AddLog values
        ''' in signature order.
        ''' </summary>
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal userState As Object)
            If (Me.AddLogOperationCompleted Is Nothing) Then
                Me.AddLogOperationCompleted = AddressOf Me.OnAddLogOperationCompleted
            End If
            Me.InvokeAsync("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, Me.AddLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AddLog has no result, so the plain AsyncCompletedEventArgs is raised. Handlers
                ' can only check Error, Cancelled and UserState.
                RaiseEvent AddLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Matches AddLog except that SiteRef is sent as a ninth element, last in the array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
            Me.Invoke("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef})
        End Sub
        
        Public Function BeginAddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completion and error surfacing only; there is no return value to read.
        ''' </summary>
        Public Sub EndAddLog2(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AddLog2Async(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
            Me.AddLog2Async(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef, Nothing)
        End Sub
        
        Public Overloads Sub AddLog2Async(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String, ByVal userState As Object)
            If (Me.AddLog2OperationCompleted Is Nothing) Then
                Me.AddLog2OperationCompleted = AddressOf Me.OnAddLog2OperationCompleted
            End If
            Me.InvokeAsync("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef}, Me.AddLog2OperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLog2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLog2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with AddLog, no results exist, so the completed event carries only error,
                ' cancellation and user state.
                RaiseEvent AddLog2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends eighteen values in one request. Each Boolean flag travels beside a Date, and that
        ''' Date is serialised whether or not its flag is True, because Date cannot be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddUserLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserLog(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String)
            ' With eighteen positional values, swapping two of the same type, such as two Strings,
            ' still compiles and is sent without error. Keep every array below identical in order
            ' to this signature.
            Me.Invoke("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress})
        End Sub
        
        Public Function BeginAddUserLog(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' No return value; call it once per BeginAddUserLog result to finish the call and observe
        ''' errors.
        ''' </summary>
        Public Sub EndAddUserLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as user state, so the completed event cannot distinguish
        ''' overlapping calls.
        ''' </summary>
        Public Overloads Sub AddUserLogAsync(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String)
            Me.AddUserLogAsync(AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, Nothing)
        End Sub
        
        Public Overloads Sub AddUserLogAsync(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal userState As Object)
            If (Me.AddUserLogOperationCompleted Is Nothing) Then
                Me.AddUserLogOperationCompleted = AddressOf Me.OnAddUserLogOperationCompleted
            End If
            Me.InvokeAsync("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress}, Me.AddUserLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddUserLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUserLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No results exist for AddUserLog, so only error, cancellation and user state
                ' reach the handler.
                RaiseEvent AddUserLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same eighteen values as AddUserLog, plus UserFullName as the nineteenth and last
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddUserLog1", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserLog1(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String)
            Me.Invoke("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName})
        End Sub
        
        Public Function BeginAddUserLog1(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes an AddUserLog1 call begun with BeginAddUserLog1, rethrowing any failure.
        ''' </summary>
        Public Sub EndAddUserLog1(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AddUserLog1Async(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String)
            Me.AddUserLog1Async(AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName, Nothing)
        End Sub
        
        Public Overloads Sub AddUserLog1Async(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String, ByVal userState As Object)
            If (Me.AddUserLog1OperationCompleted Is Nothing) Then
                Me.AddUserLog1OperationCompleted = AddressOf Me.OnAddUserLog1OperationCompleted
            End If
            Me.InvokeAsync("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName}, Me.AddUserLog1OperationCompleted, userState)
        End Sub
        
        Private Sub OnAddUserLog1OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUserLog1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with plain completion arguments because the operation returns nothing.
                RaiseEvent AddUserLog1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the server's string reply from element 0 of the results. What the string
        ''' contains is decided by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String) As String
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body})
            ' A Nothing element converts to Nothing here, so callers should not assume a non-empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the response arrives, then reads the reply string from element 0 as
        ''' SendEmail does.
        ''' </summary>
        Public Function EndSendEmail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String)
            Me.SendEmailAsync(AccessCode, ToEmail, subject, Body, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the four values in the same order as SendEmail and returns at once.
        ''' </summary>
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            Me.InvokeAsync("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SendEmailCompletedEventArgs receives the whole Results array, with the reply
                ' string at index 0.
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds FromEmailAddress as a fifth element after Body; otherwise it matches SendEmail.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail2(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String) As String
            Dim results() As Object = Me.Invoke("SendEmail2", New Object() {AccessCode, ToEmail, subject, Body, FromEmailAddress})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same five-element array as SendEmail2, so the order must be kept in step with it.
        ''' </summary>
        Public Function BeginSendEmail2(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendEmail2", New Object() {AccessCode, ToEmail, subject, Body, FromEmailAddress}, callback, asyncState)
        End Function
        
        Public Function EndSendEmail2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmail2Async(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String)
            Me.SendEmail2Async(AccessCode, ToEmail, subject, Body, FromEmailAddress, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds its callback once, then starts the five-value request without waiting.
        ''' </summary>
        Public Overloads Sub SendEmail2Async(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String, ByVal userState As Object)
            If (Me.SendEmail2OperationCompleted Is Nothing) Then
                Me.SendEmail2OperationCompleted = AddressOf Me.OnSendEmail2OperationCompleted
            End If
            Me.InvokeAsync("SendEmail2", New Object() {AccessCode, ToEmail, subject, Body, FromEmailAddress}, Me.SendEmail2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmail2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmail2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmail2Completed(Me, New SendEmail2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fileContent is sent as base64 text inside its element, so the request grows by about a
        ''' third of the attachment. For example, a 300 KB file becomes about 400 KB of text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmailWithAttach", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileContent() As Byte, ByVal filename As String) As String
            ' The Begin and Async forms below omit the base64 attribute. They pass the name
            ' SendEmailWithAttach, so the framework serialises with this method's metadata and the
            ' encoding stays the same.
            Dim results() As Object = Me.Invoke("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the reply string from element 0 once the request started by
        ''' BeginSendEmailWithAttach completes.
        ''' </summary>
        Public Function EndSendEmailWithAttach(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String)
            ' Forwards with Nothing as user state; the attachment bytes go into the same argument
            ' array as the blocking call.
            Me.SendEmailWithAttachAsync(AccessCode, ToEmail, subject, HTMLBody, fileContent, filename, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal userState As Object)
            If (Me.SendEmailWithAttachOperationCompleted Is Nothing) Then
                Me.SendEmailWithAttachOperationCompleted = AddressOf Me.OnSendEmailWithAttachOperationCompleted
            End If
            Me.InvokeAsync("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, Me.SendEmailWithAttachOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailWithAttachOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailWithAttachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string reaches handlers inside the Results array passed to
                ' SendEmailWithAttachCompletedEventArgs.
                RaiseEvent SendEmailWithAttachCompleted(Me, New SendEmailWithAttachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The url parameter is only request data. Inside this method it hides the class's Url
        ''' property, because VB names are case-insensitive, so the endpoint used is still the
        ''' proxy's own Url.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetRepsonse", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRepsonse(ByVal url As String, ByVal data As String) As String
            ' Both strings go to the service in this order, and the reply string comes back in
            ' element 0.
            Dim results() As Object = Me.Invoke("GetRepsonse", New Object() {url, data})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRepsonse(ByVal url As String, ByVal data As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRepsonse", New Object() {url, data}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetRepsonse call; the url passed there was only request data and did
        ''' not change the endpoint.
        ''' </summary>
        Public Function EndGetRepsonse(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRepsonseAsync(ByVal url As String, ByVal data As String)
            Me.GetRepsonseAsync(url, data, Nothing)
        End Sub
        
        ''' <summary>
        ''' The url argument here is also only request data, carried in the array next to data.
        ''' </summary>
        Public Overloads Sub GetRepsonseAsync(ByVal url As String, ByVal data As String, ByVal userState As Object)
            If (Me.GetRepsonseOperationCompleted Is Nothing) Then
                Me.GetRepsonseOperationCompleted = AddressOf Me.OnGetRepsonseOperationCompleted
            End If
            Me.InvokeAsync("GetRepsonse", New Object() {url, data}, Me.GetRepsonseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRepsonseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRepsonseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the Results array on, so handlers read the reply at index 0 after
                ' checking Error and Cancelled.
                RaiseEvent GetRepsonseCompleted(Me, New GetRepsonseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Re-declared with Shadows and made public so callers can cancel a pending ...Async call.
        ''' The userState must be the same object that was passed to the ...Async overload.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' a bad setting surfaces from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL without an explicit port takes the scheme default, 80 for http or 443 for
            ' https, which is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
