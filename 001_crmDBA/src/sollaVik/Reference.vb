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
    ''' Wraps the outcome of one asynchronous call that returns a single string. The base class
    ''' supplies Error, Cancelled and UserState, and Result adds the typed value. Because the
    ''' constructor is Friend, instances come only from code in this assembly, which passes in the
    ''' results array together with the error, cancelled flag and user state of the finished call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmail2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array from the completed call. It is read only through Result, after
        ''' the error check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly can construct completed results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, the cancelled flag and the user state.
            ' RaiseExceptionIfNecessary in Result checks them before the array is touched.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored as given. If it is Nothing or empty and the call did
            ' not fail, reading Result throws a NullReferenceException or an
            ' IndexOutOfRangeException instead of returning a value.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives typed access to the reply. CType passes a Nothing element through as Nothing, so a
        ''' handler may get Nothing rather than a string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled: a TargetInvocationException wrapping
                ' Error, or an InvalidOperationException. Handlers should test Error and Cancelled
                ' before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Element 0 of the results array is the operation's only return value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape and behaviour as SendEmail2CompletedEventArgs: one string result behind
    ''' the base-class error check. A handler can tell which operation finished from the type of its
    ''' argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendEmailWithAttachCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array of the finished call. Only element 0 is ever read, and only
        ''' after the error check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so code outside this assembly receives instances but cannot build them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands the exception, cancelled flag and user state to the base class, in the order
            ' its constructor expects.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when Error is set or Cancelled is True, so check those before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing element into Nothing. An element of another type is
                ' converted under Option Strict Off, or throws an InvalidCastException if it
                ' cannot be converted.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Uses the same pattern again for a third string-returning operation. The name is kept exactly
    ''' as it appears, because handlers declared against this type must match it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRepsonseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array of the finished call. Element 0 is the string reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the four values that describe a finished call. Only code in this assembly can call
        ''' it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records the error and cancellation, which Result honours before
            ' returning anything.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as passed, with no length check. Result assumes at least one
            ' element.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws on failure or cancellation, the same way as the other Result properties.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when element 0 is Nothing. Callers that compare the reply should
                ' allow for that.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace

Namespace Evdetec
    
    ''' <summary>
    ''' Client proxy for the remote VExSoap binding. Every remote operation is offered in three
    ''' forms: a blocking method through Invoke, a Begin/End pair through BeginInvoke and EndInvoke,
    ''' and an event-based Async method whose completion raises a matching Completed event. The
    ''' lookups take no arguments and return arrays of VExLender, VExReportType or VExValuer. The
    ''' four submit operations send a message, a version id and a source id, and return the server's
    ''' string. The instance shares one endpoint and one credentials setting across all calls. A
    ''' private flag decides whether changing Url may switch default credentials off.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="VExSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class VEx
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for GetVExLendersAsync. It is Nothing until the first
        ''' event-based call, then reused by every later call on this instance.
        ''' </summary>
        Private GetVExLendersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback cache, for GetVExReportTypesAsync.
        ''' </summary>
        Private GetVExReportTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback cache, for GetVExValuersAsync.
        ''' </summary>
        Private GetVExValuersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback cache, for SubmitVExInstructionAsync.
        ''' </summary>
        Private SubmitVExInstructionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback cache, for SubmitIncomingInstructionMessageAsync.
        ''' </summary>
        Private SubmitIncomingInstructionMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback cache, for SubmitVexClientStatusMessageAsync.
        ''' </summary>
        Private SubmitVexClientStatusMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback cache, for SubmitVexClientLodgedMessageAsync.
        ''' </summary>
        Private SubmitVexClientLodgedMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when credentials were set by the caller, or when the starting URL was not local.
        ''' While False, the Url setter may still clear UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings, so changing the target needs no code
        ''' change. Assigning Me.Url here already runs the shadowed setter, while the flag is still
        ''' False.
        ''' </summary>
        Public Sub New()
            ' The base constructor sets up the HTTP client defaults before any endpoint or
            ' credential value is applied.
            MyBase.New
            ' If the setting is Nothing, IsLocalFileSystemWebService returns False. The Else
            ' branch then marks the credentials choice as fixed.
            Me.Url = Global.crmDBA.My.MySettings.Default.crmDBA_Evdetec_VEx
            ' A local endpoint gets default credentials, but the flag stays False so that a later
            ' move to a remote URL can undo it. For a non-local endpoint the flag is set True, so
            ' the Url setter never touches credentials for this instance.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, which also sets the flag to True. The
                ' next line must run after it to put the flag back to False. Reversing the two
                ' lines would leave the flag True, and the Url setter could never drop these
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote starting endpoint is treated as if the caller had chosen.
                ' UseDefaultCredentials keeps the base-class value through every later Url
                ' assignment.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code that holds the object through a
        ''' SoapHttpClientProtocol reference sets the base Url directly and skips the credential
        ''' reset.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value directly, so references typed as this class and as the base
                ' class see the same endpoint.
                Return MyBase.Url
            End Get
            Set
                ' Switches default credentials off only when all three hold: the old URL was
                ' local, the caller never chose a credentials setting, and the new URL is not
                ' local. Moving from "localhost:8080" to a remote host therefore drops the Windows
                ' credentials that were assumed for the local server. A value the caller set on
                ' purpose is always kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the flag stays False. Going through the shadowed
                    ' property here would record the change as explicit and lock it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, so the check compares the old URL in MyBase.Url
                ' with the incoming value. Assigning first would compare the new URL with itself,
                ' and the condition could never hold.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. Setting it through a base-class reference does not mark the choice as
        ''' explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value, so the flag has no effect on what callers see here.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value changes first. The flag on the next line then stops any later Url
                ' change from overriding it.
                MyBase.UseDefaultCredentials = value
                ' Once set here, the credentials choice survives every later Url change.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnGetVExLendersOperationCompleted when a GetVExLendersAsync call finishes,
        ''' whether it succeeded, failed or was cancelled. Its arguments carry the results array,
        ''' error, cancelled flag and user state.
        ''' </summary>
        Public Event GetVExLendersCompleted As GetVExLendersCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetVExReportTypesAsync call finishes, in the same way as
        ''' GetVExLendersCompleted.
        ''' </summary>
        Public Event GetVExReportTypesCompleted As GetVExReportTypesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetVExValuersAsync call finishes.
        ''' </summary>
        Public Event GetVExValuersCompleted As GetVExValuersCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SubmitVExInstructionAsync call finishes. Its arguments wrap the string
        ''' reply.
        ''' </summary>
        Public Event SubmitVExInstructionCompleted As SubmitVExInstructionCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SubmitIncomingInstructionMessageAsync call finishes.
        ''' </summary>
        Public Event SubmitIncomingInstructionMessageCompleted As SubmitIncomingInstructionMessageCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SubmitVexClientStatusMessageAsync call finishes.
        ''' </summary>
        Public Event SubmitVexClientStatusMessageCompleted As SubmitVexClientStatusMessageCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a SubmitVexClientLodgedMessageAsync call finishes.
        ''' </summary>
        Public Event SubmitVexClientLodgedMessageCompleted As SubmitVexClientLodgedMessageCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the server's binding
        ''' exactly. Changing the method name, or the string passed to Invoke, breaks the call even
        ''' though it still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVExLenders", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVExLenders() As <System.Xml.Serialization.XmlArrayItemAttribute("VExLender", IsNullable:=false)> VExLender()
            ' An empty Object array means the operation takes no parameters. The single return
            ' value comes back as element 0.
            Dim results() As Object = Me.Invoke("GetVExLenders", New Object(-1) {})
            ' Invoke throws on a server fault or transport error, so this line runs only on
            ' success. CType passes a Nothing element through, so callers should test for Nothing
            ' as well as for an empty array.
            Return CType(results(0),VExLender())
        End Function
        
        ''' <summary>
        ''' Must be paired with EndGetVExLenders using the same IAsyncResult. Server faults and
        ''' transport errors are thrown from the End call, not from Begin.
        ''' </summary>
        Public Function BeginGetVExLenders(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and empty parameter array as the blocking call.
            ' asyncState comes back on the returned IAsyncResult for the callback to read.
            Return Me.BeginInvoke("GetVExLenders", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVExLenders(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute("VExLender", IsNullable:=false)> VExLender()
            ' Blocks until the call finishes if it has not already done so.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as GetVExLenders. A Nothing element becomes a Nothing array.
            Return CType(results(0),VExLender())
        End Function
        
        Public Overloads Sub GetVExLendersAsync()
            ' Starts the call with Nothing as user state. The completed event then reports Nothing
            ' in UserState, and this call cannot be told apart from others started the same way.
            Me.GetVExLendersAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVExLendersAsync(ByVal userState As Object)
            ' The callback delegate is created on first use and reused by every later call on this
            ' instance.
            If (Me.GetVExLendersOperationCompleted Is Nothing) Then
                Me.GetVExLendersOperationCompleted = AddressOf Me.OnGetVExLendersOperationCompleted
            End If
            ' The completion callback is posted through the SynchronizationContext captured when
            ' the call starts. Under Windows Forms, starting the call on the UI thread raises the
            ' event on that same thread.
            Me.InvokeAsync("GetVExLenders", New Object(-1) {}, Me.GetVExLendersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVExLendersOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed result is dropped, and so is any error or
            ' cancellation.
            If (Not (Me.GetVExLendersCompletedEvent) Is Nothing) Then
                ' On this completion path the argument is always an InvokeCompletedEventArgs. It
                ' carries the results array together with the error, cancelled flag and user
                ' state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the event arguments from the same four values the base class reported, so
                ' the handler sees the error and the cancellation exactly as they occurred.
                RaiseEvent GetVExLendersCompleted(Me, New GetVExLendersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as GetVExLenders: no parameters and one array returned, here of
        ''' VExReportType items. The SOAP action and namespaces must match the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVExReportTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVExReportTypes() As <System.Xml.Serialization.XmlArrayItemAttribute("VExReportType", IsNullable:=false)> VExReportType()
            Dim results() As Object = Me.Invoke("GetVExReportTypes", New Object(-1) {})
            ' Runs only if Invoke did not throw. A Nothing element gives a Nothing array.
            Return CType(results(0),VExReportType())
        End Function
        
        Public Function BeginGetVExReportTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the pair. Pass the returned IAsyncResult to EndGetVExReportTypes to
            ' collect the array or the exception.
            Return Me.BeginInvoke("GetVExReportTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVExReportTypes(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute("VExReportType", IsNullable:=false)> VExReportType()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the call has finished, then casts element 0 just as the blocking call
            ' does.
            Return CType(results(0),VExReportType())
        End Function
        
        Public Overloads Sub GetVExReportTypesAsync()
            ' Convenience overload that starts the call with Nothing as user state.
            Me.GetVExReportTypesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVExReportTypesAsync(ByVal userState As Object)
            ' Creates the completion delegate once and reuses it for every later call on this
            ' instance.
            If (Me.GetVExReportTypesOperationCompleted Is Nothing) Then
                Me.GetVExReportTypesOperationCompleted = AddressOf Me.OnGetVExReportTypesOperationCompleted
            End If
            ' Completion is posted back through the SynchronizationContext captured here, as for
            ' GetVExLendersAsync.
            Me.InvokeAsync("GetVExReportTypes", New Object(-1) {}, Me.GetVExReportTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVExReportTypesOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result, error and cancellation of this call are
            ' discarded.
            If (Not (Me.GetVExReportTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base completion arguments as the typed report-type event
                ' arguments.
                RaiseEvent GetVExReportTypesCompleted(Me, New GetVExReportTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Third lookup, with the same no-argument, array-returning shape. Items arrive as
        ''' VExValuer elements and are never Nothing inside the array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVExValuers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVExValuers() As <System.Xml.Serialization.XmlArrayItemAttribute("VExValuer", IsNullable:=false)> VExValuer()
            Dim results() As Object = Me.Invoke("GetVExValuers", New Object(-1) {})
            ' A Nothing element passes through as a Nothing array.
            Return CType(results(0),VExValuer())
        End Function
        
        Public Function BeginGetVExValuers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the valuer lookup. Any error surfaces only from EndGetVExValuers.
            Return Me.BeginInvoke("GetVExValuers", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetVExValuers(ByVal asyncResult As System.IAsyncResult) As <System.Xml.Serialization.XmlArrayItemAttribute("VExValuer", IsNullable:=false)> VExValuer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the call has finished, if it has not already.
            Return CType(results(0),VExValuer())
        End Function
        
        Public Overloads Sub GetVExValuersAsync()
            ' Starts the call with Nothing as user state.
            Me.GetVExValuersAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetVExValuersAsync(ByVal userState As Object)
            If (Me.GetVExValuersOperationCompleted Is Nothing) Then
                ' Created on first use and kept for every later call on this instance.
                Me.GetVExValuersOperationCompleted = AddressOf Me.OnGetVExValuersOperationCompleted
            End If
            ' The completion event is raised on the captured synchronization context.
            Me.InvokeAsync("GetVExValuers", New Object(-1) {}, Me.GetVExValuersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVExValuersOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and the outcome is lost, when no handler is attached.
            If (Not (Me.GetVExValuersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion arguments for valuer-list handlers.
                RaiseEvent GetVExValuersCompleted(Me, New GetVExValuersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With the wrapped literal style, each parameter becomes a child element named after the
        ''' parameter. Renaming mESSAGE, vERSIONID or sOURCEGUID changes the request XML even though
        ''' the code still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SubmitVExInstruction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitVExInstruction(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String) As String
            ' Returns the server's string reply unchanged. Any interpretation of it is left to the
            ' caller.
            Dim results() As Object = Me.Invoke("SubmitVExInstruction", New Object() {mESSAGE, vERSIONID, sOURCEGUID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSubmitVExInstruction(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Object array must keep the order of the method's parameters, because the values
            ' are matched to the parameter elements by position.
            Return Me.BeginInvoke("SubmitVExInstruction", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, callback, asyncState)
        End Function
        
        Public Function EndSubmitVExInstruction(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply string is returned unchanged. A Nothing element comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitVExInstructionAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String)
            ' Starts the submit with Nothing as user state.
            Me.SubmitVExInstructionAsync(mESSAGE, vERSIONID, sOURCEGUID, Nothing)
        End Sub
        
        Public Overloads Sub SubmitVExInstructionAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal userState As Object)
            If (Me.SubmitVExInstructionOperationCompleted Is Nothing) Then
                Me.SubmitVExInstructionOperationCompleted = AddressOf Me.OnSubmitVExInstructionOperationCompleted
            End If
            ' The three values are packed in the same order as in the blocking call. The delegate
            ' cached on the line above handles completion.
            Me.InvokeAsync("SubmitVExInstruction", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, Me.SubmitVExInstructionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitVExInstructionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitVExInstructionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion arguments for the submit handlers. Error is set if the
                ' server faulted.
                RaiseEvent SubmitVExInstructionCompleted(Me, New SubmitVExInstructionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-argument request and string reply as SubmitVExInstruction, under its own SOAP
        ''' action. Parameter names and their order shape the request XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SubmitIncomingInstructionMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitIncomingInstructionMessage(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String) As String
            Dim results() As Object = Me.Invoke("SubmitIncomingInstructionMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID})
            ' Returns the server's string unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSubmitIncomingInstructionMessage(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The values are packed in parameter order. Collect the reply with
            ' EndSubmitIncomingInstructionMessage.
            Return Me.BeginInvoke("SubmitIncomingInstructionMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, callback, asyncState)
        End Function
        
        Public Function EndSubmitIncomingInstructionMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the call finishes. A server fault is thrown here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitIncomingInstructionMessageAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String)
            ' Starts the call with Nothing as user state.
            Me.SubmitIncomingInstructionMessageAsync(mESSAGE, vERSIONID, sOURCEGUID, Nothing)
        End Sub
        
        Public Overloads Sub SubmitIncomingInstructionMessageAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal userState As Object)
            If (Me.SubmitIncomingInstructionMessageOperationCompleted Is Nothing) Then
                Me.SubmitIncomingInstructionMessageOperationCompleted = AddressOf Me.OnSubmitIncomingInstructionMessageOperationCompleted
            End If
            ' The cached delegate posts completion back through the captured context.
            Me.InvokeAsync("SubmitIncomingInstructionMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, Me.SubmitIncomingInstructionMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitIncomingInstructionMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitIncomingInstructionMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached. Otherwise the reply or error is
                ' discarded.
                RaiseEvent SubmitIncomingInstructionMessageCompleted(Me, New SubmitIncomingInstructionMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as the other submit operations, sent under the status-message SOAP
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SubmitVexClientStatusMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitVexClientStatusMessage(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String) As String
            Dim results() As Object = Me.Invoke("SubmitVexClientStatusMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID})
            ' Returns the reply string as received.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSubmitVexClientStatusMessage(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the pair. The three values keep their declared order.
            Return Me.BeginInvoke("SubmitVexClientStatusMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, callback, asyncState)
        End Function
        
        Public Function EndSubmitVexClientStatusMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the call finishes. Any fault surfaces here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitVexClientStatusMessageAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String)
            ' Starts the call with Nothing as user state.
            Me.SubmitVexClientStatusMessageAsync(mESSAGE, vERSIONID, sOURCEGUID, Nothing)
        End Sub
        
        Public Overloads Sub SubmitVexClientStatusMessageAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal userState As Object)
            If (Me.SubmitVexClientStatusMessageOperationCompleted Is Nothing) Then
                Me.SubmitVexClientStatusMessageOperationCompleted = AddressOf Me.OnSubmitVexClientStatusMessageOperationCompleted
            End If
            ' The delegate is created once, then reused for every call.
            Me.InvokeAsync("SubmitVexClientStatusMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, Me.SubmitVexClientStatusMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitVexClientStatusMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitVexClientStatusMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion arguments for status-message handlers.
                RaiseEvent SubmitVexClientStatusMessageCompleted(Me, New SubmitVexClientStatusMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape, sent under the lodged-message SOAP action. Argument order and names
        ''' must match the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SubmitVexClientLodgedMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitVexClientLodgedMessage(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String) As String
            Dim results() As Object = Me.Invoke("SubmitVexClientLodgedMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID})
            ' Returns the reply string as received. It may be Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSubmitVexClientLodgedMessage(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the pair. Errors appear only at EndSubmitVexClientLodgedMessage.
            Return Me.BeginInvoke("SubmitVexClientLodgedMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, callback, asyncState)
        End Function
        
        Public Function EndSubmitVexClientLodgedMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the call finishes, then returns element 0 as a string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitVexClientLodgedMessageAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String)
            ' Starts the call with Nothing as user state.
            Me.SubmitVexClientLodgedMessageAsync(mESSAGE, vERSIONID, sOURCEGUID, Nothing)
        End Sub
        
        Public Overloads Sub SubmitVexClientLodgedMessageAsync(ByVal mESSAGE As String, ByVal vERSIONID As Integer, ByVal sOURCEGUID As String, ByVal userState As Object)
            If (Me.SubmitVexClientLodgedMessageOperationCompleted Is Nothing) Then
                Me.SubmitVexClientLodgedMessageOperationCompleted = AddressOf Me.OnSubmitVexClientLodgedMessageOperationCompleted
            End If
            ' Completion is posted through the context captured at this call.
            Me.InvokeAsync("SubmitVexClientLodgedMessage", New Object() {mESSAGE, vERSIONID, sOURCEGUID}, Me.SubmitVexClientLodgedMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitVexClientLodgedMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitVexClientLodgedMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached. The arguments carry the reply, error and
                ' cancellation.
                RaiseEvent SubmitVexClientLodgedMessageCompleted(Me, New SubmitVexClientLodgedMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancellation is matched by userState. Give each call you may want to cancel its own
        ''' userState object. A cancelled call still raises its completed event, with Cancelled set
        ''' to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards to the base. Because it is shadowed, not overridden, a call through a
            ' base-class reference reaches the base method directly, with the same effect.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts a URL as local only when its host is "localhost", compared without regard to
        ''' case, and its port is 1024 or higher. Localhost on port 8080 gives True. Localhost with
        ''' no explicit port uses http's default of 80 and gives False. A loopback IP address also
        ''' gives False, because only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local and is never parsed, so neither the
                ' constructor nor the Url setter touches credentials for it.
                Return false
            End If
            ' Any non-empty value must be an absolute URI, because the Uri constructor throws on a
            ' relative or malformed string. The exception then surfaces from the constructor or
            ' from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests are required. Port 1023 on localhost gives False and port 1024 gives
            ' True. A remote host on a high port also gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Data holder that the XML serializer fills from the lender list reply. It keeps whatever ID
    ''' and Name strings arrive, with no checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class VExLender
        
        ''' <summary>
        ''' Backing field for ID. It stays Nothing when the reply has no ID element.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Backing field for Name. It stays Nothing when the reply has no Name element.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Plain accessor with no validation. Any string, including Nothing, is accepted and
        ''' returned as is.
        ''' </summary>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain accessor. The serializer sets it from the reply's Name element.
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same two-field shape as VExLender, filled from the valuer list reply. The separate type
    ''' keeps the XML type names distinct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class VExValuer
        
        ''' <summary>
        ''' Backing field for ID. It is Nothing when the element is absent.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Backing field for Name. It is Nothing when the element is absent.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Accessor with no validation. The value is stored exactly as set.
        ''' </summary>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Accessor with no validation. The serializer writes the reply's Name element here.
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same two-field shape, filled from the report-type list reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class VExReportType
        
        ''' <summary>
        ''' Backing field for ID. It is Nothing until the serializer or a caller sets it.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Backing field for Name. It is Nothing until set.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Accessor with no validation. Any string is accepted.
        ''' </summary>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Accessor with no validation. The serializer sets it from the reply.
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
End Namespace
