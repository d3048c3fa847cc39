' Client proxy for a SOAP "MI" service with five operations: GetServerDate, AddLog, AddLog2,
' SendEmail and SendEmailWithAttach. Each operation has a blocking method that calls Invoke and
' reads the first result slot. Each also has a pair of Async overloads that go through InvokeAsync
' to a private completion callback, which raises a public event carrying typed event args. The
' cached callback delegates and the useDefaultCredentialsSetExplicitly flag are shared state. The
' shadowed Url and UseDefaultCredentials properties consult that flag, so default credentials are
' switched off automatically only when the endpoint moves away from a localhost address that set
' them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace errorws
    
    ''' <summary>
    ''' Every call goes to the address in Url using the MISoap binding; one instance can serve both
    ''' blocking and async calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MISoap", [Namespace]:="http://tempuri.org/Central/MI")>  _
    Public Class MI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates are created on the first async call of each operation and reused
        ''' afterwards, one per operation, so each completion is routed to the event for that
        ''' operation.
        ''' </summary>
        Private GetServerDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLog2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailWithAttachOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a localhost URL;
        ''' any caller assignment to UseDefaultCredentials, or a non-local starting URL, sets it to
        ''' true and stops the Url setter from changing credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings; a malformed setting makes New Uri in
        ''' IsLocalFileSystemWebService throw here, so construction fails.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.GalnoRix_Intergration_errorws_MI
            ' For a localhost URL with a port of 1024 or above, default credentials are turned on
            ' without counting as explicit, so a later move to a remote URL turns them back off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL counts as an explicit choice, so the Url setter never
                ' changes credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadowed so that changing the endpoint can undo the automatic credential choice made in
        ''' the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Uses MyBase.Url before the assignment below, so it tests the old address;
                ' swapping the order would compare the new URL with itself. For example, moving
                ' from localhost:8080 to a remote host with the flag false turns
                ' UseDefaultCredentials from true to false, while moving from a remote host
                ' changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase so the flag stays false and the change still counts as
                    ' automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, marks the choice as explicit and pins it
        ''' against later Url changes.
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
        ''' The completed events fire only for the Async methods; the blocking methods return their
        ''' results directly and raise nothing.
        ''' </summary>
        Public Event GetServerDateCompleted As GetServerDateCompletedEventHandler
        
        Public Event AddLogCompleted As AddLogCompletedEventHandler
        
        Public Event AddLog2Completed As AddLog2CompletedEventHandler
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        Public Event SendEmailWithAttachCompleted As SendEmailWithAttachCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetServerDate", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDate() As Date
            ' New Object(-1) {} is an empty array, because an upper bound of -1 gives zero
            ' elements, so the request carries no parameters; a SOAP fault makes Invoke throw
            ' instead of returning.
            Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
            ' Slot 0 holds the operation's return value, which is unboxed to Date here.
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub GetServerDateAsync()
            ' Passing Nothing as userState means this call cannot be told apart from other calls
            ' in the completion event or targeted by CancelAsync with a specific state.
            Me.GetServerDateAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetServerDateAsync(ByVal userState As Object)
            ' The delegate is created once and then reused, so repeated async calls do not
            ' allocate a new callback each time.
            If (Me.GetServerDateOperationCompleted Is Nothing) Then
                Me.GetServerDateOperationCompleted = AddressOf Me.OnGetServerDateOperationCompleted
            End If
            ' Returns at once; the outcome arrives later through
            ' OnGetServerDateOperationCompleted.
            Me.InvokeAsync("GetServerDate", New Object(-1) {}, Me.GetServerDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If no handler is attached, the result is dropped, and any error or cancellation goes
        ''' unreported.
        ''' </summary>
        Private Sub OnGetServerDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServerDateCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback passes its argument as Object, so it is cast back to the
                ' InvokeCompletedEventArgs that InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServerDateCompleted(Me, New GetServerDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            ' Invoke serializes the array by position against this method's parameter list, so the
            ' element order must match the parameter order exactly; reordering it sends values
            ' under the wrong element names.
            Me.Invoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes})
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            Me.AddLogAsync(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, Nothing)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal userState As Object)
            If (Me.AddLogOperationCompleted Is Nothing) Then
                Me.AddLogOperationCompleted = AddressOf Me.OnAddLogOperationCompleted
            End If
            ' Uses the same argument order as the blocking AddLog, so both paths produce the same
            ' request.
            Me.InvokeAsync("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, Me.AddLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AddLog returns no value, so the event carries plain AsyncCompletedEventArgs with
                ' no Result property, only Error, Cancelled and UserState.
                RaiseEvent AddLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog2", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog2(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal SiteRef As String)
            ' Same fields as AddLog, in the same order, plus SiteRef as the ninth element.
            Me.Invoke("AddLog2", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, SiteRef})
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
                ' Like AddLog, AddLog2 has no result, so its completion reports only error,
                ' cancellation and user state.
                RaiseEvent AddLog2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String) As String
            ' The service's reply text comes back in slot 0 and is cast to String; a missing value
            ' yields Nothing.
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body})
            Return CType(results(0),String)
        End Function
        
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
                ' Results are passed through so the handler can read the reply text via
                ' SendEmailCompletedEventArgs.Result.
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmailWithAttach", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileContent() As Byte, ByVal filename As String) As String
            Dim results() As Object = Me.Invoke("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String)
            Me.SendEmailWithAttachAsync(AccessCode, ToEmail, subject, HTMLBody, fileContent, filename, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal userState As Object)
            If (Me.SendEmailWithAttachOperationCompleted Is Nothing) Then
                Me.SendEmailWithAttachOperationCompleted = AddressOf Me.OnSendEmailWithAttachOperationCompleted
            End If
            ' The byte array is handed to InvokeAsync as it is, so changing the array before the
            ' request is serialized may affect what is sent.
            Me.InvokeAsync("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, Me.SendEmailWithAttachOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailWithAttachOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailWithAttachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailWithAttachCompleted(Me, New SendEmailWithAttachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending async call that was started with the same userState; its completed
        ''' event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL counts as non-local, so the Url setter and constructor leave
            ' credentials alone in that case.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A malformed URL throws UriFormatException here, which surfaces through the
            ' constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Holds the raw results array from an async GetServerDate call and exposes it as a typed Date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServerDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend so that only this assembly, in practice the MI completion callbacks,
        ''' creates these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Date
            Get
                ' Throws first if the call failed or was cancelled, so Result never reads the
                ' results array of an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed completion args for SendEmail, returning the reply text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failed call rethrows the stored error instead of
                ' returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed completion args for SendEmailWithAttach; they behave the same as
    ''' SendEmailCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailWithAttachCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before slot 0 is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for GetServerDateCompleted; sender is the MI instance that raised the
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub GetServerDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetServerDateCompletedEventArgs)
    
    ''' <summary>
    ''' The AddLog and AddLog2 handlers take base AsyncCompletedEventArgs because those operations
    ''' return nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub AddLogCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub AddLog2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signatures for the two email operations, whose args expose a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub SendEmailWithAttachCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailWithAttachCompletedEventArgs)
    
End Namespace
