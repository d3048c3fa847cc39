' Client proxy for a SOAP web service. For each remote operation it offers a blocking method that
' calls Invoke and returns the first result, and two Async overloads that call InvokeAsync and
' report back through a lazily created callback and a matching Completed event. The operations
' return the server time, write event and user logs, send email (optionally with a base64
' attachment) and pass a url/data pair to the service. The endpoint is read from application
' settings in the constructor. The Url and UseDefaultCredentials properties share one flag, so
' default credentials turned on for a localhost endpoint are turned off again when the endpoint
' moves elsewhere, unless the caller set them.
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
    ''' The binding name and namespace here, together with each method's SoapDocumentMethod
    ''' attribute, fix the SOAPAction and XML element names on the wire, so they must match the
    ''' service contract exactly. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MISoap", [Namespace]:="http://tempuri.org/Central/MI")>  _
    Public Class MI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these callbacks is created on the first Async call of its operation and then
        ''' reused by later calls, so repeated calls do not allocate a new delegate.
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
        ''' Tracks whether credentials were chosen deliberately. It stays False only while
        ''' UseDefaultCredentials was turned on implicitly for a localhost endpoint. Once it is
        ''' True, the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order of steps matters: the endpoint is set first, then the credential rule is
        ''' applied to that endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property runs its setter. Here the flag is still
            ' False, so the setter only clears credentials if the base URL was already local and
            ' the new one is not.
            Me.Url = My.MySettings.Default.crmCommon_sollaVik_MI
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, which also sets the flag to True as a
                ' side effect. The next line resets it.
                Me.UseDefaultCredentials = true
                ' Resetting the flag marks the credentials as implicit. Without this, a later move
                ' to a remote Url would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credentials count as explicit from the start, so later
                ' Url changes never touch them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This is Shadows, not Overrides, so code holding the object as SoapHttpClientProtocol
        ''' bypasses this setter and its credential rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase rather than Me so that the flag stays False. The
                    ' credentials therefore remain implicit, and a return to localhost is not
                    ' treated as a caller choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check needs the old value in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is Shadows. Setting it through a base-class reference skips the flag
        ''' update.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment through this class, True or False, counts as an explicit choice
                ' and protects it from later Url changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs each event with a hidden delegate field named with an Event suffix,
        ''' such as GetServerDateCompletedEvent. The completion handlers test that field to see
        ''' whether anyone is subscribed.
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
        ''' This is a blocking call. A SOAP fault or transport error comes back as an exception from
        ''' Invoke, not as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetServerDate", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDate() As Date
            ' New Object(-1) {} creates a zero-length array, because the operation takes no
            ' parameters.
            Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
            ' The wrapped response carries the return value as the first element of results, which
            ' is cast back to Date.
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be picked out later by CancelAsync with
        ''' a specific state.
        ''' </summary>
        Public Overloads Sub GetServerDateAsync()
            Me.GetServerDateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the event arguments, so one handler can tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetServerDateAsync(ByVal userState As Object)
            ' Lazy creation: the delegate is built once and kept in the field for every later
            ' call.
            If (Me.GetServerDateOperationCompleted Is Nothing) Then
                Me.GetServerDateOperationCompleted = AddressOf Me.OnGetServerDateOperationCompleted
            End If
            ' Returns at once. The callback runs when the response arrives, on the synchronization
            ' context that was current when the call started, such as a UI thread.
            Me.InvokeAsync("GetServerDate", New Object(-1) {}, Me.GetServerDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs that InvokeAsync passes to the callback. It holds
        ''' Results, Error, Cancelled and UserState.
        ''' </summary>
        Private Sub OnGetServerDateOperationCompleted(ByVal arg As Object)
            ' If nobody subscribed, the result is dropped silently, and an error from the call is
            ' dropped with it.
            If (Not (Me.GetServerDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is wrapped in an operation-specific argument type, so
                ' handlers read a typed result rather than casting results(0) themselves.
                RaiseEvent GetServerDateCompleted(Me, New GetServerDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The values are sent in the order of this method's parameters, because Invoke finds this
        ''' method by name and pairs the array items with its parameter list. Reordering either one
        ''' breaks the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            ' Invoke's return value is ignored because the operation returns nothing. Failures
            ' still surface as exceptions.
            Me.Invoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes})
        End Sub
        
        ''' <summary>
        ''' Forwards to the overload that takes userState, with Nothing.
        ''' </summary>
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            Me.AddLogAsync(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as GetServerDateAsync: lazy callback, then InvokeAsync with the same
        ''' ordered argument array as the blocking call.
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
                ' With no return value, plain AsyncCompletedEventArgs is enough. Handlers should
                ' check Error and Cancelled before treating the log as written.
                RaiseEvent AddLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as AddLog with a trailing SiteRef value. Because the SOAPAction and element names
        ''' differ, this is a separate service operation, not an overload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
            Me.Invoke("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef})
        End Sub
        
        Public Overloads Sub AddLog2Async(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
            Me.AddLog2Async(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must stay the same as the one in AddLog2 so that synchronous and
        ''' asynchronous calls send the same message.
        ''' </summary>
        Public Overloads Sub AddLog2Async(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String, ByVal userState As Object)
            If (Me.AddLog2OperationCompleted Is Nothing) Then
                Me.AddLog2OperationCompleted = AddressOf Me.OnAddLog2OperationCompleted
            End If
            Me.InvokeAsync("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef}, Me.AddLog2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports only error, cancellation and userState, because AddLog2 has no result.
        ''' </summary>
        Private Sub OnAddLog2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLog2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddLog2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The argument array has 18 items in the parameter order shown. Date values are sent even
        ''' when the matching Has flag is False, so a caller must pass some Date value in every
        ''' case.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddUserLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserLog(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String)
            Me.Invoke("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress})
        End Sub
        
        Public Overloads Sub AddUserLogAsync(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String)
            Me.AddUserLogAsync(AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of AddUserLog. A completion is raised through AddUserLogCompleted only
        ''' when a handler is attached.
        ''' </summary>
        Public Overloads Sub AddUserLogAsync(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal userState As Object)
            If (Me.AddUserLogOperationCompleted Is Nothing) Then
                Me.AddUserLogOperationCompleted = AddressOf Me.OnAddUserLogOperationCompleted
            End If
            Me.InvokeAsync("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress}, Me.AddUserLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddUserLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUserLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddUserLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as AddUserLog, plus UserFullName as a 19th item at the end.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddUserLog1", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserLog1(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String)
            Me.Invoke("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName})
        End Sub
        
        Public Overloads Sub AddUserLog1Async(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String)
            Me.AddUserLog1Async(AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own callback field and event, so AddUserLog and AddUserLog1 completions never
        ''' reach each other's handlers.
        ''' </summary>
        Public Overloads Sub AddUserLog1Async(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String, ByVal userState As Object)
            If (Me.AddUserLog1OperationCompleted Is Nothing) Then
                Me.AddUserLog1OperationCompleted = AddressOf Me.OnAddUserLog1OperationCompleted
            End If
            Me.InvokeAsync("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName}, Me.AddUserLog1OperationCompleted, userState)
        End Sub
        
        Private Sub OnAddUserLog1OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUserLog1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddUserLog1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The service returns a string result. This code does not interpret it; the caller decides
        ''' what it means.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String) As String
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body})
            ' The first element of the wrapped response is cast to String. A Nothing result stays
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String)
            Me.SendEmailAsync(AccessCode, ToEmail, subject, Body, Nothing)
        End Sub
        
        ''' <summary>
        ''' The string result reaches handlers through SendEmailCompletedEventArgs, which wraps the
        ''' Results array.
        ''' </summary>
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            Me.InvokeAsync("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Typed arguments are built only when a handler is attached.
        ''' </summary>
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as SendEmail, with the sender address added as a fifth item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail2(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String) As String
            Dim results() As Object = Me.Invoke("SendEmail2", New Object() {AccessCode, ToEmail, subject, Body, FromEmailAddress})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmail2Async(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String)
            Me.SendEmail2Async(AccessCode, ToEmail, subject, Body, FromEmailAddress, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of SendEmail2, sharing its argument order.
        ''' </summary>
        Public Overloads Sub SendEmail2Async(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String, ByVal userState As Object)
            If (Me.SendEmail2OperationCompleted Is Nothing) Then
                Me.SendEmail2OperationCompleted = AddressOf Me.OnSendEmail2OperationCompleted
            End If
            Me.InvokeAsync("SendEmail2", New Object() {AccessCode, ToEmail, subject, Body, FromEmailAddress}, Me.SendEmail2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendEmail2Completed with the Results array wrapped for typed access.
        ''' </summary>
        Private Sub OnSendEmail2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmail2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmail2Completed(Me, New SendEmail2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElement attribute makes fileContent go into the request as a base64Binary
        ''' element, so the whole attachment is encoded inline in the XML body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmailWithAttach", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileContent() As Byte, ByVal filename As String) As String
            ' The byte array is passed as is inside the argument array and serialized with the
            ' rest of the request.
            Dim results() As Object = Me.Invoke("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String)
            Me.SendEmailWithAttachAsync(AccessCode, ToEmail, subject, HTMLBody, fileContent, filename, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async overloads leave out the base64Binary attribute, but serialization follows the
        ''' attribute on the blocking method of the same name.
        ''' </summary>
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal userState As Object)
            If (Me.SendEmailWithAttachOperationCompleted Is Nothing) Then
                Me.SendEmailWithAttachOperationCompleted = AddressOf Me.OnSendEmailWithAttachOperationCompleted
            End If
            Me.InvokeAsync("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, Me.SendEmailWithAttachOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendEmailWithAttachCompleted with the service's string result wrapped in Results.
        ''' </summary>
        Private Sub OnSendEmailWithAttachOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailWithAttachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailWithAttachCompleted(Me, New SendEmailWithAttachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Inside this method the parameter url hides the Url property. The value is only sent as
        ''' data, and the request still goes to the endpoint in Me.Url.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetRepsonse", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRepsonse(ByVal url As String, ByVal data As String) As String
            ' The url and data values are sent in this order as the two wrapped parameters.
            Dim results() As Object = Me.Invoke("GetRepsonse", New Object() {url, data})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRepsonseAsync(ByVal url As String, ByVal data As String)
            Me.GetRepsonseAsync(url, data, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here too, url is request data, not the endpoint for the call.
        ''' </summary>
        Public Overloads Sub GetRepsonseAsync(ByVal url As String, ByVal data As String, ByVal userState As Object)
            If (Me.GetRepsonseOperationCompleted Is Nothing) Then
                Me.GetRepsonseOperationCompleted = AddressOf Me.OnGetRepsonseOperationCompleted
            End If
            Me.InvokeAsync("GetRepsonse", New Object() {url, data}, Me.GetRepsonseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The string response reaches handlers through GetRepsonseCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetRepsonseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRepsonseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRepsonseCompleted(Me, New GetRepsonseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with the same userState object.
        ''' Calls made through overloads without userState all carry Nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the implicit-credentials rule. Only a
        ''' host named localhost, compared without regard to case, with a port of 1024 or above
        ''' qualifies.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null URL, or the String.Empty instance itself, returns False before any parsing.
            ' This happens in the constructor when the base URL has not yet been set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException on a relative or malformed URL, so a bad value
            ' assigned to Url fails here, before MyBase.Url changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a low port, is treated as remote.
            Return false
        End Function
    End Class
    
End Namespace
