' Wraps a remote SOAP service as a client object, exposing each of its ten remote operations in
' three styles: a blocking call, a Begin/End pair, and an event-based Async call. In the Async
' style, completion is routed through a private callback to a public Completed event. Every style
' funnels into the base class's Invoke, BeginInvoke or InvokeAsync, which serialize the argument
' array in order and return an object array whose first element is cast to the declared return
' type. The only shared state is the cached completion delegates and a flag recording whether a
' caller chose the default-credentials setting. The Url and UseDefaultCredentials properties
' consult that flag, so credentials switched on automatically for a localhost endpoint are
' switched off again when the endpoint moves elsewhere. The client enforces no call order; each
' method is an independent request.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FDAWQuotationService

    ''' <summary>
    ''' The binding name and namespace here must match the server's service description, because
    ''' every SOAP action and request and response namespace below is built under the same namespace
    ''' string. Changing one without the others produces requests the server will not recognise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FDAWQuotationServiceSoap", [Namespace]:="http://tempuri.org/FDAWQuotations/Service1")>  _
    Public Class FDAWQuotationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each of these ten fields caches the delegate passed to InvokeAsync for one operation. It
        ''' stays Nothing until the first Async call for that operation creates it, and it is then
        ''' reused for every later call on this instance.
        ''' </summary>
        Private GetDSForComparisonDataOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProvFilterOperationCompleted As System.Threading.SendOrPostCallback

        Private StartComparisonOperationCompleted As System.Threading.SendOrPostCallback

        Private ComparisonReadyOperationCompleted As System.Threading.SendOrPostCallback

        Private ComparisonResultsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTPIURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTPITCURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetIllustrationURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetKFDURLOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckUserOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen deliberately, either by a caller or by
        ''' the constructor for a non-local endpoint. It is False only when the constructor switched
        ''' credentials on automatically for a localhost endpoint. The Url setter relies on it to
        ''' decide whether it may undo that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' The base constructor runs first. The Url assignment then goes through the shadowing Url
        ''' property below. At that moment the base Url is still unset, so
        ''' IsLocalFileSystemWebService returns False for it and the setter leaves credentials
        ''' alone.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://203.0.113.10/FDAWQuotations/FDAWQuotationService.asmx"
            ' The default endpoint's host is not localhost, so with the address as written the
            ' Else branch runs and credentials are left at the base default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must follow the line above. Assigning UseDefaultCredentials goes through
                ' the shadowing setter, which sets the flag to True, so the flag is reset here to
                ' mark the choice as automatic. Swapping the two lines would leave the flag True,
                ' and a later move to a remote Url would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as an explicit choice, so a later Url
                ' change will never switch default credentials off on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code holding this object
        ''' through a variable typed as the base class reaches the base Url directly and skips the
        ''' credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is a localhost address on
                ' port 1024 or above, credentials were turned on automatically rather than by a
                ' caller, and the new endpoint is not such a local address. For example, moving
                ' from localhost port 8080 to a remote host turns credentials off. Moving from
                ' localhost port 8080 to localhost port 9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly so the explicit flag stays False.
                    ' Going through the shadowing property would mark this automatic change as a
                    ' caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored even when the check above does nothing. The address
                ' itself is only parsed in IsLocalFileSystemWebService, not validated here.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Like Url, this hides the base member. Only assignments made through this class's type
        ''' update the explicit flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even re-setting the current value, marks the choice as explicit.
                ' After that, Url changes never touch credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each event is raised only from its matching OnXOperationCompleted callback, after an
        ''' InvokeAsync call for that operation finishes, fails or is cancelled. Handlers run on the
        ''' synchronization context that was current when the Async method was called.
        ''' </summary>
        Public Event GetDSForComparisonDataCompleted As GetDSForComparisonDataCompletedEventHandler

        Public Event GetProvFilterCompleted As GetProvFilterCompletedEventHandler

        Public Event StartComparisonCompleted As StartComparisonCompletedEventHandler

        Public Event ComparisonReadyCompleted As ComparisonReadyCompletedEventHandler

        Public Event ComparisonResultsCompleted As ComparisonResultsCompletedEventHandler

        Public Event GetTPIURLCompleted As GetTPIURLCompletedEventHandler

        Public Event GetTPITCURLCompleted As GetTPITCURLCompletedEventHandler

        Public Event GetIllustrationURLCompleted As GetIllustrationURLCompletedEventHandler

        Public Event GetKFDURLCompleted As GetKFDURLCompletedEventHandler

        Public Event CheckUserCompleted As CheckUserCompletedEventHandler

        ''' <summary>
        ''' The base Invoke looks up this method by the name string it is given and reads this
        ''' attribute to build the request. Wrapped and Literal mean the arguments travel as child
        ''' elements of one element named after the operation, in parameter order. Renaming or
        ''' reordering the parameters therefore changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/GetDSForComparisonData", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDSForComparisonData(ByVal pstrAccess As String) As System.Data.DataSet
            ' The argument array must list the values in the same order as the method's declared
            ' parameters. The base class maps them by position, not by name.
            Dim results() As Object = Me.Invoke("GetDSForComparisonData", New Object() {pstrAccess})
            ' The response's single return value arrives as the first array element. A missing
            ' value gives Nothing rather than an empty DataSet, so callers should check for
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later be passed
        ''' to EndGetDSForComparisonData to obtain the DataSet or the exception.
        ''' </summary>
        Public Function BeginGetDSForComparisonData(ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDSForComparisonData", New Object() {pstrAccess}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke waits if the call has not finished yet, and rethrows any failure from the
        ''' request here rather than in BeginGetDSForComparisonData.
        ''' </summary>
        Public Function EndGetDSForComparisonData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Passes Nothing as the user state. A call made this way can only be cancelled through
        ''' CancelAsync with Nothing.
        ''' </summary>
        Public Overloads Sub GetDSForComparisonDataAsync(ByVal pstrAccess As String)
            Me.GetDSForComparisonDataAsync(pstrAccess, Nothing)
        End Sub

        ''' <summary>
        ''' The user state is returned unchanged in the completion event arguments. The base class
        ''' refuses to start a second pending call with the same non-null state object, so callers
        ''' running overlapping requests need a distinct state for each.
        ''' </summary>
        Public Overloads Sub GetDSForComparisonDataAsync(ByVal pstrAccess As String, ByVal userState As Object)
            ' The delegate is created once per instance and reused. Creating a new one on each
            ' call would work, but it would allocate on every request.
            If (Me.GetDSForComparisonDataOperationCompleted Is Nothing) Then
                Me.GetDSForComparisonDataOperationCompleted = AddressOf Me.OnGetDSForComparisonDataOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and later calls the cached
            ' delegate through it. That is why the callback can raise an event that user-interface
            ' handlers may consume directly.
            Me.InvokeAsync("GetDSForComparisonData", New Object() {pstrAccess}, Me.GetDSForComparisonDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as a plain Object, because
        ''' SendOrPostCallback takes a single untyped argument.
        ''' </summary>
        Private Sub OnGetDSForComparisonDataOperationCompleted(ByVal arg As Object)
            ' GetDSForComparisonDataCompletedEvent is the hidden delegate field that Visual Basic
            ' creates for the event. Testing it skips building event arguments when nobody is
            ' subscribed, and the result is then discarded.
            If (Not (Me.GetDSForComparisonDataCompletedEvent) Is Nothing) Then
                ' The cast is safe only because this method is passed solely to InvokeAsync for
                ' this operation. Reusing it as a general callback would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed over as received. When Error
                ' is set or Cancelled is True, the results array should not be relied on.
                RaiseEvent GetDSForComparisonDataCompleted(Me, New GetDSForComparisonDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as GetDSForComparisonData, with four string arguments. They are serialized
        ''' under the parameter names shown, including lstrTansID, so renaming that parameter
        ''' changes the element name sent to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/GetProvFilter", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProvFilter(ByVal lstrTansID As String, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String) As String
            ' The order lstrTansID, pstrAccess, pstrIFAU, pstrIFAP must stay aligned with the
            ' signature above. Swapping two strings would still compile but send the values under
            ' the wrong elements.
            Dim results() As Object = Me.Invoke("GetProvFilter", New Object() {lstrTansID, pstrAccess, pstrIFAU, pstrIFAP})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetProvFilter(ByVal lstrTansID As String, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProvFilter", New Object() {lstrTansID, pstrAccess, pstrIFAU, pstrIFAP}, callback, asyncState)
        End Function

        Public Function EndGetProvFilter(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetProvFilterAsync(ByVal lstrTansID As String, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String)
            Me.GetProvFilterAsync(lstrTansID, pstrAccess, pstrIFAU, pstrIFAP, Nothing)
        End Sub

        Public Overloads Sub GetProvFilterAsync(ByVal lstrTansID As String, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String, ByVal userState As Object)
            If (Me.GetProvFilterOperationCompleted Is Nothing) Then
                Me.GetProvFilterOperationCompleted = AddressOf Me.OnGetProvFilterOperationCompleted
            End If
            Me.InvokeAsync("GetProvFilter", New Object() {lstrTansID, pstrAccess, pstrIFAU, pstrIFAP}, Me.GetProvFilterOperationCompleted, userState)
        End Sub

        Private Sub OnGetProvFilterOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProvFilterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProvFilterCompleted(Me, New GetProvFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The DataSet argument is serialized into the request body along with its schema and rows.
        ''' Large DataSets therefore make the request correspondingly large, and this call blocks
        ''' until the server replies with a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/StartComparison", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartComparison(ByVal lDS As System.Data.DataSet, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String) As String
            ' Passing Nothing for lDS sends an empty or nil element rather than failing on the
            ' client. How the server treats that is decided remotely.
            Dim results() As Object = Me.Invoke("StartComparison", New Object() {lDS, pstrAccess, pstrIFAU, pstrIFAP})
            Return CType(results(0),String)
        End Function

        Public Function BeginStartComparison(ByVal lDS As System.Data.DataSet, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StartComparison", New Object() {lDS, pstrAccess, pstrIFAU, pstrIFAP}, callback, asyncState)
        End Function

        Public Function EndStartComparison(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub StartComparisonAsync(ByVal lDS As System.Data.DataSet, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String)
            Me.StartComparisonAsync(lDS, pstrAccess, pstrIFAU, pstrIFAP, Nothing)
        End Sub

        Public Overloads Sub StartComparisonAsync(ByVal lDS As System.Data.DataSet, ByVal pstrAccess As String, ByVal pstrIFAU As String, ByVal pstrIFAP As String, ByVal userState As Object)
            If (Me.StartComparisonOperationCompleted Is Nothing) Then
                Me.StartComparisonOperationCompleted = AddressOf Me.OnStartComparisonOperationCompleted
            End If
            Me.InvokeAsync("StartComparison", New Object() {lDS, pstrAccess, pstrIFAU, pstrIFAP}, Me.StartComparisonOperationCompleted, userState)
        End Sub

        Private Sub OnStartComparisonOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartComparisonCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartComparisonCompleted(Me, New StartComparisonCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a Boolean, which makes it usable for repeated polling. Each poll is a separate
        ''' request, and the client keeps no memory of earlier answers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/ComparisonReady", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComparisonReady(ByVal lstrTransID As String, ByVal pstrAccess As String) As Boolean
            Dim results() As Object = Me.Invoke("ComparisonReady", New Object() {lstrTransID, pstrAccess})
            ' CType from a Nothing element to Boolean yields False in Visual Basic. A response
            ' lacking the value is therefore indistinguishable from a real False.
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginComparisonReady(ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ComparisonReady", New Object() {lstrTransID, pstrAccess}, callback, asyncState)
        End Function

        Public Function EndComparisonReady(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Nothing-to-False conversion as the blocking call. Exceptions from the request
            ' surface here rather than in BeginComparisonReady.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub ComparisonReadyAsync(ByVal lstrTransID As String, ByVal pstrAccess As String)
            Me.ComparisonReadyAsync(lstrTransID, pstrAccess, Nothing)
        End Sub

        Public Overloads Sub ComparisonReadyAsync(ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal userState As Object)
            If (Me.ComparisonReadyOperationCompleted Is Nothing) Then
                Me.ComparisonReadyOperationCompleted = AddressOf Me.OnComparisonReadyOperationCompleted
            End If
            Me.InvokeAsync("ComparisonReady", New Object() {lstrTransID, pstrAccess}, Me.ComparisonReadyOperationCompleted, userState)
        End Sub

        Private Sub OnComparisonReadyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComparisonReadyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComparisonReadyCompleted(Me, New ComparisonReadyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the same two arguments as ComparisonReady but returns a DataSet. Nothing in this
        ''' class prevents calling it before ComparisonReady has returned True.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/ComparisonResults", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComparisonResults(ByVal lstrTransID As String, ByVal pstrAccess As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ComparisonResults", New Object() {lstrTransID, pstrAccess})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Function BeginComparisonResults(ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ComparisonResults", New Object() {lstrTransID, pstrAccess}, callback, asyncState)
        End Function

        Public Function EndComparisonResults(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub ComparisonResultsAsync(ByVal lstrTransID As String, ByVal pstrAccess As String)
            Me.ComparisonResultsAsync(lstrTransID, pstrAccess, Nothing)
        End Sub

        Public Overloads Sub ComparisonResultsAsync(ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal userState As Object)
            If (Me.ComparisonResultsOperationCompleted Is Nothing) Then
                Me.ComparisonResultsOperationCompleted = AddressOf Me.OnComparisonResultsOperationCompleted
            End If
            Me.InvokeAsync("ComparisonResults", New Object() {lstrTransID, pstrAccess}, Me.ComparisonResultsOperationCompleted, userState)
        End Sub

        Private Sub OnComparisonResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComparisonResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComparisonResultsCompleted(Me, New ComparisonResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The first argument is an Integer. It is boxed into the argument array and serialized as
        ''' a numeric element, so passing zero still sends a value rather than omitting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/GetTPIURL", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTPIURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String) As String
            ' GetTPIURL, GetTPITCURL, GetIllustrationURL and GetKFDURL share this exact argument
            ' shape and order. Only the operation name string and SOAP action differ, so copying
            ' one to make another requires changing both.
            Dim results() As Object = Me.Invoke("GetTPIURL", New Object() {lintCompResID, lstrTransID, pstrAccess})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetTPIURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTPIURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, callback, asyncState)
        End Function

        Public Function EndGetTPIURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetTPIURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String)
            Me.GetTPIURLAsync(lintCompResID, lstrTransID, pstrAccess, Nothing)
        End Sub

        Public Overloads Sub GetTPIURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal userState As Object)
            If (Me.GetTPIURLOperationCompleted Is Nothing) Then
                Me.GetTPIURLOperationCompleted = AddressOf Me.OnGetTPIURLOperationCompleted
            End If
            Me.InvokeAsync("GetTPIURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, Me.GetTPIURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetTPIURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTPIURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTPIURLCompleted(Me, New GetTPIURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Identical in shape to GetTPIURL. The string result may be Nothing if the response
        ''' carries no value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/GetTPITCURL", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTPITCURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String) As String
            Dim results() As Object = Me.Invoke("GetTPITCURL", New Object() {lintCompResID, lstrTransID, pstrAccess})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetTPITCURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTPITCURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, callback, asyncState)
        End Function

        Public Function EndGetTPITCURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetTPITCURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String)
            Me.GetTPITCURLAsync(lintCompResID, lstrTransID, pstrAccess, Nothing)
        End Sub

        Public Overloads Sub GetTPITCURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal userState As Object)
            If (Me.GetTPITCURLOperationCompleted Is Nothing) Then
                Me.GetTPITCURLOperationCompleted = AddressOf Me.OnGetTPITCURLOperationCompleted
            End If
            Me.InvokeAsync("GetTPITCURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, Me.GetTPITCURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetTPITCURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTPITCURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTPITCURLCompleted(Me, New GetTPITCURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Identical in shape to GetTPIURL. The returned string is handed back as received, with no
        ''' parsing or checking of its form here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/GetIllustrationURL", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIllustrationURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String) As String
            Dim results() As Object = Me.Invoke("GetIllustrationURL", New Object() {lintCompResID, lstrTransID, pstrAccess})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetIllustrationURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIllustrationURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, callback, asyncState)
        End Function

        Public Function EndGetIllustrationURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetIllustrationURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String)
            Me.GetIllustrationURLAsync(lintCompResID, lstrTransID, pstrAccess, Nothing)
        End Sub

        Public Overloads Sub GetIllustrationURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal userState As Object)
            If (Me.GetIllustrationURLOperationCompleted Is Nothing) Then
                Me.GetIllustrationURLOperationCompleted = AddressOf Me.OnGetIllustrationURLOperationCompleted
            End If
            Me.InvokeAsync("GetIllustrationURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, Me.GetIllustrationURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetIllustrationURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIllustrationURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIllustrationURLCompleted(Me, New GetIllustrationURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Identical in shape to GetTPIURL. Its completion delegate and event are separate from the
        ''' others, so its Async calls do not interfere with theirs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/GetKFDURL", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetKFDURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String) As String
            Dim results() As Object = Me.Invoke("GetKFDURL", New Object() {lintCompResID, lstrTransID, pstrAccess})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetKFDURL(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetKFDURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, callback, asyncState)
        End Function

        Public Function EndGetKFDURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetKFDURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String)
            Me.GetKFDURLAsync(lintCompResID, lstrTransID, pstrAccess, Nothing)
        End Sub

        Public Overloads Sub GetKFDURLAsync(ByVal lintCompResID As Integer, ByVal lstrTransID As String, ByVal pstrAccess As String, ByVal userState As Object)
            If (Me.GetKFDURLOperationCompleted Is Nothing) Then
                Me.GetKFDURLOperationCompleted = AddressOf Me.OnGetKFDURLOperationCompleted
            End If
            Me.InvokeAsync("GetKFDURL", New Object() {lintCompResID, lstrTransID, pstrAccess}, Me.GetKFDURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetKFDURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetKFDURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetKFDURLCompleted(Me, New GetKFDURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The only operation that sends pstrIFAU and pstrIFAP without pstrAccess. The two strings
        ''' are placed in the SOAP body as plain elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FDAWQuotations/Service1/CheckUser", RequestNamespace:="http://tempuri.org/FDAWQuotations/Service1", ResponseNamespace:="http://tempuri.org/FDAWQuotations/Service1", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckUser(ByVal pstrIFAU As String, ByVal pstrIFAP As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckUser", New Object() {pstrIFAU, pstrIFAP})
            ' As with ComparisonReady, a missing return value converts to False.
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginCheckUser(ByVal pstrIFAU As String, ByVal pstrIFAP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckUser", New Object() {pstrIFAU, pstrIFAP}, callback, asyncState)
        End Function

        Public Function EndCheckUser(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A failed request throws here, whereas a successful request with a missing value
            ' returns False. Callers can tell the two apart only by catching the exception.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Passing Nothing as state allows a simple fire-and-forget check. The outcome is delivered
        ''' through CheckUserCompleted.
        ''' </summary>
        Public Overloads Sub CheckUserAsync(ByVal pstrIFAU As String, ByVal pstrIFAP As String)
            Me.CheckUserAsync(pstrIFAU, pstrIFAP, Nothing)
        End Sub

        ''' <summary>
        ''' As in the other Async overloads, the delegate is cached on first use. The user state
        ''' becomes the key for any later CancelAsync call.
        ''' </summary>
        Public Overloads Sub CheckUserAsync(ByVal pstrIFAU As String, ByVal pstrIFAP As String, ByVal userState As Object)
            If (Me.CheckUserOperationCompleted Is Nothing) Then
                Me.CheckUserOperationCompleted = AddressOf Me.OnCheckUserOperationCompleted
            End If
            Me.InvokeAsync("CheckUser", New Object() {pstrIFAU, pstrIFAP}, Me.CheckUserOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raised on the captured synchronization context. Handlers should read Error before using
        ''' the result, since a faulted call still reaches this point.
        ''' </summary>
        Private Sub OnCheckUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckUserCompleted(Me, New CheckUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Hides the base method but simply forwards to it. Cancellation matches pending
        ''' InvokeAsync calls by the user state they were started with, and it does not affect
        ''' Begin/End or blocking calls.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an address points at a localhost endpoint on a non-privileged port. Only
        ''' the Url setter and the constructor use it, to manage automatic credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty-string instance return False before parsing, so an unset Url
            ' never counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for relative or malformed text. That
            ' exception escapes from the Url setter or the constructor, and the Url is not
            ' changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every case not matched above, including a loopback numeric address, is treated as
            ' non-local.
            Return false
        End Function
    End Class

End Namespace
