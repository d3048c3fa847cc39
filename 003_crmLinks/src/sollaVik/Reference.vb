' Client-side SOAP proxy that sends calls to a remote web service whose endpoint is read from
' application settings. Each remote operation has three ways in: a blocking call through Invoke, a
' Begin/End pair for the IAsyncResult pattern, and an ...Async overload pair through InvokeAsync
' that reports back through a matching ...Completed event. For the event path, each operation
' keeps one cached callback field that routes the base class's completion notice to a private
' handler. That handler wraps the results and raises the public event. The Url and
' UseDefaultCredentials properties are shadowed so that default credentials switched on
' automatically for a localhost endpoint are switched off again when the URL moves elsewhere,
' unless the caller set them explicitly.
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
    ''' The binding name and namespace in this attribute, together with the per-method
    ''' SoapDocumentMethod attributes below, decide the SOAP action and element namespaces put on
    ''' the wire. The service expects these exact strings, so they must not be edited independently
    ''' of the service contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MISoap", [Namespace]:="http://tempuri.org/Central/MI")>  _
    Public Class MI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The nine callback fields hold one cached SendOrPostCallback per operation. Each is
        ''' filled lazily on the first ...Async call and then reused, so repeated calls do not
        ''' allocate a new delegate. Nothing else writes them.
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
        ''' Records whether UseDefaultCredentials reflects a caller's choice (True) or the
        ''' constructor's automatic localhost default (False). The Url setter reads it to decide
        ''' whether it may reset the credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Order matters here: the URL is assigned first so the localhost test can run on it, and
        ''' the flag is settled last because the UseDefaultCredentials setter always forces it to
        ''' True.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Because this goes through the shadowed Url setter, the credential-reset check runs.
            ' The base URL is still unset at this point, so the check finds it not local and
            ' leaves the credentials untouched.
            Me.Url = Global.crmLinks.My.MySettings.Default.crmLinks_sollaVik_MI
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The property set just above flipped the flag to True. Putting it back to False
                ' marks the credentials as automatic, which allows a later switch to a non-local
                ' URL to turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is pinned to True, so later Url changes never
                ' alter the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the credential logic runs only when the proxy is used
        ''' through a variable typed as this class. Through a base-class reference the plain base
        ''' property is used instead.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test reads MyBase.Url before the new value is stored, so it compares the old
                ' endpoint with the new one. Credentials are reset only when all three hold: the
                ' old endpoint was local, the credentials were automatic, and the new endpoint is
                ' not local. Example: localhost:8080 → a remote host resets them, while remote →
                ' remote changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase, not Me, so the flag stays False and the credentials
                    ' remain marked as automatic rather than caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even one that repeats the current value, counts as
        ''' an explicit choice. After that, the Url setter never touches the credentials again.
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
        ''' The method name passed to Invoke must equal this method's own name. The base class uses
        ''' that name to find this attribute and the parameter list it serializes, and the Begin and
        ''' Async variants reuse the same metadata.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetServerDate", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDate() As Date
            ' An empty object array means the service operation takes no parameters. The returned
            ' array holds the return value at index 0.
            Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
            ' The result is deserialized from the response as a Date. CType only unboxes it, so a
            ' failed call raises its exception from Invoke before this line is reached.
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The matching End method must later receive the
        ''' IAsyncResult returned here to collect the value or the exception.
        ''' </summary>
        Public Function BeginGetServerDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetServerDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request begun by BeginGetServerDate finishes. A SOAP fault or transport
        ''' error raised on the background request surfaces here as an exception.
        ''' </summary>
        Public Function EndGetServerDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the completed event cannot tell this call apart from
        ''' other pending calls, and CancelAsync cannot target it individually.
        ''' </summary>
        Public Overloads Sub GetServerDateAsync()
            Me.GetServerDateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback handed to InvokeAsync is posted back through the synchronization context
        ''' captured when the call starts. In a UI application the Completed event therefore runs on
        ''' the calling UI thread.
        ''' </summary>
        Public Overloads Sub GetServerDateAsync(ByVal userState As Object)
            ' The lazy assignment is not synchronized. Two threads arriving at once would each
            ' store an equivalent delegate, and either result works.
            If (Me.GetServerDateOperationCompleted Is Nothing) Then
                Me.GetServerDateOperationCompleted = AddressOf Me.OnGetServerDateOperationCompleted
            End If
            Me.InvokeAsync("GetServerDate", New Object(-1) {}, Me.GetServerDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is always the InvokeCompletedEventArgs built by the base class for this operation.
        ''' Results is only meaningful when Error is Nothing and Cancelled is False.
        ''' </summary>
        Private Sub OnGetServerDateOperationCompleted(ByVal arg As Object)
            ' GetServerDateCompletedEvent is the hidden delegate field VB creates for the event.
            ' Checking it for Nothing skips the cast and the event-args allocation when no handler
            ' is attached.
            If (Not (Me.GetServerDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed to the event-args type, which exposes the typed
                ' value to handlers. Error and Cancelled travel alongside, so handlers must check
                ' them before reading the result.
                RaiseEvent GetServerDateCompleted(Me, New GetServerDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            ' Arguments are matched to the service's parameters by position, so the array order
            ' must stay identical to the method signature. Any return array is discarded because
            ' the operation returns nothing.
            Me.Invoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes})
        End Sub
        
        Public Function BeginAddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Even with no return value, EndAddLog must still be called to finish the request and to
        ''' surface any fault raised on the server.
        ''' </summary>
        Public Sub EndAddLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' This overload and the one below follow the same lazy-callback and InvokeAsync pattern as
        ''' GetServerDateAsync, differing only in the eight arguments forwarded.
        ''' </summary>
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            Me.AddLogAsync(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, Nothing)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal userState As Object)
            If (Me.AddLogOperationCompleted Is Nothing) Then
                Me.AddLogOperationCompleted = AddressOf Me.OnAddLogOperationCompleted
            End If
            Me.InvokeAsync("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, Me.AddLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result to carry, so the standard AsyncCompletedEventArgs is used in
                ' place of an operation-specific type. Handlers see only Error, Cancelled and
                ' UserState.
                RaiseEvent AddLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the same as AddLog with one extra trailing SiteRef argument. It is a separate
        ''' service operation with its own SOAP action, not an overload of AddLog.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
            ' SiteRef is appended last, so the first eight positions line up with AddLog's array.
            Me.Invoke("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef})
        End Sub
        
        Public Function BeginAddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef}, callback, asyncState)
        End Function
        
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
                RaiseEvent AddLog2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eighteen values are sent in one wrapped request element. The three Date arguments cannot
        ''' be Nothing, so a caller without a real date still sends Date's default value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddUserLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserLog(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String)
            ' Each Boolean and Date is boxed into the object array, and the serializer writes them
            ' by position. Swapping two parameters of the same type would compile but send the
            ' wrong data.
            Me.Invoke("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress})
        End Sub
        
        Public Function BeginAddUserLog(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddUserLog", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress}, callback, asyncState)
        End Function
        
        Public Sub EndAddUserLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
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
                RaiseEvent AddUserLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This matches AddUserLog with UserFullName added as the nineteenth and last value, under
        ''' its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddUserLog1", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserLog1(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String)
            Me.Invoke("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName})
        End Sub
        
        Public Function BeginAddUserLog1(ByVal AccessCode As String, ByVal UserName As String, ByVal EmailAddress As String, ByVal FSAnumber As String, ByVal Install_id As String, ByVal SiteRef As String, ByVal HasTrigold As Boolean, ByVal TrigoldLastUpdatedDate As Date, ByVal HasMB As Boolean, ByVal MBLastUpdatedDate As Date, ByVal HasMTE As Boolean, ByVal MTELastUpdatedDate As Date, ByVal Os As String, ByVal ScreenResolution As String, ByVal DotNetFrameWorkVersion As String, ByVal OfficeVersion As String, ByVal IsKeyProxyServerEnabled As Boolean, ByVal ProxyServerAddress As String, ByVal UserFullName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddUserLog1", New Object() {AccessCode, UserName, EmailAddress, FSAnumber, Install_id, SiteRef, HasTrigold, TrigoldLastUpdatedDate, HasMB, MBLastUpdatedDate, HasMTE, MTELastUpdatedDate, Os, ScreenResolution, DotNetFrameWorkVersion, OfficeVersion, IsKeyProxyServerEnabled, ProxyServerAddress, UserFullName}, callback, asyncState)
        End Function
        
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
                RaiseEvent AddUserLog1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an email request through the service and returns the string the service replies
        ''' with. Its meaning is defined by the service, not by this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String) As String
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body})
            ' A string response element that is absent or nil comes back as Nothing, so callers
            ' should allow for a Nothing return.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, callback, asyncState)
        End Function
        
        Public Function EndSendEmail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload and the one below use the same ...Async pattern. The completed event
        ''' carries the string result through SendEmailCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String)
            Me.SendEmailAsync(AccessCode, ToEmail, subject, Body, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            Me.InvokeAsync("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the log operations, this passes invokeArgs.Results on, so handlers can
                ' read the service's string reply.
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identical to SendEmail except for the extra FromEmailAddress argument placed fifth in
        ''' the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail2(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal FromEmailAddress As String) As String
            Dim results() As Object = Me.Invoke("SendEmail2", New Object() {AccessCode, ToEmail, subject, Body, FromEmailAddress})
            Return CType(results(0),String)
        End Function
        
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
        ''' The XmlElement DataType of base64Binary on fileContent makes the byte array travel as
        ''' base64 text inside the SOAP body. The Begin and Async variants lack the attribute but
        ''' share this method's serialization metadata through the operation name, so removing it
        ''' here changes the wire format for all three paths.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmailWithAttach", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileContent() As Byte, ByVal filename As String) As String
            ' The whole attachment is held in memory and encoded into a single request. Request
            ' size grows by roughly a third over the raw byte count, for example 3,000 bytes
            ' become 4,000 base64 characters.
            Dim results() As Object = Me.Invoke("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, callback, asyncState)
        End Function
        
        Public Function EndSendEmailWithAttach(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String)
            Me.SendEmailWithAttachAsync(AccessCode, ToEmail, subject, HTMLBody, fileContent, filename, Nothing)
        End Sub
        
        ''' <summary>
        ''' fileContent is stored in the argument array until the background request is serialized.
        ''' Changing the caller's array before the Completed event fires can therefore alter what is
        ''' sent.
        ''' </summary>
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal userState As Object)
            If (Me.SendEmailWithAttachOperationCompleted Is Nothing) Then
                Me.SendEmailWithAttachOperationCompleted = AddressOf Me.OnSendEmailWithAttachOperationCompleted
            End If
            Me.InvokeAsync("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, Me.SendEmailWithAttachOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailWithAttachOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailWithAttachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailWithAttachCompleted(Me, New SendEmailWithAttachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation passes a url and a data string to the service and returns the service's
        ''' string reply. The request itself still goes to the proxy's own endpoint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetRepsonse", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRepsonse(ByVal url As String, ByVal data As String) As String
            ' VB names are case-insensitive, so inside this method url means the parameter, not
            ' the Url property. It is sent as request data and does not change where the request
            ' goes.
            Dim results() As Object = Me.Invoke("GetRepsonse", New Object() {url, data})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The same name shadowing applies here: the parameter url is packed into the request,
        ''' while the endpoint stays Me.Url.
        ''' </summary>
        Public Function BeginGetRepsonse(ByVal url As String, ByVal data As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRepsonse", New Object() {url, data}, callback, asyncState)
        End Function
        
        Public Function EndGetRepsonse(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRepsonseAsync(ByVal url As String, ByVal data As String)
            Me.GetRepsonseAsync(url, data, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets a caller with several pending GetRepsonse calls match each Completed
        ''' event to its request and cancel one through CancelAsync.
        ''' </summary>
        Public Overloads Sub GetRepsonseAsync(ByVal url As String, ByVal data As String, ByVal userState As Object)
            If (Me.GetRepsonseOperationCompleted Is Nothing) Then
                Me.GetRepsonseOperationCompleted = AddressOf Me.OnGetRepsonseOperationCompleted
            End If
            Me.InvokeAsync("GetRepsonse", New Object() {url, data}, Me.GetRepsonseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handlers receive the reply through GetRepsonseCompletedEventArgs, built from the raw
        ''' results, with Error and Cancelled to check first.
        ''' </summary>
        Private Sub OnGetRepsonseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRepsonseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRepsonseCompleted(Me, New GetRepsonseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This forwards to the base class, which cancels the pending ...Async call registered with
        ''' the same userState. That call's Completed event then reports Cancelled instead of a
        ''' result.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as a local development service. The answer drives the
        ''' credential defaults in the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL, or one that is the String.Empty instance itself, returns False
            ' without being parsed. Any other string goes on to the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed string. That exception
            ' propagates out of the constructor or the Url setter, and in the setter it happens
            ' before the new value is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
