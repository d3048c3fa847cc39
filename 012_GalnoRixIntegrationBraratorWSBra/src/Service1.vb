' Calls a remote SOAP service over HTTP, with a blocking method and a pair of asynchronous
' overloads for each remote operation. Each method packs its arguments into an object array in a
' fixed order, and the first returned value is cast to the operation's response type. Asynchronous
' calls hand a per-operation callback, created on first use, to the base class, which then raises
' an operation-specific Completed event. The Url and UseDefaultCredentials wrappers share one flag
' that decides whether leaving a localhost endpoint turns default credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Client proxy bound to the Service1Soap binding. Serialization, HTTP transport and tracking of
''' pending asynchronous calls all come from the inherited SoapHttpClientProtocol; this class
''' supplies operation names, argument order and result casts. DebuggerStepThrough makes the
''' debugger step over these members, so stopping inside one needs an explicit breakpoint.
''' DesignerCategory "code" makes the designer open the file as code rather than as a component
''' surface.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://brarator.co.uk/webservices/")>  _
Public Class Service1
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' One completion callback is cached per remote operation. Each is Nothing until the first
    ''' asynchronous call of that operation stores a delegate to its OnXxxOperationCompleted method.
    ''' Later calls reuse that delegate. Because each operation has its own field, a completed call
    ''' can only raise its own operation's event.
    ''' </summary>
    Private GetBraratorLogonTokenOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Kept apart from the plain logon callback, so a completed originator logon raises
    ''' GetBraratorLogonTokenWithOriginatorCompleted and never GetBraratorLogonTokenCompleted.
    ''' </summary>
    Private GetBraratorLogonTokenWithOriginatorOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetBraratorRCMAddressOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetIndividualOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangeUserDetailsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SetFirmsProviderAgencyCodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private QueryFirmsAgencyCodeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddUserOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' AddUser2 has its own callback even though it shares most arguments with AddUser, because its
    ''' completion goes to a different event with a different args type.
    ''' </summary>
    Private AddUser2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddSubagencyOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Same pattern as AddUser2: AddSubagency2 completions are routed apart from AddSubagency
    ''' completions.
    ''' </summary>
    Private AddSubagency2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddVendorOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangeFRNOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangeRegisteredAddressOperationCompleted As System.Threading.SendOrPostCallback
    
    Private MedicalConditionLookupOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Becomes True once the credential choice counts as deliberate. That happens either in the
    ''' constructor, when the configured endpoint is not a local development server, or on any
    ''' assignment through the shadowed UseDefaultCredentials property. While it stays False, the
    ''' Url setter may switch default credentials off when the endpoint moves away from localhost.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        ' The base constructor runs first, so base state exists before Url is assigned through the
        ' shadowed setter below.
        MyBase.New
        ' The endpoint comes from application settings. This assignment goes through the Shadows
        ' Url setter. This class has not stored a URL yet, and IsLocalFileSystemWebService returns
        ' False for Nothing or an empty string. So this first assignment only stores the value and
        ' never changes credentials.
        Me.Url = My.MySettings.Default.GalnoRix_Integration_Brarator_uk_co_brarator_www_Service1
        ' Example: a localhost endpoint on port 2050 passes this test and turns default
        ' credentials on. The same host on port 80, or any other host name, takes the Else branch.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This goes through the shadowed UseDefaultCredentials setter, which sets the flag to
            ' True as a side effect. The next line must come after it to put the flag back to
            ' False. With the two lines swapped, the flag would end True and the Url setter would
            ' never undo this implicit choice.
            Me.UseDefaultCredentials = true
            ' False marks the credentials as switched on by the constructor rather than chosen by
            ' the caller. This lets a later move to a remote endpoint turn them off again.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a remote or low-port endpoint, default credentials keep their base value and the
            ' choice is marked as made. From then on, no Url change alters credentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' The property uses Shadows, not Overrides. Only code holding a Service1-typed reference
    ''' reaches these accessors. Code that sets Url through a base-class reference writes the base
    ''' property directly and skips the credential check.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current endpoint is local, credentials were
            ' switched on only by the constructor, and the new endpoint is not local. Example: a
            ' client built for localhost on port 8080 and then pointed at a remote host stops
            ' sending default credentials; pointed at localhost on port 9000 instead, nothing
            ' changes. AndAlso short-circuits, so the new value is parsed only when the first two
            ' conditions hold. A relative or malformed value then throws before anything is
            ' stored.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes the base property directly, so the flag stays False; going through
                ' the shadowed setter would mark the choice as explicit. No branch here sets
                ' credentials back to True, so pointing the client at localhost again later leaves
                ' them off.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new URL is stored only after the credential decision, because that decision must
            ' read the old value from MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' This shadows the base property so that every assignment through a Service1 reference,
    ''' whether True or False, records the choice as deliberate and protects it from the Url setter.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The base property holds the actual value. The wrapper only adds the bookkeeping on
            ' the next line.
            MyBase.UseDefaultCredentials = value
            ' Once this flag is True, the Url setter leaves credentials alone for the rest of the
            ' client's life. Outside the constructor, nothing sets it back to False.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event GetBraratorLogonTokenCompleted As GetBraratorLogonTokenCompletedEventHandler
    
    '''<remarks/>
    Public Event GetBraratorLogonTokenWithOriginatorCompleted As GetBraratorLogonTokenWithOriginatorCompletedEventHandler
    
    '''<remarks/>
    Public Event GetBraratorRCMAddressCompleted As GetBraratorRCMAddressCompletedEventHandler
    
    '''<remarks/>
    Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
    
    '''<remarks/>
    Public Event GetIndividualCompleted As GetIndividualCompletedEventHandler
    
    '''<remarks/>
    Public Event ChangeUserDetailsCompleted As ChangeUserDetailsCompletedEventHandler
    
    '''<remarks/>
    Public Event SetFirmsProviderAgencyCodeCompleted As SetFirmsProviderAgencyCodeCompletedEventHandler
    
    '''<remarks/>
    Public Event QueryFirmsAgencyCodeCompleted As QueryFirmsAgencyCodeCompletedEventHandler
    
    '''<remarks/>
    Public Event AddUserCompleted As AddUserCompletedEventHandler
    
    '''<remarks/>
    Public Event AddUser2Completed As AddUser2CompletedEventHandler
    
    '''<remarks/>
    Public Event AddSubagencyCompleted As AddSubagencyCompletedEventHandler
    
    '''<remarks/>
    Public Event AddSubagency2Completed As AddSubagency2CompletedEventHandler
    
    '''<remarks/>
    Public Event AddVendorCompleted As AddVendorCompletedEventHandler
    
    '''<remarks/>
    Public Event ChangeFRNCompleted As ChangeFRNCompletedEventHandler
    
    '''<remarks/>
    Public Event ChangeRegisteredAddressCompleted As ChangeRegisteredAddressCompletedEventHandler
    
    '''<remarks/>
    Public Event MedicalConditionLookupCompleted As MedicalConditionLookupCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/GetBraratorLogonToken", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetBraratorLogonToken(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String) As BraratorLogonTokenResponse
        ' This call blocks until the reply arrives. The base Invoke finds this class's method with
        ' the given name, reads its SOAP attributes, and serializes the three values by position
        ' as child elements of the wrapped request. So the string must keep matching the method
        ' name, and the array order must match the parameter order. Transport failures and SOAP
        ' error replies surface as exceptions instead of a return value.
        Dim results() As Object = Me.Invoke("GetBraratorLogonToken", New Object() {BraratorNumber, UserName, Password})
        ' Element 0 of the result array carries the operation's return value. If the reply held no
        ' value, the element is Nothing and the cast returns Nothing rather than throwing.
        Return CType(results(0),BraratorLogonTokenResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetBraratorLogonTokenAsync(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String)
        ' Convenience overload that passes Nothing as userState. Its completion cannot be told
        ' apart by state from other pending calls made the same way, and CancelAsync can only
        ' target it with Nothing.
        Me.GetBraratorLogonTokenAsync(BraratorNumber, UserName, Password, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetBraratorLogonTokenAsync(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
        ' The callback is created lazily: the first asynchronous logon on this instance creates
        ' it, and every later one reuses the same delegate.
        If (Me.GetBraratorLogonTokenOperationCompleted Is Nothing) Then
            Me.GetBraratorLogonTokenOperationCompleted = AddressOf Me.OnGetBraratorLogonTokenOperationCompleted
        End If
        ' Returns at once without waiting for the reply. The base class captures the caller's
        ' synchronization context. When the call ends, it invokes the cached callback with an
        ' InvokeCompletedEventArgs holding the results, any error, the cancel flag and this
        ' userState.
        Me.InvokeAsync("GetBraratorLogonToken", New Object() {BraratorNumber, UserName, Password}, Me.GetBraratorLogonTokenOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The base class calls this when an asynchronous logon finishes, whether it succeeded, failed
    ''' or was cancelled.
    ''' </summary>
    Private Sub OnGetBraratorLogonTokenOperationCompleted(ByVal arg As Object)
        ' GetBraratorLogonTokenCompletedEvent is the hidden delegate field Visual Basic creates
        ' for the event. When no handler is attached, the arguments are neither cast nor wrapped,
        ' and the outcome of the call is silently dropped.
        If (Not (Me.GetBraratorLogonTokenCompletedEvent) Is Nothing) Then
            ' Completion callbacks registered through InvokeAsync receive
            ' InvokeCompletedEventArgs, so this cast matches what the base class passes in.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw results array, error, cancel flag and state are passed unchanged into the
            ' operation-specific args, with this client as sender. Turning element 0 into a typed
            ' result is left to that args type.
            RaiseEvent GetBraratorLogonTokenCompleted(Me, New GetBraratorLogonTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/GetBraratorLogonTokenWithOriginator", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetBraratorLogonTokenWithOriginator(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String, ByVal OriginatorGuid As String) As BraratorLogonTokenResponse
        ' Same request as the plain logon, plus OriginatorGuid as a fourth value. It has to stay
        ' at index 3 to line up with the method's fourth parameter.
        Dim results() As Object = Me.Invoke("GetBraratorLogonTokenWithOriginator", New Object() {BraratorNumber, UserName, Password, OriginatorGuid})
        ' Uses the same response type as GetBraratorLogonToken, so callers can handle both logon
        ' results with the same code.
        Return CType(results(0),BraratorLogonTokenResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetBraratorLogonTokenWithOriginatorAsync(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String, ByVal OriginatorGuid As String)
        ' Passes Nothing as the state. Callers that run several originator logons at once and need
        ' to tell them apart should use the overload that takes userState.
        Me.GetBraratorLogonTokenWithOriginatorAsync(BraratorNumber, UserName, Password, OriginatorGuid, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetBraratorLogonTokenWithOriginatorAsync(ByVal BraratorNumber As String, ByVal UserName As String, ByVal Password As String, ByVal OriginatorGuid As String, ByVal userState As Object)
        ' Same lazy creation as the other operations, with a callback of its own for this logon
        ' variant.
        If (Me.GetBraratorLogonTokenWithOriginatorOperationCompleted Is Nothing) Then
            Me.GetBraratorLogonTokenWithOriginatorOperationCompleted = AddressOf Me.OnGetBraratorLogonTokenWithOriginatorOperationCompleted
        End If
        ' The four values go in the same positions as in the blocking call. The base class later
        ' reports the outcome through the cached callback with this userState attached.
        Me.InvokeAsync("GetBraratorLogonTokenWithOriginator", New Object() {BraratorNumber, UserName, Password, OriginatorGuid}, Me.GetBraratorLogonTokenWithOriginatorOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs on completion, failure or cancellation of an originator logon and passes the outcome on
    ''' to subscribers.
    ''' </summary>
    Private Sub OnGetBraratorLogonTokenWithOriginatorOperationCompleted(ByVal arg As Object)
        ' With no subscriber, nothing is allocated and the outcome is discarded.
        If (Not (Me.GetBraratorLogonTokenWithOriginatorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in
            ' GetBraratorLogonTokenWithOriginatorCompletedEventArgs. The error and cancel flag are
            ' passed on exactly as received.
            RaiseEvent GetBraratorLogonTokenWithOriginatorCompleted(Me, New GetBraratorLogonTokenWithOriginatorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/GetBraratorRCMAddress", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetBraratorRCMAddress() As String
        ' New Object(-1) {} has an upper bound of -1, so it is an empty array. The operation takes
        ' no parameters, and the request wrapper has no child elements.
        Dim results() As Object = Me.Invoke("GetBraratorRCMAddress", New Object(-1) {})
        ' Returns the plain string from the reply, or Nothing when the reply carries no value.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetBraratorRCMAddressAsync()
        ' Forwards with Nothing as the state, like the other convenience overloads.
        Me.GetBraratorRCMAddressAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetBraratorRCMAddressAsync(ByVal userState As Object)
        ' Created on the first asynchronous call and then reused for every later address request.
        If (Me.GetBraratorRCMAddressOperationCompleted Is Nothing) Then
            Me.GetBraratorRCMAddressOperationCompleted = AddressOf Me.OnGetBraratorRCMAddressOperationCompleted
        End If
        ' Each asynchronous call gets its own empty argument array, matching the blocking version.
        Me.InvokeAsync("GetBraratorRCMAddress", New Object(-1) {}, Me.GetBraratorRCMAddressOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetBraratorRCMAddressOperationCompleted(ByVal arg As Object)
        ' Skips all work when no handler is attached to GetBraratorRCMAddressCompleted.
        If (Not (Me.GetBraratorRCMAddressCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The results array is passed on as received. Handlers get the address string only
            ' through the args type, not from this client.
            RaiseEvent GetBraratorRCMAddressCompleted(Me, New GetBraratorRCMAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/ChangePassword", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangePassword(ByVal LogonToken As String, ByVal OldPassword As String, ByVal NewPassword As String) As BraratorResponse
        ' The token comes first, then the old and new passwords. Swapping the last two would send
        ' each password in the other's element without any error on this side.
        Dim results() As Object = Me.Invoke("ChangePassword", New Object() {LogonToken, OldPassword, NewPassword})
        ' The outcome comes back as a BraratorResponse. Whether the change was accepted is read
        ' from that object, not from an exception.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangePasswordAsync(ByVal LogonToken As String, ByVal OldPassword As String, ByVal NewPassword As String)
        ' Forwards with Nothing as the state.
        Me.ChangePasswordAsync(LogonToken, OldPassword, NewPassword, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangePasswordAsync(ByVal LogonToken As String, ByVal OldPassword As String, ByVal NewPassword As String, ByVal userState As Object)
        ' The ChangePassword callback is created once per client instance.
        If (Me.ChangePasswordOperationCompleted Is Nothing) Then
            Me.ChangePasswordOperationCompleted = AddressOf Me.OnChangePasswordOperationCompleted
        End If
        ' The same three values in the same order as the blocking call. The userState comes back
        ' on the completion args and is the key CancelAsync matches.
        Me.InvokeAsync("ChangePassword", New Object() {LogonToken, OldPassword, NewPassword}, Me.ChangePasswordOperationCompleted, userState)
    End Sub
    
    Private Sub OnChangePasswordOperationCompleted(ByVal arg As Object)
        ' With no ChangePasswordCompleted subscriber, the result is dropped.
        If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the base completion data unchanged into ChangePasswordCompletedEventArgs.
            RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/GetIndividual", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetIndividual(ByVal LogonToken As String) As BraratorIndividual
        ' The token is the only value, so the request wrapper has a single child element.
        Dim results() As Object = Me.Invoke("GetIndividual", New Object() {LogonToken})
        ' The cast expects a BraratorIndividual. The function returns Nothing if the reply carried
        ' no value.
        Return CType(results(0),BraratorIndividual)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetIndividualAsync(ByVal LogonToken As String)
        ' Forwards with Nothing as the state.
        Me.GetIndividualAsync(LogonToken, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetIndividualAsync(ByVal LogonToken As String, ByVal userState As Object)
        ' Created once and reused by every later GetIndividualAsync call on this instance.
        If (Me.GetIndividualOperationCompleted Is Nothing) Then
            Me.GetIndividualOperationCompleted = AddressOf Me.OnGetIndividualOperationCompleted
        End If
        ' A one-element argument array, as in the blocking call.
        Me.InvokeAsync("GetIndividual", New Object() {LogonToken}, Me.GetIndividualOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetIndividualOperationCompleted(ByVal arg As Object)
        ' Skips wrapping when GetIndividualCompleted has no handler.
        If (Not (Me.GetIndividualCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The BraratorIndividual, if any, stays inside the results array passed to the args.
            RaiseEvent GetIndividualCompleted(Me, New GetIndividualCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/ChangeUserDetails", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeUserDetails(ByVal LogonToken As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal EmailAddress As String, ByVal PhoneNumber As String, ByVal FaxNumber As String, ByVal MobileNumber As String) As BraratorResponse
        ' Eight values in a fixed order: token at 0, first, middle and surname at 1 to 3, email at
        ' 4, then phone, fax and mobile at 5 to 7. The three phone-style strings have the same
        ' type, so a reordering would not be caught when compiling.
        Dim results() As Object = Me.Invoke("ChangeUserDetails", New Object() {LogonToken, FirstName, MiddleName, Surname, EmailAddress, PhoneNumber, FaxNumber, MobileNumber})
        ' Success or failure is reported inside the BraratorResponse.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeUserDetailsAsync(ByVal LogonToken As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal EmailAddress As String, ByVal PhoneNumber As String, ByVal FaxNumber As String, ByVal MobileNumber As String)
        ' Forwards all eight values with Nothing as the state.
        Me.ChangeUserDetailsAsync(LogonToken, FirstName, MiddleName, Surname, EmailAddress, PhoneNumber, FaxNumber, MobileNumber, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeUserDetailsAsync(ByVal LogonToken As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal EmailAddress As String, ByVal PhoneNumber As String, ByVal FaxNumber As String, ByVal MobileNumber As String, ByVal userState As Object)
        ' Lazy creation of the ChangeUserDetails callback.
        If (Me.ChangeUserDetailsOperationCompleted Is Nothing) Then
            Me.ChangeUserDetailsOperationCompleted = AddressOf Me.OnChangeUserDetailsOperationCompleted
        End If
        ' Must list the eight values in the same order as the blocking call. Both arrays have to
        ' change together if the remote signature changes.
        Me.InvokeAsync("ChangeUserDetails", New Object() {LogonToken, FirstName, MiddleName, Surname, EmailAddress, PhoneNumber, FaxNumber, MobileNumber}, Me.ChangeUserDetailsOperationCompleted, userState)
    End Sub
    
    Private Sub OnChangeUserDetailsOperationCompleted(ByVal arg As Object)
        ' No subscriber means no allocation and a discarded result.
        If (Not (Me.ChangeUserDetailsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in ChangeUserDetailsCompletedEventArgs.
            RaiseEvent ChangeUserDetailsCompleted(Me, New ChangeUserDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/SetFirmsProviderAgencyCode", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SetFirmsProviderAgencyCode(ByVal LogonToken As String, ByVal ProviderIdent As String, ByVal IndemnityAgencyCode As String, ByVal NonIndemnityAgencyCode As String) As BraratorResponse
        ' Four values: token, provider identifier, then the indemnity code at index 2 and the
        ' non-indemnity code at index 3. Both codes are strings, so swapping them would compile
        ' and silently store the wrong code.
        Dim results() As Object = Me.Invoke("SetFirmsProviderAgencyCode", New Object() {LogonToken, ProviderIdent, IndemnityAgencyCode, NonIndemnityAgencyCode})
        ' Returns the server's response object describing the outcome.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SetFirmsProviderAgencyCodeAsync(ByVal LogonToken As String, ByVal ProviderIdent As String, ByVal IndemnityAgencyCode As String, ByVal NonIndemnityAgencyCode As String)
        ' Forwards the four values with Nothing as the state.
        Me.SetFirmsProviderAgencyCodeAsync(LogonToken, ProviderIdent, IndemnityAgencyCode, NonIndemnityAgencyCode, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SetFirmsProviderAgencyCodeAsync(ByVal LogonToken As String, ByVal ProviderIdent As String, ByVal IndemnityAgencyCode As String, ByVal NonIndemnityAgencyCode As String, ByVal userState As Object)
        ' Created once per instance for this operation.
        If (Me.SetFirmsProviderAgencyCodeOperationCompleted Is Nothing) Then
            Me.SetFirmsProviderAgencyCodeOperationCompleted = AddressOf Me.OnSetFirmsProviderAgencyCodeOperationCompleted
        End If
        ' Same positions as the blocking call, with the completion routed to the cached callback.
        Me.InvokeAsync("SetFirmsProviderAgencyCode", New Object() {LogonToken, ProviderIdent, IndemnityAgencyCode, NonIndemnityAgencyCode}, Me.SetFirmsProviderAgencyCodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnSetFirmsProviderAgencyCodeOperationCompleted(ByVal arg As Object)
        ' Skips work when SetFirmsProviderAgencyCodeCompleted has no handler.
        If (Not (Me.SetFirmsProviderAgencyCodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in SetFirmsProviderAgencyCodeCompletedEventArgs.
            RaiseEvent SetFirmsProviderAgencyCodeCompleted(Me, New SetFirmsProviderAgencyCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/QueryFirmsAgencyCode", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function QueryFirmsAgencyCode(ByVal LogonToken As String, ByVal ProviderIdent As String) As BraratorQueryAgencyCodeResponse
        ' Only the token and provider identifier are sent; the codes come back in the response.
        ' This is the read counterpart of SetFirmsProviderAgencyCode.
        Dim results() As Object = Me.Invoke("QueryFirmsAgencyCode", New Object() {LogonToken, ProviderIdent})
        ' The cast expects BraratorQueryAgencyCodeResponse, not the plain BraratorResponse used by
        ' the setter.
        Return CType(results(0),BraratorQueryAgencyCodeResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub QueryFirmsAgencyCodeAsync(ByVal LogonToken As String, ByVal ProviderIdent As String)
        ' Forwards with Nothing as the state.
        Me.QueryFirmsAgencyCodeAsync(LogonToken, ProviderIdent, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub QueryFirmsAgencyCodeAsync(ByVal LogonToken As String, ByVal ProviderIdent As String, ByVal userState As Object)
        ' Lazy creation of the query callback.
        If (Me.QueryFirmsAgencyCodeOperationCompleted Is Nothing) Then
            Me.QueryFirmsAgencyCodeOperationCompleted = AddressOf Me.OnQueryFirmsAgencyCodeOperationCompleted
        End If
        ' Sends the same two values as the blocking query.
        Me.InvokeAsync("QueryFirmsAgencyCode", New Object() {LogonToken, ProviderIdent}, Me.QueryFirmsAgencyCodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnQueryFirmsAgencyCodeOperationCompleted(ByVal arg As Object)
        ' With no subscriber, the queried codes are discarded.
        If (Not (Me.QueryFirmsAgencyCodeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in QueryFirmsAgencyCodeCompletedEventArgs.
            RaiseEvent QueryFirmsAgencyCodeCompleted(Me, New QueryFirmsAgencyCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/AddUser", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddUser(ByVal LogonToken As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal EmailAddress As String, ByVal LogonType As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String) As BraratorResponse
        ' Thirteen values. The Booleans GenerateRandomPassword at index 2 and EmailUser at index 4
        ' are boxed into the object array; the rest are strings. Password stays at index 3 even
        ' when a random password is requested. This method sends it unchanged, and how the server
        ' treats it is up to the server.
        Dim results() As Object = Me.Invoke("AddUser", New Object() {LogonToken, UserName, GenerateRandomPassword, Password, EmailUser, EmailAddress, LogonType, FirstName, MiddleName, Surname, Phone, Fax, Mobile})
        ' The result is a plain BraratorResponse; AddUser2 returns a richer type.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AddUserAsync(ByVal LogonToken As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal EmailAddress As String, ByVal LogonType As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String)
        ' Forwards all thirteen values with Nothing as the state.
        Me.AddUserAsync(LogonToken, UserName, GenerateRandomPassword, Password, EmailUser, EmailAddress, LogonType, FirstName, MiddleName, Surname, Phone, Fax, Mobile, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddUserAsync(ByVal LogonToken As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal EmailAddress As String, ByVal LogonType As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String, ByVal userState As Object)
        ' The AddUser callback is created once per instance, separately from the AddUser2
        ' callback.
        If (Me.AddUserOperationCompleted Is Nothing) Then
            Me.AddUserOperationCompleted = AddressOf Me.OnAddUserOperationCompleted
        End If
        ' Must keep the same thirteen positions as the blocking call.
        Me.InvokeAsync("AddUser", New Object() {LogonToken, UserName, GenerateRandomPassword, Password, EmailUser, EmailAddress, LogonType, FirstName, MiddleName, Surname, Phone, Fax, Mobile}, Me.AddUserOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddUserOperationCompleted(ByVal arg As Object)
        ' Skips work when AddUserCompleted has no handler.
        If (Not (Me.AddUserCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in AddUserCompletedEventArgs.
            RaiseEvent AddUserCompleted(Me, New AddUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/AddUser2", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddUser2(ByVal LogonToken As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal EmailAddress As String, ByVal LogonType As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String, ByVal IRN As String) As BraratorAddUserResponse
        ' The values are the same thirteen as AddUser, with IRN appended at index 13. The
        ' result is a BraratorAddUserResponse rather than a BraratorResponse.
        Dim results() As Object = Me.Invoke("AddUser2", New Object() {LogonToken, UserName, GenerateRandomPassword, Password, EmailUser, EmailAddress, LogonType, FirstName, MiddleName, Surname, Phone, Fax, Mobile, IRN})
        Return CType(results(0),BraratorAddUserResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AddUser2Async(ByVal LogonToken As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal EmailAddress As String, ByVal LogonType As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String, ByVal IRN As String)
        ' Forwards all fourteen values, IRN last, with Nothing as the state.
        Me.AddUser2Async(LogonToken, UserName, GenerateRandomPassword, Password, EmailUser, EmailAddress, LogonType, FirstName, MiddleName, Surname, Phone, Fax, Mobile, IRN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddUser2Async(ByVal LogonToken As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal EmailAddress As String, ByVal LogonType As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String, ByVal IRN As String, ByVal userState As Object)
        ' AddUser2 has its own lazily created callback, so its completions never raise
        ' AddUserCompleted.
        If (Me.AddUser2OperationCompleted Is Nothing) Then
            Me.AddUser2OperationCompleted = AddressOf Me.OnAddUser2OperationCompleted
        End If
        ' Fourteen values, the same order as the blocking AddUser2 call, with IRN last at index
        ' 13.
        Me.InvokeAsync("AddUser2", New Object() {LogonToken, UserName, GenerateRandomPassword, Password, EmailUser, EmailAddress, LogonType, FirstName, MiddleName, Surname, Phone, Fax, Mobile, IRN}, Me.AddUser2OperationCompleted, userState)
    End Sub
    
    Private Sub OnAddUser2OperationCompleted(ByVal arg As Object)
        ' Skips work when AddUser2Completed has no handler.
        If (Not (Me.AddUser2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in AddUser2CompletedEventArgs. Reading the
            ' BraratorAddUserResponse out of the results array is left to that type.
            RaiseEvent AddUser2Completed(Me, New AddUser2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/AddSubagency", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddSubagency(ByVal LogonToken As String, ByVal CompanyName As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String) As BraratorResponse
        ' Twenty-two values. Token and company name come first, then the contact's three name
        ' parts at 2 to 4, firm phone, fax and email at 5 to 7, and four address lines at 8 to 11.
        ' PostCode follows at 12 and the website at 13. The administrator login takes indexes 14
        ' to 21, with Booleans at 15 and 17.
        Dim results() As Object = Me.Invoke("AddSubagency", New Object() {LogonToken, CompanyName, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile})
        ' Returns the plain BraratorResponse; AddSubagency2 returns BraratorAddSubagencyResponse
        ' instead.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AddSubagencyAsync(ByVal LogonToken As String, ByVal CompanyName As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String)
        ' Forwards all twenty-two values with Nothing as the state.
        Me.AddSubagencyAsync(LogonToken, CompanyName, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddSubagencyAsync(ByVal LogonToken As String, ByVal CompanyName As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal userState As Object)
        ' Lazy creation of the AddSubagency callback.
        If (Me.AddSubagencyOperationCompleted Is Nothing) Then
            Me.AddSubagencyOperationCompleted = AddressOf Me.OnAddSubagencyOperationCompleted
        End If
        ' Must keep the twenty-two positions identical to the blocking call.
        Me.InvokeAsync("AddSubagency", New Object() {LogonToken, CompanyName, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile}, Me.AddSubagencyOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddSubagencyOperationCompleted(ByVal arg As Object)
        ' With no AddSubagencyCompleted subscriber, the outcome is dropped.
        If (Not (Me.AddSubagencyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in AddSubagencyCompletedEventArgs.
            RaiseEvent AddSubagencyCompleted(Me, New AddSubagencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/AddSubagency2", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddSubagency2(ByVal LogonToken As String, ByVal CompanyName As String, ByVal FRN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal UserIRN As String) As BraratorAddSubagencyResponse
        ' Twenty-four values. Compared with AddSubagency, FRN is inserted at index 2, which shifts
        ' every later value up by one, and UserIRN is appended at index 23. The Booleans therefore
        ' move to 16 and 18.
        Dim results() As Object = Me.Invoke("AddSubagency2", New Object() {LogonToken, CompanyName, FRN, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, UserIRN})
        ' The cast expects BraratorAddSubagencyResponse.
        Return CType(results(0),BraratorAddSubagencyResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AddSubagency2Async(ByVal LogonToken As String, ByVal CompanyName As String, ByVal FRN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal UserIRN As String)
        ' Forwards all twenty-four values with Nothing as the state.
        Me.AddSubagency2Async(LogonToken, CompanyName, FRN, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, UserIRN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddSubagency2Async(ByVal LogonToken As String, ByVal CompanyName As String, ByVal FRN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal UserIRN As String, ByVal userState As Object)
        ' Has its own callback, separate from AddSubagency.
        If (Me.AddSubagency2OperationCompleted Is Nothing) Then
            Me.AddSubagency2OperationCompleted = AddressOf Me.OnAddSubagency2OperationCompleted
        End If
        ' Same twenty-four positions as the blocking AddSubagency2 call, FRN at 2 and UserIRN at
        ' 23.
        Me.InvokeAsync("AddSubagency2", New Object() {LogonToken, CompanyName, FRN, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, UserIRN}, Me.AddSubagency2OperationCompleted, userState)
    End Sub
    
    Private Sub OnAddSubagency2OperationCompleted(ByVal arg As Object)
        ' Skips work when AddSubagency2Completed has no handler.
        If (Not (Me.AddSubagency2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in AddSubagency2CompletedEventArgs.
            RaiseEvent AddSubagency2Completed(Me, New AddSubagency2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/AddVendor", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddVendor(ByVal LogonToken As String, ByVal CompanyName As String, ByVal TradingName As String, ByVal IsGeneralInsuranceIntermediary As Boolean, ByVal FRN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal UserIRN As String) As BraratorAddVendorResponse
        ' Twenty-six values. TradingName sits at index 2 and the IsGeneralInsuranceIntermediary
        ' Boolean at 3, ahead of FRN at 4. From FirstName onward, the layout is AddSubagency2's
        ' shifted up by two, so the remaining Booleans land at 18 and 20 and UserIRN at 25.
        Dim results() As Object = Me.Invoke("AddVendor", New Object() {LogonToken, CompanyName, TradingName, IsGeneralInsuranceIntermediary, FRN, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, UserIRN})
        ' The cast expects BraratorAddVendorResponse.
        Return CType(results(0),BraratorAddVendorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub AddVendorAsync(ByVal LogonToken As String, ByVal CompanyName As String, ByVal TradingName As String, ByVal IsGeneralInsuranceIntermediary As Boolean, ByVal FRN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal UserIRN As String)
        ' Forwards all twenty-six values with Nothing as the state.
        Me.AddVendorAsync(LogonToken, CompanyName, TradingName, IsGeneralInsuranceIntermediary, FRN, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, UserIRN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub AddVendorAsync(ByVal LogonToken As String, ByVal CompanyName As String, ByVal TradingName As String, ByVal IsGeneralInsuranceIntermediary As Boolean, ByVal FRN As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal Surname As String, ByVal FirmPhoneNumber As String, ByVal FirmFaxNumber As String, ByVal FirmEmail As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal WebSiteURL As String, ByVal UserName As String, ByVal GenerateRandomPassword As Boolean, ByVal Password As String, ByVal EmailUser As Boolean, ByVal AdministratorEmailAddress As String, ByVal UserPhone As String, ByVal UserFax As String, ByVal UserMobile As String, ByVal UserIRN As String, ByVal userState As Object)
        ' Lazy creation of the AddVendor callback.
        If (Me.AddVendorOperationCompleted Is Nothing) Then
            Me.AddVendorOperationCompleted = AddressOf Me.OnAddVendorOperationCompleted
        End If
        ' Must match the blocking call's twenty-six positions exactly. The three Booleans are the
        ' only non-string values.
        Me.InvokeAsync("AddVendor", New Object() {LogonToken, CompanyName, TradingName, IsGeneralInsuranceIntermediary, FRN, FirstName, MiddleName, Surname, FirmPhoneNumber, FirmFaxNumber, FirmEmail, Address1, Address2, Address3, Address4, PostCode, WebSiteURL, UserName, GenerateRandomPassword, Password, EmailUser, AdministratorEmailAddress, UserPhone, UserFax, UserMobile, UserIRN}, Me.AddVendorOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddVendorOperationCompleted(ByVal arg As Object)
        ' Skips work when AddVendorCompleted has no handler.
        If (Not (Me.AddVendorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in AddVendorCompletedEventArgs.
            RaiseEvent AddVendorCompleted(Me, New AddVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/ChangeFRN", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeFRN(ByVal LogonToken As String, ByVal FRN As String) As BraratorResponse
        ' Two values: the token and the new FRN.
        Dim results() As Object = Me.Invoke("ChangeFRN", New Object() {LogonToken, FRN})
        ' The outcome comes back in a BraratorResponse.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeFRNAsync(ByVal LogonToken As String, ByVal FRN As String)
        ' Forwards with Nothing as the state.
        Me.ChangeFRNAsync(LogonToken, FRN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeFRNAsync(ByVal LogonToken As String, ByVal FRN As String, ByVal userState As Object)
        ' Created once per instance for this operation.
        If (Me.ChangeFRNOperationCompleted Is Nothing) Then
            Me.ChangeFRNOperationCompleted = AddressOf Me.OnChangeFRNOperationCompleted
        End If
        ' Same two values as the blocking call.
        Me.InvokeAsync("ChangeFRN", New Object() {LogonToken, FRN}, Me.ChangeFRNOperationCompleted, userState)
    End Sub
    
    Private Sub OnChangeFRNOperationCompleted(ByVal arg As Object)
        ' With no ChangeFRNCompleted subscriber, the outcome is dropped.
        If (Not (Me.ChangeFRNCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in ChangeFRNCompletedEventArgs.
            RaiseEvent ChangeFRNCompleted(Me, New ChangeFRNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/ChangeRegisteredAddress", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeRegisteredAddress(ByVal LogonToken As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String) As BraratorResponse
        ' Six values. The four address lines and PostCode keep the relative order used by
        ' AddSubagency and AddVendor, placed here at indexes 1 to 5 after the token.
        Dim results() As Object = Me.Invoke("ChangeRegisteredAddress", New Object() {LogonToken, Address1, Address2, Address3, Address4, PostCode})
        ' The outcome comes back in a BraratorResponse.
        Return CType(results(0),BraratorResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeRegisteredAddressAsync(ByVal LogonToken As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String)
        ' Forwards the six values with Nothing as the state.
        Me.ChangeRegisteredAddressAsync(LogonToken, Address1, Address2, Address3, Address4, PostCode, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeRegisteredAddressAsync(ByVal LogonToken As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal userState As Object)
        ' Lazy creation of the ChangeRegisteredAddress callback.
        If (Me.ChangeRegisteredAddressOperationCompleted Is Nothing) Then
            Me.ChangeRegisteredAddressOperationCompleted = AddressOf Me.OnChangeRegisteredAddressOperationCompleted
        End If
        ' Same six positions as the blocking call.
        Me.InvokeAsync("ChangeRegisteredAddress", New Object() {LogonToken, Address1, Address2, Address3, Address4, PostCode}, Me.ChangeRegisteredAddressOperationCompleted, userState)
    End Sub
    
    Private Sub OnChangeRegisteredAddressOperationCompleted(ByVal arg As Object)
        ' Skips work when ChangeRegisteredAddressCompleted has no handler.
        If (Not (Me.ChangeRegisteredAddressCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in ChangeRegisteredAddressCompletedEventArgs.
            RaiseEvent ChangeRegisteredAddressCompleted(Me, New ChangeRegisteredAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://brarator.co.uk/webservices/MedicalConditionLookup", RequestNamespace:="http://brarator.co.uk/webservices/", ResponseNamespace:="http://brarator.co.uk/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MedicalConditionLookup(ByVal LogonToken As String, ByVal Condition As String) As String
        ' Sends the token and the condition text. Like GetBraratorRCMAddress, this operation
        ' returns a bare string rather than a response object.
        Dim results() As Object = Me.Invoke("MedicalConditionLookup", New Object() {LogonToken, Condition})
        ' Returns the string as received, or Nothing when the reply carries no value.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub MedicalConditionLookupAsync(ByVal LogonToken As String, ByVal Condition As String)
        ' Forwards with Nothing as the state.
        Me.MedicalConditionLookupAsync(LogonToken, Condition, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub MedicalConditionLookupAsync(ByVal LogonToken As String, ByVal Condition As String, ByVal userState As Object)
        ' Created once and reused for every later lookup on this instance.
        If (Me.MedicalConditionLookupOperationCompleted Is Nothing) Then
            Me.MedicalConditionLookupOperationCompleted = AddressOf Me.OnMedicalConditionLookupOperationCompleted
        End If
        ' Same two values as the blocking lookup.
        Me.InvokeAsync("MedicalConditionLookup", New Object() {LogonToken, Condition}, Me.MedicalConditionLookupOperationCompleted, userState)
    End Sub
    
    Private Sub OnMedicalConditionLookupOperationCompleted(ByVal arg As Object)
        ' With no MedicalConditionLookupCompleted subscriber, the result is dropped.
        If (Not (Me.MedicalConditionLookupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base completion data in MedicalConditionLookupCompletedEventArgs.
            RaiseEvent MedicalConditionLookupCompleted(Me, New MedicalConditionLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Passes the userState given to an XxxAsync call to the base class, which finds the
        ' pending call with that state and stops it. The result then reaches handlers through the
        ' Cancelled flag that every OnXxxOperationCompleted method copies into its event args.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' An endpoint counts as a local development server when its host is localhost, compared
    ''' without regard to case, and its port is 1024 or higher. The constructor and the Url setter
    ''' both use this test to decide credentials.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing or an empty string counts as not local and is never parsed. This is what lets
        ' the constructor's first Url assignment pass through without error.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' Any other value must be an absolute URI; otherwise the Uri constructor throws
        ' UriFormatException. Called from the Url setter, that exception leaves before the base
        ' URL changes.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
