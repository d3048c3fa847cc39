' Client proxy for a SOAP web service with four operations: reading the server date, writing a log
' entry, and sending e-mail with or without an attachment. Each operation has a blocking call that
' returns the first element of the reply array, a Begin/End pair over IAsyncResult, and Async
' overloads whose completion passes through a lazily cached callback into a matching Completed
' event. The constructor reads the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share a flag, so default credentials turned on automatically
' for a local endpoint are dropped when the URL moves away.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace errorws
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MISoap", [Namespace]:="http://tempuri.org/Central/MI")>  _
    Public Class MI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each completion delegate is created by the first Async call of its operation and reused
        ''' afterwards. It points at the private handler that turns the raw completion into the
        ''' public event.
        ''' </summary>
        Private GetServerDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailWithAttachOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set credentials, or when the endpoint was not local at
        ''' construction. False means default credentials were switched on only because the URL is
        ''' local, so the Url setter may switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter's credential check before the base
            ' class stores the value.
            Me.Url = Global.My.MySettings.Default.errorws_MI
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above. The shadowed UseDefaultCredentials setter has
                ' just marked the flag True, and resetting it to False records that these
                ' credentials were an automatic choice, for example for host localhost on port
                ' 8080.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint at construction fixes the flag, so later URL changes never
                ' clear UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when leaving a local endpoint for a non-local
                ' one while they are still the automatic choice. Moving from localhost port 8080
                ' to a remote host drops them, but after any explicit UseDefaultCredentials
                ' assignment they are kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, True or False, marks the choice as the caller's, and
                ' from then on the Url setter stops overriding it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetServerDateCompleted As GetServerDateCompletedEventHandler
        
        Public Event AddLogCompleted As AddLogCompletedEventHandler
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        Public Event SendEmailWithAttachCompleted As SendEmailWithAttachCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/GetServerDate", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerDate() As Date
            ' With no parameters the call sends an empty argument array, since an upper bound of
            ' -1 gives zero elements. The reply array's first element holds the return value,
            ' which is unboxed to Date.
            Dim results() As Object = Me.Invoke("GetServerDate", New Object(-1) {})
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetServerDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndGetServerDate must later receive this same IAsyncResult to
            ' collect the date or rethrow the call's failure.
            Return Me.BeginInvoke("GetServerDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetServerDate(ByVal asyncResult As System.IAsyncResult) As Date
            ' EndInvoke blocks until the reply arrives if the call has not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        Public Overloads Sub GetServerDateAsync()
            ' Passing Nothing as userState gives the call no key, so handlers and CancelAsync
            ' cannot tell it apart from other calls started the same way.
            Me.GetServerDateAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetServerDateAsync(ByVal userState As Object)
            ' The delegate is built once and reused by every later call. InvokeAsync calls it on
            ' completion through the event-based async pattern, which uses the synchronization
            ' context current when the call started, typically the UI thread in a form.
            If (Me.GetServerDateOperationCompleted Is Nothing) Then
                Me.GetServerDateOperationCompleted = AddressOf Me.OnGetServerDateOperationCompleted
            End If
            Me.InvokeAsync("GetServerDate", New Object(-1) {}, Me.GetServerDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServerDateOperationCompleted(ByVal arg As Object)
            ' GetServerDateCompletedEvent is the event's implicit backing delegate and is Nothing
            ' when no handler is attached. Completions nobody listens for are therefore dropped
            ' without building event args.
            If (Not (Me.GetServerDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the whole reply array along; the typed date is extracted only when a
                ' handler reads Result.
                RaiseEvent GetServerDateCompleted(Me, New GetServerDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/AddLog", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            ' Arguments go in the same order as the service parameters. AddLog returns nothing, so
            ' the reply array is ignored.
            Me.Invoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes})
        End Sub
        
        Public Function BeginAddLog(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, callback, asyncState)
        End Function
        
        Public Sub EndAddLog(ByVal asyncResult As System.IAsyncResult)
            ' Still needed to finish the operation and surface any error, even though there is no
            ' result.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String)
            Me.AddLogAsync(AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes, Nothing)
        End Sub
        
        Public Overloads Sub AddLogAsync(ByVal AccessCode As String, ByVal DateCreated As Date, ByVal Event_Type As Integer, ByVal CDVersion As Long, ByVal License_Key As String, ByVal Install_ID As String, ByVal User_Name As String, ByVal Notes As String, ByVal userState As Object)
            If (Me.AddLogOperationCompleted Is Nothing) Then
                Me.AddLogOperationCompleted = AddressOf Me.OnAddLogOperationCompleted
            End If
            ' Same lazily cached completion pattern as GetServerDate, with the eight log fields in
            ' parameter order.
            Me.InvokeAsync("AddLog", New Object() {AccessCode, DateCreated, Event_Type, CDVersion, License_Key, Install_ID, User_Name, Notes}, Me.AddLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there are no results to carry, so plain
                ' AsyncCompletedEventArgs is used instead of a dedicated class.
                RaiseEvent AddLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmail", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String) As String
            ' Returns the service's string reply as given; nothing here interprets or checks it.
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmail(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, callback, asyncState)
        End Function
        
        Public Function EndSendEmail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String)
            Me.SendEmailAsync(AccessCode, ToEmail, subject, Body, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal Body As String, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            ' The four arguments must keep the order of the SendEmail signature, because the array
            ' is matched to it by position.
            Me.InvokeAsync("SendEmail", New Object() {AccessCode, ToEmail, subject, Body}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Central/MI/SendEmailWithAttach", RequestNamespace:="http://tempuri.org/Central/MI", ResponseNamespace:="http://tempuri.org/Central/MI", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailWithAttach(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileContent() As Byte, ByVal filename As String) As String
            ' fileContent travels as base64 text inside the SOAP element, as its XmlElement
            ' attribute declares, so it grows by a third on the wire. For example, a 3,000-byte
            ' file becomes 4,000 characters.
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
        
        Public Overloads Sub SendEmailWithAttachAsync(ByVal AccessCode As String, ByVal ToEmail As String, ByVal subject As String, ByVal HTMLBody As String, ByVal fileContent() As Byte, ByVal filename As String, ByVal userState As Object)
            If (Me.SendEmailWithAttachOperationCompleted Is Nothing) Then
                Me.SendEmailWithAttachOperationCompleted = AddressOf Me.OnSendEmailWithAttachOperationCompleted
            End If
            ' Shares the cached SendEmailWithAttach delegate with earlier calls; each call is
            ' distinguished only by its userState.
            Me.InvokeAsync("SendEmailWithAttach", New Object() {AccessCode, ToEmail, subject, HTMLBody, fileContent, filename}, Me.SendEmailWithAttachOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailWithAttachOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailWithAttachCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailWithAttachCompleted(Me, New SendEmailWithAttachCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class to cancel the pending Async call registered under this
        ''' userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an endpoint as local only when its host is localhost, compared
        ''' case-insensitively, and its port is 1024 or higher. Localhost on port 8080 gives True;
        ''' localhost on port 80, or any other host, gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local instead of reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The URL must be absolute. A relative or malformed one makes the Uri constructor
            ' throw, and the exception propagates out of the proxy's constructor or the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Event data for GetServerDate completions. It keeps the raw reply array and converts its
    ''' first element only when Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetServerDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array from the service; meaningful only when the call neither failed nor was
        ''' cancelled.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Date
            Get
                ' Throws instead of returning when the call failed or was cancelled, so handlers
                ' should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for SendEmail completions. It holds the reply array and exposes its first element
    ''' as a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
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
                ' Same guard as GetServerDateCompletedEventArgs: a failed or cancelled send throws
                ' here rather than yielding a value.
                Me.RaiseExceptionIfNecessary
                ' CType passes a Nothing reply through unchanged as a Nothing string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for SendEmailWithAttach completions. It mirrors SendEmailCompletedEventArgs,
    ''' since that operation also returns one string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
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
                ' Read Error and Cancelled first; this line throws for a failed or cancelled
                ' upload.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
